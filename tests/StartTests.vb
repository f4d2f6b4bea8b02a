''' <summary>
''' Checks that starting frmMain builds its tree from the Connections table, and that a row failing
''' to load closes the shared connection. Each test first rebuilds the database with FreshDatabase
''' and adds rows through Sql, which uses its own connection.
''' </summary>
Public Class StartTests
    <Fact> Public Sub MainWindowShowsTheDatabaseTree()
        FreshDatabase()
        Sql("INSERT INTO Connections (Type, Name, Description) VALUES ('Folder', 'Servers', 'folder tip');")
        ' The folder above is expected to take ID 2 and this row ID 3, the node keys looked up
        ' below, so Parent_ID 2 nests this row under the folder.
        Sql("INSERT INTO Connections (Type, Name, Description, Computer, Parent_ID) VALUES ('VNC', 'Box', 'box tip', '127.0.0.1', 2);")
        Dim frm As NortaRex.frmMain = StartMain()
        Dim nodFolder As TreeNode = frm.tvwCons.Nodes("2")
        Assert.Equal(0, nodFolder.ImageIndex)
        Assert.Equal("folder tip", nodFolder.ToolTipText)
        Assert.Equal(3, nodFolder.Nodes("3").ImageIndex)
        Assert.Equal("Box", nodFolder.Nodes("3").Text)
        frm.Close()
    End Sub

    ' A row that fails to load (its folder is gone) leaves the shared connection closed.
    <Fact> Public Sub ARowThatFailsToLoadLeavesTheDatabaseClosed()
        FreshDatabase()
        StartMain()
        ' Added after startup and pointing at a Parent_ID with no row, so only the explicit
        ' refresh meets it.
        Sql("INSERT INTO Connections (Type, Name, Computer, Parent_ID) VALUES ('VNC', 'Box', '127.0.0.1', 99);")
        Assert.ThrowsAny(Of Exception)(Sub() NortaRex.modFunctions.refreshConnections())
        Assert.Equal(ConnectionState.Closed, NortaRex.modGlobal.cnnDB.State)
    End Sub
End Class

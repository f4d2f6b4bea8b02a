''' <summary>
''' BrideMex's two import jobs and its Previous, through its frmMain's pages on a fresh database,
''' and the wizard closing itself when the database can't be opened.
''' </summary>
Public Class BrideMexTests
    Implements IDisposable

    Private Const strSessions As String = "Software\SimonTatham\PuTTY\Sessions\"
    Private lstAdded As New List(Of String)
    Private frmWizard As BrideMex.frmMain

    Public Sub New()
        Support.FreshDatabase()
        BrideMex.modGlobal.intPage = 1
        ' Closing the shared connection leaves the wizard to open the fresh database itself when
        ' shown, which the last test relies on to make that open fail.
        BrideMex.modGlobal.cnnDB.Close()
        ' A default form instance that has been disposed is replaced by a new one on access, so
        ' each test gets a live wizard even after an earlier one closed itself.
        frmWizard = BrideMex.My.MyProject.Forms.frmMain
    End Sub

    ''' <summary>Removes the PuTTY sessions this test put into the registry.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each strName As String In lstAdded
            ' Passing False makes a key that is already gone no error.
            Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(strSessions & strName, False)
        Next
    End Sub

    Private Sub AddSession(ByVal strName As String, ByVal strHost As String, ByVal intPort As Integer, ByVal strProtocol As String)
        ' Only names absent before the call are recorded, so Dispose never deletes a session that
        ' existed before the test.
        If Microsoft.Win32.Registry.CurrentUser.OpenSubKey(strSessions & strName) Is Nothing Then lstAdded.Add(strName)
        Dim keySession As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(strSessions & strName)
        ' With no host the key stays empty, which is how the Default Settings session is written
        ' here, and the list must not show it.
        If strHost IsNot Nothing Then
            keySession.SetValue("HostName", strHost)
            ' An Integer is written as a REG_DWORD, the type PuTTY itself uses for this value.
            keySession.SetValue("PortNumber", intPort)
            keySession.SetValue("Protocol", strProtocol)
        End If
        keySession.Close()
    End Sub

    ''' <summary>An old Remote Desktops 1.1.0.1 database (an SQLite file here) at its default place.</summary>
    Private Sub MakeOldDatabase(ByVal strRows As String)
        Dim strPath As String = IO.Path.Combine(IO.Path.GetDirectoryName(Support.DatabasePath), "TreeView.mdb")
        Using cnn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & strPath)
            cnn.Open()
            ' strRows follows the CREATE TABLE in the same command text, and SQLite runs the
            ' statements in order, so the rows go in right after the table is made.
            Using cmd As New Mono.Data.Sqlite.SqliteCommand("CREATE TABLE TreeView (type TEXT, name TEXT, description TEXT, " & _
                    "address TEXT, user TEXT, password TEXT, domain TEXT, port INTEGER, console INTEGER, audio INTEGER, " & _
                    "printer INTEGER, smartcard INTEGER, serial INTEGER, diskdrives INTEGER); " & strRows, cnn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Private Sub NextClick()
        frmWizard.cmdNextFinish.PerformClick()
        Support.Pump(100)
    End Sub

    Private Sub FinishClick()
        ' The handler is set before the click so the modal box that Finish shows is answered with
        ' OK instead of blocking the test.
        Support.OnDialog(Sub(frm) frm.DialogResult = DialogResult.OK)
        NextClick()
    End Sub

    <Fact>
    Public Sub Imports1101SystemRowsIntoTheChosenFolder()
        Support.Sql("INSERT INTO Connections (Type, Name) VALUES ('Folder', 'Servers');")
        Dim intFolder As Integer = CInt(Support.Scalar("SELECT ID FROM Connections WHERE Name='Servers';"))
        ' "L6GSvdm/J80=" is "S3cret!" encrypted as 1.1.0.1 did (key "1234!@#$", BrideMex's Decrypt IV).
        MakeOldDatabase("INSERT INTO TreeView VALUES ('folder', 'Old folder', '', '', '', '', '', 0, 0, 0, 0, 0, 0, 0); " & _
                        "INSERT INTO TreeView VALUES ('system', 'dc01', 'Domain controller', '127.0.0.1', 'admin', 'L6GSvdm/J80=', 'CORP', 3390, 1, 0, 1, 0, 0, 1); " & _
                        "INSERT INTO TreeView VALUES ('system', 'web01', '', 'localhost', 'web', '', '', 3389, 0, 2, 0, 1, 1, 0); " & _
                        "INSERT INTO TreeView VALUES ('system', 'nul01', NULL, 'host', 'x', 'garbage', '', 3389, 0, 0, 0, 0, 0, 0);")
        frmWizard.Show()
        frmWizard.rab1101.Checked = True
        NextClick()
        Assert.EndsWith("\BrimeRen Remote Desktops\TreeView.mdb", frmWizard.txtSourceDatabaseFile.Text)
        NextClick()
        Assert.Equal({"Root (No Folder)", "Servers (id=" & intFolder & ")"}, frmWizard.cboFolders.Items.Cast(Of String)())
        frmWizard.cboFolders.SelectedIndex = 1
        FinishClick()

        Assert.Equal("BrimeRen Remote Desktops Import Wizard - Information:|Imported 3 connections", Support.Dialogs.Single())
        Assert.Equal(3L, Support.Scalar("SELECT COUNT(*) FROM Connections WHERE Type='RDP' AND Parent_ID=" & intFolder & ";"))
        Assert.Equal("127.0.0.1|admin|CORP|3390", Support.Scalar("SELECT Computer || '|' || UserName || '|' || Domain || '|' || RDPPort FROM Connections WHERE Name='dc01';"))
        Assert.Equal("S3cret!", NortaRex.modFunctions.Decrypt(Support.Scalar("SELECT Password FROM Connections WHERE Name='dc01';"), "!r3m0t3@"))
        Assert.Equal("", Support.Scalar("SELECT Password FROM Connections WHERE Name='web01';"))
        ' A NULL description comes in empty, and a password that can't be decrypted as none.
        Assert.Equal("|", Support.Scalar("SELECT Description || '|' || Password FROM Connections WHERE Name='nul01';"))
    End Sub

    <Fact>
    Public Sub A1101SourceWithoutConnectionsLeavesTheDatabaseAsItWas()
        MakeOldDatabase("INSERT INTO TreeView (type, name) VALUES ('folder', 'Old folder');")
        frmWizard.Show()
        frmWizard.rab1101.Checked = True
        NextClick()
        NextClick()
        FinishClick()

        Assert.Equal("BrimeRen Remote Desktops Import Wizard - Information:|Selected Remote Desktops 1.1.0.1 Database has no connections.", Support.Dialogs.Single())
        Assert.True(frmWizard.IsDisposed)
        ' As the test's name says, this single row is what the fresh database held before the
        ' wizard ran.
        Assert.Equal(1L, Support.Scalar("SELECT COUNT(*) FROM Connections;"))
    End Sub

    <Fact>
    Public Sub ImportsTheCheckedPuTTYSessions()
        AddSession("Default%20Settings", Nothing, 0, Nothing)
        AddSession("bmx%20ssh", "127.0.0.1", 2222, "ssh")
        AddSession("bmx-telnet", "localhost", 2323, "telnet")
        Support.Sql("INSERT INTO Connections (Type, Name) VALUES ('Folder', 'Linux');")
        frmWizard.Show()
        frmWizard.rabPuTTY.Checked = True
        NextClick()
        ' The list shows names with PuTTY's %20 escape undone, so the session stored as bmx%20ssh
        ' appears as bmx ssh.
        Dim lstNames As List(Of String) = frmWizard.lvwPuTTY.Items.Cast(Of ListViewItem).Select(Function(itm) itm.Text).ToList()
        Assert.Contains("bmx ssh", lstNames)
        Assert.DoesNotContain("default settings", lstNames.Select(Function(strName) strName.ToLower()))
        ' Next stays disabled while no session is checked; Select All and Select None switch it on
        ' and off.
        Assert.False(frmWizard.cmdNextFinish.Enabled)
        frmWizard.cmdSelectAll.PerformClick()
        Assert.True(frmWizard.cmdNextFinish.Enabled)
        frmWizard.cmdSelectNone.PerformClick()
        Assert.False(frmWizard.cmdNextFinish.Enabled)
        For Each itm As ListViewItem In frmWizard.lvwPuTTY.Items
            ' Checking only the bmx sessions keeps any other PuTTY sessions on this machine out of
            ' the import, so exactly 2 are expected.
            itm.Checked = itm.Text.StartsWith("bmx")
        Next
        Assert.True(frmWizard.cmdNextFinish.Enabled)
        NextClick()
        frmWizard.cboFolders.SelectedIndex = 1
        FinishClick()

        Assert.Equal("BrimeRen Remote Desktops Import Wizard - Information:|Imported 2 connections.", Support.Dialogs.Single())
        Dim strFolder As String = Support.Scalar("SELECT ID FROM Connections WHERE Name='Linux';").ToString()
        ' ssh comes in as TerminalType 2 and telnet as 0, each with its session's port, under the
        ' Linux folder.
        Assert.Equal("127.0.0.1|2|2222|" & strFolder, Support.Scalar("SELECT Computer || '|' || TerminalType || '|' || TerminalPort || '|' || Parent_ID FROM Connections WHERE Type='Terminal' AND Name='bmx ssh';"))
        Assert.Equal("localhost|0|2323|" & strFolder, Support.Scalar("SELECT Computer || '|' || TerminalType || '|' || TerminalPort || '|' || Parent_ID FROM Connections WHERE Type='Terminal' AND Name='bmx-telnet';"))
    End Sub

    <Fact>
    Public Sub PreviousOnThePuTTYDestinationGoesBackToTheList()
        AddSession("bmx-raw", "127.0.0.1", 7000, "raw")
        frmWizard.Show()
        frmWizard.rabPuTTY.Checked = True
        NextClick()
        frmWizard.lvwPuTTY.Items.Cast(Of ListViewItem).First(Function(itm) itm.Text = "bmx-raw").Checked = True
        NextClick()
        frmWizard.cmdPrevious.PerformClick()

        Assert.True(frmWizard.fraPuTTY.Visible)
        Assert.False(frmWizard.fraDestination.Visible)
        Assert.Equal("Next", frmWizard.cmdNextFinish.Text)
        ' Going back shows the list page again, numbered 4 in the wizard, with the button reading
        ' Next.
        Assert.Equal(4, BrideMex.modGlobal.intPage)
    End Sub

    <Fact>
    Public Sub ClosesItselfWhenTheDatabaseCannotBeOpened()
        IO.File.Delete(Support.DatabasePath)
        ' With the file deleted, the wizard's open fails on Show; this handler answers the
        ' critical error box so the form can close itself.
        Support.OnDialog(Sub(frm) frm.DialogResult = DialogResult.OK)
        frmWizard.Show()
        Support.Pump(300)

        Assert.True(frmWizard.IsDisposed)
        Assert.StartsWith("BrimeRen Remote Desktops - Critical Error:|An error occured while trying to open the Connections Database.", Support.Dialogs.Single())
    End Sub
End Class

''' <summary>
''' frmMain's tree, the jobs that manage connections, and the File, Tools and Help menus, each through
''' frmMain as My.Application starts it, on a fresh database.
''' </summary>
Public Class MainTests

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts on a fresh database.
    ''' </summary>
    Public Sub New()
        Support.FreshDatabase()
    End Sub

    ' Adds a row of the type (a connection to 127.0.0.1) and returns its ID.
    Private Shared Function Add(ByVal strType As String, ByVal strName As String, Optional ByVal strParent As String = "0") As String
        ' Parent_ID defaults to "0", which makes a root row. The parent goes into the SQL
        ' unquoted, so it must be a numeric ID given as text.
        Support.Sql("INSERT INTO Connections (Type, Name, Computer, WebURL, Parent_ID) VALUES ('" & strType & "', '" & strName & "', '127.0.0.1', '127.0.0.1', " & strParent & ");")
        ' The newest row has the highest ID, so MAX(ID) is the row just inserted, as long as
        ' nothing else inserts in between.
        Return Support.Scalar("SELECT MAX(ID) FROM Connections;").ToString()
    End Function

    ''' <summary>
    ''' Tree nodes are named by connection ID. Find searches every level, and FirstOrDefault gives
    ''' Nothing when no node has that ID; the import test waits on exactly that.
    ''' </summary>
    Private Shared Function Node(ByVal frm As NortaRex.frmMain, ByVal strID As String) As TreeNode
        Return frm.tvwCons.Nodes.Find(strID, True).FirstOrDefault()
    End Function

    ''' <summary>
    ''' Collects, depth first, every TextBox and every editable ComboBox under the control. A
    ''' DropDown combo takes typed text and a DropDownList does not. Boxes(ctl) here is the
    ''' recursive call, so nested panels are searched too.
    ''' </summary>
    Private Shared Function Boxes(ByVal ctlParent As Control) As List(Of Control)
        Boxes = New List(Of Control)
        For Each ctl As Control In ctlParent.Controls
            If TypeOf ctl Is TextBox OrElse (TypeOf ctl Is ComboBox AndAlso CType(ctl, ComboBox).DropDownStyle = ComboBoxStyle.DropDown) Then Boxes.Add(ctl)
            Boxes.AddRange(Boxes(ctl))
        Next
    End Function

    ' Types the text into every box of the dialog (an InputBox, a file dialog, the master password form) and accepts it.
    Private Shared Function Answer(ByVal strText As String) As Action(Of Form)
        ' Every box gets the same text, so this reply suits dialogs that take one value. The form
        ' must have an AcceptButton set, or PerformClick is called on Nothing.
        Return Sub(frm)
                   For Each ctl As Control In Boxes(frm)
                       ctl.Text = strText
                   Next
                   frm.AcceptButton.PerformClick()
               End Sub
    End Function

    ''' <summary>
    ''' Setting DialogResult on a modal form closes it with that result, as clicking Yes, No or OK
    ''' would.
    ''' </summary>
    Private Shared Function Reply(ByVal dlgResult As DialogResult) As Action(Of Form)
        Return Sub(frm) frm.DialogResult = dlgResult
    End Function

    ' Raises a control's event through its protected On<Event> method, as a mouse or the keyboard would.
    Private Shared Sub Raise(ByVal obj As Object, ByVal strEvent As String, ByVal args As EventArgs)
        ' GetMethod asks for the overload whose single parameter is exactly the runtime type of
        ' args, e.g. OnMouseDown(MouseEventArgs). A mismatch gives Nothing, and the Invoke then
        ' fails.
        obj.GetType().GetMethod("On" & strEvent, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {args.GetType()}, Nothing).Invoke(obj, {args})
    End Sub

    ''' <summary>
    ''' Checks the condition, pumping for 50 ms between checks, for at most about 10 seconds. It
    ''' checks once more after the loop and returns False on timeout instead of throwing, so callers
    ''' wrap it in Assert.True.
    ''' </summary>
    Private Shared Function WaitFor(ByVal fncDone As Func(Of Boolean)) As Boolean
        Dim sw As Stopwatch = Stopwatch.StartNew()
        Do Until fncDone() OrElse sw.ElapsedMilliseconds > 10000
            Support.Pump(50)
        Loop
        Return fncDone()
    End Function

    '--- the tree and the jobs that manage connections ---

    <Fact>
    Public Sub AddFolderAddsAFolderAtTheRoot()
        Dim frm = Support.StartMain()
        Support.OnDialog(Answer("Servers"))
        frm.mnuMainConnectionsAddFolder.PerformClick()
        ' The folder must be a root row (Parent_ID=0) with the name typed in.
        Dim strID As String = Support.Scalar("SELECT ID FROM Connections WHERE Type='Folder' AND Name='Servers' AND Parent_ID=0;").ToString()
        Assert.Equal(0, Node(frm, strID).ImageIndex)
    End Sub

    <Fact>
    Public Sub EmptyFolderNameAddsNothing()
        Dim frm = Support.StartMain()
        Support.OnDialog(Answer(""))
        ' The toolbar button runs the same job as the menu item above; an empty name must leave no
        ' folder row.
        frm.tbrMainAddFolder.PerformClick()
        ' COUNT comes back as a Long, so the expected value is 0L; an Integer 0 would not compare
        ' equal to it.
        Assert.Equal(0L, Support.Scalar("SELECT COUNT(*) FROM Connections WHERE Type='Folder';"))
    End Sub

    <Fact>
    Public Sub FolderPropertiesEditNameAndDescription()
        Dim strID = Add("Folder", "Servers")
        Dim frm = Support.StartMain()
        frm.tvwCons.SelectedNode = Node(frm, strID)
        ' Handlers are taken in the order they were queued: the first answers the name prompt and
        ' the second the description prompt, as the expected "Hosts|the hosts" shows.
        Support.OnDialog(Answer("Hosts"))
        Support.OnDialog(Answer("the hosts"))
        frm.ctxFolderProperties.PerformClick()
        Assert.Equal("Hosts|the hosts", Support.Scalar("SELECT Name || '|' || Description FROM Connections WHERE ID=" & strID & ";"))
        ' The description also becomes the node's tooltip.
        Assert.Equal("the hosts", Node(frm, strID).ToolTipText)
    End Sub

    <Fact>
    Public Sub DeleteFolderDeletesItsConnections()
        Dim strID = Add("Folder", "Servers")
        Add("VNC", "Inside", strID)
        Dim strRoot = Add("VNC", "Outside")
        Dim frm = Support.StartMain()
        frm.tvwCons.SelectedNode = Node(frm, strID)
        Support.OnDialog(Reply(DialogResult.Yes))
        frm.ctxFolderDelete.PerformClick()
        ' Rows of type Defaults are left out. Of the three rows added, only the root connection
        ' may remain, so the connection inside the folder went with it.
        Assert.Equal(CLng(strRoot), Support.Scalar("SELECT GROUP_CONCAT(ID) FROM Connections WHERE Type<>'Defaults';"))
        ' The tree keeps one root node, the outside connection.
        Assert.Equal(1, frm.tvwCons.Nodes.Count)
    End Sub

    <Fact>
    Public Sub AddConnectionGoesIntoTheFolderOfTheSelection()
        Dim strFolder = Add("Folder", "Servers")
        Dim strID = Add("RDP", "Box", strFolder)
        Dim frm = Support.StartMain()
        ' A connection inside the folder is selected, not the folder itself.
        frm.tvwCons.SelectedNode = Node(frm, strID)
        ' Set to a nonzero value first, so the last assert proves the Add job resets it.
        NortaRex.modGlobal.intKey = 5
        Dim frmShown As Form = Nothing
        ' The handler records which form opened and closes it without saving.
        Support.OnDialog(Sub(frmAdd)
                             frmShown = frmAdd
                             frmAdd.Close()
                         End Sub)
        frm.tbrMainAddConnection.PerformClick()
        Assert.IsType(Of NortaRex.frmAdd)(frmShown)
        ' The new connection's parent is the folder that holds the selected connection.
        Assert.Equal(CInt(strFolder), NortaRex.modGlobal.intParent)
        Assert.Equal(0, NortaRex.modGlobal.intKey)
    End Sub

    <Fact>
    Public Sub PropertiesOpenTheFormOfTheType()
        Dim strID = Add("VNC", "Box")
        Dim frm = Support.StartMain()
        frm.tvwCons.SelectedNode = Node(frm, strID)
        Dim frmShown As Form = Nothing
        Support.OnDialog(Sub(frmProps)
                             frmShown = frmProps
                             frmProps.Close()
                         End Sub)
        frm.mnuMainConnectionsProperties.PerformClick()
        Assert.IsType(Of NortaRex.frmVNCProperties)(frmShown)
        ' The caption joins the type's title and the connection's name.
        Assert.Equal("VNC Connection Properties - Box", frmShown.Text)
    End Sub

    <Fact>
    Public Sub DeleteAnsweredNoKeepsTheConnection()
        Dim strID = Add("Terminal", "Box")
        Dim frm = Support.StartMain()
        frm.tvwCons.SelectedNode = Node(frm, strID)
        Support.OnDialog(Reply(DialogResult.No))
        frm.ctxTerminalDelete.PerformClick()
        ' Dialogs records each dialog as its caption and text joined by "|". Single also proves
        ' that only one dialog opened.
        Assert.Equal("BrimeRen Remote Desktops - Delete Connection|Delete the connection 'Box'?", Support.Dialogs.Single())
        Assert.Equal(1L, Support.Scalar("SELECT COUNT(*) FROM Connections WHERE ID=" & strID & ";"))
    End Sub

    <Fact>
    Public Sub DeleteAnsweredYesRemovesTheConnection()
        Dim strID = Add("HTTP", "Box")
        Dim frm = Support.StartMain()
        frm.tvwCons.SelectedNode = Node(frm, strID)
        Support.OnDialog(Reply(DialogResult.Yes))
        frm.tbrMainDelete.PerformClick()
        Assert.Equal(0L, Support.Scalar("SELECT COUNT(*) FROM Connections WHERE ID=" & strID & ";"))
        Assert.Equal(0, frm.tvwCons.Nodes.Count)
    End Sub

    <Fact>
    Public Sub DefaultsOpenTheDefaultsRowOfTheType()
        Dim frm = Support.StartMain()
        Support.OnDialog(Sub(frmProps) frmProps.Close())
        frm.mnuMainToolsDefaultsTerminal.PerformClick()
        ' The Defaults row is shown under the name "[Defaults]".
        Assert.StartsWith("Terminal Connection Properties - [Defaults]|", Support.Dialogs.Single())
        ' The flag is back to False once the form has closed.
        Assert.False(NortaRex.modGlobal.bolDefaults)
    End Sub

    <Fact>
    Public Sub ExpandAllAndCollapseAll()
        Dim strID = Add("Folder", "Servers")
        Add("VNC", "Box", strID)
        Dim frm = Support.StartMain()
        frm.tbrMainExpand.PerformClick()
        Assert.True(Node(frm, strID).IsExpanded)
        ' Expand comes from the toolbar and Collapse from the root's context menu; both act on the
        ' whole tree.
        frm.ctxRootCollapse.PerformClick()
        Assert.False(Node(frm, strID).IsExpanded)
    End Sub

    <Fact>
    Public Sub RefreshReadsTheDatabaseAgain()
        Dim frm = Support.StartMain()
        ' The row is added after the form has loaded, so only a reread of the database can show
        ' it.
        Dim strID = Add("VNC", "Box")
        frm.mnuMainConnectionsRefresh.PerformClick()
        Assert.Equal(3, Node(frm, strID).ImageIndex)
    End Sub

    <Fact>
    Public Sub RightClickSelectsTheClickedNode()
        Add("VNC", "First")
        Dim strID = Add("VNC", "Second")
        Dim frm = Support.StartMain()
        ' Bounds are in the tree's client coordinates, the same ones MouseDown takes. Moving 2
        ' pixels in puts the click inside the node.
        Dim rctNode As Drawing.Rectangle = Node(frm, strID).Bounds
        Raise(frm.tvwCons, "MouseDown", New MouseEventArgs(MouseButtons.Right, 1, rctNode.X + 2, rctNode.Y + 2, 0))
        Assert.Equal(strID, frm.tvwCons.SelectedNode.Name)
    End Sub

    <Fact>
    Public Sub DoubleClickConnects()
        Dim strID = Add("HTTP", "Site")
        Dim frm = Support.StartMain()
        Raise(frm.tvwCons, "NodeMouseDoubleClick", New TreeNodeMouseClickEventArgs(Node(frm, strID), MouseButtons.Left, 2, 0, 0))
        ' The session tab is named by the connection's ID.
        Assert.Equal(strID, frm.tabSess.SelectedTab.Name)
    End Sub

    <Fact>
    Public Sub DragMovesIntoAFolderAndBackToTheRoot()
        Dim strFolder = Add("Folder", "Servers")
        Dim strID = Add("VNC", "Box")
        Dim frm = Support.StartMain()
        ' DragEventArgs carries screen coordinates, so the point 2 pixels inside the folder node
        ' is converted with PointToScreen.
        Dim ptFolder As Drawing.Point = frm.tvwCons.PointToScreen(Node(frm, strFolder).Bounds.Location + New Drawing.Size(2, 2))
        ' The dragged data is the TreeNode itself, wrapped in a DataObject; the target is found
        ' from the point.
        Raise(frm.tvwCons, "DragDrop", New DragEventArgs(New DataObject(Node(frm, strID)), 0, ptFolder.X, ptFolder.Y, DragDropEffects.Move, DragDropEffects.Move))
        Assert.Equal(CLng(strFolder), Support.Scalar("SELECT Parent_ID FROM Connections WHERE ID=" & strID & ";"))
        Assert.Equal(strFolder, Node(frm, strID).Parent.Name)
        ' A point 5 pixels in from the bottom left of the client area lies below both nodes, where
        ' no node is, so the drop returns the connection to the root.
        Dim ptEmpty As Drawing.Point = frm.tvwCons.PointToScreen(New Drawing.Point(5, frm.tvwCons.ClientSize.Height - 5))
        Raise(frm.tvwCons, "DragDrop", New DragEventArgs(New DataObject(Node(frm, strID)), 0, ptEmpty.X, ptEmpty.Y, DragDropEffects.Move, DragDropEffects.Move))
        Assert.Equal(0L, Support.Scalar("SELECT Parent_ID FROM Connections WHERE ID=" & strID & ";"))
    End Sub

    <Fact>
    Public Sub MasterPasswordIsAskedAtTheNextStartAndAWrongOneRefused()
        Add("VNC", "Box")
        Dim frm = Support.StartMain()
        Support.OnDialog(Answer("master"))
        frm.tbrMainMaster.PerformClick()
        ' The setting holds the entered password encrypted with the key these tests share, not the
        ' plain text.
        Assert.Equal(NortaRex.modFunctions.Encrypt("master", "!r3m0t3@"), NortaRex.My.MySettings.Default.MasterPassword)
        frm.Close()
        ' Cleared, so the next start asks for the password again.
        NortaRex.modGlobal.bolLoggedIn = False
        Support.OnDialog(Sub(frmLogin)
                             ' The OK reply is queued for the message box that the wrong password
                             ' brings up.
                             Support.OnDialog(Reply(DialogResult.OK))
                             ' Posted, since the dialog timer doesn't tick again until this handler returns.
                             frmLogin.BeginInvoke(New MethodInvoker(Sub()
                                                                        Answer("wrong")(frmLogin)
                                                                        frmLogin.CancelButton.PerformClick()
                                                                    End Sub))
                         End Sub)
        frm = Support.StartMain()
        ' This is the third dialog of the test, after the master password form and the login form.
        Assert.Equal("BrimeRen Remote Desktops - Exclamation:|The Master Password is not correct.", Support.Dialogs(2))
        ' With the login cancelled, no connections are loaded.
        Assert.Equal(0, frm.tvwCons.Nodes.Count)
    End Sub

    <Fact>
    Public Sub SearchSelectsTheFirstMatchAndEnterConnects()
        Add("VNC", "Alpha")
        Dim strID = Add("HTTP", "Intranet")
        Dim frm = Support.StartMain()
        frm.mnuMainConnectionsSearch.PerformClick()
        ' Pumping lets the menu's work on the search box finish before its text is checked.
        Support.Pump(100)
        Assert.Equal("", frm.tbrMainSearch.Text)
        frm.tbrMainSearch.Text = "NET"
        ' Any key but Enter runs the search on the typed text. "NET" matches "Intranet" regardless
        ' of case, and does not match "Alpha".
        Raise(frm.tbrMainSearch, "KeyUp", New KeyEventArgs(Keys.T))
        Assert.Equal(strID, frm.tvwCons.SelectedNode.Name)
        ' Selecting a match by search opens no session.
        Assert.Equal(0, frm.tabSess.TabCount)
        Raise(frm.tbrMainSearch, "KeyUp", New KeyEventArgs(Keys.Enter))
        Assert.Equal(strID, frm.tabSess.SelectedTab.Name)
    End Sub

    '--- the File, Tools and Help menus ---

    <Fact>
    Public Sub BackupThenRestoreGivesTheDatabaseBack()
        Dim strID = Add("VNC", "Box")
        ' The backup file sits next to the test database.
        Dim strBackup As String = IO.Path.Combine(IO.Path.GetDirectoryName(Support.DatabasePath), "saved.bak")
        Dim frm = Support.StartMain()
        Support.OnDialog(Answer(strBackup))
        frm.mnuMainFileBackup.PerformClick()
        ' The row is deleted behind the program's back and the tree is reread, so only the restore
        ' can bring the row back.
        Support.Sql("DELETE FROM Connections WHERE ID=" & strID & ";")
        frm.mnuMainConnectionsRefresh.PerformClick()
        ' The restore first asks for the file and then for a Yes confirmation, so the two replies
        ' are queued in that order.
        Support.OnDialog(Answer(strBackup))
        Support.OnDialog(Reply(DialogResult.Yes))
        frm.tbrMainRestore.PerformClick()
        Assert.Equal("Box", Support.Scalar("SELECT Name FROM Connections WHERE ID=" & strID & ";"))
        Assert.NotNull(Node(frm, strID))
    End Sub

    <Fact>
    Public Sub ToolbarPingAndAlignmentSurviveReopening()
        Dim frm = Support.StartMain()
        ' Each click changes one setting: the toolbar is hidden, ping is no longer required, and
        ' tabs are aligned left.
        frm.mnuMainToolsToolbar.PerformClick()
        frm.mnuMainToolsPing.PerformClick()
        frm.mnuMainToolsAlgnLeft.PerformClick()
        Assert.False(frm.tbrMain.Visible)
        frm.Close()
        ' Reopened, the form must read all three back from the saved settings.
        frm = Support.StartMain()
        Assert.False(frm.tbrMain.Visible)
        Assert.False(frm.mnuMainToolsToolbar.Checked)
        Assert.False(frm.mnuMainToolsPing.Checked)
        Assert.False(NortaRex.My.MySettings.Default.RequirePing)
        Assert.Equal(TabAlignment.Left, frm.tabSess.Alignment)
        Assert.True(frm.mnuMainToolsAlgnLeft.Checked)
        Assert.False(frm.mnuMainToolsAlgnTop.Checked)
    End Sub

    ' A setting that was only read is saved on exit with its value, so the next start reads its default.
    <Fact>
    Public Sub SettingsSavedOnExitReadBackTheirDefaults()
        With NortaRex.My.MySettings.Default
            Assert.True(.RequirePing)
            For Each value As Configuration.SettingsPropertyValue In .PropertyValues
                value.SerializedValue = Nothing ' as a first start finds them: in no user.config yet
            Next
            ' This is the only value given here; it must survive Save and Reload alongside the
            ' defaults.
            .TabAlignment = 2
            .Save()
            .Reload()
            Assert.Equal("255.255.255.255", .WoLAddress)
            Assert.Equal("https://example.com/", .Website)
            Assert.Equal(1, .Pings)
            Assert.True(.RequirePing)
            Assert.Equal(2, .TabAlignment)
        End With
    End Sub

    <Fact>
    Public Sub ExitClosesTheWindowWhichReopensWhereItWas()
        Dim frm = Support.StartMain()
        frm.Bounds = New Drawing.Rectangle(40, 30, 700, 500)
        ' Exit disposes the form, and the bounds it had are saved and restored at the next start.
        frm.mnuMainFileExit.PerformClick()
        Assert.True(frm.IsDisposed)
        frm = Support.StartMain()
        Assert.Equal(New Drawing.Rectangle(40, 30, 700, 500), frm.Bounds)
    End Sub

    <Fact>
    Public Sub ImportWizardStartsBrideMexAndRefreshesWhenItEnds()
        Dim frm = Support.StartMain()
        frm.mnuMainToolsImportWizard.PerformClick()
        Try
            ' On Linux, /proc/<pid>/cmdline holds a process's command line, so this waits until
            ' the started process is running the wizard's executable.
            Assert.True(WaitFor(Function() IO.File.ReadAllText("/proc/" & frm.prcWizard.Id & "/cmdline").Contains("BrideMex.exe")))
            ' A row is added while the wizard runs, then the wizard is killed, so the refresh on
            ' its exit must show the new row.
            Dim strID = Add("VNC", "Imported")
            frm.prcWizard.Kill()
            Assert.True(WaitFor(Function() Node(frm, strID) IsNot Nothing))
        Finally
            ' This runs even when an assert fails, so no wizard process outlives the test.
            If Not frm.prcWizard.HasExited Then frm.prcWizard.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub HelpShowsTheIndexAndTheReleaseNotes()
        Dim frm = Support.StartMain()
        ' Each help dialog gets its OK reply queued just before its menu item is clicked.
        Support.OnDialog(Reply(DialogResult.OK))
        frm.mnuMainIndex.PerformClick()
        Support.OnDialog(Reply(DialogResult.OK))
        frm.mnuMainHelpRelease.PerformClick()
        ' Caption and text both begin with the same title.
        Assert.StartsWith("BrimeRen Remote Desktops - Help|BrimeRen Remote Desktops - Help", Support.Dialogs(0))
        Assert.StartsWith("BrimeRen Remote Desktops - Release Notes|BrimeRen Remote Desktops - Release Notes", Support.Dialogs(1))
    End Sub

    <Fact>
    Public Sub WebsiteOpensTheAddressOfTheSetting()
        Dim strOpener As String = IO.Path.Combine(IO.Path.GetDirectoryName(Support.DatabasePath), "xdg-open")
        ' The script writes its first argument to "<script path>.opened". Echo adds a trailing
        ' line feed, hence the vbLf in the expected text.
        IO.File.WriteAllText(strOpener, "#!/bin/sh" & vbLf & "echo ""$1"" > ""$0.opened""" & vbLf)
        Process.Start("chmod", "+x """ & strOpener & """").WaitForExit()
        ' Putting the script's folder first in PATH makes it the xdg-open that is found.
        Environment.SetEnvironmentVariable("PATH", IO.Path.GetDirectoryName(strOpener) & IO.Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
        Support.StartMain().mnuMainHelpWebsite.PerformClick()
        ' The opener runs as its own process, so the test waits for the file.
        Assert.True(WaitFor(Function() IO.File.Exists(strOpener & ".opened")))
        Assert.Equal(NortaRex.My.MySettings.Default.Website & vbLf, IO.File.ReadAllText(strOpener & ".opened"))
    End Sub

    <Fact>
    Public Sub AboutBoxesShowNameAndVersion()
        Dim frm = Support.StartMain()
        ' One OK reply is queued before each click, so Dialogs holds the four boxes in click
        ' order.
        For Each mnuItem In {frm.mnuMainAbout, frm.mnuMainHelpMSTSCLIB, frm.mnuMainHelpAboutVNCSharp, frm.mnuMainHelpAboutPuTTY}
            Support.OnDialog(Reply(DialogResult.OK))
            mnuItem.PerformClick()
        Next
        Assert.Equal("BrimeRen Remote Desktops - About|BrimeRen Remote Desktops" & vbNewLine & "Version 1.0.0.0" & vbNewLine & "Copyright © BrimeRen", Support.Dialogs(0))
        Assert.StartsWith("BrimeRen Remote Desktops - About AxMSTSCLib|AxMSTSCLib" & vbNewLine & "Version ", Support.Dialogs(1))
        Assert.StartsWith("BrimeRen Remote Desktops - About VncSharp|VncSharp" & vbNewLine & "Version ", Support.Dialogs(2))
        Assert.EndsWith("putty.exe", Support.Dialogs(3))
    End Sub
End Class

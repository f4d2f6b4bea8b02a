''' <summary>
''' The main window: the tree of folders and connections, the tabs of open sessions, and the menus,
''' toolbar and context menus that act on them.
''' </summary>
Public Class frmMain

    '-------------------------------------------------------------------------------------------------------------------
    ' Friend Process prcWizard
    '
    ' description:  The running Import Wizard (BrideMex); the tree is refreshed when it exits
    '-------------------------------------------------------------------------------------------------------------------
    Friend WithEvents prcWizard As Process

    '-------------------------------------------------------------------------------------------------------------------
    ' Sub:          Form object Load
    '
    ' description:  Restores the last position, size, toolbar, ping and tab alignment settings, checks for the
    '               master password and the RDP client, loads the tree and starts the connect on start timer unless the
    '               login was cancelled
    '-------------------------------------------------------------------------------------------------------------------
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' A width of 0 means no position was saved yet, so the designer's size is kept.
        If My.Settings.MainWidth > 0 Then
            Me.Location = New Point(My.Settings.MainX, My.Settings.MainY)
            Me.Size = New Size(My.Settings.MainWidth, My.Settings.MainHeight)
        End If
        mnuMainToolsToolbar.Checked = My.Settings.ShowToolbar
        tbrMain.Visible = My.Settings.ShowToolbar
        mnuMainToolsPing.Checked = My.Settings.RequirePing
        ' The items are in the order of the TabAlignment values: Top, Bottom, Left, Right.
        mnuMainToolsAlgn_Click(mnuMainToolsAlignment.DropDownItems(My.Settings.TabAlignment), Nothing)

        bolUseMasterPassword = (My.Settings.MasterPassword <> "")
        Try
            Dim rdpTest As New AxMSTSCLib.AxMsRdpClient6NotSafeForScripting
            rdpTest.Dispose()
            bolRDPAllowed = True
        Catch ex As Exception
            bolRDPAllowed = False
        End Try

        refreshConnections()
        tmrStart.Enabled = bolLoggedIn Or Not bolUseMasterPassword
    End Sub

    '-------------------------------------------------------------------------------------------------------------------
    ' Sub:          tmrStart Tick
    '
    ' description:  Opens the connections marked to connect on startup, once, after the form is shown
    '-------------------------------------------------------------------------------------------------------------------
    Private Sub tmrStart_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrStart.Tick
        tmrStart.Enabled = False
        connectOnStart()
    End Sub

    '-------------------------------------------------------------------------------------------------------------------
    ' Sub:          Form object Closing
    '
    ' description:  Saves the position and size of this form, unless it is minimized or maximized
    '-------------------------------------------------------------------------------------------------------------------
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Me.WindowState = FormWindowState.Normal Then
            My.Settings.MainX = Me.Left
            My.Settings.MainY = Me.Top
            My.Settings.MainWidth = Me.Width
            My.Settings.MainHeight = Me.Height
        End If
        ' Every open session ends, in the tabs and in the detached windows.
        For Each tabPage As TabPage In tabSess.TabPages
            endSession(tabPage.Controls(0))
        Next
        For Each frmOpen As Form In Application.OpenForms.Cast(Of Form).ToList()
            If TypeOf frmOpen Is frmDetached Then endSession(frmOpen.Controls(0))
        Next
    End Sub

    '-------------------------------------------------------------------------------------------------------------------
    ' Sub:          tvwCons MouseDown
    '
    ' description:  A right click selects the clicked node (or none on the empty tree), as the context menus act
    '               on the selected node
    '-------------------------------------------------------------------------------------------------------------------
    Private Sub tvwCons_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tvwCons.MouseDown
        If e.Button = MouseButtons.Right Then
            tvwCons.SelectedNode = tvwCons.GetNodeAt(e.X, e.Y)
        End If
    End Sub

    '-------------------------------------------------------------------------------------------------------------------
    ' Sub:          tvwCons NodeMouseDoubleClick
    '
    ' description:  A double click on a connection connects it
    '-------------------------------------------------------------------------------------------------------------------
    Private Sub tvwCons_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvwCons.NodeMouseDoubleClick
        If e.Node.ImageIndex <> 0 Then
            tvwCons.SelectedNode = e.Node
            connect()
        End If
    End Sub

    '-------------------------------------------------------------------------------------------------------------------
    ' Sub:          tvwCons ItemDrag, DragEnter/DragOver and DragDrop
    '
    ' description:  A connection dragged onto a folder, or onto the empty tree for the root, is moved there
    '-------------------------------------------------------------------------------------------------------------------
    Private Sub tvwCons_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles tvwCons.ItemDrag
        If e.Item.ImageIndex <> 0 Then
            tvwCons.DoDragDrop(e.Item, DragDropEffects.Move)
        End If
    End Sub

    Private Sub tvwCons_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tvwCons.DragEnter, tvwCons.DragOver
        If e.Data.GetDataPresent(GetType(TreeNode)) Then
            e.Effect = DragDropEffects.Move
        End If
    End Sub

    Private Sub tvwCons_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tvwCons.DragDrop
        Dim tvwNode As TreeNode = e.Data.GetData(GetType(TreeNode))
        Dim tvwTarget As TreeNode = tvwCons.GetNodeAt(tvwCons.PointToClient(New Point(e.X, e.Y)))
        Dim intFolder As Integer = 0

        If tvwTarget IsNot Nothing Then
            ' Dropped onto a connection: nothing to move into
            If tvwTarget.ImageIndex <> 0 Then Exit Sub
            intFolder = tvwTarget.Name
        End If
        If openDatabase() Then
            sqlCommand = New SqlServerCe.SqlCeCommand("UPDATE Connections SET Parent_ID=@parent WHERE ID=@id;")
            sqlCommand.Parameters.AddWithValue("@parent", intFolder)
            sqlCommand.Parameters.AddWithValue("@id", CInt(tvwNode.Name))
            sqlCommand.Connection = cnnDB
            sqlCommand.ExecuteNonQuery()
            cnnDB.Close()
            refreshConnections()
        End If
    End Sub

    '-------------------------------------------------------------------------------------------------------------------
    ' Sub:          Add Folder
    '
    ' description:  Asks the name of a new folder and adds it at the root; an empty name (or Cancel) adds nothing
    '-------------------------------------------------------------------------------------------------------------------
    Private Sub mnuMainConnectionsAddFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainConnectionsAddFolder.Click, ctxRootAddFolder.Click, tbrMainAddFolder.Click
        Dim strName As String = InputBox("Name of the new folder:", "BrimeRen Remote Desktops - Add Folder")

        If strName.Length = 0 Then Exit Sub
        If openDatabase() Then
            sqlCommand = New SqlServerCe.SqlCeCommand("INSERT INTO Connections (Type, Name, Description, Parent_ID) VALUES ('Folder', @name, '', 0);")
            sqlCommand.Parameters.AddWithValue("@name", strName)
            sqlCommand.Connection = cnnDB
            sqlCommand.ExecuteNonQuery()
            cnnDB.Close()
            refreshConnections()
        End If
    End Sub

    '-------------------------------------------------------------------------------------------------------------------
    ' Sub:          Folder Properties
    '
    ' description:  Edits the name and description of the selected folder; an empty name (or Cancel) changes nothing
    '-------------------------------------------------------------------------------------------------------------------
    Private Sub ctxFolderProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxFolderProperties.Click
        Dim strName As String = InputBox("Name of the folder:", "BrimeRen Remote Desktops - Folder Properties", tvwCons.SelectedNode.Text)
        Dim strDescription As String

        If strName.Length = 0 Then Exit Sub
        strDescription = InputBox("Description of the folder:", "BrimeRen Remote Desktops - Folder Properties", tvwCons.SelectedNode.ToolTipText)
        If openDatabase() Then
            sqlCommand = New SqlServerCe.SqlCeCommand("UPDATE Connections SET Name=@name, Description=@description WHERE ID=@id;")
            sqlCommand.Parameters.AddWithValue("@name", strName)
            sqlCommand.Parameters.AddWithValue("@description", strDescription)
            sqlCommand.Parameters.AddWithValue("@id", CInt(tvwCons.SelectedNode.Name))
            sqlCommand.Connection = cnnDB
            sqlCommand.ExecuteNonQuery()
            cnnDB.Close()
            refreshConnections()
        End If
    End Sub

    '-------------------------------------------------------------------------------------------------------------------
    ' Sub:          Delete Folder
    '
    ' description:  After a Yes/No question, deletes the selected folder with the connections in it
    '-------------------------------------------------------------------------------------------------------------------
    Private Sub ctxFolderDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxFolderDelete.Click
        If MsgBox("Delete the folder '" & tvwCons.SelectedNode.Text & "' and all connections in it?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "BrimeRen Remote Desktops - Delete Folder") <> MsgBoxResult.Yes Then Exit Sub
        If openDatabase() Then
            sqlCommand = New SqlServerCe.SqlCeCommand("DELETE FROM Connections WHERE ID=@id OR Parent_ID=@id;")
            sqlCommand.Parameters.AddWithValue("@id", CInt(tvwCons.SelectedNode.Name))
            sqlCommand.Connection = cnnDB
            sqlCommand.ExecuteNonQuery()
            cnnDB.Close()
            refreshConnections()
        End If
    End Sub

    '-------------------------------------------------------------------------------------------------------------------
    ' Sub:          Add Connection
    '
    ' description:  Opens frmAdd for a new connection in the selected folder, or in the folder of the selected
    '               connection, or at the root when nothing is selected
    '-------------------------------------------------------------------------------------------------------------------
    Private Sub mnuMainConnectionsAddConnection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainConnectionsAddConnection.Click, ctxRootAddConnection.Click, ctxFolderAddConnection.Click, tbrMainAddConnection.Click
        intKey = 0
        bolDefaults = False
        intParent = 0
        If tvwCons.SelectedNode IsNot Nothing Then
            If tvwCons.SelectedNode.ImageIndex = 0 Then
                intParent = tvwCons.SelectedNode.Name
            ElseIf tvwCons.SelectedNode.Parent IsNot Nothing Then
                intParent = tvwCons.SelectedNode.Parent.Name
            End If
        End If
        frmAdd.ShowDialog()
    End Sub

    '-------------------------------------------------------------------------------------------------------------------
    ' Sub:          Properties
    '
    ' description:  Opens the properties form of the selected connection's type, or the folder properties
    '-------------------------------------------------------------------------------------------------------------------
    Private Sub mnuMainConnectionsProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainConnectionsProperties.Click, tbrMainProperties.Click, ctxRDPProperties.Click, ctxWebProperties.Click, ctxVNCProperties.Click, ctxTerminalProperties.Click
        If tvwCons.SelectedNode Is Nothing Then Exit Sub
        intKey = tvwCons.SelectedNode.Name
        bolDefaults = False
        Select Case tvwCons.SelectedNode.ImageIndex
            Case 0
                ctxFolderProperties_Click(sender, e)
            Case 1
                frmRDPProperties.ShowDialog()
            Case 2
                frmWebProperties.ShowDialog()
            Case 3
                frmVNCProperties.ShowDialog()
            Case 4
                frmTerminalProperties.ShowDialog()
        End Select
    End Sub

    '-------------------------------------------------------------------------------------------------------------------
    ' Sub:          Delete
    '
    ' description:  After a Yes/No question naming it, deletes the selected connection (or folder)
    '-------------------------------------------------------------------------------------------------------------------
    Private Sub mnuMainConnectionsDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainConnectionsDelete.Click, tbrMainDelete.Click, ctxRDPDelete.Click, ctxWebDelete.Click, ctxVNCDelete.Click, ctxTerminalDelete.Click
        If tvwCons.SelectedNode Is Nothing Then Exit Sub
        If tvwCons.SelectedNode.ImageIndex = 0 Then
            ctxFolderDelete_Click(sender, e)
            Exit Sub
        End If
        If MsgBox("Delete the connection '" & tvwCons.SelectedNode.Text & "'?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "BrimeRen Remote Desktops - Delete Connection") <> MsgBoxResult.Yes Then Exit Sub
        If openDatabase() Then
            sqlCommand = New SqlServerCe.SqlCeCommand("DELETE FROM Connections WHERE ID=@id;")
            sqlCommand.Parameters.AddWithValue("@id", CInt(tvwCons.SelectedNode.Name))
            sqlCommand.Connection = cnnDB
            sqlCommand.ExecuteNonQuery()
            cnnDB.Close()
            refreshConnections()
        End If
    End Sub

    '-------------------------------------------------------------------------------------------------------------------
    ' Sub:          Defaults
    '
    ' description:  Opens the properties form of the chosen type on the Defaults row
    '-------------------------------------------------------------------------------------------------------------------
    Private Sub mnuMainToolsDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainToolsDefaultsRDP.Click, mnuMainToolsDefaultsVNC.Click, mnuMainToolsDefaultsWeb.Click, mnuMainToolsDefaultsTerminal.Click
        bolDefaults = True
        If sender Is mnuMainToolsDefaultsRDP Then frmRDPProperties.ShowDialog()
        If sender Is mnuMainToolsDefaultsWeb Then frmWebProperties.ShowDialog()
        If sender Is mnuMainToolsDefaultsVNC Then frmVNCProperties.ShowDialog()
        If sender Is mnuMainToolsDefaultsTerminal Then frmTerminalProperties.ShowDialog()
        bolDefaults = False
    End Sub

    '-------------------------------------------------------------------------------------------------------------------
    ' Sub:          Expand All, Collapse All and Refresh
    '-------------------------------------------------------------------------------------------------------------------
    Private Sub mnuMainConnectionsExpand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainConnectionsExpand.Click, ctxRootExpand.Click, tbrMainExpand.Click
        tvwCons.ExpandAll()
    End Sub

    Private Sub mnuMainConnectionsCollapse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainConnectionsCollapse.Click, ctxRootCollapse.Click, tbrMainCollapse.Click
        tvwCons.CollapseAll()
    End Sub

    Private Sub mnuMainConnectionsRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainConnectionsRefresh.Click, tbrMainRefresh.Click, ctxRootRefresh.Click, ctxFolderRefresh.Click, ctxRDPRefresh.Click, ctxWebRefresh.Click, ctxVNCRefresh.Click, ctxTerminalRefresh.Click
        refreshConnections()
    End Sub

    '-------------------------------------------------------------------------------------------------------------------
    ' Sub:          Master Password
    '
    ' description:  Sets a new master password, typed twice, or clears it when left empty. It is stored encrypted
    '               in My.Settings.MasterPassword, which frmLogin checks
    '-------------------------------------------------------------------------------------------------------------------
    Private Sub mnuMainToolsMasterPassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainToolsMasterPassword.Click, tbrMainMaster.Click
        Dim frmPassword As New Form
        Dim lblPassword As New Label
        Dim txtPassword As New TextBox
        Dim txtConfirm As New TextBox
        Dim cmdOK As New Button
        Dim cmdCancel As New Button

        frmPassword.Text = "BrimeRen Remote Desktops - Master Password"
        frmPassword.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        frmPassword.StartPosition = FormStartPosition.CenterParent
        frmPassword.ClientSize = New Size(300, 110)
        lblPassword.Text = "New master password, twice (empty clears it):"
        lblPassword.SetBounds(10, 8, 280, 18)
        txtPassword.PasswordChar = "*"c
        txtPassword.SetBounds(10, 28, 280, 20)
        txtConfirm.PasswordChar = "*"c
        txtConfirm.SetBounds(10, 52, 280, 20)
        cmdOK.Text = "OK"
        cmdOK.DialogResult = Windows.Forms.DialogResult.OK
        cmdOK.SetBounds(134, 80, 75, 23)
        cmdCancel.Text = "Cancel"
        cmdCancel.DialogResult = Windows.Forms.DialogResult.Cancel
        cmdCancel.SetBounds(215, 80, 75, 23)
        frmPassword.Controls.AddRange(New Control() {lblPassword, txtPassword, txtConfirm, cmdOK, cmdCancel})
        frmPassword.AcceptButton = cmdOK
        frmPassword.CancelButton = cmdCancel

        If frmPassword.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
        If txtPassword.Text <> txtConfirm.Text Then
            MsgBox("The two passwords are not the same. The master password was not changed.", MsgBoxStyle.Exclamation, "BrimeRen Remote Desktops - Exclamation:")
            Exit Sub
        End If
        If txtPassword.Text.Length = 0 Then
            My.Settings.MasterPassword = ""
        Else
            My.Settings.MasterPassword = Encrypt(txtPassword.Text, "!r3m0t3@")
        End If
        ' Whoever sets the password is logged in with it.
        bolUseMasterPassword = (txtPassword.Text.Length > 0)
        bolLoggedIn = bolUseMasterPassword
    End Sub

    '-------------------------------------------------------------------------------------------------------------------
    ' Sub:          Search
    '
    ' description:  Ctrl+F focuses the quick search box; focusing it clears its grey hint; each key selects the
    '               first connection whose name contains the text, and Enter connects it
    '-------------------------------------------------------------------------------------------------------------------
    Private Sub mnuMainConnectionsSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainConnectionsSearch.Click
        tbrMainSearch.Focus()
    End Sub

    Private Sub tbrMainSearch_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbrMainSearch.GotFocus
        If tbrMainSearch.ForeColor = Color.DarkGray Then
            tbrMainSearch.Text = ""
            tbrMainSearch.ForeColor = SystemColors.WindowText
        End If
    End Sub

    Private Sub tbrMainSearch_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbrMainSearch.KeyUp
        If tbrMainSearch.Text.Length = 0 Then Exit Sub
        For Each tvwNode As TreeNode In allNodes()
            If tvwNode.ImageIndex <> 0 AndAlso InStr(tvwNode.Text, tbrMainSearch.Text, CompareMethod.Text) > 0 Then
                tvwCons.SelectedNode = tvwNode
                If e.KeyCode = Keys.Enter Then connect()
                Exit Sub
            End If
        Next
    End Sub

    '-------------------------------------------------------------------------------------------------------------------
    ' Function:     allNodes
    '
    ' description:  Every node of the tree: connections are at the root or one level down, in a folder
    '-------------------------------------------------------------------------------------------------------------------
    Private Function allNodes() As List(Of TreeNode)
        Dim colNodes As New List(Of TreeNode)

        For Each tvwNode As TreeNode In tvwCons.Nodes
            colNodes.Add(tvwNode)
            colNodes.AddRange(tvwNode.Nodes.Cast(Of TreeNode))
        Next
        Return colNodes
    End Function

    '-------------------------------------------------------------------------------------------------------------------
    ' Sub:          Backup and Restore
    '
    ' description:  Copies the Connections database to a chosen file, or after a Yes/No question replaces it with a
    '               chosen file and refreshes the tree
    '-------------------------------------------------------------------------------------------------------------------
    Private Sub mnuMainFileBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainFileBackup.Click, tbrMainBackup.Click
        If dlgBackup.ShowDialog() = Windows.Forms.DialogResult.OK Then
            IO.File.Copy(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "BrimeRen Remote Desktops", "Connections.sdf"), dlgBackup.FileName, True)
        End If
    End Sub

    Private Sub mnuMainFileRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainFileRestore.Click, tbrMainRestore.Click
        If dlgRestore.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        If MsgBox("Restoring '" & dlgRestore.FileName & "' replaces all current connections. Continue?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "BrimeRen Remote Desktops - Restore") <> MsgBoxResult.Yes Then Exit Sub
        IO.File.Copy(dlgRestore.FileName, IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "BrimeRen Remote Desktops", "Connections.sdf"), True)
        refreshConnections()
    End Sub

    Private Sub mnuMainFileExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainFileExit.Click
        Me.Close()
    End Sub

    '-------------------------------------------------------------------------------------------------------------------
    ' Sub:          Tools: Show Toolbar, Require Ping and Tab Alignment, kept in My.Settings
    '-------------------------------------------------------------------------------------------------------------------
    Private Sub mnuMainToolsToolbar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainToolsToolbar.Click
        ' CheckOnClick has already toggled the item.
        tbrMain.Visible = mnuMainToolsToolbar.Checked
        My.Settings.ShowToolbar = mnuMainToolsToolbar.Checked
    End Sub

    Private Sub mnuMainToolsPing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainToolsPing.Click
        My.Settings.RequirePing = mnuMainToolsPing.Checked
    End Sub

    Private Sub mnuMainToolsAlgn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainToolsAlgnTop.Click, mnuMainToolsAlgnBottom.Click, mnuMainToolsAlgnLeft.Click, mnuMainToolsAlgnRight.Click
        For Each mnuItem As ToolStripMenuItem In mnuMainToolsAlignment.DropDownItems
            mnuItem.Checked = (mnuItem Is sender)
        Next
        My.Settings.TabAlignment = mnuMainToolsAlignment.DropDownItems.IndexOf(sender)
        tabSess.Alignment = My.Settings.TabAlignment
    End Sub

    '-------------------------------------------------------------------------------------------------------------------
    ' Sub:          Import Wizard
    '
    ' description:  Starts BrideMex from the program folder; prcWizard_Exited refreshes the tree when it has ended
    '-------------------------------------------------------------------------------------------------------------------
    Private Sub mnuMainToolsImportWizard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainToolsImportWizard.Click
        prcWizard = Process.Start(IO.Path.Combine(Application.StartupPath, "BrideMex.exe"))
        prcWizard.SynchronizingObject = Me
        prcWizard.EnableRaisingEvents = True
    End Sub

    Private Sub prcWizard_Exited(ByVal sender As Object, ByVal e As System.EventArgs) Handles prcWizard.Exited
        refreshConnections()
    End Sub

    '-------------------------------------------------------------------------------------------------------------------
    ' Sub:          Help: Index and Release Notes show the plain text files beside the program; Website opens the
    '               address kept in My.Settings.Website, with xdg-open where Process.Start cannot open it (Mono)
    '-------------------------------------------------------------------------------------------------------------------
    Private Sub mnuMainIndex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainIndex.Click, tbrMainHelp.Click
        MsgBox(IO.File.ReadAllText(IO.Path.Combine(Application.StartupPath, "Help.txt")), MsgBoxStyle.Information, "BrimeRen Remote Desktops - Help")
    End Sub

    Private Sub mnuMainHelpRelease_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainHelpRelease.Click
        MsgBox(IO.File.ReadAllText(IO.Path.Combine(Application.StartupPath, "ReleaseNotes.txt")), MsgBoxStyle.Information, "BrimeRen Remote Desktops - Release Notes")
    End Sub

    Private Sub mnuMainHelpWebsite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainHelpWebsite.Click
        Try
            Process.Start(My.Settings.Website)
        Catch ex As System.ComponentModel.Win32Exception
            Process.Start("xdg-open", My.Settings.Website)
        End Try
    End Sub

    '-------------------------------------------------------------------------------------------------------------------
    ' Sub:          Help: About Remote Desktops and About AxMSTSCLib, VncSharp and PuTTY
    '-------------------------------------------------------------------------------------------------------------------
    Private Sub mnuMainAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainAbout.Click
        MsgBox(My.Application.Info.Title & vbNewLine & "Version " & My.Application.Info.Version.ToString & vbNewLine & My.Application.Info.Copyright, MsgBoxStyle.Information, "BrimeRen Remote Desktops - About")
    End Sub

    Private Sub mnuMainHelpAboutComponent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainHelpMSTSCLIB.Click, mnuMainHelpAboutVNCSharp.Click, mnuMainHelpAboutPuTTY.Click
        If sender Is mnuMainHelpMSTSCLIB Then
            MsgBox("AxMSTSCLib" & vbNewLine & "Version " & GetType(AxMSTSCLib.AxMsRdpClient6NotSafeForScripting).Assembly.GetName().Version.ToString, MsgBoxStyle.Information, "BrimeRen Remote Desktops - About AxMSTSCLib")
        ElseIf sender Is mnuMainHelpAboutVNCSharp Then
            MsgBox("VncSharp" & vbNewLine & "Version " & GetType(VncSharp.RemoteDesktop).Assembly.GetName().Version.ToString, MsgBoxStyle.Information, "BrimeRen Remote Desktops - About VncSharp")
        Else
            ' frmTerminal starts PuTTY from here
            MsgBox("PuTTY" & vbNewLine & Application.StartupPath & "\putty\putty.exe", MsgBoxStyle.Information, "BrimeRen Remote Desktops - About PuTTY")
        End If
    End Sub

    '-------------------------------------------------------------------------------------------------------------------
    ' Sub:          Connect, Connect Special (console or session) and Connect Special Detached (640 ... 2048, FS)
    '
    ' description:  connect() opens the selected connection; the flags set here are the ones connect() and frmRDP read
    '-------------------------------------------------------------------------------------------------------------------
    Private Sub ctxConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxRDPConnect.Click, ctxWebConnect.Click, ctxVNCConnect.Click, ctxTerminalConnect.Click
        connect()
    End Sub

    Private Sub ctxRDPConnectSpecial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxRDPConnectConsole.Click, ctxRDPConnectSession.Click
        If sender Is ctxRDPConnectConsole Then
            bolOverrideConsole = True
        Else
            bolSession = True
        End If
        connect()
    End Sub

    Private Sub ctxDetached_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxRDPDetached640.Click, ctxRDPDetached800.Click, ctxRDPDetached1024.Click, ctxRDPDetached1280.Click, ctxRDPDetached1600.Click, ctxRDPDetached2048.Click, ctxRDPDetachedFS.Click, ctxWeb640.Click, ctxWeb800.Click, ctxWeb1024.Click, ctxWeb1280.Click, ctxWeb1600.Click, ctxWeb2048.Click, ctxWebFS.Click, ctxVNC640.Click, ctxVNC800.Click, ctxVNC1024.Click, ctxVNC1280.Click, ctxVNC1600.Click, ctxVNC2048.Click, ctxVNCFS.Click, ctxTerminal640.Click, ctxTerminal800.Click, ctxTerminal1024.Click, ctxTerminal1280.Click, ctxTerminal1600.Click, ctxTerminal2048.Click, ctxTerminalFS.Click
        ' Each submenu lists 640, 800, 1024, 1280, 1600, 2048 and Full Screen: the resolutions 1 to 7 of connect().
        bolOverrideTab = True
        intOverrideResolution = sender.Owner.Items.IndexOf(sender) + 1
        connect()
    End Sub

    '-------------------------------------------------------------------------------------------------------------------
    ' Sub:          Connect All (all connections, or all in the selected folder) and Connect on Startup
    '-------------------------------------------------------------------------------------------------------------------
    Private Sub mnuMainConnectionsConnectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainConnectionsConnectAll.Click, ctxRootConnectAll.Click, ctxFolderConnectAll.Click
        Dim colNodes As New List(Of TreeNode)

        If sender Is ctxFolderConnectAll Then
            colNodes.AddRange(tvwCons.SelectedNode.Nodes.Cast(Of TreeNode))
        Else
            colNodes = allNodes()
        End If
        ' connect() passes over folders.
        For Each tvwNode As TreeNode In colNodes
            tvwCons.SelectedNode = tvwNode
            connect()
        Next
    End Sub

    Private Sub mnuMainConnectionsStartup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainConnectionsStartup.Click
        frmConnectOnStart.ShowDialog()
    End Sub

    '-------------------------------------------------------------------------------------------------------------------
    ' Sub:          endSession
    '
    ' description:  Ends the session of a session form (frmRDP, frmVNC, frmTerminal; a frmWeb has none to end)
    '-------------------------------------------------------------------------------------------------------------------
    Private Sub endSession(ByVal frmSession As Object)
        If TypeOf frmSession Is frmTerminal Then
            frmSession.stopPuTTY()
        ElseIf TypeOf frmSession Is frmRDP Or TypeOf frmSession Is frmVNC Then
            frmSession.disconnectSession()
        End If
    End Sub

    '-------------------------------------------------------------------------------------------------------------------
    ' Sub:          Tabs: Close selected Tab, Close all Tabs, Close all Tabs except selected
    '-------------------------------------------------------------------------------------------------------------------
    Private Sub ctxTabsClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxTabsCloseTab.Click, ctxTabsCloseAll.Click, ctxTabsCloseAllExcept.Click
        Dim tabSelected As TabPage = tabSess.SelectedTab

        For Each tabPage As TabPage In tabSess.TabPages.Cast(Of TabPage).ToList()
            If sender Is ctxTabsCloseAll Or (sender Is ctxTabsCloseTab) = (tabPage Is tabSelected) Then
                endSession(tabPage.Controls(0))
                tabPage.Dispose()
            End If
        Next
    End Sub

    '-------------------------------------------------------------------------------------------------------------------
    ' Sub:          tabSess SelectedIndexChanged
    '
    ' description:  The window title follows the selected tab; a Terminal session brings its PuTTY window forward
    '-------------------------------------------------------------------------------------------------------------------
    Private Sub tabSess_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabSess.SelectedIndexChanged
        If tabSess.SelectedTab Is Nothing Then
            Me.Text = "BrimeRen Remote Desktops"
        Else
            Me.Text = tabSess.SelectedTab.Text & " - BrimeRen Remote Desktops"
            If TypeOf tabSess.SelectedTab.Controls(0) Is frmTerminal Then CType(tabSess.SelectedTab.Controls(0), frmTerminal).focusPuTTY()
        End If
    End Sub

    '-------------------------------------------------------------------------------------------------------------------
    ' Sub:          ctxTabs Opening
    '
    ' description:  Not opened without tabs or for a right click already taken by a VNC session (bolMouseHandled);
    '               the VNC items are offered on VNC tabs only
    '-------------------------------------------------------------------------------------------------------------------
    Private Sub ctxTabs_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ctxTabs.Opening
        e.Cancel = bolMouseHandled Or tabSess.TabCount = 0
        bolMouseHandled = False
        If e.Cancel Then Exit Sub
        ctxTabsVNC.Visible = (tabSess.SelectedTab.ImageIndex = 3)
        ToolStripMenuItem18.Visible = ctxTabsVNC.Visible
    End Sub

    '-------------------------------------------------------------------------------------------------------------------
    ' Sub:          Detach selected Tab
    '
    ' description:  Moves the session of the selected tab into a new frmDetached; the reverse of its reattach (1000)
    '-------------------------------------------------------------------------------------------------------------------
    Private Sub ctxTabsRDPDetach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxTabsRDPDetach.Click
        Dim tabPage As TabPage = tabSess.SelectedTab
        Dim frmTmp As Form = New frmDetached

        frmTmp.Name = tabPage.Name
        frmTmp.Text = tabPage.Text
        ' frmDetached's Load reads the image index of the session it holds from here.
        intImageIndex = tabPage.ImageIndex
        ' Adding the session form to the new window takes it off the tab before the tab is disposed.
        frmTmp.Controls.Add(tabPage.Controls(0))
        If TypeOf frmTmp.Controls(0) Is frmVNC Then CType(frmTmp.Controls(0), frmVNC).setFormSize()
        tabPage.Dispose()
        frmTmp.Show()
    End Sub

    '-------------------------------------------------------------------------------------------------------------------
    ' Sub:          VNC: Send Ctrl+Alt+Del, Ctrl+Esc, Alt+F4 and Refresh Screen to the session of the selected tab
    '-------------------------------------------------------------------------------------------------------------------
    Private Sub ctxTabsVNC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxTabsVNCCtrlAltDel.Click, ctxTabsVNCCtrlEsc.Click, ctxTabsVNCAltF4.Click, ctxTabsVNCRefresh.Click
        Dim myViewer As VncSharp.RemoteDesktop = tabSess.SelectedTab.Controls(0).Controls(0)

        If Not myViewer.IsConnected Then Exit Sub
        If sender Is ctxTabsVNCCtrlAltDel Then
            myViewer.SendSpecialKeys(VncSharp.SpecialKeys.CtrlAltDel)
        ElseIf sender Is ctxTabsVNCCtrlEsc Then
            myViewer.SendSpecialKeys(VncSharp.SpecialKeys.CtrlEsc)
        ElseIf sender Is ctxTabsVNCAltF4 Then
            myViewer.SendSpecialKeys(VncSharp.SpecialKeys.AltF4)
        Else
            myViewer.FullScreenUpdate()
        End If
    End Sub

    '-------------------------------------------------------------------------------------------------------------------
    ' Sub:          Wake-on-LAN and View/Set MAC Address
    '
    ' description:  Sends the magic packet to the MAC stored for the selected connection (as frmMAC stores it:
    '               six groups joined by "-")
    '-------------------------------------------------------------------------------------------------------------------
    Private Sub ctxWoL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxRDPWoL.Click, ctxVNCWoL.Click, ctxTerminalWoL.Click
        Dim strMAC() As String = Nothing

        If openDatabase() Then
            sqlCommand = New SqlServerCe.SqlCeCommand("SELECT MAC FROM Connections WHERE ID=@id;")
            sqlCommand.Parameters.AddWithValue("@id", CInt(tvwCons.SelectedNode.Name))
            sqlCommand.Connection = cnnDB
            sqlReader = sqlCommand.ExecuteReader()
            sqlReader.Read()
            If Not IsDBNull(sqlReader("MAC")) Then strMAC = sqlReader("MAC").Split("-")
            sqlReader.Close()
            cnnDB.Close()
            If strMAC Is Nothing Then
                MsgBox("No MAC Address is stored for '" & tvwCons.SelectedNode.Text & "'." & vbNewLine & "Set it with View/Set MAC Address.", MsgBoxStyle.Exclamation, "BrimeRen Remote Desktops - Exclamation:")
            Else
                modWoL.PacketSend(strMAC(0), strMAC(1), strMAC(2), strMAC(3), strMAC(4), strMAC(5))
            End If
        End If
    End Sub

    Private Sub ctxMAC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxRDPMAC.Click, ctxVNCMAC.Click, ctxTerminalMAC.Click
        frmMAC.ShowDialog()
    End Sub

    '-------------------------------------------------------------------------------------------------------------------
    ' Sub:          Export to RDP file
    '
    ' description:  Writes the selected RDP connection's settings that a .rdp file holds to a chosen file
    '-------------------------------------------------------------------------------------------------------------------
    Private Sub ctxRDPExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxRDPExport.Click
        Dim dlgExport As New SaveFileDialog
        ' Resolution 1 to 7 as connect() sizes a detached window, ColorDepth 0 to 4 as frmRDP sets the color depth.
        Dim intWidth() As Integer = {640, 800, 1024, 1280, 1600, 2048, Screen.PrimaryScreen.Bounds.Width}
        Dim intHeight() As Integer = {480, 600, 768, 1024, 1200, 1536, Screen.PrimaryScreen.Bounds.Height}
        Dim intBpp() As Integer = {8, 15, 16, 24, 32}
        Dim strLines As New List(Of String)

        dlgExport.Filter = "Remote Desktop files (*.rdp)|*.rdp|Allfiles (*.*)|*.*"
        dlgExport.DefaultExt = "rdp"
        dlgExport.FileName = tvwCons.SelectedNode.Text & ".rdp"
        If dlgExport.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        If openDatabase() Then
            sqlCommand = New SqlServerCe.SqlCeCommand("SELECT * FROM Connections WHERE ID=@id;")
            sqlCommand.Parameters.AddWithValue("@id", CInt(tvwCons.SelectedNode.Name))
            sqlCommand.Connection = cnnDB
            sqlReader = sqlCommand.ExecuteReader()
            sqlReader.Read()
            strLines.Add("full address:s:" & sqlReader("Computer"))
            strLines.Add("server port:i:" & sqlReader("RDPPort"))
            strLines.Add("username:s:" & sqlReader("UserName"))
            strLines.Add("domain:s:" & sqlReader("Domain"))
            ' Full screen (2) only for a detached window at Full Screen, else a window (1).
            strLines.Add("screen mode id:i:" & IIf(sqlReader("InTab") = 0 And sqlReader("Resolution") = 7, 2, 1))
            strLines.Add("desktopwidth:i:" & intWidth(sqlReader("Resolution") - 1))
            strLines.Add("desktopheight:i:" & intHeight(sqlReader("Resolution") - 1))
            strLines.Add("session bpp:i:" & intBpp(sqlReader("ColorDepth")))
            strLines.Add("audiomode:i:" & sqlReader("Sound"))
            strLines.Add("redirectprinters:i:" & sqlReader("Printers"))
            strLines.Add("redirectclipboard:i:" & sqlReader("Clipboard"))
            strLines.Add("redirectsmartcards:i:" & sqlReader("SmartCards"))
            strLines.Add("redirectcomports:i:" & sqlReader("SerialPorts"))
            strLines.Add("redirectdrives:i:" & sqlReader("DiskDrives"))
            strLines.Add("administrative session:i:" & sqlReader("Console"))
            sqlReader.Close()
            cnnDB.Close()
            IO.File.WriteAllLines(dlgExport.FileName, strLines)
        End If
    End Sub

End Class

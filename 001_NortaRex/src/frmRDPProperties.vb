''' <summary>
''' Edits one RDP connection, or the shared defaults row when bolDefaults is set, and writes it back
''' to the Connections table. The gateway settings live in the public fields below, which
''' frmTSGatewayProperties reads and writes back on OK.
''' </summary>
Public Class frmRDPProperties
    ''' <summary>
    ''' Load fills these from the row (strTSPassword decrypted), and cmdSave_Click writes them back
    ''' as they stand when Save is pressed, with strTSPassword encrypted again.
    ''' </summary>
    Public intTSGateway As Integer
    Public strTSServerName As String
    Public intLogonMethod As Integer
    Public intBypass As Integer
    Public strTSUserName As String
    ''' <summary>
    ''' Starting empty matters: Load assigns it only when the stored gateway password is non-empty,
    ''' so with no stored password it stays empty and cmdSave_Click saves an empty string instead of
    ''' encrypting one.
    ''' </summary>
    Public strTSPassword As String = ""
    Public strTSDomain As String
    Public intUseCredentials As Integer

    ''' <summary>
    ''' Only cmdSave_Click writes to the database, so disposing here discards every edit and leaves
    ''' the Connections row as it was.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Dispose()
    End Sub

    Private Sub frmRDPProperties_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If openDatabase fails, the form is disposed without reading anything.
        If openDatabase() Then
            ' There are three modes. Defaults mode and new-connection mode (intKey 0) both read
            ' the Defaults row, so a new connection starts from the default values. An existing
            ' connection reads its own row by ID.
            If bolDefaults Then
                sqlCommand = New SqlServerCe.SqlCeCommand("SELECT * FROM Connections WHERE Type='Defaults';")
                Me.Text = "RDP Connection Properties - [Defaults]"
                txtName.Enabled = False
                txtDescription.Enabled = False
                txtComputer.Enabled = False
                ' With intKey now 1, cmdSave_Click skips the INSERT branch taken when intKey is 0.
                ' Its defaults UPDATE then picks the row by Type, not by this ID.
                intKey = 1
            ElseIf intKey = 0 Then
                sqlCommand = New SqlServerCe.SqlCeCommand("SELECT * FROM Connections WHERE Type='Defaults';")
                ' This title stays because the name-based title below needs intKey above 0.
                Me.Text = "RDP Connection Properties - [New]"
            Else
                sqlCommand = New SqlServerCe.SqlCeCommand("SELECT * FROM Connections WHERE ID=@ID;")
                sqlCommand.Parameters.AddWithValue("@ID", intKey)
            End If
            sqlCommand.Connection = cnnDB
            sqlReader = sqlCommand.ExecuteReader
            ' The fields below are filled from the first row the query returns.
            sqlReader.Read()
            ' Only an existing connection gets its stored name in the title. New and defaults keep
            ' the titles set above.
            If intKey > 0 And Not bolDefaults Then
                Me.Text = "RDP Connection Properties - " & sqlReader("Name")
            End If
            txtName.Text = sqlReader("Name")
            txtDescription.Text = sqlReader("Description")
            txtComputer.Text = sqlReader("Computer")
            txtUserName.Text = sqlReader("UserName")
            ' Empty passwords are stored empty, unencrypted, so they are not decrypted.
            If Len(sqlReader("Password")) > 0 Then txtPassword.Text = Decrypt(sqlReader("Password"), "!r3m0t3@")
            txtDomain.Text = sqlReader("Domain")
            nudRDPPort.Value = sqlReader("RDPPort")
            ' Flag columns hold 1 for on. Any other stored value leaves the box unchecked.
            chkConsole.Checked = (sqlReader("Console") = 1)
            ' Checking rabFloated raises rabInTab_CheckedChanged, which enables the resolution
            ' controls. Setting Value in code raises no Scroll, so the label is filled by hand.
            If sqlReader("InTab") = 0 Then rabFloated.Checked = True
            ' The trackbar stores a position from 1 to 7 that trbResolution_Scroll turns into
            ' text. For example, a stored 3 shows "1024 by 768 pixels".
            trbResolution.Value = sqlReader("Resolution")
            trbResolution_Scroll(trbResolution, e)
            ' Combo boxes are stored and restored by SelectedIndex, so reordering their items
            ' changes the meaning of numbers already in the table.
            cboColorDepth.SelectedIndex = sqlReader("ColorDepth")
            cboSound.SelectedIndex = sqlReader("Sound")
            cboKeyCombinations.SelectedIndex = sqlReader("KeyCombinations")
            chkPrinters.Checked = (sqlReader("Printers") = 1)
            chkClipboard.Checked = (sqlReader("Clipboard") = 1)
            chkSmartCards.Checked = (sqlReader("SmartCards") = 1)
            chkSerialPorts.Checked = (sqlReader("SerialPorts") = 1)
            chkDiskDrives.Checked = (sqlReader("DiskDrives") = 1)
            chkPnPDevices.Checked = (sqlReader("PnPDevices") = 1)
            chkRemoteProgram.Checked = (sqlReader("RemoteProgram") = 1)
            txtExecutable.Text = sqlReader("Executable")
            txtStartIn.Text = sqlReader("StartIn")
            cboConnectionSpeed.SelectedIndex = sqlReader("ConnectionSpeed")
            chkDesktopBackground.Checked = (sqlReader("DesktopBackground") = 1)
            chkFontSmoothing.Checked = (sqlReader("FontSmoothing") = 1)
            chkDesktopComposition.Checked = (sqlReader("DesktopComposition") = 1)
            chkShowContentsOnDrag.Checked = (sqlReader("ShowContentsOnDrag") = 1)
            chkMenuAnimation.Checked = (sqlReader("MenuAnimation") = 1)
            chkThemes.Checked = (sqlReader("Themes") = 1)
            chkBitmapCaching.Checked = (sqlReader("BitmapCaching") = 1)
            chkAutoReconnect.Checked = (sqlReader("AutoReconnect") = 1)
            cboSecurity.SelectedIndex = sqlReader("Security")
            ' The gateway columns go into the public fields instead of controls, so the gateway
            ' dialog can read them.
            intTSGateway = sqlReader("TSGateway")
            strTSServerName = sqlReader("ServerName")
            intLogonMethod = sqlReader("Logon")
            intBypass = sqlReader("BypassLocal")
            strTSUserName = sqlReader("TSGWUserName")
            If Len(sqlReader("TSGWPassword")) > 0 Then strTSPassword = Decrypt(sqlReader("TSGWPassword"), "!r3m0t3@")
            strTSDomain = sqlReader("TSGWDomain")
            intUseCredentials = sqlReader("TSGWUseCredentials")
            sqlReader.Close()
            cnnDB.Close()
        Else
            Me.Dispose()
        End If
        ' Focus is set from a timer tick rather than here. The timer starts in both branches.
        tmrRDPProp.Enabled = True
    End Sub

    Private Sub tmrRDPProp_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrRDPProp.Tick
        ' Turning the timer off first makes it act once: one tick, one focus move.
        tmrRDPProp.Enabled = False
        txtName.Focus()
    End Sub

    Private Sub rabInTab_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rabInTab.CheckedChanged
        ' A resolution only applies to floated windows.
        lblLess.Enabled = Not rabInTab.Checked
        lblMore.Enabled = Not rabInTab.Checked
        lblResolution.Enabled = Not rabInTab.Checked
        trbResolution.Enabled = Not rabInTab.Checked
    End Sub

    Private Sub trbResolution_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trbResolution.Scroll
        ' Any value outside 1 to 7 matches no case and leaves the previous label text in place.
        Select Case trbResolution.Value
            Case 1
                lblResolution.Text = "640 by 480 pixels"
            Case 2
                lblResolution.Text = "800 by 600 pixels"
            Case 3
                lblResolution.Text = "1024 by 768 pixels"
            Case 4
                lblResolution.Text = "1280 by 1024 pixels"
            Case 5
                lblResolution.Text = "1600 by 1200 pixels"
            Case 6
                lblResolution.Text = "2048 by 1536 pixels"
            Case 7
                lblResolution.Text = "Full Screen"
        End Select
    End Sub

    Private Sub cmdTSGateway_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTSGateway.Click
        ' The dialog is modal, so this form waits for it to close. Gateway changes reach the
        ' database only when Save is pressed here.
        frmTSGatewayProperties.ShowDialog()
    End Sub

    ''' <summary>
    ''' Turns a check state into the 1 or 0 kept in flag columns. It is the reverse of the "= 1"
    ''' tests in Load.
    ''' </summary>
    Private Function intChecked(ByVal chkBox As CheckBox) As Integer
        If chkBox.Checked Then Return 1
        Return 0
    End Function

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Both stored passwords start empty, so a blank entry is saved as an empty string rather
        ' than as encrypted text.
        Dim strPassword As String = ""
        Dim strTSGWPassword As String = ""
        Dim strSet As String = ""
        Dim intTab As Integer = 0
        ' Defaults mode skips this check because the Computer box is disabled there.
        If Not bolDefaults AndAlso txtComputer.Text.Length = 0 Then
            MsgBox("The minimum requirement for a connection is the 'Computer'.", MsgBoxStyle.Exclamation, "BrimeRen Remote Desktops - Exclamation:")
            txtComputer.Focus()
            Exit Sub
        End If
        ' Empty passwords are stored as empty strings, unencrypted.
        If txtPassword.Text.Length > 0 Then strPassword = Encrypt(txtPassword.Text, "!r3m0t3@")
        If Len(strTSPassword) > 0 Then strTSGWPassword = Encrypt(strTSPassword, "!r3m0t3@")
        ' InTab is 1 for in-tab and 0 for floated, which is the value Load tests to check
        ' rabFloated.
        If rabInTab.Checked Then intTab = 1
        ' Each column is written from the value at the same place in objValues.
        Dim strColumns() As String = {"Name", "Description", "Computer", "UserName", "Password", "Domain", "RDPPort", "Console", _
            "InTab", "Resolution", "ColorDepth", "Sound", "KeyCombinations", "Printers", "Clipboard", "SmartCards", "SerialPorts", _
            "DiskDrives", "PnPDevices", "RemoteProgram", "Executable", "StartIn", "ConnectionSpeed", "DesktopBackground", _
            "FontSmoothing", "DesktopComposition", "ShowContentsOnDrag", "MenuAnimation", "Themes", "BitmapCaching", "AutoReconnect", _
            "Security", "TSGateway", "ServerName", "Logon", "BypassLocal", "TSGWUserName", "TSGWPassword", "TSGWDomain", "TSGWUseCredentials"}
        ' There are 40 values, one per column name above, matched by index. Adding a column means
        ' adding its value at the same position in both arrays, or every later column receives the
        ' wrong value.
        Dim objValues() As Object = {txtName.Text, txtDescription.Text, txtComputer.Text, txtUserName.Text, strPassword, txtDomain.Text, _
            CInt(nudRDPPort.Value), intChecked(chkConsole), intTab, trbResolution.Value, cboColorDepth.SelectedIndex, _
            cboSound.SelectedIndex, cboKeyCombinations.SelectedIndex, intChecked(chkPrinters), intChecked(chkClipboard), _
            intChecked(chkSmartCards), intChecked(chkSerialPorts), intChecked(chkDiskDrives), intChecked(chkPnPDevices), _
            intChecked(chkRemoteProgram), txtExecutable.Text, txtStartIn.Text, cboConnectionSpeed.SelectedIndex, _
            intChecked(chkDesktopBackground), intChecked(chkFontSmoothing), intChecked(chkDesktopComposition), _
            intChecked(chkShowContentsOnDrag), intChecked(chkMenuAnimation), intChecked(chkThemes), intChecked(chkBitmapCaching), _
            intChecked(chkAutoReconnect), cboSecurity.SelectedIndex, intTSGateway, strTSServerName, intLogonMethod, intBypass, _
            strTSUserName, strTSGWPassword, strTSDomain, intUseCredentials}
        If openDatabase() Then
            sqlCommand = New SqlServerCe.SqlCeCommand()
            For intColumn As Integer = 0 To strColumns.Length - 1
                ' Each pass appends ", Column=@Column". After two passes strSet is ", Name=@Name,
                ' Description=@Description", and Mid(strSet, 3) strips the leading ", ". The
                ' parameters added here serve both the INSERT and UPDATE forms, since both use the
                ' same @ names.
                strSet = strSet & ", " & strColumns(intColumn) & "=@" & strColumns(intColumn)
                sqlCommand.Parameters.AddWithValue("@" & strColumns(intColumn), objValues(intColumn))
            Next
            ' For the INSERT, Join lists the columns, and the second Join with ", @" plus the
            ' literal leading @ lists the matching parameters. For example, Name and Description
            ' give "@Name, @Description".
            If intKey = 0 Then
                ' The new row is placed under intParent.
                sqlCommand.CommandText = "INSERT INTO Connections (Type, Parent_ID, " & Join(strColumns, ", ") & _
                    ") VALUES ('RDP', @Parent_ID, @" & Join(strColumns, ", @") & ");"
                sqlCommand.Parameters.AddWithValue("@Parent_ID", intParent)
            ElseIf bolDefaults Then
                ' Updates leave Type and Parent_ID unchanged.
                sqlCommand.CommandText = "UPDATE Connections SET " & Mid(strSet, 3) & " WHERE Type='Defaults';"
            Else
                ' An existing connection is updated by the same ID Load read it by.
                sqlCommand.CommandText = "UPDATE Connections SET " & Mid(strSet, 3) & " WHERE ID=@ID;"
                sqlCommand.Parameters.AddWithValue("@ID", intKey)
            End If
            sqlCommand.Connection = cnnDB
            sqlCommand.ExecuteNonQuery()
            cnnDB.Close()
            ' This runs only after the write has executed and the database is closed.
            refreshConnections()
            ' Closing first ends ShowDialog normally; under Mono a bare Dispose leaves the form below disabled.
            Me.Close()
            Me.Dispose()
        End If
    End Sub

End Class

' Edits one row of the Connections table in a SQL Server Compact database: either a terminal
' connection or the single row whose Type is 'Defaults'. On load, bolDefaults and intKey choose
' the source row: the defaults row when editing defaults or creating a new connection (intKey 0),
' otherwise the row whose ID equals intKey. Changing the protocol combo resets the port and
' toggles the credential boxes, and the trackbar position maps to a resolution label. Save inserts
' a new 'Terminal' row when intKey is 0, otherwise it updates the chosen row, then calls
' refreshConnections and closes.
Imports System.Data.SqlServerCe

Public Class frmTerminalProperties

    ''' <summary>
    ''' Disposing here discards every edit, because nothing is written to the database until Save.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Dispose()
    End Sub

    Private Sub rabInTab_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rabInTab.CheckedChanged

        ' Resolution only matters for a floated window, so the trackbar and its labels are greyed
        ' out while the tabbed option is checked.
        If rabInTab.Checked Then
            lblLess.Enabled = False
            lblMore.Enabled = False
            lblResolution.Enabled = False
            trbResolution.Enabled = False
        Else
            lblLess.Enabled = True
            lblMore.Enabled = True
            lblResolution.Enabled = True
            trbResolution.Enabled = True
        End If

    End Sub

    Private Sub trbResolution_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trbResolution.Scroll

        ' Positions 1 to 7 map to fixed sizes, and 7 means full screen; any other value leaves the
        ' label unchanged. The same table is repeated in the Load handler, so the two must change
        ' together.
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

    Private Sub cboType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboType.SelectedIndexChanged

        ' Combo indexes must stay in this order: 0 telnet, 1 and 2 SSH, 3 rlogin, 4 raw. Picking a
        ' type overwrites any custom port with that protocol's default, and only the SSH entries
        ' enable the user name and password boxes.
        Select Case cboType.SelectedIndex
            Case 0 ' telnet
                nudTermPort.Value = 23
                txtUserName.Enabled = False
                txtPassword.Enabled = False
            Case 1, 2 ' SSH1 & SSH2
                nudTermPort.Value = 22
                txtUserName.Enabled = True
                txtPassword.Enabled = True
            Case 3 ' rlogin
                nudTermPort.Value = 513
                txtUserName.Enabled = False
                txtPassword.Enabled = False
            Case 4 ' Raw
                nudTermPort.Value = 25
                txtUserName.Enabled = False
                txtPassword.Enabled = False
        End Select

    End Sub

    Private Sub frmTerminalProperties_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If openDatabase() Then

            ' Editing defaults forces intKey to 1 so that Save takes the update branch. For
            ' example, bolDefaults True gives intKey 1, and Save then builds an UPDATE ending in
            ' WHERE Type='Defaults'.
            If bolDefaults Then
                sqlCommand = New SqlCeCommand("SELECT * FROM Connections WHERE Type='Defaults';")
                Me.Text = "Terminal Connection Properties - [Defaults]"
                txtName.Enabled = False
                txtDescription.Enabled = False
                txtComputer.Enabled = False
                intKey = 1
            Else
                ' A new connection is pre-filled from the defaults row, but intKey stays 0, so
                ' Save inserts instead of overwriting the defaults.
                If intKey = 0 Then
                    sqlCommand = New SqlCeCommand("SELECT * FROM Connections WHERE Type='Defaults';")
                    Me.Text = "Terminal Connection Properties - [New]"
                Else
                    sqlCommand = New SqlCeCommand("SELECT * FROM Connections WHERE ID=" & intKey & ";")
                End If
            End If

            sqlCommand.Connection = cnnDB
            sqlReader = sqlCommand.ExecuteReader

            ' Only the first returned row is used to fill the controls.
            sqlReader.Read()

            ' The stored name appears in the title only for an existing connection, because the
            ' defaults and new cases have already set their own titles.
            If intKey > 0 And Not bolDefaults Then
                Me.Text = "Terminal Connection Properties - " & sqlReader("Name")
            End If

            txtName.Text = sqlReader("Name")
            txtDescription.Text = sqlReader("Description")
            txtComputer.Text = sqlReader("Computer")
            ' UserName and Password may be DBNull, so each is copied only when present. The
            ' password is decrypted with the same key Save passes to Encrypt.
            If Not IsDBNull(sqlReader("UserName")) Then txtUserName.Text = sqlReader("UserName")
            If Not IsDBNull(sqlReader("Password")) AndAlso Len(sqlReader("Password")) > 0 Then txtPassword.Text = Decrypt(sqlReader("Password"), "!r3m0t3@")

            ' Setting the index raises SelectedIndexChanged, which writes that protocol's default
            ' port. The stored port is assigned on the next line so that it overrides that
            ' default.
            cboType.SelectedIndex = CInt(sqlReader("TerminalType"))
            nudTermPort.Value = sqlReader("TerminalPort")

            ' Only a stored 0 selects the floated option; any other value leaves the radio buttons
            ' as they were designed.
            If sqlReader("InTab") = 0 Then rabFloated.Checked = True

            ' Assigning Value in code does not raise Scroll, so the label is filled from the
            ' repeated table below.
            trbResolution.Value = sqlReader("Resolution")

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

            sqlReader.Close()
            cnnDB.Close()

        Else
            MsgBox("failed to open database")
            Me.Dispose()
        End If

        tmrTermProp.Enabled = True

    End Sub

    Private Sub tmrTermProp_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrTermProp.Tick

        ' * the idea of this was to workaraund a bug: focus on form load did not work, 
        ' * it had been set to the control but control never got focus
        ' * this timer idea workedaraound all of that!
        tmrTermProp.Enabled = False
        txtName.Focus()

    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        ' Only the defaults row may be saved without a computer name.
        If Not bolDefaults AndAlso txtComputer.Text.Length = 0 Then
            MsgBox("The minimum requirement for a connection is the Computer name.", MsgBoxStyle.Exclamation, "BrimeRen Remote Desktops - Exclamation:")
            txtComputer.Focus()
            Exit Sub
        End If

        Dim intFloat As Integer = 0
        Dim strPassWord As String = ""

        ' InTab is stored as 1 for tabbed and 0 for floated, which matches the check in Load.
        If rabInTab.Checked = True Then intFloat = 1
        ' An empty box is stored as an empty string rather than encrypted, and Load skips
        ' decrypting empty values.
        If txtPassword.Text.Length > 0 Then strPassWord = Encrypt(txtPassword.Text, "!r3m0t3@")

        If openDatabase() Then

            ' Text values have single quotes doubled, so a'b becomes a''b inside the SQL literal.
            ' New rows always get Type 'Terminal' and take their parent from intParent.
            If intKey = 0 Then ' insert record
                sqlCommand = New SqlCeCommand("INSERT INTO Connections " & _
                                          "(Type, Name, Description, Computer, UserName, Password, TerminalType, TerminalPort, " & _
                                          "InTab, Resolution, Parent_ID) " & _
                                          "VALUES ('Terminal', '" & Replace(txtName.Text, "'", "''") & _
                                          "', '" & Replace(txtDescription.Text, "'", "''") & _
                                          "', '" & Replace(txtComputer.Text, "'", "''") & _
                                          "', '" & Replace(txtUserName.Text, "'", "''") & _
                                          "', '" & Replace(strPassWord, "'", "''") & _
                                          "', " & cboType.SelectedIndex & ", " & nudTermPort.Value & _
                                          ", " & intFloat & ", " & trbResolution.Value & ", " & intParent & ");")

            Else ' update record
                sqlCommand = New SqlCeCommand("UPDATE Connections " & _
                                              " SET Name='" & Replace(txtName.Text, "'", "''") & _
                                              "', Description='" & Replace(txtDescription.Text, "'", "''") & _
                                              "', Computer='" & Replace(txtComputer.Text, "'", "''") & _
                                              "', UserName='" & Replace(txtUserName.Text, "'", "''") & _
                                              "', Password='" & Replace(strPassWord, "'", "''") & _
                                              "', TerminalPort=" & nudTermPort.Value & _
                                              ", InTab=" & intFloat & _
                                              ", Resolution=" & trbResolution.Value & _
                                              ", TerminalType=" & cboType.SelectedIndex)

                ' Both cases share the same SET clause. Only the WHERE clause differs: the
                ' defaults row is matched by Type, and an existing connection by ID.
                If bolDefaults Then
                    sqlCommand.CommandText = sqlCommand.CommandText & " WHERE Type='Defaults';"
                Else
                    sqlCommand.CommandText = sqlCommand.CommandText & " WHERE ID=" & intKey & ";"
                End If

            End If

            sqlCommand.Connection = cnnDB
            sqlCommand.ExecuteNonQuery()
            cnnDB.Close()

            ' The refresh runs after the write and the connection close, so the list shows the
            ' saved values before this form goes away.
            refreshConnections()

            Me.Close()
            Me.Dispose()

        End If

    End Sub

End Class

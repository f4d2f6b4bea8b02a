''' <summary>
''' Edits one VNC connection record, or the shared defaults row, in the Connections table of a SQL
''' Server Compact database. Load picks a query from the shared values bolDefaults and intKey and
''' fills the controls from the first row returned. Save writes the controls back with an INSERT or
''' an UPDATE chosen by the same two values, so both must be set before the form loads and stay
''' unchanged until Save. Both handlers open and close the shared connection cnnDB. Passwords are
''' stored encrypted and are read and written with the same fixed key.
''' </summary>
Public Class frmVNCProperties

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Closes without writing anything, because only cmdSave_Click touches the database.
        Me.Dispose()
    End Sub

    Private Sub frmVNCProperties_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If openDatabase() Then
            ' In defaults mode the identity fields are disabled, so only the password, port, tab
            ' and resolution settings can be edited.
            If bolDefaults Then
                sqlCommand = New SqlServerCe.SqlCeCommand("SELECT Name, Description, Computer, Password, VNCPort, InTab, Resolution FROM Connections WHERE Type='Defaults';")
                Me.Text = "VNC Connection Properties - [Defaults]"
                txtName.Enabled = False
                txtDescription.Enabled = False
                txtComputer.Enabled = False
                ' A nonzero key sends Save down the UPDATE branch, and that branch then targets
                ' Type='Defaults' rather than ID 1.
                intKey = 1
            Else
                ' A key of 0 means a new connection. It is prefilled from the defaults row, and
                ' because intKey stays 0, Save inserts a new record.
                If intKey = 0 Then
                    sqlCommand = New SqlServerCe.SqlCeCommand("SELECT Name, Description, Computer, Password, VNCPort, InTab, Resolution FROM Connections WHERE Type='Defaults';")
                    Me.Text = "VNC Connection Properties - [New]"
                Else
                    sqlCommand = New SqlServerCe.SqlCeCommand("SELECT Name, Description, Computer, Password, VNCPort, InTab, Resolution FROM Connections WHERE ID=" & intKey & ";")
                End If
            End If
            sqlCommand.Connection = cnnDB
            sqlReader = sqlCommand.ExecuteReader
            sqlReader.Read()
            ' Only an existing connection gets its own name in the title; the defaults and new
            ' cases keep the titles set above.
            If intKey > 0 And bolDefaults = False Then
                Me.Text = "VNC Connection Properties - " & sqlReader.Item("Name")
            End If
            txtName.Text = sqlReader.Item("Name")
            txtDescription.Text = sqlReader.Item("Description")
            txtComputer.Text = sqlReader.Item("Computer")
            ' An empty stored password leaves the box blank instead of being passed to Decrypt.
            If Len(sqlReader.Item("Password")) > 0 Then
                txtPassword.Text = Decrypt(sqlReader.Item("Password"), "!r3m0t3@")
            End If
            nudVNCPort.Value = sqlReader.Item("VNCPort")
            ' InTab 0 selects floated; any other value leaves the radio buttons as the designer
            ' set them.
            If sqlReader.Item("InTab") = 0 Then
                rabFloated.Checked = True
            End If
            trbResolution.Value = sqlReader.Item("Resolution")
            ' Maps the trackbar position to its label. For example, a stored 3 shows "1024 by 768
            ' pixels". The same table appears in trbResolution_Scroll, so the two must be changed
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
            sqlReader.Close()
            cnnDB.Close()
        Else
            Me.Dispose()
        End If
        ' Focus is deferred to the timer because calling Focus during Load has no effect while the
        ' form is not yet visible.
        tmrVNCProp.Enabled = True
    End Sub

    Private Sub tmrVNCProp_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrVNCProp.Tick
        ' Disabling the timer first makes it fire only once.
        tmrVNCProp.Enabled = False
        txtName.Focus()
    End Sub

    Private Sub rabInTab_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rabInTab.CheckedChanged
        ' Resolution can only be chosen for floated sessions, so its controls follow the in-tab
        ' option.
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

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim intTab As Integer = 0
        Dim strProtected As String = ""
        If Not bolDefaults Then
            ' The computer is required except in defaults mode, where that field cannot be edited.
            If txtComputer.Text.Length = 0 Then
                MsgBox("The minimum requirement for a connection is the 'Computer'.", MsgBoxStyle.Exclamation, "BrimeRen Remote Desktops - Exclamation:")
                txtComputer.Focus()
                Exit Sub
            End If
        End If
        ' Stored as 1 for in-tab and 0 for floated, which is the encoding Load checks.
        If rabInTab.Checked Then
            intTab = 1
        End If
        ' An empty password is saved as an empty string, which Load then skips decrypting.
        If txtPassword.Text.Length > 0 Then
            strProtected = Encrypt(txtPassword.Text, "!r3m0t3@")
        End If
        If openDatabase() Then
            If intKey = 0 Then
                ' New records get type 'VNC' and the parent intParent. Single quotes in text are
                ' doubled so each value stays one SQL string literal.
                sqlCommand = New SqlServerCe.SqlCeCommand("INSERT INTO Connections (Type, Name, Description, Computer, " & _
                    "Password, VNCPort, InTab, Resolution, Parent_ID) VALUES ('VNC', '" & Replace(txtName.Text, "'", "''") & "', '" & _
                    Replace(txtDescription.Text, "'", "''") & "', '" & Replace(txtComputer.Text, "'", "''") & "', '" & Replace(strProtected, "'", "''") & "', " & _
                    nudVNCPort.Value & ", " & intTab & ", " & trbResolution.Value & ", " & intParent & ");")
            Else
                sqlCommand = New SqlServerCe.SqlCeCommand("UPDATE Connections " & _
                    " SET Name='" & Replace(txtName.Text, "'", "''") & "', Description='" & Replace(txtDescription.Text, "'", "''") & _
                    "', Computer='" & Replace(txtComputer.Text, "'", "''") & "', Password='" & Replace(strProtected, "'", "''") & "', VNCPort=" & nudVNCPort.Value & _
                    ", InTab=" & intTab & ", Resolution=" & trbResolution.Value)
                ' The SET clause is shared by both updates; only the WHERE clause differs between
                ' the defaults row and a keyed record.
                If bolDefaults Then
                    sqlCommand.CommandText = sqlCommand.CommandText & " WHERE Type='Defaults';"
                Else
                    sqlCommand.CommandText = sqlCommand.CommandText & " WHERE ID=" & intKey & ";"
                End If
            End If
            sqlCommand.Connection = cnnDB
            sqlCommand.ExecuteNonQuery()
            cnnDB.Close()
            ' The connection list is refreshed after cnnDB is closed so that it reflects the saved
            ' row.
            refreshConnections()
            Me.Close()
            Me.Dispose()
        End If
    End Sub

End Class

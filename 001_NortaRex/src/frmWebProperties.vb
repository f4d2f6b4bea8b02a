''' <summary>
''' Edits one Web (Type 'HTTP') connection, or the shared defaults row when bolDefaults is set, and
''' writes it back to the Connections table.
''' </summary>
Public Class frmWebProperties

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Dispose()
    End Sub

    Private Sub frmWebProperties_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If openDatabase() Then
            If bolDefaults Then
                sqlCommand = New SqlServerCe.SqlCeCommand("SELECT * FROM Connections WHERE Type='Defaults';")
                Me.Text = "Web Connection Properties - [Defaults]"
                txtName.Enabled = False
                txtDescription.Enabled = False
                txtURL.Enabled = False
                ' A nonzero intKey makes Save take the UPDATE branch, which matches the defaults
                ' row by Type rather than by ID.
                intKey = 1
            ElseIf intKey = 0 Then
                ' A new connection is prefilled from the defaults row, while intKey stays 0 so
                ' that Save inserts a new row.
                sqlCommand = New SqlServerCe.SqlCeCommand("SELECT * FROM Connections WHERE Type='Defaults';")
                Me.Text = "Web Connection Properties - [New]"
            Else
                sqlCommand = New SqlServerCe.SqlCeCommand("SELECT * FROM Connections WHERE ID=@ID;")
                sqlCommand.Parameters.AddWithValue("@ID", intKey)
            End If
            sqlCommand.Connection = cnnDB
            sqlReader = sqlCommand.ExecuteReader
            sqlReader.Read()
            If intKey > 0 And Not bolDefaults Then
                Me.Text = "Web Connection Properties - " & sqlReader("Name")
            End If
            txtName.Text = sqlReader("Name")
            txtDescription.Text = sqlReader("Description")
            txtURL.Text = sqlReader("WebURL")
            ' Setting SelectedIndex raises cboProtocol_SelectedIndexChanged, which overwrites the
            ' port with the protocol default, so the stored port is assigned after it.
            cboProtocol.SelectedIndex = sqlReader("WebProtocol")
            nudWebPort.Value = sqlReader("WebPort")
            ' Checking rabFloated raises rabInTab_CheckedChanged, which enables the resolution
            ' controls. Setting Value in code raises no Scroll, so the label is filled by hand.
            If sqlReader("InTab") = 0 Then rabFloated.Checked = True
            trbResolution.Value = sqlReader("Resolution")
            trbResolution_Scroll(trbResolution, e)
            sqlReader.Close()
            cnnDB.Close()
        Else
            Me.Dispose()
        End If
        ' Focus only works once the form is visible, so the 1 ms timer sets it after Load returns.
        tmrWebProp.Enabled = True
    End Sub

    Private Sub tmrWebProp_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrWebProp.Tick
        tmrWebProp.Enabled = False
        txtName.Focus()
    End Sub

    Private Sub cboProtocol_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboProtocol.SelectedIndexChanged
        ' Selecting a protocol resets the port to its default: 0 is http, 1 is https.
        Select Case cboProtocol.SelectedIndex
            Case 0
                nudWebPort.Value = 80
            Case 1
                nudWebPort.Value = 443
        End Select
    End Sub

    Private Sub rabInTab_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rabInTab.CheckedChanged
        ' A resolution only applies to floated windows.
        lblLess.Enabled = Not rabInTab.Checked
        lblMore.Enabled = Not rabInTab.Checked
        lblResolution.Enabled = Not rabInTab.Checked
        trbResolution.Enabled = Not rabInTab.Checked
    End Sub

    ''' <summary>
    ''' Step 7 means full screen, and steps 1 to 6 grow from 640x480 to 2048x1536.
    ''' </summary>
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
        ' The defaults row has no URL, and that field is disabled in this mode.
        If Not bolDefaults AndAlso txtURL.Text.Length = 0 Then
            MsgBox("The minimum requirement for a connection is the 'URL'.", MsgBoxStyle.Exclamation, "BrimeRen Remote Desktops - Exclamation:")
            txtURL.Focus()
            Exit Sub
        End If
        If rabInTab.Checked Then intTab = 1
        If openDatabase() Then
            If intKey = 0 Then
                ' The new row is placed under intParent.
                sqlCommand = New SqlServerCe.SqlCeCommand("INSERT INTO Connections (Type, Name, Description, WebURL, WebPort, " & _
                    "WebProtocol, InTab, Resolution, Parent_ID) VALUES ('HTTP', @Name, @Description, @WebURL, @WebPort, " & _
                    "@WebProtocol, @InTab, @Resolution, @Parent_ID);")
                sqlCommand.Parameters.AddWithValue("@Parent_ID", intParent)
            Else
                ' The update leaves Type and Parent_ID unchanged.
                sqlCommand = New SqlServerCe.SqlCeCommand("UPDATE Connections SET Name=@Name, Description=@Description, " & _
                    "WebURL=@WebURL, WebPort=@WebPort, WebProtocol=@WebProtocol, InTab=@InTab, Resolution=@Resolution")
                If bolDefaults Then
                    sqlCommand.CommandText = sqlCommand.CommandText & " WHERE Type='Defaults';"
                Else
                    sqlCommand.CommandText = sqlCommand.CommandText & " WHERE ID=@ID;"
                    sqlCommand.Parameters.AddWithValue("@ID", intKey)
                End If
            End If
            sqlCommand.Parameters.AddWithValue("@Name", txtName.Text)
            sqlCommand.Parameters.AddWithValue("@Description", txtDescription.Text)
            sqlCommand.Parameters.AddWithValue("@WebURL", txtURL.Text)
            sqlCommand.Parameters.AddWithValue("@WebPort", CInt(nudWebPort.Value))
            sqlCommand.Parameters.AddWithValue("@WebProtocol", cboProtocol.SelectedIndex)
            sqlCommand.Parameters.AddWithValue("@InTab", intTab)
            sqlCommand.Parameters.AddWithValue("@Resolution", trbResolution.Value)
            sqlCommand.Connection = cnnDB
            sqlCommand.ExecuteNonQuery()
            cnnDB.Close()
            refreshConnections()
            ' Closing first ends ShowDialog normally; under Mono a bare Dispose leaves the form below disabled.
            Me.Close()
            Me.Dispose()
        End If
    End Sub

End Class

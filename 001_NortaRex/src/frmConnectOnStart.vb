''' <summary>
''' Lists every stored connection except Defaults and Folder rows. Each item's check state mirrors
''' the ConnectOnStart column.
''' </summary>
Public Class frmConnectOnStart

    '-------------------------------------------------------------------------------------------------------------------
    ' filename:     frmConnectOnStart.vb
    ' version:      1.0
    '
    ' description:  Shows a form in which you can select the connections which should be connected on startup
    '
    '-------------------------------------------------------------------------------------------------------------------

    '-------------------------------------------------------------------------------------------------------------------
    ' sub:          Form object Load
    '
    ' description:  Populate the listview with the names and ID's of the connections in the database
    '-------------------------------------------------------------------------------------------------------------------
    Private Sub frmConnectOnStart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Declared once outside the loop, so a Type matching none of the four cases keeps the
        ' previous row's image index, or 0 on the first row.
        Dim intImage As Integer

        If openDatabase() = True Then

            ' Cleared first so that loading again does not list the same connections twice.
            lvwConnect.Items.Clear()

            ' Get all connections from database
            sqlCommand = New System.Data.SqlServerCe.SqlCeCommand("SELECT id, Type, Name, Description, ConnectOnStart FROM Connections WHERE Type <> 'Defaults' AND Type <> 'Folder' ORDER BY name;")
            sqlCommand.Connection = cnnDB
            sqlReader = sqlCommand.ExecuteReader

            Try
                While sqlReader.Read()
                    ' The indexes 0 to 3 follow the image order set in the designer: Connection, http,
                    ' vncviewer, TerminalClient.
                    Select Case sqlReader.Item("Type")
                        Case "RDP"
                            intImage = 0
                        Case "HTTP"
                            intImage = 1
                        Case "VNC"
                            intImage = 2
                        Case "Terminal"
                            intImage = 3
                    End Select
                    ' The ID becomes the item's key (Name). cmdSave reads it back as the @id of each
                    ' UPDATE, so the two must stay in step.
                    With lvwConnect.Items.Add(sqlReader.Item("ID"), sqlReader.Item("Name"), intImage)        ' Populate with Adddress name
                        .ToolTipText = sqlReader.Item("Description")                       ' Add Description to Tooltip
                        ' A NULL ConnectOnStart leaves the item unchecked. The null test stays ahead
                        ' of the comparison with 1.
                        If IsDBNull(sqlReader.Item("ConnectOnStart")) = False Then
                            If sqlReader.Item("ConnectOnStart") = 1 Then
                                .Checked = True
                            End If
                        End If
                    End With
                End While
            Finally
                ' An error in a row leaves neither the reader nor the shared connection open.
                sqlReader.Close()
                cnnDB.Close()
            End Try
        Else
            ' When openDatabase does not return True, the dialog closes without listing anything.
            Me.Close()
        End If
    End Sub

    '-------------------------------------------------------------------------------------------------------------------
    ' sub:          On cmdCancel Click
    '
    ' description:  Close this form without saving anything
    '-------------------------------------------------------------------------------------------------------------------
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        Me.Close()
    End Sub

    '-------------------------------------------------------------------------------------------------------------------
    ' sub:          Form object Click on cmdSave
    '
    ' description:  Check every Connection in the ListView and if it is checked, update the database entry. 
    '               After looping through the listview and all connections are saved, close this form.
    '-------------------------------------------------------------------------------------------------------------------
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        Dim intCount As Integer = 0

        ' If openDatabase does not return True, nothing is written and the dialog stays open.
        If openDatabase() = True Then
            For intCount = 0 To lvwConnect.Items.Count - 1
                ' Every listed item is written, checked or not, so unticking a connection resets
                ' it to 0. Defaults and Folder rows are never listed and never touched.
                If lvwConnect.Items(intCount).Checked = True Then       ' Save if checked
                    ' Set connection to connect on startup
                    sqlCommand = New System.Data.SqlServerCe.SqlCeCommand("Update Connections SET ConnectOnStart=1 WHERE id=@id;")
                    sqlCommand.Parameters.AddWithValue("@id", lvwConnect.Items(intCount).Name)
                    sqlCommand.Connection = cnnDB
                    sqlCommand.ExecuteNonQuery()
                Else
                    ' Set connection to not connect on startup
                    sqlCommand = New System.Data.SqlServerCe.SqlCeCommand("Update Connections SET ConnectOnStart=0 WHERE id=@id;")
                    sqlCommand.Parameters.AddWithValue("@id", lvwConnect.Items(intCount).Name)
                    sqlCommand.Connection = cnnDB
                    sqlCommand.ExecuteNonQuery()
                End If
            Next
            cnnDB.Close()
            Me.Close()
        End If
    End Sub

    '-------------------------------------------------------------------------------------------------------------------
    ' sub:          Form object Click on cmdUnselect
    '
    ' description:  Uncheck every item in the listview
    '-------------------------------------------------------------------------------------------------------------------
    Private Sub cmdUnselect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUnselect.Click

        Dim intCount As Integer = 0

        ' Only the check boxes change here. Nothing reaches the database until Save.
        For intCount = 0 To lvwConnect.Items.Count - 1
            lvwConnect.Items(intCount).Checked = False
        Next
    End Sub

    '-------------------------------------------------------------------------------------------------------------------
    ' sub:          Form object Click on cmdSelect
    '
    ' description:  Check every item in the listview
    '-------------------------------------------------------------------------------------------------------------------
    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click

        Dim intCount As Integer = 0

        For intCount = 0 To lvwConnect.Items.Count - 1
            lvwConnect.Items(intCount).Checked = True
        Next
    End Sub
End Class

' Lets the user view and edit the MAC address stored for the connection selected in the main
' form's tree, using that node's Name as the integer id. Load reads the stored value and splits it
' on hyphens into six boxes, and OK joins the boxes and writes the result back. Both handlers
' depend on openDatabase opening the shared cnnDB connection, and both close it when they finish.
Imports System.Data.SqlServerCe

Public Class frmMAC

    Private Sub frmMAC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If openDatabase() = True Then
            Dim MAC_Address As String = String.Empty
            Dim MAC_Address_Token() As String = Nothing

            'Haal record op
            sqlCommand = New SqlCeCommand("SELECT MAC FROM Connections WHERE id=" & CInt(frmMain.tvwCons.SelectedNode.Name) & ";")
            sqlCommand.Connection = cnnDB
            sqlReader = sqlCommand.ExecuteReader()

            'Zet de record
            sqlReader.Read()
            ' A NULL MAC leaves all six boxes empty, and only the reader and connection are
            ' closed.
            If sqlReader.Item("MAC") Is DBNull.Value Then
                sqlReader.Close()
                cnnDB.Close()
            Else
                MAC_Address = sqlReader.Item("MAC")

                ' Tokens 0 to 5 are read, so the stored value needs six hyphen-separated parts,
                ' e.g. "00-1A-2B-3C-4D-5E".
                MAC_Address_Token = MAC_Address.Split("-")

                txtMAC1.Text = MAC_Address_Token(0)
                txtMAC2.Text = MAC_Address_Token(1)
                txtMAC3.Text = MAC_Address_Token(2)
                txtMAC4.Text = MAC_Address_Token(3)
                txtMAC5.Text = MAC_Address_Token(4)
                txtMAC6.Text = MAC_Address_Token(5)

                'Sluit connecties
                sqlReader.Close()
                cnnDB.Close()
            End If
        Else
            Me.Close()
        End If
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' Only length is checked: every box needs at least two characters.
        If txtMAC1.Text.Length < 2 Or txtMAC2.Text.Length < 2 Or txtMAC3.Text.Length < 2 Or txtMAC4.Text.Length < 2 Or txtMAC5.Text.Length < 2 Or txtMAC6.Text.Length < 2 Then
            MsgBox("Not all fields are correct.", MsgBoxStyle.Exclamation, "BrimeRen remote Desktops - Exclamation:")
        Else
            If openDatabase() = True Then
                ' Builds the same hyphen-joined form that Load splits, so a saved value reloads
                ' into the same six boxes.
                Dim MAC_Address As String = txtMAC1.Text & "-" & txtMAC2.Text & "-" & txtMAC3.Text & "-" & txtMAC4.Text & "-" & txtMAC5.Text & "-" & txtMAC6.Text

                sqlCommand = New SqlCeCommand("UPDATE Connections SET MAC=@MAC WHERE id=" & CInt(frmMain.tvwCons.SelectedNode.Name) & ";")
                sqlCommand.Parameters.AddWithValue("@MAC", MAC_Address)
                sqlCommand.Connection = cnnDB
                ' The new MAC is passed as a parameter, while the id comes from CInt of the
                ' selected node's Name.
                sqlCommand.ExecuteNonQuery()
                cnnDB.Close()

                ' The form closes only after the update runs, so if openDatabase returns False the
                ' form stays open.
                Me.Close()
                Me.Dispose()
            End If
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Cancel disposes the form without writing, so the stored MAC is unchanged.
        Me.Dispose()
    End Sub
End Class

''' <summary>
''' Asks for the master password before the connections are shown. bolLoggedIn is set only when the
''' typed password, encrypted as Tools > Master Password stores it, matches My.Settings.MasterPassword.
''' </summary>
Public Class frmLogin

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        bolLoggedIn = False
        Me.Dispose()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If Encrypt(txtPassword.Text, "!r3m0t3@") = My.Settings.MasterPassword Then
            bolLoggedIn = True
            ' Closing first ends ShowDialog normally; under Mono a bare Dispose leaves the form below disabled.
            Me.Close()
            Me.Dispose()
        Else
            ' The form stays open for another try.
            MsgBox("The Master Password is not correct.", MsgBoxStyle.Exclamation, "BrimeRen Remote Desktops - Exclamation:")
            txtPassword.SelectAll()
            txtPassword.Focus()
        End If
    End Sub

End Class

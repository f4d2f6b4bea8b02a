''' <summary>
''' Lets the user pick a connection type with radio buttons; Continue opens the matching properties
''' form modally, then closes this form, and Cancel just closes it.
''' </summary>
Public Class frmAdd

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Close()
    End Sub

    Private Sub cmdContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdContinue.Click
        ' Each check is a separate If, so every checked option's dialog opens in turn.
        If rabRDP.Checked = True Then
            frmRDPProperties.ShowDialog()
        End If

        If rabWeb.Checked = True Then
            frmWebProperties.ShowDialog()
        End If

        If rabVNC.Checked = True Then
            frmVNCProperties.ShowDialog()
        End If

        If rabTerminal.Checked = True Then
            frmTerminalProperties.ShowDialog()
        End If


        ' Runs only after the modal dialogs return, whatever their result.
        Close()
    End Sub

End Class

' Hosts one VncSharp remote desktop session inside a parent container such as a tab. On load it
' reads the host, the stored password and the port for the connection whose ID is the form's Name
' from a SQL CE database, then starts tmrConnect so the connection runs after Load returns.
' ConnectComplete records the remote desktop size, which setFormSize uses to size the parent. A
' lost connection or a failed connect starts tmrClose, which disposes this form and then its
' parent.
Partial Public Class frmVNC
    Inherits System.Windows.Forms.Form

    Private bolNiceClose As Boolean = False

    Private strComputer As String = String.Empty
    Private strPassword As String = String.Empty
    ''' <summary>
    ''' These defaults hold until ConnectComplete reports the real size. With them, setFormSize
    ''' gives a 1044 by 808 parent.
    ''' </summary>
    Private intWidth As Integer = 1024
    Private intHeigth As Integer = 768

    Private Sub frmVNC_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
        End If
    End Sub

    Private Sub frmVNC_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If openDatabase() Then
            Try
                ' The form's Name must hold the numeric connection ID, or CInt throws.
                sqlCommand = New System.Data.SqlServerCe.SqlCeCommand("Select Computer, Password, VNCPort FROM Connections WHERE ID=" & CInt(Me.Name) & ";")
                sqlCommand.Connection = cnnDB
                sqlReader = sqlCommand.ExecuteReader
                ' The result of Read is not checked, so a missing row makes the Item calls throw.
                ' Finally still closes the reader and the connection.
                sqlReader.Read()

                strComputer = sqlReader.Item("Computer")

                ' The password callback is wired only when a password is stored.
                If Len(sqlReader.Item("Password")) > 0 Then
                    strPassword = Decrypt(sqlReader.Item("Password"), "!r3m0t3@")
                    Me.vncControl.GetPassword = AddressOf returnVNCPassword
                End If

                Me.vncControl.VncPort = sqlReader.Item("VNCPort")
            Finally
                sqlReader.Close()
                cnnDB.Close()
            End Try
        Else
            frmMain.Cursor = Cursors.Default
            Me.vncControl.Dispose()
            ' Without the database the session cannot be opened, so the container is disposed
            ' along with the form.
            Me.Parent.Dispose()
            Me.Dispose()
            Exit Sub
        End If

        ' The timer defers Connect until after Load has returned.
        tmrConnect.Enabled = True
    End Sub

    Private Sub vncControl_ConnectComplete(ByVal sender As Object, ByVal e As VncSharp.ConnectEventArgs) Handles vncControl.ConnectComplete
        intWidth = e.DesktopWidth
        intHeigth = e.DesktopHeight
    End Sub

    Private Sub vncControl_ConnectionLost(ByVal sender As Object, ByVal e As System.EventArgs) Handles vncControl.ConnectionLost
        tmrClose.Enabled = True
    End Sub

    Private Sub vncControl_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles vncControl.MouseDown
        If e.Button = MouseButtons.Right Then
            bolMouseHandled = True
        End If
    End Sub

    Private Sub tmrClose_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrClose.Tick
        ' Disabled first so the close runs only once.
        tmrClose.Enabled = False

        ' This form goes first, so that the focus leaves its vncControl while the tab still stands.
        Dim ctlParent As Control = Me.Parent
        Me.Dispose()
        If ctlParent IsNot Nothing Then
            ctlParent.Dispose()
        End If
    End Sub

    Private Sub tmrConnect_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrConnect.Tick
        tmrConnect.Enabled = False

        Try
            Me.vncControl.Connect(strComputer)
        Catch ex As Exception
            MsgBox("Error connecting to '" & strComputer & "'." & vbCrLf & vbCrLf & "Message:" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "BrimeRen Remote Desktops - Critical:")
            frmMain.Cursor = Cursors.Default
            ' The close is deferred to tmrClose. The lines after Catch still run, which resets the
            ' cursor and focuses the control.
            tmrClose.Enabled = True
        End Try

        frmMain.Cursor = Cursors.Default
        Me.vncControl.Focus()
    End Sub

    Private Function returnVNCPassword() As String
        Return strPassword
    End Function

    Public Function disconnectSession() As Boolean
        bolNiceClose = True

        Try
            Me.vncControl.Disconnect()
            ' If Disconnect throws, the message is shown and the function falls through to its
            ' default return of False.
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    Public Function setFormSize() As Boolean

        Me.Parent.Width = intWidth + 20
        Me.Parent.Height = intHeigth + 40
    End Function
End Class

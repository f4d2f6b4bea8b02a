' Looks up a saved web connection by the form's Name used as a numeric ID, builds a URL from it
' and opens it in the embedded browser. The load handler fills strURL and enables tmrConnect,
' whose tick then navigates.
Imports System.Data.SqlServerCe

Public Class frmWeb
    Private strURL As String = String.Empty

    Private Sub frmWeb_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim webPort As Int32, webScheme As String

        If (openDatabase()) Then
            ' CInt(Name) needs the form's Name to be a numeric Connections ID.
            sqlCommand = New SqlCeCommand("SELECT WebURL, WebPort, WebProtocol FROM Connections WHERE ID=" & CInt(Name) & ";")
            sqlCommand.Connection = cnnDB
            sqlReader = sqlCommand.ExecuteReader()
            sqlReader.Read()

            webScheme = String.Empty

            ' Build a URL (Expected Results: "protocol://url:port" - Must Check SQL "Protocol" Data)
            Select Case sqlReader.Item("WebProtocol")
                Case 0 : webScheme = "http://" : webPort = 80
                Case 1 : webScheme = "https://" : webPort = 443
            End Select

            ' Check against default ports (if port isn't default, add to URL, if it is, don't)
            If webPort = sqlReader.Item("WebPort") Then
                strURL = webScheme & sqlReader.Item("WebURL")
            Else
                strURL = webScheme & sqlReader.Item("WebURL") & ":" & sqlReader.Item("WebPort")
            End If

            sqlReader.Close()
            cnnDB.Close()
        Else
            ' Error opening the database...
            frmMain.Cursor = Cursors.Default
            ' The failure path returns before the timer is enabled, so no navigation happens.
            webControl.Dispose()
            Parent.Dispose()
            Dispose()

            Return
        End If

        tmrConnect.Enabled = True
    End Sub

    Private Sub tmrConnect_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrConnect.Tick
        ' Disabling first makes the tick navigate only once.
        tmrConnect.Enabled = False
        frmMain.Cursor = Cursors.Default
        webControl.Navigate(strURL)
    End Sub
End Class

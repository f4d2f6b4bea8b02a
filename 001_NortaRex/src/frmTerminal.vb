' Hosts an external terminal client inside this form. On load it reads the Connections row whose
' ID is the form's numeric Name, and turns host, port, protocol and, for SSH, the credentials into
' command-line switches. A one-shot timer then starts the client from the putty folder under the
' startup path. It waits for the client's main window, re-parents that window into this form and
' resizes it with the form. When the client exits, the form and its parent container are disposed.
' When this form's handle is destroyed, the client is asked to close.
Imports System.Data.SqlServerCe
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.Timers

Public Class frmTerminal

    'API def:
    <DllImport("user32.dll", CharSet:=CharSet.Unicode)> Private Shared Function GetWindowThreadProcessId(ByVal hWnd As Int64, ByVal lpdwProcessId As Int64) As Int64
    End Function
    Private Declare Function FindWindow Lib "user32.dll" Alias "FindWindow" (ByVal lpClassName As String, ByVal lpWindowName As String) As IntPtr
    Private Declare Function SetParent Lib "user32.dll" Alias "SetParent" (ByVal hWndChild As IntPtr, ByVal hWndNewParent As IntPtr) As Long
    Private Declare Function GetWindowLong Lib "user32.dll" Alias "GetWindowLongA" (ByVal hwnd As IntPtr, ByVal nIndex As Integer) As Long
    Private Declare Function SetWindowLong Lib "user32.dll" Alias "SetWindowLongA" (ByVal hwnd As IntPtr, ByVal nIndex As Integer, ByVal dwNewLong As Integer) As Integer
    Private Declare Function SetWindowPos Lib "user32.dll" Alias "SetWindowPos" (ByVal hwnd As IntPtr, ByVal hWndInsertAfter As Long, ByVal x As Long, ByVal y As Long, ByVal cx As Long, ByVal cy As Long, ByVal wFlags As Long) As Long
    Private Declare Function MoveWindow Lib "user32.dll" Alias "MoveWindow" (ByVal hwnd As IntPtr, ByVal x As Integer, ByVal y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal repaint As Boolean) As Boolean
    Private Declare Function PostMessage Lib "user32" Alias "PostMessageA" (ByVal hwnd As IntPtr, ByVal Msg As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As Boolean
    Private Declare Auto Function SetForegroundWindow Lib "user32.dll" (ByVal hWnd As IntPtr) As Long

    ''' <summary>
    ''' Win32 values for the window-style index, the visible and maximized style bits, and the close
    ''' message, used with the imported user32 calls.
    ''' </summary>
    Private GWL_STYLE As Integer = -16
    Private WS_VISIBLE As Integer = &H10000000
    Private WS_MAXIMIZE As Integer = 16777216 'maximize window
    Private WM_CLOSE As Integer = &H10

    ''' <summary>
    ''' The load handler fills these as ready-made switches, each already prefixed by its flag. User
    ''' name and password stay Nothing when their column is null or empty.
    ''' </summary>
    Private strHost As String
    Private strPort As String
    Private strProtocol As String
    Private strUserName As String
    Private strPassword As String
    ''' <summary>
    ''' p is the launched client and appWin its main window handle. appWin is IntPtr.Zero until
    ''' launch succeeds and again after the close message is posted, and the resize and
    ''' handle-destroyed overrides test it.
    ''' </summary>
    Private p As Process
    Private appWin As IntPtr
    Private processProps As New ProcessStartInfo

    Private Sub frmTerminal_Load( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles Me.Load


        Try
            ' Without the database the form cannot know what to connect to, so it restores the
            ' main form's cursor and removes itself and its parent container.
            If Not openDatabase() Then
                frmMain.Cursor = Cursors.Default
                Me.Parent.Dispose()
                Me.Dispose()
                Exit Sub
            End If

            ' CInt throws if Name is not numeric. The Catch below shows the message and closes
            ' the form without starting tmrConnect.
            sqlCommand = New SqlCeCommand("Select * FROM Connections " _
                                          & "WHERE ID=" & (CInt(Me.Name)) & ";")
            sqlCommand.Connection = cnnDB
            sqlReader = sqlCommand.ExecuteReader()

            ' If no row matches, the Item reads below throw into the Catch.
            sqlReader.Read()

            strHost = sqlReader.Item("Computer")

            If Not IsDBNull(sqlReader.Item("UserName")) Then
                If Len(sqlReader.Item("UserName")) > 0 Then
                    strUserName = "-l " & sqlReader.Item("UserName")
                End If
            End If

            If Not IsDBNull(sqlReader.Item("Password")) Then
                If Len(sqlReader.Item("Password")) > 0 Then
                    ' The stored password is decrypted before it becomes a switch.
                    strPassword = "-pw " & Decrypt(sqlReader.Item("Password"), "!r3m0t3@")
                End If
            End If

            ' The port switch is always added, whatever the protocol.
            strPort = "-P " & sqlReader.Item("TerminalPort")

            ' A TerminalType outside 0 to 4 leaves strProtocol as Nothing, so the command line
            ' then starts with the port switch.
            Select Case sqlReader.Item("TerminalType")
                Case 0  'telnet
                    strProtocol = "-telnet"
                Case 1  'ssh-1
                    strProtocol = "-ssh -1"
                Case 2  'ssh-2
                    strProtocol = "-ssh -2"
                Case 3  'rlogin
                    strProtocol = "-rlogin"
                Case 4  'raw
                    strProtocol = "-raw"
            End Select

        Catch ex As Exception
            MsgBox(ex.Message)
            ' tmrClose disposes the form on its own event rather than from inside Load.
            tmrClose.Enabled = True
            Exit Sub
        Finally
            ' An error in the row leaves neither the reader nor the shared connection open.
            sqlReader.Close()
            cnnDB.Close()
        End Try

        'start the timer to launch process
        Me.tmrConnect.Enabled = True

    End Sub

    Private Sub tmrConnect_Tick( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles tmrConnect.Tick

        'don't refire
        Me.tmrConnect.Enabled = False

        'main code goes here
        Dim strParametres As String = String.Empty
        Dim ex As Exception
        Try

            'putty.exe -telnet -P 23 $host
            'putty.exe -ssh -1 -P 22 -l $usr -pw $pw 1
            'putty.exe -ssh -2 -P 22 -l $usr -pw $pw 1
            'putty.exe -rlogin -P 513 $host
            'putty.exe -raw $host

            'process propeties
            processProps.FileName = Application.StartupPath & "\putty\putty.exe"

            ' Example: TerminalType 2, TerminalPort 22 and Computer srv01 give "-ssh -2 -P 22
            ' srv01". A UserName of admin then adds " -l admin", followed by the password switch.
            strParametres = strProtocol & " " & strPort & " " & strHost
            ' User and password switches are appended only for the two SSH modes. For telnet,
            ' rlogin or raw they are dropped even if stored.
            If Mid(strProtocol, 1, 4) = "-ssh" Then
                If Len(strUserName) > 0 Then
                    strParametres = strParametres & " " & strUserName
                End If
                If Len(strPassword) > 0 Then
                    strParametres = strParametres & " " & strPassword
                End If
            End If
            processProps.Arguments = strParametres

            processProps.WindowStyle = ProcessWindowStyle.Normal

            p = Process.Start(processProps)
            ' EnableRaisingEvents must be set for Exited to fire, and that event is how the form
            ' learns the client has quit.
            p.EnableRaisingEvents = True
            ' Waiting for input idle gives the client time to create its main window, so
            ' MainWindowHandle is not read too early.
            p.WaitForInputIdle()
            AddHandler p.Exited, AddressOf ProcessExited

            appWin = p.MainWindowHandle
        Catch ex
            MsgBox(ex.Message)
            ' If the launch fails, the form and its parent are disposed at once instead of through
            ' tmrClose.
            If Not Me.Parent Is Nothing Then Me.Parent.Dispose()
            Me.Dispose()
            Exit Sub
        End Try

        SetParent(appWin, Me.Handle)
        ' The whole style is replaced with just visible and maximized, which drops the client's
        ' title bar and borders so it looks like part of this form.
        SetWindowLong(appWin, GWL_STYLE, WS_VISIBLE Or WS_MAXIMIZE)

        ' The window fills the form's full Width and Height, the same as on each later resize.
        MoveWindow(appWin, 0, 0, Me.Width, Me.Height, True)

        frmMain.Cursor = Cursors.Default

    End Sub

#Region "Form_Oveloads"

    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        ' Before launch appWin is zero and there is no window to move.
        If (appWin.Equals(IntPtr.Zero)) Then
        Else
            MoveWindow(appWin, 0, 0, Me.Width, Me.Height, True)
        End If
        MyBase.OnResize(e)
    End Sub

    Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)
        Me.Invalidate()
        MyBase.OnSizeChanged(e)
    End Sub

    Protected Overrides Sub OnHandleDestroyed(ByVal e As EventArgs)
        ' PostMessage returns without waiting, so the short sleep gives the client a moment to act
        ' on WM_CLOSE. Clearing appWin then keeps later checks from treating the window as still
        ' embedded.
        If (appWin.Equals(IntPtr.Zero)) Then
        Else
            'if closing this windows, we must also close the host/bash shell
            PostMessage(appWin, WM_CLOSE, IntPtr.Zero, IntPtr.Zero)

            Thread.Sleep(100)
            appWin = IntPtr.Zero
        End If

        MyBase.OnHandleDestroyed(e)
    End Sub

#End Region


#Region "ProcessExited"

    ''' <summary>
    ''' Raised on a process event when the client exits. The process object is released, and
    ''' tmrClose then disposes this form and its parent.
    ''' </summary>
    Friend Sub ProcessExited(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim tempProcess As Process = CType(sender, Process)
        tempProcess.Close()
        tmrClose.Enabled = True
    End Sub

    Private Sub tmrClose_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles tmrClose.Elapsed

        ' The timer is disabled first so the close runs once.
        tmrClose.Enabled = False
        If Not Me.Parent Is Nothing Then
            Me.Parent.Dispose()
        End If
        Me.Dispose()

    End Sub

#End Region

#Region "procedures"

    ''' <summary>
    ''' Ends the client process directly rather than posting the close message.
    ''' </summary>
    Public Function stopPuTTY() As Boolean

        p.Kill()

    End Function

    ''' <summary>
    ''' Brings the embedded client window to the foreground.
    ''' </summary>
    Public Function focusPuTTY() As Boolean

        SetForegroundWindow(appWin)

    End Function

#End Region


End Class

' Stand-in for VncSharp (the VNC viewer control, which NuGet does not serve): a small RFB client
' with only what frmVNC and frmDetached call. Security None or VNC authentication, raw encoding
' at 32 bits per pixel, special keys and full screen update requests; no input forwarding.
Namespace VncSharp

    ''' <summary>
    ''' Connect runs the RFB handshake on the caller's thread; if any step fails, it closes the
    ''' socket and rethrows. Once the handshake succeeds, Connect sizes bmpScreen to the server's
    ''' desktop, asks for a full update and starts a background reader. readMessages copies each raw
    ''' rectangle into bmpScreen under the bitmap's lock, invalidates on the UI thread and asks for
    ''' an incremental update, while OnPaint draws the bitmap under the same lock. send serialises
    ''' its writes with objSendLock because both the reader and the UI thread send. Any error in the
    ''' reader while bolConnected is still set closes the socket and raises ConnectionLost on the UI
    ''' thread.
    ''' </summary>
    Public Delegate Function AuthenticateDelegate() As String

    Public Enum SpecialKeys
        CtrlAltDel
        CtrlEsc
        AltF4
    End Enum

    Public Class ConnectEventArgs
        Inherits EventArgs

        Private intWidth As Integer
        Private intHeight As Integer

        Public Sub New(ByVal intDesktopWidth As Integer, ByVal intDesktopHeight As Integer)
            intWidth = intDesktopWidth
            intHeight = intDesktopHeight
        End Sub

        Public ReadOnly Property DesktopWidth() As Integer
            Get
                Return intWidth
            End Get
        End Property

        Public ReadOnly Property DesktopHeight() As Integer
            Get
                Return intHeight
            End Get
        End Property
    End Class

    Public Class RemoteDesktop
        Inherits Panel

        Public VncPort As Integer = 5900
        Public GetPassword As AuthenticateDelegate

        Public Event ConnectComplete(ByVal sender As Object, ByVal e As ConnectEventArgs)
        Public Event ConnectionLost(ByVal sender As Object, ByVal e As EventArgs)

        Private tcpVNC As System.Net.Sockets.TcpClient
        Private stmVNC As System.Net.Sockets.NetworkStream
        Private bmpScreen As Bitmap
        Private intScreenWidth As Integer
        Private intScreenHeight As Integer
        Private bolConnected As Boolean = False
        Private objSendLock As New Object

        Public Sub New()
            Me.DoubleBuffered = True
        End Sub

        Public ReadOnly Property IsConnected() As Boolean
            Get
                Return bolConnected
            End Get
        End Property

        Public Sub Connect(ByVal strHost As String)
            Dim bytBuffer() As Byte
            Dim intSecurity As Integer
            Dim intMinor As Integer

            tcpVNC = New System.Net.Sockets.TcpClient(strHost, VncPort)
            stmVNC = tcpVNC.GetStream()
            Try
                ' ProtocolVersion: answer with the highest of 3.3, 3.7 and 3.8 the server offers.
                intMinor = CInt(System.Text.Encoding.ASCII.GetString(readBytes(12), 8, 3))
                If intMinor >= 8 Then
                    intMinor = 8
                ElseIf intMinor <> 7 Then
                    intMinor = 3
                End If
                stmVNC.Write(System.Text.Encoding.ASCII.GetBytes("RFB 003.00" & intMinor & vbLf), 0, 12)

                If intMinor = 3 Then
                    intSecurity = readU32()
                    If intSecurity = 0 Then Throw New Exception(readString())
                Else
                    bytBuffer = readBytes(readBytes(1)(0))
                    If bytBuffer.Length = 0 Then Throw New Exception(readString())
                    If Array.IndexOf(bytBuffer, CByte(1)) >= 0 Then
                        intSecurity = 1
                    ElseIf Array.IndexOf(bytBuffer, CByte(2)) >= 0 Then
                        intSecurity = 2
                    Else
                        Throw New Exception("The VNC server offers no supported security type.")
                    End If
                    stmVNC.Write(New Byte() {intSecurity}, 0, 1)
                End If

                If intSecurity = 2 Then
                    stmVNC.Write(encryptChallenge(readBytes(16)), 0, 16)
                End If
                If intSecurity = 2 Or intMinor = 8 Then
                    If readU32() <> 0 Then
                        If intMinor = 8 Then Throw New Exception(readString())
                        Throw New Exception("VNC authentication failed.")
                    End If
                End If

                ' ClientInit (shared), then ServerInit: size, pixel format and name.
                stmVNC.Write(New Byte() {1}, 0, 1)
                bytBuffer = readBytes(20)
                intScreenWidth = bytBuffer(0) * 256 + bytBuffer(1)
                intScreenHeight = bytBuffer(2) * 256 + bytBuffer(3)
                readString()

                ' SetPixelFormat: 32 bpp, depth 24, little-endian true colour, red 16, green 8, blue 0.
                send(New Byte() {0, 0, 0, 0, 32, 24, 0, 1, 0, 255, 0, 255, 0, 255, 16, 8, 0, 0, 0, 0})
                ' SetEncodings: raw only.
                send(New Byte() {2, 0, 0, 1, 0, 0, 0, 0})
            Catch
                tcpVNC.Close()
                Throw
            End Try

            bmpScreen = New Bitmap(intScreenWidth, intScreenHeight, System.Drawing.Imaging.PixelFormat.Format32bppRgb)
            Me.AutoScrollMinSize = New Size(intScreenWidth, intScreenHeight)
            bolConnected = True
            requestUpdate(False)

            Dim thrReader As New System.Threading.Thread(AddressOf readMessages)
            thrReader.IsBackground = True
            thrReader.Start()

            RaiseEvent ConnectComplete(Me, New ConnectEventArgs(intScreenWidth, intScreenHeight))
        End Sub

        Public Sub Disconnect()
            bolConnected = False
            If tcpVNC IsNot Nothing Then tcpVNC.Close()
        End Sub

        Public Sub FullScreenUpdate()
            requestUpdate(False)
        End Sub

        Public Sub SendSpecialKeys(ByVal keys As SpecialKeys)
            Dim intKeys() As Integer
            Dim intKey As Integer

            Select Case keys
                Case SpecialKeys.CtrlAltDel
                    intKeys = New Integer() {&HFFE3, &HFFE9, &HFFFF}
                Case SpecialKeys.CtrlEsc
                    intKeys = New Integer() {&HFFE3, &HFF1B}
                Case Else
                    intKeys = New Integer() {&HFFE9, &HFFC1}
            End Select

            ' KeyEvent: all keys down in order, then up in reverse order.
            For intKey = 0 To intKeys.Length - 1
                send(New Byte() {4, 1, 0, 0, 0, 0, intKeys(intKey) >> 8, intKeys(intKey) And 255})
            Next
            For intKey = intKeys.Length - 1 To 0 Step -1
                send(New Byte() {4, 0, 0, 0, 0, 0, intKeys(intKey) >> 8, intKeys(intKey) And 255})
            Next
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If bmpScreen IsNot Nothing Then
                SyncLock bmpScreen
                    e.Graphics.DrawImageUnscaled(bmpScreen, Me.AutoScrollPosition.X, Me.AutoScrollPosition.Y)
                End SyncLock
            End If
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            Disconnect()
            MyBase.Dispose(disposing)
        End Sub

        ' Reader thread: FramebufferUpdate (raw rectangles), SetColourMapEntries, Bell, ServerCutText.
        Private Sub readMessages()
            Dim bytBuffer() As Byte
            Dim intRect As Integer
            Dim intRow As Integer
            Dim intX, intY, intWidth, intHeight As Integer
            Dim bmdScreen As System.Drawing.Imaging.BitmapData

            Try
                Do
                    Select Case readBytes(1)(0)
                        Case 0
                            bytBuffer = readBytes(3)
                            For intRect = 1 To bytBuffer(1) * 256 + bytBuffer(2)
                                bytBuffer = readBytes(12)
                                intX = bytBuffer(0) * 256 + bytBuffer(1)
                                intY = bytBuffer(2) * 256 + bytBuffer(3)
                                intWidth = bytBuffer(4) * 256 + bytBuffer(5)
                                intHeight = bytBuffer(6) * 256 + bytBuffer(7)
                                If bytBuffer(8) Or bytBuffer(9) Or bytBuffer(10) Or bytBuffer(11) Then Throw New Exception("Unsupported encoding.")
                                bytBuffer = readBytes(intWidth * intHeight * 4)
                                If intWidth > 0 And intHeight > 0 Then
                                    SyncLock bmpScreen
                                        bmdScreen = bmpScreen.LockBits(New Rectangle(intX, intY, intWidth, intHeight), System.Drawing.Imaging.ImageLockMode.WriteOnly, System.Drawing.Imaging.PixelFormat.Format32bppRgb)
                                        For intRow = 0 To intHeight - 1
                                            System.Runtime.InteropServices.Marshal.Copy(bytBuffer, intRow * intWidth * 4, New IntPtr(bmdScreen.Scan0.ToInt64() + intRow * bmdScreen.Stride), intWidth * 4)
                                        Next
                                        bmpScreen.UnlockBits(bmdScreen)
                                    End SyncLock
                                End If
                            Next
                            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Invalidate))
                            requestUpdate(True)
                        Case 1
                            bytBuffer = readBytes(5)
                            readBytes((bytBuffer(3) * 256 + bytBuffer(4)) * 6)
                        Case 2
                        Case 3
                            readBytes(3)
                            readString()
                        Case Else
                            Throw New Exception("Unknown server message.")
                    End Select
                Loop
            Catch ex As Exception
                If bolConnected Then
                    bolConnected = False
                    tcpVNC.Close()
                    Try
                        Me.BeginInvoke(New MethodInvoker(AddressOf raiseConnectionLost))
                    Catch
                    End Try
                End If
            End Try
        End Sub

        Private Sub raiseConnectionLost()
            RaiseEvent ConnectionLost(Me, EventArgs.Empty)
        End Sub

        Private Sub requestUpdate(ByVal bolIncremental As Boolean)
            send(New Byte() {3, IIf(bolIncremental, 1, 0), 0, 0, 0, 0, intScreenWidth >> 8, intScreenWidth And 255, intScreenHeight >> 8, intScreenHeight And 255})
        End Sub

        Private Sub send(ByVal bytData() As Byte)
            SyncLock objSendLock
                stmVNC.Write(bytData, 0, bytData.Length)
            End SyncLock
        End Sub

        ' VNC authentication: DES (ECB) of the challenge, keyed with the password's first 8 bytes,
        ' each byte's bits reversed.
        Private Function encryptChallenge(ByVal bytChallenge() As Byte) As Byte()
            Dim bytKey(7) As Byte
            Dim bytPassword() As Byte
            Dim intByte As Integer
            Dim intBit As Integer
            Dim desVNC As System.Security.Cryptography.DES = System.Security.Cryptography.DES.Create()

            If GetPassword Is Nothing Then Throw New Exception("The VNC server asks for a password and none is stored.")
            bytPassword = System.Text.Encoding.ASCII.GetBytes(GetPassword())
            For intByte = 0 To Math.Min(8, bytPassword.Length) - 1
                For intBit = 0 To 7
                    If bytPassword(intByte) And (1 << intBit) Then bytKey(intByte) = bytKey(intByte) Or (128 >> intBit)
                Next
            Next

            desVNC.Mode = System.Security.Cryptography.CipherMode.ECB
            desVNC.Padding = System.Security.Cryptography.PaddingMode.None
            Return desVNC.CreateEncryptor(bytKey, New Byte(7) {}).TransformFinalBlock(bytChallenge, 0, 16)
        End Function

        Private Function readBytes(ByVal intCount As Integer) As Byte()
            Dim bytBuffer(intCount - 1) As Byte
            Dim intDone As Integer = 0
            Dim intRead As Integer

            Do While intDone < intCount
                intRead = stmVNC.Read(bytBuffer, intDone, intCount - intDone)
                If intRead = 0 Then Throw New System.IO.IOException("The VNC server closed the connection.")
                intDone = intDone + intRead
            Loop
            Return bytBuffer
        End Function

        Private Function readU32() As Long
            Dim bytBuffer() As Byte = readBytes(4)
            Return ((CLng(bytBuffer(0)) * 256 + bytBuffer(1)) * 256 + bytBuffer(2)) * 256 + bytBuffer(3)
        End Function

        ' A U32 length followed by that many bytes of text.
        Private Function readString() As String
            Return System.Text.Encoding.ASCII.GetString(readBytes(readU32()))
        End Function
    End Class
End Namespace

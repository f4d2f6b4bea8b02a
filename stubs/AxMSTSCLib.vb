' Stand-in for the Windows Remote Desktop ActiveX client (AxMSTSCLib): a plain control holding the
' settings frmRDP gives it. Connect only opens a TCP connection to Server on RDPPort (no RDP
' protocol) and shows which server it is connected to.
Namespace AxMSTSCLib

    ''' <summary>
    ''' Connect, connectDone and endConnection share tcpRdp, and each UI-thread callback first
    ''' checks that its client is still tcpRdp, so a connection that has since been replaced or
    ''' ended raises no event and leaves Text alone.
    ''' </summary>
    Public Class IMsTscAxEvents_OnDisconnectedEvent
        Public discReason As Integer

        Public Sub New(ByVal discReason As Integer)
            Me.discReason = discReason
        End Sub
    End Class

    ' AdvancedSettings to AdvancedSettings7 are one object, as in the real client.
    Public Class MsRdpClientAdvancedSettings
        Public Property BitmapPeristence As Integer
        Public Property GrabFocusOnConnect As Boolean
        Public Property ClearTextPassword As String
        Public Property RDPPort As Integer = 3389
        Public Property RedirectPrinters As Boolean
        Public Property RedirectSmartCards As Boolean
        Public Property RedirectPorts As Boolean
        Public Property RedirectDrives As Boolean
        Public Property PerformanceFlags As Integer
        Public Property EnableAutoReconnect As Boolean
        Public Property AuthenticationLevel As UInteger
        Public Property AudioRedirectionMode As UInteger
        Public Property RedirectClipboard As Boolean = True
        Public Property RedirectDevices As Boolean
        Public Property ConnectToAdministerServer As Boolean
    End Class

    Public Class MsRdpClientSecuredSettings
        Public Property StartProgram As String
        Public Property WorkDir As String
        Public Property KeyboardHookMode As Integer = 2
    End Class

    Public Class MsRdpClientTransportSettings
        ''' <summary>
        ''' Always 1 in this stub, whereas the real client reports whether gateway use is supported
        ''' on the machine.
        ''' </summary>
        Public ReadOnly Property GatewayIsSupported As Integer = 1
        Public Property GatewayHostname As String
        Public Property GatewayUsageMethod As UInteger
        Public Property GatewayCredsSource As UInteger
        Public Property GatewayProfileUsageMethod As UInteger
        Public Property GatewayCredSharing As UInteger
        Public Property GatewayUsername As String
        Public Property GatewayPassword As String
        Public Property GatewayDomain As String
    End Class

    Public Class AxMsRdpClient6NotSafeForScripting
        Inherits System.Windows.Forms.Label
        Implements System.ComponentModel.ISupportInitialize

        Private tcpRdp As System.Net.Sockets.TcpClient
        Private objAdvanced As New MsRdpClientAdvancedSettings
        Private objSecured As New MsRdpClientSecuredSettings
        Private objTransport As New MsRdpClientTransportSettings

        Public Event OnConnected As EventHandler
        Public Event OnDisconnected(ByVal sender As Object, ByVal e As IMsTscAxEvents_OnDisconnectedEvent)

        Public Property OcxState As AxHost.State
        Public Property Server As String
        Public Property UserName As String
        Public Property Domain As String
        Public Property ColorDepth As Integer = 16
        Public Property FullScreenTitle As String
        Public Property ConnectingText As String

        Public Sub New()
            TextAlign = ContentAlignment.MiddleCenter
        End Sub

        Public ReadOnly Property AdvancedSettings As MsRdpClientAdvancedSettings
            Get
                Return objAdvanced
            End Get
        End Property
        Public ReadOnly Property AdvancedSettings2 As MsRdpClientAdvancedSettings
            Get
                Return objAdvanced
            End Get
        End Property
        Public ReadOnly Property AdvancedSettings3 As MsRdpClientAdvancedSettings
            Get
                Return objAdvanced
            End Get
        End Property
        Public ReadOnly Property AdvancedSettings5 As MsRdpClientAdvancedSettings
            Get
                Return objAdvanced
            End Get
        End Property
        Public ReadOnly Property AdvancedSettings6 As MsRdpClientAdvancedSettings
            Get
                Return objAdvanced
            End Get
        End Property
        Public ReadOnly Property AdvancedSettings7 As MsRdpClientAdvancedSettings
            Get
                Return objAdvanced
            End Get
        End Property
        Public ReadOnly Property SecuredSettings As MsRdpClientSecuredSettings
            Get
                Return objSecured
            End Get
        End Property
        Public ReadOnly Property SecuredSettings2 As MsRdpClientSecuredSettings
            Get
                Return objSecured
            End Get
        End Property
        Public ReadOnly Property TransportSettings As MsRdpClientTransportSettings
            Get
                Return objTransport
            End Get
        End Property
        Public ReadOnly Property TransportSettings2 As MsRdpClientTransportSettings
            Get
                Return objTransport
            End Get
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        ' Returns at once; OnConnected or OnDisconnected follows on the UI thread.
        Public Sub Connect()
            Dim tcpNew As New System.Net.Sockets.TcpClient
            tcpRdp = tcpNew
            Text = ConnectingText
            Try
                tcpNew.BeginConnect(Server, AdvancedSettings2.RDPPort, AddressOf connectDone, tcpNew)
            Catch ex As Exception
                onUIThread(Sub() endConnection(tcpNew))
            End Try
        End Sub

        Public Sub Disconnect()
            ' The real control's Disconnect returns at once and raises OnDisconnected later; here
            ' endConnection raises it before Disconnect returns.
            endConnection(tcpRdp)
        End Sub

        Private Sub connectDone(ByVal arResult As IAsyncResult)
            Dim tcpNew As System.Net.Sockets.TcpClient = arResult.AsyncState
            Try
                tcpNew.EndConnect(arResult)
                onUIThread(Sub()
                               If tcpNew IsNot tcpRdp Then Exit Sub
                               Text = "Connected to " & Server
                               RaiseEvent OnConnected(Me, EventArgs.Empty)
                           End Sub)
                ' The peer closing (or any read error) ends the session.
                Dim bytBuffer(4095) As Byte
                Do While tcpNew.GetStream.Read(bytBuffer, 0, bytBuffer.Length) > 0
                Loop
            Catch ex As Exception
            End Try
            onUIThread(Sub() endConnection(tcpNew))
        End Sub

        Private Sub endConnection(ByVal tcpOld As System.Net.Sockets.TcpClient)
            If tcpOld Is Nothing OrElse tcpOld IsNot tcpRdp Then Exit Sub
            tcpRdp = Nothing
            tcpOld.Close()
            Text = ""
            RaiseEvent OnDisconnected(Me, New IMsTscAxEvents_OnDisconnectedEvent(1))
        End Sub

        Private Sub onUIThread(ByVal subRun As MethodInvoker)
            Try
                If IsHandleCreated AndAlso Not IsDisposed Then BeginInvoke(subRun)
            Catch ex As Exception
            End Try
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If tcpRdp IsNot Nothing Then tcpRdp.Close()
            tcpRdp = Nothing
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace

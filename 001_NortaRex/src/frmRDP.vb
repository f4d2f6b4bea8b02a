' Hosts a Remote Desktop ActiveX control and configures it from one row of the Connections table,
' found by the ID held in the form's Name. Load opens the database and copies each column onto the
' control's settings, then closes the reader and connection and enables tmrConnect, whose tick
' calls Connect. OnConnected records success, and OnDisconnected warns if no connection was ever
' made before enabling tmrClose, which disposes the parent form and then this one. The shared
' flags bolSession and bolOverrideConsole are read and reset during Load, and disconnectSession
' lets other code end the session.
Imports System.Data.SqlServerCe

Public Class frmRDP
    ''' <summary>
    ''' Set only by OnConnected, so OnDisconnected can tell a failed attempt from the end of a
    ''' session that did connect.
    ''' </summary>
    Dim bolHasConnected As Boolean = False
    ''' <summary>
    ''' Starts at 2 but is overwritten during Load from the KeyCombinations column.
    ''' </summary>
    Dim intKeyboardHookMode As Integer = 2

    Private Sub frmRDP_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        rdpControl.FullScreenTitle = Me.Text + " - Full Screen"
        rdpControl.AdvancedSettings2.GrabFocusOnConnect = True
        If openDatabase() Then

            ' The Finally closes the reader and the connection even if a column read throws, but
            ' such an exception still leaves Load before tmrConnect is enabled, so no connection
            ' is attempted.
            Try
                ' Me.Name must be text that CInt accepts, and the converted whole number is placed
                ' in the query text.
                sqlCommand = New SqlCeCommand("Select * FROM Connections WHERE ID=" & CInt(Me.Name) & ";")
                sqlCommand.Connection = cnnDB
                sqlReader = sqlCommand.ExecuteReader()
                ' Only the first matching row is read, and every column access below comes from
                ' it.
                sqlReader.Read()

                ' ip address or computer name.
                rdpControl.Server = sqlReader("Computer")
                rdpControl.ConnectingText = "Connecting to " & sqlReader("Computer")

                ' username
                rdpControl.UserName = sqlReader("UserName")

                ' password
                If Len(sqlReader("Password")) > 0 Then
                    ' The password is decrypted only when the stored value is non-empty; an empty
                    ' value leaves ClearTextPassword at the control's own setting.
                    rdpControl.AdvancedSettings2.ClearTextPassword = Decrypt(sqlReader("Password"), "!r3m0t3@")
                End If

                ' domain
                rdpControl.Domain = sqlReader("Domain")

                ' Port (duh)
                rdpControl.AdvancedSettings2.RDPPort = sqlReader("RDPPort")
                ' Connect as administrator
                If Not bolSession AndAlso (sqlReader("Console") = 1 Or bolOverrideConsole) Then
                    ' The administrative session is used only when bolSession is not set and
                    ' either Console is 1 or bolOverrideConsole is set; the override is cleared
                    ' once it has been applied.
                    rdpControl.AdvancedSettings7.ConnectToAdministerServer = True
                    bolOverrideConsole = False
                End If
                ' Reset after every load, so a set bolSession affects only this one load.
                bolSession = False ' reset


                ' ColorDepth stores an index from 0 to 4 that maps to 8, 15, 16, 24 or 32 bits, so
                ' 3 gives 24; any other value leaves the control's depth unchanged.
                Select Case sqlReader("ColorDepth")
                    Case 0
                        rdpControl.ColorDepth = 8
                    Case 1
                        rdpControl.ColorDepth = 15
                    Case 2
                        rdpControl.ColorDepth = 16
                    Case 3
                        rdpControl.ColorDepth = 24
                    Case 4
                        rdpControl.ColorDepth = 32
                End Select

                ' sound playback
                rdpControl.AdvancedSettings6.AudioRedirectionMode = CUInt(sqlReader("Sound"))
                intKeyboardHookMode = sqlReader("KeyCombinations")
                ' Inside a maximized parent form, modes 1 and 2 both become 1 and anything else
                ' becomes 0; otherwise the stored mode passes through. For example, a stored 2
                ' gives 1 when maximized and 2 when not.
                If TypeOf Me.Parent Is Form Then
                    Dim frmMine As Form = Me.Parent

                    If frmMine.WindowState = FormWindowState.Maximized Then
                        If intKeyboardHookMode = 2 Or intKeyboardHookMode = 1 Then
                            rdpControl.SecuredSettings2.KeyboardHookMode = 1
                        Else
                            rdpControl.SecuredSettings2.KeyboardHookMode = 0
                        End If
                    Else
                        rdpControl.SecuredSettings2.KeyboardHookMode = intKeyboardHookMode
                    End If
                Else
                    rdpControl.SecuredSettings2.KeyboardHookMode = intKeyboardHookMode
                End If
                ' printers
                If sqlReader("Printers") = 1 Then
                    rdpControl.AdvancedSettings2.RedirectPrinters = True
                Else
                    rdpControl.AdvancedSettings2.RedirectPrinters = False
                End If

                ' clipboard
                If sqlReader("Clipboard") = 0 Then
                    ' Only a stored 0 changes the clipboard setting; any other value leaves the
                    ' control's default.
                    rdpControl.AdvancedSettings6.RedirectClipboard = False
                End If

                ' smart card
                If sqlReader("SmartCards") = 1 Then
                    rdpControl.AdvancedSettings2.RedirectSmartCards = True
                Else
                    rdpControl.AdvancedSettings2.RedirectSmartCards = False
                End If

                ' ports
                If sqlReader("SerialPorts") = 1 Then
                    rdpControl.AdvancedSettings2.RedirectPorts = True
                Else
                    rdpControl.AdvancedSettings2.RedirectPorts = False
                End If

                ' drives
                If sqlReader("DiskDrives") = 1 Then
                    rdpControl.AdvancedSettings2.RedirectDrives = True
                Else
                    rdpControl.AdvancedSettings2.RedirectDrives = False
                End If

                ' plug and play
                If sqlReader("PnPDevices") = 1 Then
                    ' PnP redirection is only ever switched on here, never explicitly off.
                    rdpControl.AdvancedSettings6.RedirectDevices = True
                End If

                ' run program
                If sqlReader("RemoteProgram") = 1 Then
                    ' Executable and StartIn are applied only when RemoteProgram is 1.
                    rdpControl.SecuredSettings.StartProgram = sqlReader("Executable")
                    rdpControl.SecuredSettings.WorkDir = sqlReader("StartIn")
                End If

                ' bitmap
                Dim bmap As Integer = 0

                ' PerformanceFlags is built by adding separate bits (1, 2, 4, 8, &H80, &H100),
                ' each at most once, so the sum equals a bitwise Or. For example,
                ' DesktopBackground 0, Themes 0 and FontSmoothing 1 with the other checks not
                ' matching gives 1 + 8 + 128 = 137.
                If sqlReader("DesktopBackground") = 0 Then
                    bmap = bmap + 1
                End If
                If sqlReader("FontSmoothing") = 1 Then
                    bmap = bmap + &H80
                End If
                If sqlReader("DesktopComposition") = 1 Then
                    bmap = bmap + &H100
                End If
                If sqlReader("ShowContentsOnDrag") = 0 Then
                    bmap = bmap + 2
                End If
                If sqlReader("MenuAnimation") = 0 Then
                    bmap = bmap + 4
                End If
                If sqlReader("Themes") = 0 Then
                    bmap = bmap + 8
                End If
                rdpControl.AdvancedSettings2.PerformanceFlags = bmap

                ' persistence
                rdpControl.AdvancedSettings.BitmapPeristence = sqlReader("BitMapCaching")
                ' Any nonzero AutoReconnect value enables reconnection.
                If sqlReader("AutoReconnect") = 0 Then
                    rdpControl.AdvancedSettings3.EnableAutoReconnect = False
                Else
                    rdpControl.AdvancedSettings3.EnableAutoReconnect = True
                End If

                'Server AuthenticationLevel
                rdpControl.AdvancedSettings5.AuthenticationLevel = sqlReader("Security")

                'Gateway support
                If rdpControl.TransportSettings.GatewayIsSupported = 1 Then
                    ' Runs only when the control reports gateway support. Cases 0 and 2 differ
                    ' only in GatewayProfileUsageMethod (0 versus 1), and case 1 applies the
                    ' stored gateway server and credentials.
                    Select Case sqlReader("TSGateway")
                        Case 0
                            rdpControl.TransportSettings.GatewayHostname = ""
                            rdpControl.TransportSettings.GatewayUsageMethod = 4
                            rdpControl.TransportSettings.GatewayCredsSource = 4
                            rdpControl.TransportSettings.GatewayProfileUsageMethod = 0
                            rdpControl.TransportSettings2.GatewayCredSharing = 1
                        Case 1
                            rdpControl.TransportSettings.GatewayHostname = sqlReader("ServerName")
                            ' A BypassLocal value of 0 sets usage method 1 and a value of 1 sets
                            ' 2; any other value leaves it unchanged.
                            Select Case sqlReader("BypassLocal")
                                Case 0
                                    rdpControl.TransportSettings.GatewayUsageMethod = 1
                                Case 1
                                    rdpControl.TransportSettings.GatewayUsageMethod = 2
                            End Select
                            ' Logon 0, 1 and 2 map to credential sources 4, 0 and 1.
                            Select Case sqlReader("Logon")
                                Case 0
                                    rdpControl.TransportSettings.GatewayCredsSource = 4
                                Case 1
                                    rdpControl.TransportSettings.GatewayCredsSource = 0
                                Case 2
                                    rdpControl.TransportSettings.GatewayCredsSource = 1
                            End Select
                            rdpControl.TransportSettings.GatewayProfileUsageMethod = 1
                            rdpControl.TransportSettings2.GatewayCredSharing = sqlReader("TSGWUseCredentials")
                            rdpControl.TransportSettings2.GatewayUsername = sqlReader("TSGWUserName")
                            ' Unlike the connection password, the gateway password is decrypted
                            ' without first checking its length.
                            rdpControl.TransportSettings2.GatewayPassword = Decrypt(sqlReader("TSGWPassword"), "!r3m0t3@")
                            rdpControl.TransportSettings2.GatewayDomain = sqlReader("TSGWDomain")
                        Case 2
                            rdpControl.TransportSettings.GatewayHostname = ""
                            rdpControl.TransportSettings.GatewayUsageMethod = 4
                            rdpControl.TransportSettings.GatewayCredsSource = 4
                            rdpControl.TransportSettings.GatewayProfileUsageMethod = 1
                            rdpControl.TransportSettings2.GatewayCredSharing = 1
                    End Select
                End If
            Finally
                ' close up shop
                sqlReader.Close()
                cnnDB.Close()
            End Try
        Else
            ' no database, no reason to go on!
            frmMain.Cursor = Cursors.Default
            ' When openDatabase returns False, this resets the main cursor, disposes the control,
            ' the parent and this form, and exits before the connect timer is enabled.
            rdpControl.Dispose()
            Me.Parent.Dispose()
            Me.Dispose()
            Exit Sub
        End If
        ' connect to the RDP
        tmrConnect.Enabled = True

    End Sub

    ''' <summary>
    ''' Connect runs on a later timer tick, after Load has returned, and the timer is disabled first
    ''' so Connect is called only once.
    ''' </summary>
    Private Sub tmrConnect_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrConnect.Tick
        ' disable timer to prevent possible problems
        tmrConnect.Enabled = False
        rdpControl.Connect()
        ' The busy cursor on frmMain is cleared only after the Connect call returns.
        frmMain.Cursor = Cursors.Default
    End Sub

    Private Sub rdpControl_OnConnected(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdpControl.OnConnected
        bolHasConnected = True
    End Sub

    ''' <summary>
    ''' The error message appears only if OnConnected never fired. Closing happens later on
    ''' tmrClose's tick rather than inside this event handler.
    ''' </summary>
    Private Sub rdpControl_OnDisconnected(ByVal sender As Object, ByVal e As AxMSTSCLib.IMsTscAxEvents_OnDisconnectedEvent) Handles rdpControl.OnDisconnected
        If bolHasConnected = False Then
            MsgBox("Unable to connect to the Remote Desktop.", MsgBoxStyle.Critical, "BrimeRen Remote Desktops - Critical:")
        End If
        tmrClose.Enabled = True
    End Sub

    ''' <summary>
    ''' Disabling the timer first makes the disposal happen once. The parent is checked for Nothing
    ''' because this form may have no parent.
    ''' </summary>
    Private Sub tmrClose_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrClose.Tick
        tmrClose.Enabled = False

        ' Kill the parent form first
        If Me.Parent IsNot Nothing Then
            Me.Parent.Dispose()
        End If

        ' kill me!
        Me.Dispose()
    End Sub

    ' CUSTOM SUBS (called from elsewhere)

    Public Function disconnectSession() As Boolean
        ' Returns True once Disconnect returns; on an exception it shows the message and falls
        ' through, returning the Boolean default of False.
        Try
            rdpControl.Disconnect()
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

End Class

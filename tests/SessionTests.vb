''' <summary>
''' Connecting, the session tabs, Wake-on-LAN, MAC and RDP export, each through frmMain on a fresh database.
''' Every session goes to 127.0.0.1.
''' </summary>
Public Class SessionTests

    Private Shared Function Field(ByVal obj As Object, ByVal strName As String) As Object
        ' Reads a private instance field by name. An unknown name gives Nothing from GetField, and
        ' the call then fails.
        Return obj.GetType().GetField(strName, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(obj)
    End Function

    ' Adds a connection to 127.0.0.1 with the given column values and returns its ID.
    Private Shared Function Add(ByVal strType As String, ByVal strName As String, Optional ByVal strSet As String = "Parent_ID=0") As String
        Support.Sql("INSERT INTO Connections (Type, Name, Computer) VALUES ('" & strType & "', '" & strName & "', '127.0.0.1');")
        ' The newest row has the highest ID.
        Dim strID As String = Support.Scalar("SELECT MAX(ID) FROM Connections;").ToString()
        ' strSet is a comma-separated SET list such as "UserName='admin'", with text values in
        ' their own quotes. The default "Parent_ID=0" makes a root row.
        Support.Sql("UPDATE Connections SET " & strSet & " WHERE ID=" & strID & ";")
        Return strID
    End Function

    ' Selects the node of the ID and clicks the menu item.
    Private Shared Sub Click(ByVal frm As NortaRex.frmMain, ByVal strID As String, ByVal mnuItem As ToolStripItem)
        ' Find searches every level by name; (0) fails when no node has that ID.
        frm.tvwCons.SelectedNode = frm.tvwCons.Nodes.Find(strID, True)(0)
        mnuItem.PerformClick()
        ' 300 ms of pumping lets the session start after the click.
        Support.Pump(300)
    End Sub

    ''' <summary>
    ''' The same polling as in MainTests: about 10 s at most in 50 ms steps, returning False on
    ''' timeout.
    ''' </summary>
    Private Shared Function WaitFor(ByVal fncDone As Func(Of Boolean)) As Boolean
        Dim sw As Stopwatch = Stopwatch.StartNew()
        Do Until fncDone() OrElse sw.ElapsedMilliseconds > 10000
            Support.Pump(50)
        Loop
        Return fncDone()
    End Function

    Private Shared Function Listener() As Net.Sockets.TcpListener
        ' Port 0 lets the system choose a free loopback port; Port reads back which one.
        Listener = New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        Listener.Start()
    End Function

    Private Shared Function Port(ByVal lsnTcp As Net.Sockets.TcpListener) As Integer
        Return CType(lsnTcp.LocalEndpoint, Net.IPEndPoint).Port
    End Function

    ' True when the peer closed the accepted connection.
    Private Shared Function Closed(ByVal tcpServer As Net.Sockets.TcpClient) As Boolean
        tcpServer.ReceiveTimeout = 5000
        ' Read returns 0 only once the peer has closed. If the connection stays open, the 5 second
        ' timeout makes Read throw and fails the test.
        Return tcpServer.GetStream().Read(New Byte(0) {}, 0, 1) = 0
    End Function

    <Fact>
    Public Sub RdpTabConnectsAndClosesWithItsSession()
        Support.FreshDatabase()
        Dim lsnRdp = Listener()
        ' The session connects to the listener's port, so a pending connection shows the session
        ' has started.
        Dim strID = Add("RDP", "Server", "RDPPort=" & Port(lsnRdp))
        Dim frm = Support.StartMain()

        Click(frm, strID, frm.ctxRDPConnect)
        Assert.True(WaitFor(Function() lsnRdp.Pending()))
        Dim tcpServer = lsnRdp.AcceptTcpClient()
        Assert.Equal(strID, frm.tabSess.SelectedTab.Name)
        Assert.Equal("Server - BrimeRen Remote Desktops", frm.Text)

        ' Closing the tab must end the session's connection and reset the caption.
        frm.ctxTabsCloseTab.PerformClick()
        Assert.Equal(0, frm.tabSess.TabCount)
        Assert.True(Closed(tcpServer))
        Assert.Equal("BrimeRen Remote Desktops", frm.Text)
        Assert.Empty(Support.Dialogs)
        lsnRdp.Stop()
    End Sub

    <Fact>
    Public Sub RdpToClosedPortSaysUnableToConnect()
        Support.FreshDatabase()
        Dim lsnRdp = Listener()
        Dim strID = Add("RDP", "Server", "RDPPort=" & Port(lsnRdp))
        ' Stopped before the start, so the connection to that port is refused.
        lsnRdp.Stop()
        Dim frm = Support.StartMain()

        ' The error message is closed as soon as it shows.
        Support.OnDialog(Sub(f) f.Close())
        Click(frm, strID, frm.ctxRDPConnect)
        ' Waits for both the message and the removal of the failed tab.
        Assert.True(WaitFor(Function() Support.Dialogs.Count = 1 AndAlso frm.tabSess.TabCount = 0))
        Assert.Equal("BrimeRen Remote Desktops - Critical:|Unable to connect to the Remote Desktop.", Support.Dialogs(0))
    End Sub

    <Fact>
    Public Sub ConnectSpecialToConsoleSessionAndDetachedSize()
        Support.FreshDatabase()
        Dim lsnRdp = Listener()
        ' Console=1 is stored, yet the plain session command must not connect to administer the
        ' server.
        Dim strID = Add("RDP", "Server", "Console=1, RDPPort=" & Port(lsnRdp))
        Dim frm = Support.StartMain()

        Click(frm, strID, frm.ctxRDPConnectSession)
        Assert.False(CType(frm.tabSess.SelectedTab.Controls(0), NortaRex.frmRDP).rdpControl.AdvancedSettings7.ConnectToAdministerServer)
        ' With Console cleared, the admin session can come only from the menu item.
        Support.Sql("UPDATE Connections SET Console=0;")
        Click(frm, strID, frm.ctxRDPConnectConsole)
        Assert.True(CType(frm.tabSess.SelectedTab.Controls(0), NortaRex.frmRDP).rdpControl.AdvancedSettings7.ConnectToAdministerServer)

        ' The detached window opens at 800 by 600 and holds the session form, while both tabs
        ' opened before stay.
        Click(frm, strID, frm.ctxRDPDetached800)
        Dim frmWindow = Application.OpenForms.OfType(Of NortaRex.frmDetached).Single()
        Assert.Equal(New Drawing.Size(800, 600), frmWindow.Size)
        Assert.IsType(Of NortaRex.frmRDP)(frmWindow.Controls(0))
        Assert.Equal(2, frm.tabSess.TabCount)
        lsnRdp.Stop()
    End Sub

    ' A session whose row is gone leaves the shared connection closed; the terminal closes, starting no PuTTY.
    <Fact>
    Public Sub SessionOfAMissingRowLeavesTheDatabaseClosed()
        Support.FreshDatabase()
        ' A host form holds the session forms as child controls.
        Dim frmHost As New Form
        frmHost.Show()
        Dim frmTerminal As New NortaRex.frmTerminal
        ' Mono hands an error of a Load to Application.ThreadException.
        Dim hdlError As Threading.ThreadExceptionEventHandler = Sub(o, ev) Support.Dialogs.Add(ev.Exception.Message)
        AddHandler Application.ThreadException, hdlError
        Support.OnDialog(Sub(f) f.Close())
        Try
            For Each frmSession As Form In {New NortaRex.frmRDP, New NortaRex.frmVNC, frmTerminal}
                ' No row has ID 99 in a fresh database.
                frmSession.Name = "99"
                ' TopLevel must be False before a form can be added to another control.
                frmSession.TopLevel = False
                frmHost.Controls.Add(frmSession)
                ' Show runs the form's Load, which looks up row 99.
                frmSession.Show()
                ' After each form, the shared connection must be closed again.
                Assert.Equal(ConnectionState.Closed, NortaRex.modGlobal.cnnDB.State)
            Next
        Finally
            RemoveHandler Application.ThreadException, hdlError
        End Try
        ' The terminal closes itself after the error.
        Assert.True(WaitFor(Function() frmTerminal.IsDisposed))
        ' Its process field stays Nothing, so PuTTY was never started.
        Assert.Null(Field(frmTerminal, "p"))
        ' Dialogs holds both the messages shown and the errors the handler caught, three in all.
        Assert.Equal(3, Support.Dialogs.Count)
    End Sub

    <Fact>
    Public Sub TerminalTabStartsPuTTYWithItsCommandLine()
        Support.FreshDatabase()
        Dim strID = Add("Terminal", "Shell", "UserName='admin'")
        Dim frm = Support.StartMain()

        Click(frm, strID, frm.ctxTerminalConnect)
        Dim frmSession = frm.tabSess.SelectedTab.Controls(0)
        ' The process field is set once PuTTY has started.
        Assert.True(WaitFor(Function() Field(frmSession, "p") IsNot Nothing))
        Dim intPid As Integer = CType(Field(frmSession, "p"), Process).Id
        Assert.True(WaitFor(Function() IO.File.ReadAllText("/proc/" & intPid & "/cmdline").StartsWith("/usr/bin/putty")))
        ' cmdline separates arguments with NUL characters, replaced here by "|". Port 22 and "-l
        ' admin" come from the row, and the host comes from Add.
        Assert.Equal("/usr/bin/putty|-ssh|-2|-P|22|127.0.0.1|-l|admin|", IO.File.ReadAllText("/proc/" & intPid & "/cmdline").Replace(vbNullChar, "|"))

        frm.ctxTabsCloseTab.PerformClick()
        ' The /proc entry goes away once the process has ended.
        Assert.True(WaitFor(Function() Not IO.File.Exists("/proc/" & intPid & "/cmdline")))
    End Sub

    <Fact>
    Public Sub VncTabHasTheDesktopSizeAndTheMenuKeys()
        Support.FreshDatabase()
        Dim lsnFree = Listener()
        ' A free port is found and then released for x11vnc to take.
        Dim intPort = Port(lsnFree)
        lsnFree.Stop()
        Dim strKeys As String = IO.Path.GetTempFileName()
        ' x11vnc serves the current display on loopback only, without a password, and pipes each
        ' input event it receives to the temp file.
        Dim prcVNC = Process.Start("x11vnc", "-display " & Environment.GetEnvironmentVariable("DISPLAY") & " -localhost -rfbport " & intPort & " -forever -shared -nopw -quiet -pipeinput ""cat > " & strKeys & """")
        Try
            Dim strID = Add("VNC", "Screen", "VNCPort=" & intPort)
            Dim frm = Support.StartMain()
            ' Waits until x11vnc accepts connections.
            Assert.True(WaitFor(Function()
                                    Try
                                        Using New Net.Sockets.TcpClient("127.0.0.1", intPort)
                                        End Using
                                        Return True
                                    Catch
                                        Return False
                                    End Try
                                End Function))

            Click(frm, strID, frm.ctxVNCConnect)
            Dim frmSession = frm.tabSess.SelectedTab.Controls(0)
            Assert.Equal(Screen.PrimaryScreen.Bounds.Width, Field(frmSession, "intWidth"))
            ' The field names intWidth and intHeigth are used as they stand.
            Assert.Equal(Screen.PrimaryScreen.Bounds.Height, Field(frmSession, "intHeigth"))

            ' A right click taken by the VNC session keeps the tab menu shut once.
            NortaRex.modGlobal.bolMouseHandled = True
            frm.ctxTabs.Show(frm.tabSess, New Drawing.Point(5, 5))
            ' The flag is used up by that first Show, so the next one opens.
            Assert.False(frm.ctxTabs.Visible)
            frm.ctxTabs.Show(frm.tabSess, New Drawing.Point(5, 5))
            ' A VNC tab's menu shows the VNC items.
            Assert.True(frm.ctxTabsVNC.Visible)
            frm.ctxTabs.Close()

            frm.ctxTabsVNCCtrlAltDel.PerformClick()
            frm.ctxTabsVNCCtrlEsc.PerformClick()
            frm.ctxTabsVNCAltF4.PerformClick()
            frm.ctxTabsVNCRefresh.PerformClick()
            ' x11vnc writes each key as "Keysym <client> <down> <keysym> <name>".
            Assert.True(WaitFor(Function() IO.File.ReadAllText(strKeys).Contains("F4")))
            ' Only key-down lines (third field "1") count, and of each only the fifth field, the
            ' key name, is kept.
            Dim strSent = String.Join(",", IO.File.ReadAllLines(strKeys).Where(Function(s) s.StartsWith("Keysym") AndAlso s.Split(" "c)(2) = "1").Select(Function(s) s.Split(" "c)(4)))
            ' Ctrl+Alt+Del, Ctrl+Esc and Alt+F4 arrive in click order; Refresh sends no key.
            Assert.Equal("Control_L,Alt_L,Delete,Control_L,Escape,Alt_L,F4", strSent)
            ' The session is still connected after the keys.
            Assert.True(CType(frmSession.Controls(0), VncSharp.RemoteDesktop).IsConnected)

            ' Detached, the window takes the desktop's size from frmVNC.setFormSize.
            frm.ctxTabsRDPDetach.PerformClick()
            Assert.Equal(Screen.PrimaryScreen.Bounds.Width + 20, frmSession.Parent.Width)
        Finally
            prcVNC.Kill()
        End Try
    End Sub

    ' A VNC tab that closes itself after the error takes only its own tab with it.
    <Fact>
    Public Sub VncToClosedPortClosesItsTabAndMainGoesOn()
        Support.FreshDatabase()
        Dim lsnFree = Listener()
        Dim strID = Add("VNC", "Nobody", "VNCPort=" & Port(lsnFree))
        lsnFree.Stop()
        Dim strWeb = Add("HTTP", "Intranet")
        Dim frm = Support.StartMain()

        ' A web tab is opened first, so there is a tab that must survive.
        Click(frm, strWeb, frm.ctxWebConnect)
        Support.OnDialog(Sub(f) f.Close())
        Click(frm, strID, frm.ctxVNCConnect)
        ' One message and one tab left: the failed VNC tab closed itself.
        Assert.True(WaitFor(Function() Support.Dialogs.Count = 1 AndAlso frm.tabSess.TabCount = 1))
        ' Gives the closing time to finish before the checks.
        Support.Pump(300)
        Assert.StartsWith("BrimeRen Remote Desktops - Critical:|Error connecting to '127.0.0.1'.", Support.Dialogs(0))
        Assert.Equal(strWeb, frm.tabSess.SelectedTab.Name)
        Click(frm, strWeb, frm.ctxWebConnect)
        ' A second web tab opens, so the main form still works.
        Assert.Equal(2, frm.tabSess.TabCount)
    End Sub

    <Fact>
    Public Sub WebTabOpensTheUrl()
        Support.FreshDatabase()
        Dim strID = Add("HTTP", "Intranet", "WebURL='localhost', WebPort=8080")
        Dim frm = Support.StartMain()

        Click(frm, strID, frm.ctxWebConnect)
        Assert.Equal("http://localhost:8080", Field(frm.tabSess.SelectedTab.Controls(0), "strURL"))
    End Sub

    <Fact>
    Public Sub ConnectAllAndCloseTabs()
        Support.FreshDatabase()
        Support.Sql("INSERT INTO Connections (Type, Name) VALUES ('Folder', 'Office');")
        Dim strFolder As String = Support.Scalar("SELECT MAX(ID) FROM Connections;").ToString()
        Add("HTTP", "Alpha", "Parent_ID=" & strFolder)
        Add("HTTP", "Beta", "Parent_ID=" & strFolder)
        Add("HTTP", "Gamma")
        Dim frm = Support.StartMain()

        ' Connect All on a folder opens tabs only for its own connections, in tree order.
        Click(frm, strFolder, frm.ctxFolderConnectAll)
        Assert.Equal({"Alpha", "Beta"}, frm.tabSess.TabPages.Cast(Of TabPage).Select(Function(t) t.Text))
        ' Connect All from the main menu opens all three connections again beside the two open
        ' tabs, giving 5.
        frm.mnuMainConnectionsConnectAll.PerformClick()
        Assert.Equal(5, frm.tabSess.TabCount)

        frm.tabSess.SelectedIndex = 1
        ' Selecting a tab puts its name in the caption.
        Assert.Equal("Beta - BrimeRen Remote Desktops", frm.Text)
        frm.ctxTabs.Show(frm.tabSess, New Drawing.Point(5, 5))
        ' A web tab's menu has no VNC items.
        Assert.False(frm.ctxTabsVNC.Visible)
        frm.ctxTabs.Close()
        ' Close All Except keeps only the selected tab, Beta.
        frm.ctxTabsCloseAllExcept.PerformClick()
        Assert.Equal("Beta", frm.tabSess.TabPages.Cast(Of TabPage).Single().Text)
        frm.ctxTabsCloseAll.PerformClick()
        Assert.Equal(0, frm.tabSess.TabCount)
    End Sub

    <Fact>
    Public Sub DetachAndReattachATab()
        Support.FreshDatabase()
        Dim lsnRdp = Listener()
        Dim strID = Add("RDP", "Server", "RDPPort=" & Port(lsnRdp))
        Dim frm = Support.StartMain()
        Click(frm, strID, frm.ctxRDPConnect)
        Dim frmSession = frm.tabSess.SelectedTab.Controls(0)

        ' Detaching moves the same session form into its own window and removes its tab.
        frm.ctxTabsRDPDetach.PerformClick()
        Support.Pump(300)
        Assert.Equal(0, frm.tabSess.TabCount)
        Dim frmWindow = Application.OpenForms.OfType(Of NortaRex.frmDetached).Single()
        Assert.Same(frmSession, frmWindow.Controls(0))
        Assert.Equal("Server - BrimeRen Remote Desktops (Detached Tab)", frmWindow.Text)

        ' &H112 is WM_SYSCOMMAND. The asserts that follow show the detached window's WndProc
        ' reattaching on wParam 1000.
        Dim msgReattach = Message.Create(frmWindow.Handle, &H112, New IntPtr(1000), IntPtr.Zero)
        ' WndProc is protected, so it is invoked through reflection.
        GetType(NortaRex.frmDetached).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frmWindow, New Object() {msgReattach})
        Assert.True(frmWindow.IsDisposed)
        Assert.Equal(strID, frm.tabSess.SelectedTab.Name)
        Assert.Equal("Server", frm.tabSess.SelectedTab.Text)
        Assert.Equal(1, frm.tabSess.SelectedTab.ImageIndex)
        ' The same session form returns, so the session was never restarted.
        Assert.Same(frmSession, frm.tabSess.SelectedTab.Controls(0))
        lsnRdp.Stop()
    End Sub

    <Fact>
    Public Sub WakeOnLanSendsTheMagicPacketToTheStoredMac()
        Support.FreshDatabase()
        ' The packet goes to loopback, so the socket below can receive it.
        NortaRex.My.MySettings.Default.WoLAddress = "127.0.0.1"
        Dim strID = Add("RDP", "Server")
        Dim frm = Support.StartMain()

        Support.OnDialog(Sub(f) f.Close())
        Click(frm, strID, frm.ctxRDPWoL)
        ' Without a MAC, the message asks for one to be set first.
        Assert.Equal("BrimeRen Remote Desktops - Exclamation:|No MAC Address is stored for 'Server'." & vbNewLine & "Set it with View/Set MAC Address.", Support.Dialogs.Single())

        Support.OnDialog(Sub(f)
                             Dim frmAddress As NortaRex.frmMAC = f
                             For Each txtMAC In {frmAddress.txtMAC1, frmAddress.txtMAC2, frmAddress.txtMAC3, frmAddress.txtMAC4, frmAddress.txtMAC5, frmAddress.txtMAC6}
                                 txtMAC.Text = "0A"
                             Next
                             ' The sixth box is overwritten, "5E" instead of "0A".
                             frmAddress.txtMAC6.Text = "5E"
                             frmAddress.cmdOK.PerformClick()
                         End Sub)
        Click(frm, strID, frm.ctxRDPMAC)
        ' Stored as six hyphen-joined pairs.
        Assert.Equal("0A-0A-0A-0A-0A-5E", Support.Scalar("SELECT MAC FROM Connections WHERE ID=" & strID))

        ' Bound before the click, so the packet cannot arrive before the socket is listening.
        Using udpWoL As New Net.Sockets.UdpClient(New Net.IPEndPoint(Net.IPAddress.Loopback, 40000))
            udpWoL.Client.ReceiveTimeout = 5000
            Click(frm, strID, frm.ctxRDPWoL)
            Dim bytPacket = udpWoL.Receive(Nothing)
            ' A magic packet is 6 bytes of 255 followed by the MAC 16 times: 6 + 16 × 6 = 102
            ' bytes.
            Assert.Equal(102, bytPacket.Length)
            Assert.Equal({255, 255, 255, 255, 255, 255}, bytPacket.Take(6).Select(Function(b) CInt(b)))
            ' The last copy is bytes 96 to 101: hex 0A is 10 and 5E is 94.
            Assert.Equal({10, 10, 10, 10, 10, 94}, bytPacket.Skip(96).Select(Function(b) CInt(b)))
        End Using
    End Sub

    <Fact>
    Public Sub ConnectOnStartupListIsSaved()
        Support.FreshDatabase()
        Dim strID = Add("HTTP", "Intranet")
        Dim frm = Support.StartMain()

        Support.OnDialog(Sub(f)
                             Dim frmList As NortaRex.frmConnectOnStart = f
                             ' List items are keyed by connection ID.
                             frmList.lvwConnect.Items(strID).Checked = True
                             frmList.cmdSave.PerformClick()
                         End Sub)
        frm.mnuMainConnectionsStartup.PerformClick()
        Assert.Equal(1L, Support.Scalar("SELECT ConnectOnStart FROM Connections WHERE ID=" & strID))
    End Sub

    ' A cancelled login leaves the tree empty and opens nothing on start.
    <Fact>
    Public Sub CancelledLoginOpensNothingOnStart()
        Support.FreshDatabase()
        ' ConnectOnStart=1 would open this connection at start if the login went through.
        Add("HTTP", "Intranet", "ConnectOnStart=1")
        NortaRex.My.MySettings.Default.MasterPassword = NortaRex.modFunctions.Encrypt("master", "!r3m0t3@")
        Support.OnDialog(Sub(f) f.CancelButton.PerformClick())
        Dim frm = Support.StartMain()
        ' Leaves time for any start-up connection to open.
        Support.Pump(300)
        Assert.Equal(0, frm.tvwCons.Nodes.Count)
        Assert.Equal(0, frm.tabSess.TabCount)
    End Sub

    <Fact>
    Public Sub ExportWritesTheRdpFile()
        Support.FreshDatabase()
        ' A unique file name in the temp folder.
        Dim strFile As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".rdp")
        Dim strID = Add("RDP", "Server", "UserName='admin', Domain='LAB', RDPPort=3390, InTab=0, Resolution=2, ColorDepth=2, Sound=1, Printers=1, Clipboard=0, DiskDrives=1, Console=1")
        Dim frm = Support.StartMain()

        ' Mono's save dialog: the file name box and the Save button.
        Support.OnDialog(Sub(f)
                             ' Walks the dialog's controls breadth first: the list grows while the
                             ' index moves along it, and the loop ends when the index reaches the
                             ' count.
                             Dim colControls As New List(Of Control) From {f}
                             For intControl = 0 To Integer.MaxValue
                                 If intControl = colControls.Count Then Exit For
                                 colControls.AddRange(colControls(intControl).Controls.Cast(Of Control))
                             Next
                             ' The file name box holds the suggested name, which is the
                             ' connection's name with ".rdp".
                             colControls.OfType(Of ComboBox).First(Function(c) c.Text = "Server.rdp").Text = strFile
                             colControls.OfType(Of Button).First(Function(b) b.Text.Contains("Save")).PerformClick()
                         End Sub)
        Click(frm, strID, frm.ctxRDPExport)
        ' Columns come out as RDP file lines, e.g. RDPPort 3390 as "server port:i:3390", Clipboard
        ' 0 as "redirectclipboard:i:0" and Console 1 as "administrative session:i:1".
        Assert.Equal({"full address:s:127.0.0.1", "server port:i:3390", "username:s:admin", "domain:s:LAB", "screen mode id:i:1",
                      "desktopwidth:i:800", "desktopheight:i:600", "session bpp:i:16", "audiomode:i:1", "redirectprinters:i:1",
                      "redirectclipboard:i:0", "redirectsmartcards:i:0", "redirectcomports:i:0", "redirectdrives:i:1",
                      "administrative session:i:1"}, IO.File.ReadAllLines(strFile))
    End Sub

    <Fact>
    Public Sub ClosingMainEndsSessionsInTabsAndWindows()
        Support.FreshDatabase()
        Dim lsnRdp = Listener()
        Dim strID = Add("RDP", "Server", "RDPPort=" & Port(lsnRdp))
        Dim frm = Support.StartMain()
        ' One session runs in a tab and one in a 640 detached window, and each connects once to
        ' the listener.
        Click(frm, strID, frm.ctxRDPConnect)
        Click(frm, strID, frm.ctxRDPDetached640)
        Assert.True(WaitFor(Function() lsnRdp.Pending()))
        Dim tcpTab = lsnRdp.AcceptTcpClient()
        Assert.True(WaitFor(Function() lsnRdp.Pending()))
        Dim tcpWindow = lsnRdp.AcceptTcpClient()

        ' Closing the main form must close both connections.
        frm.Close()
        Assert.True(Closed(tcpTab))
        Assert.True(Closed(tcpWindow))
        lsnRdp.Stop()
    End Sub
End Class

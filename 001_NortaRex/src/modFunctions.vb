''' <summary>
''' Loads saved connections from a local SQL Server Compact database into the main form's tree and
''' opens sessions for them. openDatabase opens the shared cnnDB connection. refreshConnections,
''' connect and connectOnStart each call it, run their queries through the shared sqlCommand and
''' sqlReader globals, and close the connection again, so only one query can be in flight at a time.
''' A tree node's Name holds the row ID and its ImageIndex holds the connection type (0 folder, 1
''' RDP, 2 HTTP, 3 VNC, 4 Terminal); connect reads both from the selected node. Encrypt and Decrypt
''' turn strings into Base64 DES ciphertext and back.
''' </summary>
Module modFunctions
    ''' <summary>
    ''' Windows IP Helper call that resolves an IPv4 address to a hardware address. connect passes
    ''' the address as a 32-bit integer and a buffer whose length the call updates to the number of
    ''' bytes written. A return of 0 means success.
    ''' </summary>
    Public Declare Function SendARP Lib "iphlpapi.dll" (DestIP As Integer, SrcIP As Integer, ByVal pMacAddr() As Byte, ByRef PhyAddrLen As Integer) As Integer

    ''' <summary>
    ''' Returns True with cnnDB left open, so the caller must close it. Any failure shows the
    ''' exception message and returns False, which each caller treats as a reason to stop.
    ''' </summary>
    Public Function openDatabase() As Boolean
        Try
            ' The database file sits in a fixed folder under the user's roaming application data
            ' folder.
            cnnDB.ConnectionString = "Data Source=" & Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BrimeRen Remote Desktops\Connections.sdf;Password=YOUR_DATABASE_PASSWORD"
            cnnDB.Open()
        Catch ex As Exception
            MsgBox("An error occured while trying to open the Connections Database." & vbNewLine & vbNewLine & "Message:" & vbNewLine & ex.Message.ToString, MsgBoxStyle.Critical, "BrimeRen Remote Desktops - Critical Error:")
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Rebuilds the whole tree from the database, then reselects the node that was selected before,
    ''' matching it by ID. Returns True once the tree is rebuilt, or False if the database could not
    ''' be opened.
    ''' </summary>
    Public Function refreshConnections() As Boolean
        Dim tvwNodeSelected As TreeNode = Nothing
        Dim tvwNodeParent As TreeNode = Nothing
        ' The selection is captured before Clear because clearing removes the old nodes from the
        ' tree. With nothing selected, reading Parent throws and both variables stay Nothing.
        Try
            tvwNodeSelected = frmMain.tvwCons.SelectedNode
            tvwNodeParent = frmMain.tvwCons.SelectedNode.Parent
        Catch ex As Exception
            'Node selection error
        End Try
        frmMain.tvwCons.Nodes.Clear()
        ' When a master password is in use, the login form must succeed before any rows are read;
        ' cancelling it leaves the tree empty.
        If bolUseMasterPassword And bolLoggedIn = False Then
            frmLogin.ShowDialog()
            If bolLoggedIn = False Then Exit Function
        End If
        If openDatabase() Then
            Try
                Dim tvwNode As TreeNode = Nothing
                Dim tvwNodeParentD As TreeNode = Nothing
                ' Folders are loaded first as root nodes keyed by ID, so the second pass can find
                ' each item's parent folder by key.
                sqlCommand = New SqlServerCe.SqlCeCommand("SELECT ID, Name, Description FROM Connections WHERE Type='Folder' ORDER BY Name ASC;")
                sqlCommand.Connection = cnnDB
                sqlReader = sqlCommand.ExecuteReader()
                Do While sqlReader.Read
                    tvwNode = frmMain.tvwCons.Nodes.Add(sqlReader("ID"), sqlReader("Name"))
                    tvwNode.ToolTipText = sqlReader("Description")
                    tvwNode.ImageIndex = 0
                    tvwNode.SelectedImageIndex = 0
                    tvwNode.ContextMenuStrip = frmMain.ctxFolder
                Loop
                sqlReader.Close()
                ' Defaults rows are excluded so they never appear in the tree.
                sqlCommand = New SqlServerCe.SqlCeCommand("SELECT ID, Type, Name, Description, Parent_ID FROM Connections WHERE (Type <> 'Folder') and (Type <> 'Defaults') ORDER BY Name ASC;")
                sqlCommand.Connection = cnnDB
                sqlReader = sqlCommand.ExecuteReader()
                Do While sqlReader.Read
                    ' A Parent_ID of 0 puts the item at the root. Any other value is looked up
                    ' only among root nodes, so items sit at most one folder deep; for example,
                    ' Parent_ID 5 attaches to the root folder whose key is "5".
                    If sqlReader("Parent_ID") = 0 Then
                        tvwNode = frmMain.tvwCons.Nodes.Add(sqlReader("ID"), sqlReader("Name"))
                    Else
                        tvwNodeParentD = frmMain.tvwCons.Nodes(sqlReader("Parent_ID").ToString)
                        tvwNode = tvwNodeParentD.Nodes.Add(sqlReader("ID"), sqlReader("Name"))
                    End If
                    tvwNode.ToolTipText = sqlReader("Description")
                    ' The image index chosen here is what connect later reads as the connection
                    ' type. A type outside these four keeps the node's default image and gets no
                    ' context menu.
                    Select Case sqlReader("Type")
                        Case "RDP"
                            tvwNode.ImageIndex = 1
                            tvwNode.SelectedImageIndex = 1
                            tvwNode.ContextMenuStrip = frmMain.ctxRDP
                        Case "HTTP"
                            tvwNode.ImageIndex = 2
                            tvwNode.SelectedImageIndex = 2
                            tvwNode.ContextMenuStrip = frmMain.ctxWeb
                        Case "VNC"
                            tvwNode.ImageIndex = 3
                            tvwNode.SelectedImageIndex = 3
                            tvwNode.ContextMenuStrip = frmMain.ctxVNC
                        Case "Terminal"
                            tvwNode.ImageIndex = 4
                            tvwNode.SelectedImageIndex = 4
                            tvwNode.ContextMenuStrip = frmMain.ctxTerminal
                    End Select
                Loop
            Finally
                ' An error in a row leaves neither the reader nor the shared connection open.
                sqlReader.Close()
                If cnnDB.State = ConnectionState.Open Then cnnDB.Close()
            End Try
        Else
            Return False
        End If
        If My.Settings.ExpandAll = True Then frmMain.tvwCons.ExpandAll()
        ' Restores the earlier selection by ID. A child is found through its parent folder, which
        ' is expanded first, while a root node that is a folder is expanded itself. If the node no
        ' longer exists, the lookup fails and nothing is selected.
        If tvwNodeSelected IsNot Nothing Then
            Dim tmpNode() As TreeNode = Nothing
            Dim tvwNode As TreeNode = Nothing
            Try
                If tvwNodeParent IsNot Nothing Then
                    tmpNode = frmMain.tvwCons.Nodes.Find(tvwNodeParent.Name, True)
                    tmpNode(0).Expand()
                    tvwNode = tmpNode(0).Nodes(tvwNodeSelected.Name)
                    frmMain.tvwCons.SelectedNode = tvwNode
                Else
                    tmpNode = frmMain.tvwCons.Nodes.Find(tvwNodeSelected.Name, True)
                    tvwNode = tmpNode(0)
                    If tvwNode.ImageIndex = 0 Then
                        tvwNode.Expand()
                    End If
                    frmMain.tvwCons.SelectedNode = tvwNode
                End If
            Catch ex As Exception
                'Could not select node
            End Try
        End If
        Return True
    End Function

    ''' <summary>
    ''' Opens a session for the selected node. For RDP, VNC and Terminal entries it pings the host
    ''' and records its hardware address. It then builds the matching session form and hosts it
    ''' either in a new tab or in a separate detached window, sized from the row's Resolution or
    ''' from a one-time override.
    ''' </summary>
    Public Function connect() As Boolean
        frmMain.Cursor = Cursors.WaitCursor
        Dim mac As String = String.Empty
        ' Folders (image 0) open nothing, and web entries (image 2) skip the ping and address
        ' steps.
        Select Case frmMain.tvwCons.SelectedNode.ImageIndex
            Case 0
                frmMain.Cursor = Cursors.Default
                Exit Function
            Case 1, 3, 4
                If openDatabase() Then
                    sqlCommand = New SqlServerCe.SqlCeCommand("SELECT Computer FROM Connections WHERE id=" & CInt(frmMain.tvwCons.SelectedNode.Name) & ";")
                    sqlCommand.Connection = cnnDB
                    sqlReader = sqlCommand.ExecuteReader()
                    sqlReader.Read()
                    Try
                        Dim intPings As Integer = 0
                        Dim bolPingStatus As Boolean = False
                        intPings = My.Settings.Pings
                        ' Tries up to Pings times with 100 ms pauses, stopping at the first reply.
                        ' For example, Pings = 3 with no reply gives three attempts and about 300
                        ' ms of waiting. With Pings at 0 or less, no ping is sent and the host
                        ' counts as unreachable.
                        Do While intPings > 0
                            If My.Computer.Network.Ping(sqlReader("Computer")) = True Then
                                bolPingStatus = True
                                Exit Do
                            End If
                            Wait(100)
                            intPings -= 1
                        Loop
                        ' A failed ping only stops the connection when RequirePing is set;
                        ' otherwise the session opens anyway.
                        If Not bolPingStatus AndAlso My.Settings.RequirePing Then
                            MsgBox("Unable to ping Computer '" & sqlReader("Computer") & "'." & vbNewLine & "Check if the Computer is turned on and try again.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "BrimeRen Remote Desktops - Critical:")
                            sqlReader.Close()
                            cnnDB.Close()
                            frmMain.Cursor = Cursors.Default
                            Exit Function
                        End If
                    Catch ex As Exception
                        If My.Settings.RequirePing Then
                            MsgBox("Unable to ping Computer '" & sqlReader("Computer") & "'." & vbNewLine & vbNewLine & "Message:" & vbNewLine & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "BrimeRen Remote Desktops - Critical:")
                            sqlReader.Close()
                            cnnDB.Close()
                            frmMain.Cursor = Cursors.Default
                            Exit Function
                        End If
                    End Try
                    ' Looks up the hardware address of the first resolved address. macAddrLen
                    ' comes back as the number of bytes written and bounds the conversion into hex
                    ' byte pairs joined by hyphens. Any failure leaves mac empty, so the stored
                    ' value is not changed.
                    Try
                        Dim ipAds As System.Net.IPAddress()
                        ipAds = System.Net.Dns.GetHostAddresses(sqlReader("Computer"))
                        Dim macAddr(6) As Byte
                        Dim macAddrLen As Integer = macAddr.Length
                        If SendARP(BitConverter.ToInt32(ipAds(0).GetAddressBytes(), 0), 0, macAddr, macAddrLen) = 0 Then
                            mac = BitConverter.ToString(macAddr, 0, macAddrLen)
                        End If
                    Catch ex As Exception

                    End Try
                    sqlReader.Close()
                    cnnDB.Close()
                Else
                    frmMain.Cursor = Cursors.Default
                    Exit Function
                End If
                ' The hardware address is saved with a separate open and close of the database,
                ' because the read above has already closed it.
                If mac <> String.Empty Then
                    If openDatabase() Then
                        sqlCommand = New SqlServerCe.SqlCeCommand("UPDATE Connections SET MAC='" & mac & "' WHERE id=" & CInt(frmMain.tvwCons.SelectedNode.Name) & ";")
                        sqlCommand.Connection = cnnDB
                        sqlCommand.ExecuteNonQuery()
                        cnnDB.Close()
                    End If
                End If
        End Select

        Dim frmSession As Form = Nothing

        ' Stores the type of the session being opened in a shared global for other code to read.
        intImageIndex = frmMain.tvwCons.SelectedNode.ImageIndex

        Select Case frmMain.tvwCons.SelectedNode.ImageIndex
            Case 1 'RDP Session
                ' RDP sessions need bolRDPAllowed to have been set elsewhere; without it, nothing
                ' opens.
                If bolRDPAllowed = False Then
                    MsgBox("Required Remote Desktop Connection client 6.1 not found." & vbNewLine & "It's not possible to start a RDP session now.", MsgBoxStyle.Critical, "BrimeRen Remote Desktops - Critical:")
                    frmMain.Cursor = Cursors.Default
                    Exit Function
                Else
                    frmSession = New frmRDP
                End If
            Case 2 'Web Session
                frmSession = New frmWeb
            Case 3 'VNC Session
                frmSession = New frmVNC
            Case 4 'Terminal Session
                frmSession = New frmTerminal
        End Select

        ' The session form becomes a borderless child that fills whichever container it is added
        ' to, and its Name carries the connection ID.
        frmSession.TopLevel = False
        frmSession.Name = frmMain.tvwCons.SelectedNode.Name
        frmSession.Text = frmMain.tvwCons.SelectedNode.Text
        frmSession.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        frmSession.ShowInTaskbar = False
        frmSession.Dock = DockStyle.Fill

        If openDatabase() Then
            sqlCommand = New SqlServerCe.SqlCeCommand("SELECT InTab, Resolution FROM Connections WHERE ID=" & CInt(frmMain.tvwCons.SelectedNode.Name) & ";")
            sqlCommand.Connection = cnnDB
            sqlReader = sqlCommand.ExecuteReader()
            sqlReader.Read()
            ' InTab = 1 hosts the session in a tab, unless bolOverrideTab asks for a separate
            ' window for this one call.
            If sqlReader("InTab") = 1 And Not bolOverrideTab Then
                Dim tabPageSession As New TabPage
                tabPageSession.ImageIndex = frmMain.tvwCons.SelectedNode.ImageIndex 'Node Image
                tabPageSession.Text = frmMain.tvwCons.SelectedNode.Text 'Node Text
                tabPageSession.Name = frmMain.tvwCons.SelectedNode.Name 'Node ID
                tabPageSession.Controls.Add(frmSession) 'Add form to tab
                frmMain.tabSess.TabPages.Add(tabPageSession)
                frmMain.tabSess.SelectedTab = tabPageSession
                ' Only the first open tab puts its title into the main window caption.
                If frmMain.tabSess.TabCount = 1 Then
                    frmMain.Text = tabPageSession.Text & " - BrimeRen Remote Desktops"
                End If
                sqlReader.Close()
                cnnDB.Close()
                frmSession.Show()
            Else
                Dim frmTmp As Form = New frmDetached
                frmTmp.Name = frmMain.tvwCons.SelectedNode.Name
                frmTmp.Text = frmMain.tvwCons.SelectedNode.Text
                If bolOverrideTab = False Then
                    ' Resolution codes 1 to 6 set a fixed window size, and 7 fills and maximizes
                    ' the window on the primary screen. Any other value leaves the detached window
                    ' at its default size.
                    Select Case sqlReader("Resolution")
                        Case 1 'VGA (640 x 480)
                            frmTmp.Width = 640
                            frmTmp.Height = 480
                        Case 2 'SVGA (800 x 600)
                            frmTmp.Width = 800
                            frmTmp.Height = 600
                        Case 3 'XGA (1024 x 768)
                            frmTmp.Width = 1024
                            frmTmp.Height = 768
                        Case 4 'SXGA (1280 x 1024)
                            frmTmp.Width = 1280
                            frmTmp.Height = 1024
                        Case 5 'UXGA (1600 x 1200)
                            frmTmp.Width = 1600
                            frmTmp.Height = 1200
                        Case 6 'QXGA (2048 x 1536)
                            frmTmp.Width = 2048
                            frmTmp.Height = 1536
                        Case 7 'Full Screen
                            frmTmp.Width = Screen.PrimaryScreen.Bounds.Width
                            frmTmp.Height = Screen.PrimaryScreen.Bounds.Height
                            frmTmp.WindowState = FormWindowState.Maximized
                    End Select
                Else
                    ' The override size replaces the stored one, and bolOverrideTab is cleared
                    ' afterwards so the next connect uses the row's own settings again.
                    Select Case intOverrideResolution
                        Case 1 'VGA (640 x 480)
                            frmTmp.Width = 640
                            frmTmp.Height = 480
                        Case 2 'SVGA (800 x 600)
                            frmTmp.Width = 800
                            frmTmp.Height = 600
                        Case 3 'XGA (1024 x 768)
                            frmTmp.Width = 1024
                            frmTmp.Height = 768
                        Case 4 'SXGA (1280 x 1024)
                            frmTmp.Width = 1280
                            frmTmp.Height = 1024
                        Case 5 'UXGA (1600 x 1200)
                            frmTmp.Width = 1600
                            frmTmp.Height = 1200
                        Case 6 'QXGA (2048 x 1536)
                            frmTmp.Width = 2048
                            frmTmp.Height = 1536
                        Case 7 'Full Screen
                            frmTmp.Width = Screen.PrimaryScreen.Bounds.Width
                            frmTmp.Height = Screen.PrimaryScreen.Bounds.Height
                            frmTmp.WindowState = FormWindowState.Maximized
                    End Select
                    bolOverrideTab = False
                End If
                frmTmp.Controls.Add(frmSession)
                sqlReader.Close()
                cnnDB.Close()
                frmTmp.Show()
                frmSession.Show()
            End If
        Else
            frmMain.Cursor = Cursors.Default
            Exit Function
        End If
        frmMain.Cursor = Cursors.Default
    End Function

    ''' <summary>
    ''' Encrypts UTF-8 text with DES under a fixed IV and returns Base64. The key is the UTF-8 bytes
    ''' of the first 8 characters of strEncrKey. DES needs exactly 8 key bytes, so a shorter key
    ''' makes the provider throw, and the exception is passed on to the caller.
    ''' </summary>
    Public Function Encrypt(ByVal strText As String, ByVal strEncrKey As String) As String
        Dim IV() As Byte = {&H7C, &H2F, &H16, &H1B, &H99, &H82, &HF1, &HF2}
        Try
            Dim byteKey() As Byte = Text.Encoding.UTF8.GetBytes(Left(strEncrKey, 8))
            Dim byteData() As Byte = Text.Encoding.UTF8.GetBytes(strText)

            Dim transform As New System.Security.Cryptography.DESCryptoServiceProvider()
            Dim memStream As New System.IO.MemoryStream()
            Dim cryptStream As New System.Security.Cryptography.CryptoStream(memStream, transform.CreateEncryptor(byteKey, IV), System.Security.Cryptography.CryptoStreamMode.Write)

            cryptStream.Write(byteData, 0, byteData.Length)
            cryptStream.FlushFinalBlock()
            Return Convert.ToBase64String(memStream.ToArray())
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Reverses Encrypt with the same fixed IV and key rule. Any failure, such as text that is not
    ''' Base64 or a key of the wrong length, returns an empty string instead of throwing.
    ''' </summary>
    Public Function Decrypt(ByVal strText As String, ByVal sDecrKey As String) As String
        Dim IV() As Byte = {&H7C, &H2F, &H16, &H1B, &H99, &H82, &HF1, &HF2}

        ' The buffer sized here is replaced by the decoded bytes below.
        Dim inputByteArray(strText.Length) As Byte
        Try
            Dim byteKey() As Byte = Text.Encoding.UTF8.GetBytes(Left(sDecrKey, 8))

            Dim transform As New System.Security.Cryptography.DESCryptoServiceProvider()
            inputByteArray = Convert.FromBase64String(strText)

            Dim memStream As New System.IO.MemoryStream()
            Dim cryptoStream As New System.Security.Cryptography.CryptoStream(memStream, transform.CreateDecryptor(byteKey, IV), System.Security.Cryptography.CryptoStreamMode.Write)

            cryptoStream.Write(inputByteArray, 0, inputByteArray.Length)
            cryptoStream.FlushFinalBlock()

            Return System.Text.Encoding.UTF8.GetString(memStream.ToArray())
        Catch ex As Exception
            Return String.Empty
        End Try
    End Function

    ''' <summary>
    ''' Pauses for intMS milliseconds while still processing window messages, so the UI keeps
    ''' repainting and responding during connect's ping retries. Zero or a negative value returns at
    ''' once.
    ''' </summary>
    Public Function Wait(ByVal intMS As Integer) As Boolean
        Dim sw As New Stopwatch()
        sw.Start()
        Do While sw.ElapsedMilliseconds < intMS
            Application.DoEvents()
        Loop
        sw.Stop()
    End Function

    ''' <summary>
    ''' True only for the DBNull.Value singleton; Nothing and every other value give False.
    ''' </summary>
    Public Function IsDBNull(ByVal dbvalue As Object) As Boolean
        If dbvalue Is System.DBNull.Value Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Opens every connection flagged ConnectOnStart. All IDs are read, and the reader and
    ''' connection closed, first, because connect reuses the same shared connection and reader. Each
    ''' ID is then selected in the tree and handed to connect through that selection.
    ''' </summary>
    Public Function connectOnStart() As Boolean
        frmMain.Cursor = Cursors.WaitCursor
        If openDatabase() Then
            Dim intCounter As Integer = 0
            sqlCommand = New SqlServerCe.SqlCeCommand("SELECT id,ConnectOnStart FROM Connections WHERE ConnectOnStart=1;")
            sqlCommand.Connection = cnnDB
            sqlReader = sqlCommand.ExecuteReader()
            Dim tmpConnect() As String = Nothing
            Do While sqlReader.Read
                ReDim Preserve tmpConnect(intCounter)
                tmpConnect(intCounter) = sqlReader("id").ToString
                intCounter += 1
            Loop
            sqlReader.Close()
            cnnDB.Close()
            If intCounter > 0 Then
                Dim tmpNode() As TreeNode
                ' Nodes are found by ID anywhere in the tree, so refreshConnections must have
                ' filled it before this runs.
                For intCounter = 0 To tmpConnect.Count - 1
                    tmpNode = frmMain.tvwCons.Nodes.Find(tmpConnect(intCounter), True)
                    frmMain.tvwCons.SelectedNode = tmpNode(0)
                    connect()
                Next
            End If
        End If
        frmMain.Cursor = Cursors.Default
    End Function
End Module

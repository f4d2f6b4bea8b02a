' Runs a page-by-page import wizard that copies saved connections into the destination Connections
' table over cnnDB. The source is either an older Access .mdb database read through ADODB, or
' terminal sessions stored under the current user's registry. The shared intPage field records
' which frame is showing. cmdNextFinish_Click moves it forward, either 1 → 2 → 3 or 1 → 4 → 5, and
' cmdPrevious_Click moves it back. Both destination pages fill cboFolders once, and each finishing
' step parses the chosen folder id back out of the item text before inserting rows.
Imports Microsoft.Win32
Imports ADODB.CursorTypeEnum
Imports ADODB.LockTypeEnum
Imports System.Data.SqlServerCe

''' <summary>
''' Wizard form whose frames fraSource, fra1101, fraPuTTY and fraDestination are shown one at a time
''' by toggling Visible, with intPage recording which one is current.
''' </summary>
Public Class frmMain

    Private Sub cmdCancel_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) _
                                Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks at startup that the destination database can be opened. On success the connection is
    ''' closed straight away and later steps reopen it when they need it; on failure the wizard
    ''' closes before any page is used.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If openDatabase() = True Then
            cnnDB.Close()
        Else
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Advances the wizard according to intPage. Pages 3 and 5 are the Finish steps that write rows
    ''' and close the form; the other cases only swap frames and load data for the next page.
    ''' </summary>
    Private Sub cmdNextFinish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNextFinish.Click

        Select Case intPage
            Case 1 ' On source page
                ' Leads to page 2 with the old database path prefilled from the user's application
                ' data folder when that file exists. The explicit Enabled assignments also cover
                ' the case where the text box already held the same value, so TextChanged is not
                ' raised.
                If rab1101.Checked = True Then
                    cmdNextFinish.Enabled = False

                    Dim strRDPath As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BrimeRen Remote Desktops\TreeView.mdb"
                    If IO.File.Exists(strRDPath) = True Then
                        txtSourceDatabaseFile.Text = strRDPath
                        cmdNextFinish.Enabled = True
                    Else
                        txtSourceDatabaseFile.Text = ""
                        cmdNextFinish.Enabled = False
                    End If

                    fraSource.Visible = False
                    fra1101.Visible = True
                    cmdPrevious.Enabled = True
                    intPage = 2
                ElseIf rabPuTTY.Checked = True Then
                    ' Next stays disabled on the session page until lvwPuTTY_ItemChecked sees a
                    ' checked item, so an empty session list cannot be finished.
                    cmdNextFinish.Enabled = False

                    Dim objRegKey As Microsoft.Win32.RegistryKey
                    objRegKey = Registry.CurrentUser.OpenSubKey("Software\SimonTatham\PuTTY\Sessions")
                    ' Starts as an empty array so that a missing Sessions key yields an empty list
                    ' and the loop below simply adds nothing.
                    Dim arrPSessions As String() = New String() {}
                    If objRegKey IsNot Nothing Then
                        arrPSessions = objRegKey.GetSubKeyNames()
                        objRegKey.Close()
                    End If

                    Dim sessionName As String
                    Dim friendlyName As String

                    ' Cleared on every visit so that going back to page 1 and forward again does
                    ' not duplicate entries.
                    Me.lvwPuTTY.Items.Clear()
                    For Each sessionName In arrPSessions
                        ' Session key names store spaces as %20. For example, key "My%20Server" is
                        ' listed as "My Server", and page 5 reverses the replacement to reopen the
                        ' key.
                        friendlyName = Replace(sessionName, "%20", " ")
                        ' The built-in defaults entry is never offered for import (key names
                        ' ignore case; Mono's registry keeps them in lower case).
                        If StrComp(friendlyName, "Default Settings", CompareMethod.Text) <> 0 Then
                            Me.lvwPuTTY.Items.Add(friendlyName)
                        End If
                    Next

                    fraSource.Visible = False
                    fraPuTTY.Visible = True
                    cmdPrevious.Enabled = True
                    intPage = 4
                End If

            Case 2 ' On database page
                ' If openDatabase fails, the frames are not swapped and the wizard stays on page
                ' 2.
                If openDatabase() = True Then
                    ' The combo is filled only when empty, so it is loaded once per form. Item 0
                    ' is the root, and every other item ends in " (id=N)", the format the Finish
                    ' steps later parse back into a folder id.
                    If cboFolders.Items.Count = 0 Then ' Fill combo box
                        cboFolders.Items.Add("Root (No Folder)")
                        sqlCommand = New SqlCeCommand("SELECT ID, Name FROM Connections WHERE Type='Folder' ORDER BY Name;")
                        sqlCommand.Connection = cnnDB
                        sqlReader = sqlCommand.ExecuteReader
                        Do While sqlReader.Read
                            cboFolders.Items.Add(sqlReader("Name") & " (id=" & sqlReader("id").ToString() & ")")
                        Loop
                        sqlReader.Close()
                        cboFolders.SelectedIndex = 0
                    End If
                    ' Closed again here; the Finish step reopens the connection for its inserts.
                    cnnDB.Close()
                    cmdNextFinish.Text = "Finish"
                    cmdNextFinish.Enabled = True
                    fra1101.Visible = False
                    fraDestination.Visible = True
                    intPage = 3
                End If

            Case 3 ' On destination page
                Dim lConnectionCount As Integer = 0
                ' Both the old database and the destination must open. If either fails, no rows
                ' are written and the page stays at 3.
                If connectOldDB(txtSourceDatabaseFile.Text) = True Then
                    If openDatabase() = True Then
                        ' Check for records...
                        rst.Open("SELECT * FROM TreeView WHERE type='system'", cnnOldDB, adOpenStatic, adLockOptimistic)
                        ' Only rows of type 'system' are imported. With the static cursor,
                        ' RecordCount gives the number used in the final message, and an empty
                        ' result closes the recordset, both connections and the form.
                        If rst.RecordCount = 0 Then
                            MsgBox("Selected Remote Desktops 1.1.0.1 Database has no connections.", MsgBoxStyle.Information, "BrimeRen Remote Desktops Import Wizard - Information:")
                            rst.Close()
                            cnnOldDB.Close()
                            cnnDB.Close()
                            Me.Close()
                            Exit Sub
                        Else
                            lConnectionCount = rst.RecordCount
                        End If

                        Dim strPassword As String = ""
                        Dim lFolderID As Integer = 0
                        Dim intStart As Integer = 0
                        Dim intLength As Integer = 0
                        ' Index 0 is the root entry and is stored as Parent_ID 0.
                        If cboFolders.SelectedIndex = 0 Then
                            lFolderID = 0
                        Else
                            ' For "Servers (id=12)", InStr gives 9 and the length is 15, so
                            ' intLength = 15 - 9 - 4 = 2 and Mid from position 13 yields "12".
                            ' Subtracting 4 drops the trailing ")" from the count.
                            intStart = InStr(cboFolders.Text, "(id=")
                            intLength = cboFolders.Text.Length() - intStart - 4
                            ' The substring returned by Mid is converted to Integer by the
                            ' assignment.
                            lFolderID = Mid(cboFolders.Text, intStart + 4, intLength)
                        End If

                        ' Returns to the first record after RecordCount was read, so the loop
                        ' covers every row.
                        rst.MoveFirst()
                        With rst
                            Do Until rst.EOF = True
                                ' Password
                                strPassword = ""
                                ' If decryption with the old key throws, the empty Catch leaves
                                ' strPassword empty. That connection is then imported without a
                                ' password instead of stopping the whole import.
                                Try
                                    If Len(.Fields("password").Value) > 0 Then
                                        strPassword = Decrypt(.Fields("password").Value, "1234!@#$")
                                    End If
                                Catch ex As Exception

                                End Try
                                ' A recovered password is re-encrypted with a different key for
                                ' the new table. An empty password stays empty and is never
                                ' encrypted.
                                If strPassword.Length > 0 Then
                                    strPassword = Encrypt(strPassword, "!r3m0t3@")
                                End If

                                ' Only the name, description, address, credentials, port and a few
                                ' device flags come from the old row. Every other column is a
                                ' fixed literal, and Parent_ID places each row under the chosen
                                ' folder, or 0 for root.
                                sqlCommand = New SqlCeCommand("INSERT INTO Connections (Type, Name, Description, Computer, UserName, Password, " & _
                                                                "Domain, RDPPort, Console, InTab, Resolution, ColorDepth, Sound, " & _
                                                                "KeyCombinations, Printers, Clipboard, SmartCards, SerialPorts, DiskDrives, " & _
                                                                "PnPDevices, RemoteProgram, Executable, StartIn, DesktopBackground, " & _
                                                                "FontSmoothing, DesktopComposition, ShowContentsOnDrag, MenuAnimation, " & _
                                                                "Themes, BitmapCaching, AutoReconnect, Security, TSGateway, ServerName, " & _
                                                                "Logon, BypassLocal, TSGWUserName, TSGWPassword, Parent_ID, ConnectionSpeed, " & _
                                                                "TSGWDomain, TSGWUseCredentials) VALUES ('RDP', " & _
                                                                "@Name, @Description, @Computer, @UserName, @Password, @Domain, @RDPPort, @Console, " & _
                                                                "1, 7, 2, @Sound, 2, @Printers, 1, @SmartCards, @SerialPorts, @DiskDrives, " & _
                                                                "0, 0, '', '', 1, 1, 1, 1, 1, 1, 1, 1, 2, 0, '', 0, 1, '', '', " & _
                                                                "@Parent_ID, 3, '', 1);")
                                ' Name and description are converted with ToString, while the
                                ' remaining fields are passed as the recordset returns them.
                                sqlCommand.Parameters.AddWithValue("@Name", .Fields("name").Value.ToString)
                                sqlCommand.Parameters.AddWithValue("@Description", .Fields("description").Value.ToString)
                                sqlCommand.Parameters.AddWithValue("@Computer", .Fields("address").Value)
                                sqlCommand.Parameters.AddWithValue("@UserName", .Fields("user").Value)
                                sqlCommand.Parameters.AddWithValue("@Password", strPassword)
                                sqlCommand.Parameters.AddWithValue("@Domain", .Fields("domain").Value)
                                sqlCommand.Parameters.AddWithValue("@RDPPort", .Fields("port").Value)
                                sqlCommand.Parameters.AddWithValue("@Console", .Fields("console").Value)
                                sqlCommand.Parameters.AddWithValue("@Sound", .Fields("audio").Value)
                                sqlCommand.Parameters.AddWithValue("@Printers", .Fields("printer").Value)
                                sqlCommand.Parameters.AddWithValue("@SmartCards", .Fields("smartcard").Value)
                                sqlCommand.Parameters.AddWithValue("@SerialPorts", .Fields("serial").Value)
                                sqlCommand.Parameters.AddWithValue("@DiskDrives", .Fields("diskdrives").Value)
                                sqlCommand.Parameters.AddWithValue("@Parent_ID", lFolderID)
                                sqlCommand.Connection = cnnDB
                                ' One insert per source record, each on a new command object;
                                ' MoveNext then advances until EOF ends the loop.
                                sqlCommand.ExecuteNonQuery()
                                .MoveNext()
                            Loop
                        End With
                        cnnDB.Close()
                        rst.Close()
                        cnnOldDB.Close()

                        ' The count shown is the RecordCount read before the loop, not a tally of
                        ' the inserts that ran.
                        MsgBox("Imported " & lConnectionCount.ToString & " connections", MsgBoxStyle.Information, _
                               "BrimeRen Remote Desktops Import Wizard - Information:")
                        Me.Close()
                    End If
                End If
            Case 4 ' On PuTTY page
                If openDatabase() = True Then
                    ' Same one-time folder fill as page 2. The combo is shared, so once either
                    ' path has filled it, the other path skips this block.
                    If cboFolders.Items.Count = 0 Then ' Fill combo box
                        cboFolders.Items.Add("Root (No Folder)")
                        sqlCommand = New SqlCeCommand("SELECT ID, Name FROM Connections WHERE Type='Folder' ORDER BY Name;")
                        sqlCommand.Connection = cnnDB
                        sqlReader = sqlCommand.ExecuteReader
                        Do While sqlReader.Read
                            cboFolders.Items.Add(sqlReader("Name") & " (id=" & sqlReader("id").ToString() & ")")
                        Loop
                        sqlReader.Close()
                        cboFolders.SelectedIndex = 0
                    End If
                    cnnDB.Close()
                    cmdNextFinish.Text = "Finish"
                    cmdNextFinish.Enabled = True
                    fraPuTTY.Visible = False
                    fraDestination.Visible = True
                    intPage = 5
                End If
            ' Finish step for the session path: reads each checked session's values from the
            ' registry and inserts one Terminal row per session.
            Case 5
                Dim lFolderID As Integer
                Dim intStart As Integer = 0
                Dim intLength As Integer = 0
                Dim lConnectionCount As Integer = 0

                ' Same folder-id parsing as page 3; for example, "Lab (id=5)" yields 5, and the
                ' root entry yields 0.
                If cboFolders.SelectedIndex = 0 Then
                    lFolderID = 0
                Else
                    intStart = InStr(cboFolders.Text, "(id=")
                    intLength = cboFolders.Text.Length() - intStart - 4
                    lFolderID = Mid(cboFolders.Text, intStart + 4, intLength)
                End If

                Dim strConnectionName, strComputer, strPuttyConnection, strProtocol As String
                Dim intType, intPort As Integer
                strConnectionName = String.Empty
                strComputer = String.Empty
                strProtocol = String.Empty
                intType = 0
                intPort = 0
                strPuttyConnection = String.Empty

                ' If the destination cannot be opened, nothing is imported and the wizard stays on
                ' page 5.
                If openDatabase() = True Then
                    Dim r As Integer = 0
                    For r = 0 To lvwPuTTY.Items.Count - 1
                        If lvwPuTTY.Items(r).Checked = True Then
                            strConnectionName = lvwPuTTY.Items(r).Text
                            ' Get connection info
                            strPuttyConnection = Replace(strConnectionName, " ", "%20")
                            Dim objSessionKey As Microsoft.Win32.RegistryKey
                            objSessionKey = Registry.CurrentUser.OpenSubKey("Software\SimonTatham\PuTTY\Sessions\" & strPuttyConnection)
                            ' GetValue returns Object, and the assignments convert HostName to
                            ' String and PortNumber to Integer.
                            strComputer = objSessionKey.GetValue("HostName")
                            intPort = objSessionKey.GetValue("PortNumber")
                            strProtocol = objSessionKey.GetValue("Protocol")
                            objSessionKey.Close()
                            ' Convert protocol to terminal type; a protocol not listed gets 0 (telnet)
                            intType = 0
                            ' Maps the stored Protocol text onto the TerminalType value: telnet 0,
                            ' ssh 2, rlogin 3, raw 4. None of the cases produces 1.
                            Select Case strProtocol
                                Case "telnet"
                                    intType = 0
                                Case "ssh"
                                    intType = 2
                                Case "rlogin"
                                    intType = 3
                                Case "raw"
                                    intType = 4
                            End Select
                            ' Only the name, host, folder, terminal type and port come from the
                            ' session. Description, InTab and Resolution are literals, and columns
                            ' not listed get whatever the table supplies for omitted columns.
                            sqlCommand = New SqlCeCommand("INSERT INTO Connections (Type, Name, Computer, Description, Intab, Resolution, " & _
                                                                "Parent_ID, TerminalType, TerminalPort) VALUES " & _
                                                                "('Terminal', @Name, @Computer, '', 1, 7, " & _
                                                                "@Parent_ID, @TerminalType, @TerminalPort);")
                            sqlCommand.Parameters.AddWithValue("@Name", strConnectionName)
                            sqlCommand.Parameters.AddWithValue("@Computer", strComputer)
                            sqlCommand.Parameters.AddWithValue("@Parent_ID", lFolderID)
                            sqlCommand.Parameters.AddWithValue("@TerminalType", intType)
                            sqlCommand.Parameters.AddWithValue("@TerminalPort", intPort)
                            sqlCommand.Connection = cnnDB
                            sqlCommand.ExecuteNonQuery()
                            ' Unlike page 3, this count tallies the inserts actually made for
                            ' checked sessions.
                            lConnectionCount = lConnectionCount + 1
                        End If
                    Next r
                    cnnDB.Close()
                    MsgBox("Imported " & lConnectionCount.ToString & " connections.", MsgBoxStyle.Information, _
                           "BrimeRen Remote Desktops Import Wizard - Information:")
                    Me.Close()
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Lets the user pick the old database file. The chosen path is written to the text box, whose
    ''' TextChanged handler then enables Next; a cancelled dialog leaves the box unchanged.
    ''' </summary>
    Private Sub cmdBrowse1101_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse1101.Click

        ofdMain.CheckFileExists = True
        ofdMain.CheckPathExists = True
        ofdMain.FileName = ""
        ofdMain.Filter = "Remote Desktops 1.1.0.1 Database (*.mdb)|*.mdb|Backup Files (*.bak)|*.bak|All Files (*.*)|*.*"
        ofdMain.FilterIndex = 0
        ofdMain.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BrimeRen Remote Desktops"
        ofdMain.Multiselect = False
        ofdMain.Title = "Select Remote Desktops 1.1.0.1 File..."
        If ofdMain.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtSourceDatabaseFile.Text = ofdMain.FileName
        End If

    End Sub

    Private Sub txtSourceDatabaseFile_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSourceDatabaseFile.TextChanged

        ' Only emptiness is checked here; whether the path can be opened is first tested when
        ' connectOldDB runs on the destination page.
        If txtSourceDatabaseFile.Text.Length > 0 Then
            cmdNextFinish.Enabled = True
        Else
            cmdNextFinish.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Steps back one page by undoing the frame swaps of cmdNextFinish_Click. Leaving a destination
    ''' page relabels the button "Next", because the forward move had set it to "Finish". Page 1 has
    ''' no case, and Previous is disabled there.
    ''' </summary>
    Private Sub cmdPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrevious.Click

        Select Case intPage
            Case 2 'On database page
                fra1101.Visible = False
                fraSource.Visible = True
                cmdPrevious.Enabled = False
                cmdNextFinish.Enabled = True
                intPage = 1
            Case 3 ' On destination page
                fraDestination.Visible = False
                fra1101.Visible = True
                cmdNextFinish.Text = "Next"
                cmdNextFinish.Enabled = True
                intPage = 2
            Case 4 ' On PuTTY page
                fraPuTTY.Visible = False
                fraSource.Visible = True
                cmdPrevious.Enabled = False
                cmdNextFinish.Enabled = True
                intPage = 1
            Case 5 ' On PuTTY destination page
                fraDestination.Visible = False
                fraPuTTY.Visible = True
                cmdNextFinish.Text = "Next"
                cmdNextFinish.Enabled = True
                intPage = 4
        End Select

    End Sub

    Private Sub cboFolders_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFolders.SelectedIndexChanged

        ' Any selection, including the root entry, makes Finish available.
        cmdNextFinish.Enabled = True

    End Sub

    Private Sub cmdSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectAll.Click

        Dim r As Integer = 0
        ' Setting each item's Checked raises lvwPuTTY_ItemChecked per item, which enables Next
        ' whenever the list is not empty.
        For r = 0 To lvwPuTTY.Items.Count - 1
            lvwPuTTY.Items(r).Checked = True
        Next r

    End Sub

    Private Sub cmdSelectNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectNone.Click

        Dim r As Integer = 0
        ' Unchecking every item leads lvwPuTTY_ItemChecked to disable Next.
        For r = 0 To lvwPuTTY.Items.Count - 1
            lvwPuTTY.Items(r).Checked = False
        Next r

    End Sub

    Private Sub lvwPuTTY_ItemChecked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lvwPuTTY.ItemChecked

        Dim blnChecked As Boolean = False
        Dim r As Integer = 0
        ' Rescans every item after each change, so Next is enabled exactly when at least one
        ' session is checked, whichever item changed.
        For r = 0 To lvwPuTTY.Items.Count - 1
            If lvwPuTTY.Items(r).Checked Then blnChecked = True
        Next r
        If blnChecked = False Then
            cmdNextFinish.Enabled = False
        Else
            cmdNextFinish.Enabled = True
        End If

    End Sub

End Class

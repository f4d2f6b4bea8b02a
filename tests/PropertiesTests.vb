''' <summary>
''' frmRDPProperties, frmWebProperties and frmLogin, on a fresh database.
''' </summary>
Public Class PropertiesTests
    ''' <summary>
    ''' The key these tests pass to Encrypt when they compute the expected cipher text.
    ''' </summary>
    Private Const strKey As String = "!r3m0t3@"

    ''' <summary>
    ''' Each test gets a fresh database.
    ''' </summary>
    Public Sub New()
        Support.FreshDatabase()
    End Sub

    ''' <summary>Every input control's name and value, in the form's control order.</summary>
    Private Function Values(ByVal ctlParent As Control) As String
        Dim strValues As String = ""
        ' ctl is Object, so Name, Text, Checked and Value are bound late, at run time, for
        ' whichever control type matched.
        For Each ctl As Object In ctlParent.Controls
            ' Select Case True takes the first Case that holds. Containers fall to Case Else and
            ' are searched recursively, so nested controls appear in the string too.
            Select Case True
                ' Each control adds a "name=value;" pair, so two forms with the same values give
                ' the same string.
                Case TypeOf ctl Is TextBox : strValues &= ctl.Name & "=" & ctl.Text & ";"
                Case TypeOf ctl Is CheckBox, TypeOf ctl Is RadioButton : strValues &= ctl.Name & "=" & ctl.Checked & ";"
                Case TypeOf ctl Is ComboBox : strValues &= ctl.Name & "=" & ctl.SelectedIndex & ";"
                Case TypeOf ctl Is NumericUpDown, TypeOf ctl Is TrackBar : strValues &= ctl.Name & "=" & ctl.Value & ";"
                Case Else : strValues &= Values(ctl)
            End Select
        Next
        Return strValues
    End Function

    ''' <summary>Gives every input control another value than the Defaults row gave it; the last radio button wins.</summary>
    Private Sub Change(ByVal ctlParent As Control)
        For Each ctl As Object In ctlParent.Controls
            Select Case True
                ' Each text box gets its own name, so the saved password is the text
                ' "txtPassword".
                Case TypeOf ctl Is TextBox : ctl.Text = ctl.Name
                Case TypeOf ctl Is CheckBox : ctl.Checked = Not ctl.Checked
                ' Every radio button of a group is checked in turn, so the last one in control
                ' order stays checked.
                Case TypeOf ctl Is RadioButton : ctl.Checked = True
                ' Moves to the next item and wraps to 0: with 2 items, index 1 becomes 0.
                Case TypeOf ctl Is ComboBox : ctl.SelectedIndex = (ctl.SelectedIndex + 1) Mod ctl.Items.Count
                Case TypeOf ctl Is NumericUpDown : ctl.Value += 1
                Case TypeOf ctl Is TrackBar : ctl.Value = 2
                Case Else : Change(ctl)
            End Select
        Next
    End Sub

    ''' <summary>Connections > Add Connection, the given type in frmAdd, every value changed, Save; returns the values saved.</summary>
    Private Function AddConnection(ByVal strRadio As String) As String
        Dim strSaved As String = ""
        Support.OnDialog(Sub(frmAdd)
                             ' The first handler answers frmAdd: it picks the type's radio button
                             ' and queues the handler for the properties form that Continue opens.
                             DirectCast(frmAdd.Controls.Find(strRadio, True)(0), RadioButton).Checked = True
                             Support.OnDialog(Sub(frmProps)
                                                  Change(frmProps)
                                                  ' Values are recorded after every change and before
                                                  ' Save, so they are what Save writes.
                                                  strSaved = Values(frmProps)
                                                  frmProps.AcceptButton.PerformClick()
                                              End Sub)
                             ' Posted, since the dialog timer doesn't tick again until this handler returns.
                             frmAdd.BeginInvoke(New MethodInvoker(AddressOf DirectCast(frmAdd, NortaRex.frmAdd).cmdContinue.PerformClick))
                         End Sub)
        ' PerformClick returns only after the modal dialogs have closed, so strSaved is filled by
        ' then.
        Support.StartMain().mnuMainConnectionsAddConnection.PerformClick()
        Return strSaved
    End Function

    ''' <summary>Opens the properties form of the one connection of the given type and returns its values.</summary>
    Private Function Reopen(ByVal frmProps As Form, ByVal strType As String) As String
        ' The form loads the row whose ID is in intKey, so intKey is set before Show. The query
        ' takes the row of that type, and each test makes only one.
        NortaRex.modGlobal.intKey = CInt(Support.Scalar("SELECT ID FROM Connections WHERE Type='" & strType & "';"))
        frmProps.Show()
        Reopen = Values(frmProps)
        frmProps.Dispose()
    End Function

    <Fact>
    Public Sub RDPConnectionAddedAndOpenedAgain()
        Dim strSaved As String = AddConnection("rabRDP")
        ' The password is stored encrypted, exactly as Encrypt gives it for the text
        ' "txtPassword".
        Assert.Equal(NortaRex.modFunctions.Encrypt("txtPassword", strKey), Support.Scalar("SELECT Password FROM Connections WHERE Type='RDP';"))
        Assert.Contains("txtPassword=txtPassword;", strSaved)
        Assert.Equal(strSaved, Reopen(New NortaRex.frmRDPProperties, "RDP"))
    End Sub

    <Fact>
    Public Sub WebConnectionAddedAndOpenedAgain()
        Dim strSaved As String = AddConnection("rabWeb")
        ' Change picks protocol index 1, which sets the port to 443 (see WebProtocolSetsPort),
        ' then adds 1 to the port, giving 444. The combo comes before the port box in control
        ' order.
        Assert.Contains("cboProtocol=1;nudWebPort=444;", strSaved)
        Assert.Equal(strSaved, Reopen(New NortaRex.frmWebProperties, "HTTP"))
    End Sub

    <Fact>
    Public Sub GatewaySettingsRoundTripThroughRDPProperties()
        Dim strSet As String = ""
        Support.StartMain()
        Support.Sql("INSERT INTO Connections (Type, Name, Computer) VALUES ('RDP', 'Server', 'host');")
        ' The form's default instance is used here and fetched again below for the reopening.
        Dim frmProps As NortaRex.frmRDPProperties = NortaRex.My.MyProject.Forms.frmRDPProperties
        Support.OnDialog(Sub(frmGateway)
                             Change(frmGateway)
                             ' Checked after Change, so this radio button wins over the last one
                             ' Change checked.
                             DirectCast(frmGateway, NortaRex.frmTSGatewayProperties).rabTSGThese.Checked = True
                             strSet = Values(frmGateway)
                             DirectCast(frmGateway, NortaRex.frmTSGatewayProperties).cmdOK.PerformClick()
                         End Sub)
        NortaRex.modGlobal.intKey = CInt(Support.Scalar("SELECT ID FROM Connections WHERE Type='RDP';"))
        frmProps.Show()
        ' The gateway button is on the Advanced page, which is selected first.
        frmProps.tabRDP.SelectedTab = frmProps.pagAdvanced
        frmProps.cmdTSGateway.PerformClick()
        ' Save writes the gateway values with the connection row.
        frmProps.cmdSave.PerformClick()
        Assert.Equal(NortaRex.modFunctions.Encrypt("txtTSGWPassword", strKey), Support.Scalar("SELECT TSGWPassword FROM Connections WHERE Type='RDP';"))
        Dim strShown As String = ""
        Support.OnDialog(Sub(frmGateway)
                             strShown = Values(frmGateway)
                             frmGateway.CancelButton.PerformClick()
                         End Sub)
        ' Fetched again, so the second Show loads the row as saved.
        frmProps = NortaRex.My.MyProject.Forms.frmRDPProperties
        frmProps.Show()
        frmProps.tabRDP.SelectedTab = frmProps.pagAdvanced
        frmProps.cmdTSGateway.PerformClick()
        frmProps.Dispose()
        ' On reopening, the gateway form shows exactly the values that were set.
        Assert.Equal(strSet, strShown)
    End Sub

    ' A stored password that is no cipher text opens as an empty box, not as an error's text.
    <Fact>
    Public Sub UnreadablePasswordOpensAsNone()
        Support.Sql("INSERT INTO Connections (Type, Name, Computer, Password) VALUES ('Terminal', 'Shell', 'host', 'garbage');")
        Assert.Contains("txtPassword=;", Reopen(New NortaRex.frmTerminalProperties, "Terminal"))
    End Sub

    <Fact>
    Public Sub RDPConnectionWithoutComputerIsNotSaved()
        Support.StartMain()
        Dim frmProps As New NortaRex.frmRDPProperties
        frmProps.Show()
        ' The OK reply for the message box about the missing computer.
        Support.OnDialog(Sub(frmMsg) frmMsg.DialogResult = DialogResult.OK)
        frmProps.cmdSave.PerformClick()
        Assert.Equal("BrimeRen Remote Desktops - Exclamation:|The minimum requirement for a connection is the 'Computer'.", Support.Dialogs.Single())
        ' The form stays open after refusing to save.
        Assert.False(frmProps.IsDisposed)
        Assert.Equal(0L, Support.Scalar("SELECT COUNT(*) FROM Connections WHERE Type='RDP';"))
        frmProps.Dispose()
    End Sub

    <Fact>
    Public Sub WebProtocolSetsPort()
        Dim frmProps As New NortaRex.frmWebProperties
        frmProps.Show()
        frmProps.cboProtocol.SelectedIndex = 1
        ' NumericUpDown.Value is a Decimal, hence 443D.
        Assert.Equal(443D, frmProps.nudWebPort.Value)
        frmProps.cboProtocol.SelectedIndex = 0
        Assert.Equal(80D, frmProps.nudWebPort.Value)
        frmProps.Dispose()
    End Sub

    <Fact>
    Public Sub LoginRefusesWrongPasswordThenTakesRightOne()
        ' A folder row, so a successful login shows one node.
        Support.Sql("INSERT INTO Connections (Type, Name) VALUES ('Folder', 'Servers');")
        ' With a master password set, the start shows the login form.
        NortaRex.My.MySettings.Default.MasterPassword = NortaRex.modFunctions.Encrypt("master", strKey)
        Support.OnDialog(Sub(frmLogin)
                             Dim txtPassword As TextBox = DirectCast(frmLogin, NortaRex.frmLogin).txtPassword
                             txtPassword.Text = "wrong"
                             Support.OnDialog(Sub(frmMsg) frmMsg.DialogResult = DialogResult.OK)
                             ' Posted, since the dialog timer doesn't tick again until this handler returns.
                             frmLogin.BeginInvoke(New MethodInvoker(Sub()
                                                                        ' The first click with "wrong" brings up the message
                                                                        ' box answered OK; then the right password is
                                                                        ' entered and accepted.
                                                                        frmLogin.AcceptButton.PerformClick()
                                                                        txtPassword.Text = "master"
                                                                        frmLogin.AcceptButton.PerformClick()
                                                                    End Sub))
                         End Sub)
        Dim frmMain As NortaRex.frmMain = Support.StartMain()
        ' This is the second dialog, after the login form.
        Assert.Equal("BrimeRen Remote Desktops - Exclamation:|The Master Password is not correct.", Support.Dialogs(1))
        Assert.True(NortaRex.modGlobal.bolLoggedIn)
        Assert.Equal(1, frmMain.tvwCons.Nodes.Count)
    End Sub

    <Fact>
    Public Sub LoginCancelledLeavesTreeEmpty()
        Support.Sql("INSERT INTO Connections (Type, Name) VALUES ('Folder', 'Servers');")
        NortaRex.My.MySettings.Default.MasterPassword = NortaRex.modFunctions.Encrypt("master", strKey)
        Support.OnDialog(Sub(frmLogin) frmLogin.CancelButton.PerformClick())
        Dim frmMain As NortaRex.frmMain = Support.StartMain()
        ' Cancelling leaves the user logged out and the tree empty.
        Assert.False(NortaRex.modGlobal.bolLoggedIn)
        Assert.Equal(0, frmMain.tvwCons.Nodes.Count)
    End Sub

End Class

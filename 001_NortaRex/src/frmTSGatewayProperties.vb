''' <summary>
''' Lets the user pick how a remote desktop connection uses a TS Gateway server and edit that
''' server's settings, working on values stored in fields of frmRDPProperties. On load, the handler
''' copies those fields into the controls. The radio-button and logon-method handlers then enable or
''' disable the dependent controls, with the smartcard method (index 2) always switching off the
''' credential fields. OK writes the controls back into frmRDPProperties and closes. Cancel disposes
''' the form without writing anything back.
''' </summary>
Public Class frmTSGatewayProperties
    
    ''' <summary>
    ''' Only a user click runs this; setting Checked from code raises CheckedChanged, not Click.
    ''' </summary>
    Private Sub rabTSGAuto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rabTSGAuto.Click
        'Disable all settings
        lblTSGServerName.Enabled = False
        txtTSGServerName.Enabled = False
        lblTSGLogonMethod.Enabled = False
        cboTSGLogonMethod.Enabled = False
        chkTSGBypass.Enabled = False
        lblTSGWUserName.Enabled = False
        txtTSGWUserName.Enabled = False
        lblTSGWPassword.Enabled = False
        txtTSGWPassword.Enabled = False
        lblTSGWDomain.Enabled = False
        txtTSGWDomain.Enabled = False
        chkUseCreds.Enabled = False
    End Sub

    ''' <summary>
    ''' CheckedChanged also fires when this button loses its check, and this handler enables the
    ''' controls either way.
    ''' </summary>
    Private Sub rabTSGThese_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rabTSGThese.CheckedChanged
        'Enable all settings
        lblTSGServerName.Enabled = True
        txtTSGServerName.Enabled = True
        lblTSGLogonMethod.Enabled = True
        cboTSGLogonMethod.Enabled = True
        chkTSGBypass.Enabled = True
        ' The credential controls stay disabled for smartcard logon, matching
        ' cboTSGLogonMethod_SelectedIndexChanged.
        If cboTSGLogonMethod.SelectedIndex <> 2 Then
            lblTSGWUserName.Enabled = True
            txtTSGWUserName.Enabled = True
            lblTSGWPassword.Enabled = True
            txtTSGWPassword.Enabled = True
            lblTSGWDomain.Enabled = True
            txtTSGWDomain.Enabled = True
            chkUseCreds.Enabled = True
        End If
    End Sub

    Private Sub rabTSGNot_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rabTSGNot.CheckedChanged
        'Disable all settings
        lblTSGServerName.Enabled = False
        txtTSGServerName.Enabled = False
        lblTSGLogonMethod.Enabled = False
        cboTSGLogonMethod.Enabled = False
        chkTSGBypass.Enabled = False
        lblTSGWUserName.Enabled = False
        txtTSGWUserName.Enabled = False
        lblTSGWPassword.Enabled = False
        txtTSGWPassword.Enabled = False
        lblTSGWDomain.Enabled = False
        txtTSGWDomain.Enabled = False
        chkUseCreds.Enabled = False
    End Sub

    ''' <summary>
    ''' Loads the stored values into the controls, so its effects depend on what frmRDPProperties
    ''' already holds.
    ''' </summary>
    Private Sub frmTSGatewayProperties_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'Change the title on the top to suit the current action
        If bolDefaults = True Then
            Me.Text = "TS Gateway Server Settings - [Defaults]"
        Else
            ' A key of 0 is treated as a record that has not been saved yet.
            If intKey = 0 Then
                'New record
                Me.Text = "TS Gateway Server Settings - [New]"
            Else
                Me.Text = "TS Gateway Server Settings - " & frmRDPProperties.txtName.Text
            End If
        End If

        ' Setting the index here raises SelectedIndexChanged, which sets the credential controls'
        ' enabled state before the radio buttons are set below.
        cboTSGLogonMethod.SelectedIndex = frmRDPProperties.intLogonMethod

        ' Any value other than 0, 1 or 2 leaves the radio buttons as the designer set them.
        Select Case frmRDPProperties.intTSGateway
            Case 0
                rabTSGAuto.Checked = True
            Case 1
                rabTSGThese.Checked = True
            Case 2
                rabTSGNot.Checked = True
        End Select

        txtTSGServerName.Text = frmRDPProperties.strTSServerName
        ' Only clears the box; for intBypass = 1 the box keeps its designer state.
        If frmRDPProperties.intBypass = 0 Then chkTSGBypass.Checked = False
        txtTSGWUserName.Text = frmRDPProperties.strTSUserName
        txtTSGWPassword.Text = frmRDPProperties.strTSPassword
        txtTSGWDomain.Text = frmRDPProperties.strTSDomain

        ' Like the bypass box, this only clears; a value of 1 leaves the designer state.
        If frmRDPProperties.intUseCredentials = 0 Then chkUseCreds.Checked = False

    End Sub

    Private Sub cboTSGLogonMethod_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTSGLogonMethod.SelectedIndexChanged
        ' Index 2 is smartcard, per the branch comments; any other index allows typed credentials.
        If cboTSGLogonMethod.SelectedIndex = 2 Then
            'smartcard
            lblTSGWUserName.Enabled = False
            txtTSGWUserName.Enabled = False
            lblTSGWPassword.Enabled = False
            txtTSGWPassword.Enabled = False
            lblTSGWDomain.Enabled = False
            txtTSGWDomain.Enabled = False
            chkUseCreds.Enabled = False
        Else
            'Password or let me choose, allow it
            lblTSGWUserName.Enabled = True
            txtTSGWUserName.Enabled = True
            lblTSGWPassword.Enabled = True
            txtTSGWPassword.Enabled = True
            lblTSGWDomain.Enabled = True
            txtTSGWDomain.Enabled = True
            chkUseCreds.Enabled = True
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Leaves frmRDPProperties untouched, discarding every edit made in this dialog.
        Me.Dispose()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' If no radio button is checked, intTSGateway keeps its old value.
        If rabTSGAuto.Checked = True Then frmRDPProperties.intTSGateway = 0
        If rabTSGThese.Checked = True Then
            frmRDPProperties.intTSGateway = 1
        Else
            ' For Auto or Not, the gateway fields are reset before being saved: for example, the
            ' server name becomes "" and intLogonMethod becomes 0. Both intBypass and
            ' intUseCredentials become 1.
            txtTSGServerName.Text = ""
            cboTSGLogonMethod.SelectedIndex = 0
            chkTSGBypass.Checked = True
            txtTSGWUserName.Text = ""
            txtTSGWPassword.Text = ""
            txtTSGWDomain.Text = ""
            chkUseCreds.Checked = True
        End If
        If rabTSGNot.Checked = True Then frmRDPProperties.intTSGateway = 2

        frmRDPProperties.strTSServerName = txtTSGServerName.Text
        frmRDPProperties.intLogonMethod = cboTSGLogonMethod.SelectedIndex
        ' The stored flags are 1 for checked and 0 for unchecked, the same encoding the load
        ' handler reads.
        If chkTSGBypass.Checked = True Then
            frmRDPProperties.intBypass = 1
        Else
            frmRDPProperties.intBypass = 0
        End If

        frmRDPProperties.strTSUserName = txtTSGWUserName.Text
        frmRDPProperties.strTSPassword = txtTSGWPassword.Text
        frmRDPProperties.strTSDomain = txtTSGWDomain.Text
        If chkUseCreds.Checked = True Then
            frmRDPProperties.intUseCredentials = 1
        Else
            frmRDPProperties.intUseCredentials = 0
        End If

        ' Closing first ends ShowDialog normally; under Mono a bare Dispose leaves frmRDPProperties disabled.
        Me.Close()
        ' Runs after Close so the form's resources are released once the dialog has ended.
        Me.Dispose()
    End Sub
End Class

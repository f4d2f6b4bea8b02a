<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTSGatewayProperties
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTSGatewayProperties))
        Me.lblRDPTop = New System.Windows.Forms.Label
        Me.fraTSConSettings = New System.Windows.Forms.GroupBox
        Me.rabTSGNot = New System.Windows.Forms.RadioButton
        Me.chkTSGBypass = New System.Windows.Forms.CheckBox
        Me.cboTSGLogonMethod = New System.Windows.Forms.ComboBox
        Me.lblTSGLogonMethod = New System.Windows.Forms.Label
        Me.txtTSGServerName = New System.Windows.Forms.TextBox
        Me.lblTSGServerName = New System.Windows.Forms.Label
        Me.rabTSGThese = New System.Windows.Forms.RadioButton
        Me.rabTSGAuto = New System.Windows.Forms.RadioButton
        Me.fraTSGLogon = New System.Windows.Forms.GroupBox
        Me.chkUseCreds = New System.Windows.Forms.CheckBox
        Me.txtTSGWDomain = New System.Windows.Forms.TextBox
        Me.lblTSGWDomain = New System.Windows.Forms.Label
        Me.txtTSGWPassword = New System.Windows.Forms.TextBox
        Me.lblTSGWPassword = New System.Windows.Forms.Label
        Me.txtTSGWUserName = New System.Windows.Forms.TextBox
        Me.lblTSGWUserName = New System.Windows.Forms.Label
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.fraTSConSettings.SuspendLayout()
        Me.fraTSGLogon.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblRDPTop
        '
        Me.lblRDPTop.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblRDPTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblRDPTop.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRDPTop.ForeColor = System.Drawing.Color.White
        Me.lblRDPTop.Image = CType(resources.GetObject("lblRDPTop.Image"), System.Drawing.Image)
        Me.lblRDPTop.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRDPTop.Location = New System.Drawing.Point(0, 0)
        Me.lblRDPTop.Name = "lblRDPTop"
        Me.lblRDPTop.Size = New System.Drawing.Size(398, 52)
        Me.lblRDPTop.TabIndex = 1
        Me.lblRDPTop.Text = "TS Gateway Server Settings"
        Me.lblRDPTop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'fraTSConSettings
        '
        Me.fraTSConSettings.Controls.Add(Me.rabTSGNot)
        Me.fraTSConSettings.Controls.Add(Me.chkTSGBypass)
        Me.fraTSConSettings.Controls.Add(Me.cboTSGLogonMethod)
        Me.fraTSConSettings.Controls.Add(Me.lblTSGLogonMethod)
        Me.fraTSConSettings.Controls.Add(Me.txtTSGServerName)
        Me.fraTSConSettings.Controls.Add(Me.lblTSGServerName)
        Me.fraTSConSettings.Controls.Add(Me.rabTSGThese)
        Me.fraTSConSettings.Controls.Add(Me.rabTSGAuto)
        Me.fraTSConSettings.Location = New System.Drawing.Point(13, 56)
        Me.fraTSConSettings.Name = "fraTSConSettings"
        Me.fraTSConSettings.Size = New System.Drawing.Size(373, 174)
        Me.fraTSConSettings.TabIndex = 2
        Me.fraTSConSettings.TabStop = False
        Me.fraTSConSettings.Text = "Connection settings:"
        '
        'rabTSGNot
        '
        Me.rabTSGNot.AutoSize = True
        Me.rabTSGNot.Location = New System.Drawing.Point(7, 144)
        Me.rabTSGNot.Name = "rabTSGNot"
        Me.rabTSGNot.Size = New System.Drawing.Size(180, 17)
        Me.rabTSGNot.TabIndex = 7
        Me.rabTSGNot.TabStop = True
        Me.rabTSGNot.Text = "Do not use a TS Gateway server"
        Me.rabTSGNot.UseVisualStyleBackColor = True
        '
        'chkTSGBypass
        '
        Me.chkTSGBypass.AutoSize = True
        Me.chkTSGBypass.Checked = True
        Me.chkTSGBypass.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTSGBypass.Enabled = False
        Me.chkTSGBypass.Location = New System.Drawing.Point(26, 121)
        Me.chkTSGBypass.Name = "chkTSGBypass"
        Me.chkTSGBypass.Size = New System.Drawing.Size(245, 17)
        Me.chkTSGBypass.TabIndex = 6
        Me.chkTSGBypass.Text = "Bypass TS Gateway server for local addresses"
        Me.chkTSGBypass.UseVisualStyleBackColor = True
        '
        'cboTSGLogonMethod
        '
        Me.cboTSGLogonMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTSGLogonMethod.Enabled = False
        Me.cboTSGLogonMethod.FormattingEnabled = True
        Me.cboTSGLogonMethod.Items.AddRange(New Object() {"Allow me to select later", "Ask for password (NTLM)", "Smartcard"})
        Me.cboTSGLogonMethod.Location = New System.Drawing.Point(114, 94)
        Me.cboTSGLogonMethod.Name = "cboTSGLogonMethod"
        Me.cboTSGLogonMethod.Size = New System.Drawing.Size(220, 21)
        Me.cboTSGLogonMethod.TabIndex = 5
        '
        'lblTSGLogonMethod
        '
        Me.lblTSGLogonMethod.AutoSize = True
        Me.lblTSGLogonMethod.Enabled = False
        Me.lblTSGLogonMethod.Location = New System.Drawing.Point(23, 97)
        Me.lblTSGLogonMethod.Name = "lblTSGLogonMethod"
        Me.lblTSGLogonMethod.Size = New System.Drawing.Size(78, 13)
        Me.lblTSGLogonMethod.TabIndex = 4
        Me.lblTSGLogonMethod.Text = "Logon method:"
        '
        'txtTSGServerName
        '
        Me.txtTSGServerName.Enabled = False
        Me.txtTSGServerName.Location = New System.Drawing.Point(114, 67)
        Me.txtTSGServerName.Name = "txtTSGServerName"
        Me.txtTSGServerName.Size = New System.Drawing.Size(220, 20)
        Me.txtTSGServerName.TabIndex = 3
        '
        'lblTSGServerName
        '
        Me.lblTSGServerName.AutoSize = True
        Me.lblTSGServerName.Enabled = False
        Me.lblTSGServerName.Location = New System.Drawing.Point(23, 70)
        Me.lblTSGServerName.Name = "lblTSGServerName"
        Me.lblTSGServerName.Size = New System.Drawing.Size(70, 13)
        Me.lblTSGServerName.TabIndex = 2
        Me.lblTSGServerName.Text = "Server name:"
        '
        'rabTSGThese
        '
        Me.rabTSGThese.AutoSize = True
        Me.rabTSGThese.Location = New System.Drawing.Point(7, 44)
        Me.rabTSGThese.Name = "rabTSGThese"
        Me.rabTSGThese.Size = New System.Drawing.Size(209, 17)
        Me.rabTSGThese.TabIndex = 1
        Me.rabTSGThese.TabStop = True
        Me.rabTSGThese.Text = "Use these TS Gateway server settings:"
        Me.rabTSGThese.UseVisualStyleBackColor = True
        '
        'rabTSGAuto
        '
        Me.rabTSGAuto.AutoSize = True
        Me.rabTSGAuto.Checked = True
        Me.rabTSGAuto.Location = New System.Drawing.Point(7, 20)
        Me.rabTSGAuto.Name = "rabTSGAuto"
        Me.rabTSGAuto.Size = New System.Drawing.Size(253, 17)
        Me.rabTSGAuto.TabIndex = 0
        Me.rabTSGAuto.TabStop = True
        Me.rabTSGAuto.Text = "Automatically detect TS Gateway server settings"
        Me.rabTSGAuto.UseVisualStyleBackColor = True
        '
        'fraTSGLogon
        '
        Me.fraTSGLogon.Controls.Add(Me.chkUseCreds)
        Me.fraTSGLogon.Controls.Add(Me.txtTSGWDomain)
        Me.fraTSGLogon.Controls.Add(Me.lblTSGWDomain)
        Me.fraTSGLogon.Controls.Add(Me.txtTSGWPassword)
        Me.fraTSGLogon.Controls.Add(Me.lblTSGWPassword)
        Me.fraTSGLogon.Controls.Add(Me.txtTSGWUserName)
        Me.fraTSGLogon.Controls.Add(Me.lblTSGWUserName)
        Me.fraTSGLogon.Location = New System.Drawing.Point(13, 237)
        Me.fraTSGLogon.Name = "fraTSGLogon"
        Me.fraTSGLogon.Size = New System.Drawing.Size(373, 128)
        Me.fraTSGLogon.TabIndex = 3
        Me.fraTSGLogon.TabStop = False
        Me.fraTSGLogon.Text = "Logon settings:"
        '
        'chkUseCreds
        '
        Me.chkUseCreds.AutoSize = True
        Me.chkUseCreds.Checked = True
        Me.chkUseCreds.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUseCreds.Location = New System.Drawing.Point(26, 101)
        Me.chkUseCreds.Name = "chkUseCreds"
        Me.chkUseCreds.Size = New System.Drawing.Size(292, 17)
        Me.chkUseCreds.TabIndex = 6
        Me.chkUseCreds.Text = "Use my TS Gateway credentials for the remote computer"
        Me.chkUseCreds.UseVisualStyleBackColor = True
        '
        'txtTSGWDomain
        '
        Me.txtTSGWDomain.Enabled = False
        Me.txtTSGWDomain.Location = New System.Drawing.Point(114, 74)
        Me.txtTSGWDomain.Name = "txtTSGWDomain"
        Me.txtTSGWDomain.Size = New System.Drawing.Size(220, 20)
        Me.txtTSGWDomain.TabIndex = 5
        '
        'lblTSGWDomain
        '
        Me.lblTSGWDomain.AutoSize = True
        Me.lblTSGWDomain.Enabled = False
        Me.lblTSGWDomain.Location = New System.Drawing.Point(23, 77)
        Me.lblTSGWDomain.Name = "lblTSGWDomain"
        Me.lblTSGWDomain.Size = New System.Drawing.Size(46, 13)
        Me.lblTSGWDomain.TabIndex = 4
        Me.lblTSGWDomain.Text = "Domain:"
        '
        'txtTSGWPassword
        '
        Me.txtTSGWPassword.Enabled = False
        Me.txtTSGWPassword.Location = New System.Drawing.Point(114, 47)
        Me.txtTSGWPassword.Name = "txtTSGWPassword"
        Me.txtTSGWPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(35)
        Me.txtTSGWPassword.Size = New System.Drawing.Size(220, 20)
        Me.txtTSGWPassword.TabIndex = 3
        '
        'lblTSGWPassword
        '
        Me.lblTSGWPassword.AutoSize = True
        Me.lblTSGWPassword.Enabled = False
        Me.lblTSGWPassword.Location = New System.Drawing.Point(23, 50)
        Me.lblTSGWPassword.Name = "lblTSGWPassword"
        Me.lblTSGWPassword.Size = New System.Drawing.Size(56, 13)
        Me.lblTSGWPassword.TabIndex = 2
        Me.lblTSGWPassword.Text = "Password:"
        '
        'txtTSGWUserName
        '
        Me.txtTSGWUserName.Enabled = False
        Me.txtTSGWUserName.Location = New System.Drawing.Point(114, 20)
        Me.txtTSGWUserName.Name = "txtTSGWUserName"
        Me.txtTSGWUserName.Size = New System.Drawing.Size(220, 20)
        Me.txtTSGWUserName.TabIndex = 1
        '
        'lblTSGWUserName
        '
        Me.lblTSGWUserName.AutoSize = True
        Me.lblTSGWUserName.Enabled = False
        Me.lblTSGWUserName.Location = New System.Drawing.Point(23, 23)
        Me.lblTSGWUserName.Name = "lblTSGWUserName"
        Me.lblTSGWUserName.Size = New System.Drawing.Size(61, 13)
        Me.lblTSGWUserName.TabIndex = 0
        Me.lblTSGWUserName.Text = "User name:"
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(310, 383)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 4
        Me.cmdOK.Text = "&OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(229, 383)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 5
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'frmTSGatewayProperties
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(398, 418)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.fraTSGLogon)
        Me.Controls.Add(Me.fraTSConSettings)
        Me.Controls.Add(Me.lblRDPTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTSGatewayProperties"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "TS Gateway Server Settings"
        Me.fraTSConSettings.ResumeLayout(False)
        Me.fraTSConSettings.PerformLayout()
        Me.fraTSGLogon.ResumeLayout(False)
        Me.fraTSGLogon.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblRDPTop As System.Windows.Forms.Label
    Friend WithEvents fraTSConSettings As System.Windows.Forms.GroupBox
    Friend WithEvents rabTSGThese As System.Windows.Forms.RadioButton
    Friend WithEvents rabTSGAuto As System.Windows.Forms.RadioButton
    Friend WithEvents chkTSGBypass As System.Windows.Forms.CheckBox
    Friend WithEvents cboTSGLogonMethod As System.Windows.Forms.ComboBox
    Friend WithEvents lblTSGLogonMethod As System.Windows.Forms.Label
    Friend WithEvents txtTSGServerName As System.Windows.Forms.TextBox
    Friend WithEvents lblTSGServerName As System.Windows.Forms.Label
    Friend WithEvents rabTSGNot As System.Windows.Forms.RadioButton
    Friend WithEvents fraTSGLogon As System.Windows.Forms.GroupBox
    Friend WithEvents txtTSGWPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblTSGWPassword As System.Windows.Forms.Label
    Friend WithEvents txtTSGWUserName As System.Windows.Forms.TextBox
    Friend WithEvents lblTSGWUserName As System.Windows.Forms.Label
    Friend WithEvents txtTSGWDomain As System.Windows.Forms.TextBox
    Friend WithEvents lblTSGWDomain As System.Windows.Forms.Label
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents chkUseCreds As System.Windows.Forms.CheckBox
End Class

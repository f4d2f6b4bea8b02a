<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTerminalProperties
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTerminalProperties))
        Me.lblTerminalTop = New System.Windows.Forms.Label
        Me.tabTerminal = New System.Windows.Forms.TabControl
        Me.pagGeneral = New System.Windows.Forms.TabPage
        Me.fraConnection = New System.Windows.Forms.GroupBox
        Me.nudTermPort = New System.Windows.Forms.NumericUpDown
        Me.lblTermPort = New System.Windows.Forms.Label
        Me.cboType = New System.Windows.Forms.ComboBox
        Me.lbltype = New System.Windows.Forms.Label
        Me.txtComputer = New System.Windows.Forms.TextBox
        Me.lblComputer = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.lblDescr = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblName = New System.Windows.Forms.Label
        Me.picConnection = New System.Windows.Forms.PictureBox
        Me.pagDisplay = New System.Windows.Forms.TabPage
        Me.fraTerminalSize = New System.Windows.Forms.GroupBox
        Me.lblResolution = New System.Windows.Forms.Label
        Me.lblMore = New System.Windows.Forms.Label
        Me.lblLess = New System.Windows.Forms.Label
        Me.trbResolution = New Dotnetrix.Controls.TrackBar
        Me.rabFloated = New System.Windows.Forms.RadioButton
        Me.rabInTab = New System.Windows.Forms.RadioButton
        Me.picTerminalSize = New System.Windows.Forms.PictureBox
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.tmrTermProp = New System.Windows.Forms.Timer(Me.components)
        Me.lblUser = New System.Windows.Forms.Label
        Me.txtUserName = New System.Windows.Forms.TextBox
        Me.lblPassword = New System.Windows.Forms.Label
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.tabTerminal.SuspendLayout()
        Me.pagGeneral.SuspendLayout()
        Me.fraConnection.SuspendLayout()
        CType(Me.nudTermPort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picConnection, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pagDisplay.SuspendLayout()
        Me.fraTerminalSize.SuspendLayout()
        CType(Me.trbResolution, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTerminalSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTerminalTop
        '
        Me.lblTerminalTop.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTerminalTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTerminalTop.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTerminalTop.ForeColor = System.Drawing.Color.White
        Me.lblTerminalTop.Image = CType(resources.GetObject("lblTerminalTop.Image"), System.Drawing.Image)
        Me.lblTerminalTop.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTerminalTop.Location = New System.Drawing.Point(0, 0)
        Me.lblTerminalTop.Name = "lblTerminalTop"
        Me.lblTerminalTop.Size = New System.Drawing.Size(397, 52)
        Me.lblTerminalTop.TabIndex = 0
        Me.lblTerminalTop.Text = "Terminal Connection Properties"
        Me.lblTerminalTop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tabTerminal
        '
        Me.tabTerminal.Controls.Add(Me.pagGeneral)
        Me.tabTerminal.Controls.Add(Me.pagDisplay)
        Me.tabTerminal.Location = New System.Drawing.Point(12, 64)
        Me.tabTerminal.Name = "tabTerminal"
        Me.tabTerminal.SelectedIndex = 0
        Me.tabTerminal.Size = New System.Drawing.Size(373, 251)
        Me.tabTerminal.TabIndex = 1
        '
        'pagGeneral
        '
        Me.pagGeneral.Controls.Add(Me.fraConnection)
        Me.pagGeneral.Location = New System.Drawing.Point(4, 22)
        Me.pagGeneral.Name = "pagGeneral"
        Me.pagGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.pagGeneral.Size = New System.Drawing.Size(365, 225)
        Me.pagGeneral.TabIndex = 0
        Me.pagGeneral.Text = "General"
        Me.pagGeneral.UseVisualStyleBackColor = True
        '
        'fraConnection
        '
        Me.fraConnection.Controls.Add(Me.txtPassword)
        Me.fraConnection.Controls.Add(Me.lblPassword)
        Me.fraConnection.Controls.Add(Me.txtUserName)
        Me.fraConnection.Controls.Add(Me.lblUser)
        Me.fraConnection.Controls.Add(Me.nudTermPort)
        Me.fraConnection.Controls.Add(Me.lblTermPort)
        Me.fraConnection.Controls.Add(Me.cboType)
        Me.fraConnection.Controls.Add(Me.lbltype)
        Me.fraConnection.Controls.Add(Me.txtComputer)
        Me.fraConnection.Controls.Add(Me.lblComputer)
        Me.fraConnection.Controls.Add(Me.txtDescription)
        Me.fraConnection.Controls.Add(Me.lblDescr)
        Me.fraConnection.Controls.Add(Me.txtName)
        Me.fraConnection.Controls.Add(Me.lblName)
        Me.fraConnection.Controls.Add(Me.picConnection)
        Me.fraConnection.Location = New System.Drawing.Point(7, 7)
        Me.fraConnection.Name = "fraConnection"
        Me.fraConnection.Size = New System.Drawing.Size(352, 213)
        Me.fraConnection.TabIndex = 0
        Me.fraConnection.TabStop = False
        Me.fraConnection.Text = "Connection settings:"
        '
        'nudTermPort
        '
        Me.nudTermPort.Location = New System.Drawing.Point(114, 180)
        Me.nudTermPort.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudTermPort.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudTermPort.Name = "nudTermPort"
        Me.nudTermPort.Size = New System.Drawing.Size(232, 20)
        Me.nudTermPort.TabIndex = 10
        Me.nudTermPort.Value = New Decimal(New Integer() {23, 0, 0, 0})
        '
        'lblTermPort
        '
        Me.lblTermPort.AutoSize = True
        Me.lblTermPort.Location = New System.Drawing.Point(45, 182)
        Me.lblTermPort.Name = "lblTermPort"
        Me.lblTermPort.Size = New System.Drawing.Size(72, 13)
        Me.lblTermPort.TabIndex = 9
        Me.lblTermPort.Text = "Terminal Port:"
        '
        'cboType
        '
        Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType.FormattingEnabled = True
        Me.cboType.Items.AddRange(New Object() {"Telnet", "SSH1", "SSH2", "Rlogin", "raw"})
        Me.cboType.Location = New System.Drawing.Point(114, 153)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(232, 21)
        Me.cboType.TabIndex = 8
        '
        'lbltype
        '
        Me.lbltype.AutoSize = True
        Me.lbltype.Location = New System.Drawing.Point(45, 156)
        Me.lbltype.Name = "lbltype"
        Me.lbltype.Size = New System.Drawing.Size(34, 13)
        Me.lbltype.TabIndex = 7
        Me.lbltype.Text = "Type:"
        '
        'txtComputer
        '
        Me.txtComputer.Location = New System.Drawing.Point(114, 73)
        Me.txtComputer.Name = "txtComputer"
        Me.txtComputer.Size = New System.Drawing.Size(232, 20)
        Me.txtComputer.TabIndex = 6
        '
        'lblComputer
        '
        Me.lblComputer.AutoSize = True
        Me.lblComputer.Location = New System.Drawing.Point(45, 76)
        Me.lblComputer.Name = "lblComputer"
        Me.lblComputer.Size = New System.Drawing.Size(55, 13)
        Me.lblComputer.TabIndex = 5
        Me.lblComputer.Text = "Computer:"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(114, 46)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(232, 20)
        Me.txtDescription.TabIndex = 4
        '
        'lblDescr
        '
        Me.lblDescr.AutoSize = True
        Me.lblDescr.Location = New System.Drawing.Point(45, 49)
        Me.lblDescr.Name = "lblDescr"
        Me.lblDescr.Size = New System.Drawing.Size(63, 13)
        Me.lblDescr.TabIndex = 3
        Me.lblDescr.Text = "Description:"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(114, 19)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(232, 20)
        Me.txtName.TabIndex = 2
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(45, 22)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(38, 13)
        Me.lblName.TabIndex = 1
        Me.lblName.Text = "Name:"
        '
        'picConnection
        '
        Me.picConnection.Image = CType(resources.GetObject("picConnection.Image"), System.Drawing.Image)
        Me.picConnection.Location = New System.Drawing.Point(7, 20)
        Me.picConnection.Name = "picConnection"
        Me.picConnection.Size = New System.Drawing.Size(32, 32)
        Me.picConnection.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picConnection.TabIndex = 0
        Me.picConnection.TabStop = False
        '
        'pagDisplay
        '
        Me.pagDisplay.Controls.Add(Me.fraTerminalSize)
        Me.pagDisplay.Location = New System.Drawing.Point(4, 22)
        Me.pagDisplay.Name = "pagDisplay"
        Me.pagDisplay.Padding = New System.Windows.Forms.Padding(3)
        Me.pagDisplay.Size = New System.Drawing.Size(365, 225)
        Me.pagDisplay.TabIndex = 1
        Me.pagDisplay.Text = "Display"
        Me.pagDisplay.UseVisualStyleBackColor = True
        '
        'fraTerminalSize
        '
        Me.fraTerminalSize.Controls.Add(Me.lblResolution)
        Me.fraTerminalSize.Controls.Add(Me.lblMore)
        Me.fraTerminalSize.Controls.Add(Me.lblLess)
        Me.fraTerminalSize.Controls.Add(Me.trbResolution)
        Me.fraTerminalSize.Controls.Add(Me.rabFloated)
        Me.fraTerminalSize.Controls.Add(Me.rabInTab)
        Me.fraTerminalSize.Controls.Add(Me.picTerminalSize)
        Me.fraTerminalSize.Location = New System.Drawing.Point(7, 7)
        Me.fraTerminalSize.Name = "fraTerminalSize"
        Me.fraTerminalSize.Size = New System.Drawing.Size(352, 137)
        Me.fraTerminalSize.TabIndex = 0
        Me.fraTerminalSize.TabStop = False
        Me.fraTerminalSize.Text = "Terminal size:"
        '
        'lblResolution
        '
        Me.lblResolution.Enabled = False
        Me.lblResolution.Location = New System.Drawing.Point(94, 112)
        Me.lblResolution.Name = "lblResolution"
        Me.lblResolution.Size = New System.Drawing.Size(107, 15)
        Me.lblResolution.TabIndex = 11
        Me.lblResolution.Text = "Full Screen"
        Me.lblResolution.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMore
        '
        Me.lblMore.AutoSize = True
        Me.lblMore.Enabled = False
        Me.lblMore.Location = New System.Drawing.Point(208, 75)
        Me.lblMore.Name = "lblMore"
        Me.lblMore.Size = New System.Drawing.Size(31, 13)
        Me.lblMore.TabIndex = 10
        Me.lblMore.Text = "More"
        '
        'lblLess
        '
        Me.lblLess.AutoSize = True
        Me.lblLess.Enabled = False
        Me.lblLess.Location = New System.Drawing.Point(62, 75)
        Me.lblLess.Name = "lblLess"
        Me.lblLess.Size = New System.Drawing.Size(29, 13)
        Me.lblLess.TabIndex = 9
        Me.lblLess.Text = "Less"
        '
        'trbResolution
        '
        Me.trbResolution.Enabled = False
        Me.trbResolution.Location = New System.Drawing.Point(97, 64)
        Me.trbResolution.Maximum = 7
        Me.trbResolution.Minimum = 1
        Me.trbResolution.Name = "trbResolution"
        Me.trbResolution.Size = New System.Drawing.Size(104, 42)
        Me.trbResolution.TabIndex = 8
        Me.trbResolution.Value = 7
        '
        'rabFloated
        '
        Me.rabFloated.AutoSize = True
        Me.rabFloated.Location = New System.Drawing.Point(46, 44)
        Me.rabFloated.Name = "rabFloated"
        Me.rabFloated.Size = New System.Drawing.Size(168, 17)
        Me.rabFloated.TabIndex = 2
        Me.rabFloated.TabStop = True
        Me.rabFloated.Text = "Open in new (floated) Window"
        Me.rabFloated.UseVisualStyleBackColor = True
        '
        'rabInTab
        '
        Me.rabInTab.AutoSize = True
        Me.rabInTab.Checked = True
        Me.rabInTab.Location = New System.Drawing.Point(46, 20)
        Me.rabInTab.Name = "rabInTab"
        Me.rabInTab.Size = New System.Drawing.Size(116, 17)
        Me.rabInTab.TabIndex = 1
        Me.rabInTab.TabStop = True
        Me.rabInTab.Text = "Open and fit in Tab"
        Me.rabInTab.UseVisualStyleBackColor = True
        '
        'picTerminalSize
        '
        Me.picTerminalSize.Image = CType(resources.GetObject("picTerminalSize.Image"), System.Drawing.Image)
        Me.picTerminalSize.Location = New System.Drawing.Point(7, 20)
        Me.picTerminalSize.Name = "picTerminalSize"
        Me.picTerminalSize.Size = New System.Drawing.Size(32, 32)
        Me.picTerminalSize.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTerminalSize.TabIndex = 0
        Me.picTerminalSize.TabStop = False
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(310, 321)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.TabIndex = 2
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(229, 321)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'tmrTermProp
        '
        Me.tmrTermProp.Interval = 1
        '
        'lblUser
        '
        Me.lblUser.AutoSize = True
        Me.lblUser.Location = New System.Drawing.Point(45, 103)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(61, 13)
        Me.lblUser.TabIndex = 11
        Me.lblUser.Text = "User name:"
        '
        'txtUserName
        '
        Me.txtUserName.Enabled = False
        Me.txtUserName.Location = New System.Drawing.Point(114, 100)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(232, 20)
        Me.txtUserName.TabIndex = 12
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.Location = New System.Drawing.Point(45, 130)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(56, 13)
        Me.lblPassword.TabIndex = 13
        Me.lblPassword.Text = "Password:"
        '
        'txtPassword
        '
        Me.txtPassword.Enabled = False
        Me.txtPassword.Location = New System.Drawing.Point(114, 127)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(35)
        Me.txtPassword.Size = New System.Drawing.Size(232, 20)
        Me.txtPassword.TabIndex = 14
        '
        'frmTerminalProperties
        '
        Me.AcceptButton = Me.cmdSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(397, 351)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.tabTerminal)
        Me.Controls.Add(Me.lblTerminalTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTerminalProperties"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Terminal Connection Properties"
        Me.tabTerminal.ResumeLayout(False)
        Me.pagGeneral.ResumeLayout(False)
        Me.fraConnection.ResumeLayout(False)
        Me.fraConnection.PerformLayout()
        CType(Me.nudTermPort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picConnection, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pagDisplay.ResumeLayout(False)
        Me.fraTerminalSize.ResumeLayout(False)
        Me.fraTerminalSize.PerformLayout()
        CType(Me.trbResolution, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTerminalSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTerminalTop As System.Windows.Forms.Label
    Friend WithEvents tabTerminal As System.Windows.Forms.TabControl
    Friend WithEvents pagGeneral As System.Windows.Forms.TabPage
    Friend WithEvents pagDisplay As System.Windows.Forms.TabPage
    Friend WithEvents fraConnection As System.Windows.Forms.GroupBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents picConnection As System.Windows.Forms.PictureBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lbltype As System.Windows.Forms.Label
    Friend WithEvents txtComputer As System.Windows.Forms.TextBox
    Friend WithEvents lblComputer As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblDescr As System.Windows.Forms.Label
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents lblTermPort As System.Windows.Forms.Label
    Friend WithEvents nudTermPort As System.Windows.Forms.NumericUpDown
    Friend WithEvents fraTerminalSize As System.Windows.Forms.GroupBox
    Friend WithEvents picTerminalSize As System.Windows.Forms.PictureBox
    Friend WithEvents rabInTab As System.Windows.Forms.RadioButton
    Friend WithEvents rabFloated As System.Windows.Forms.RadioButton
    Friend WithEvents trbResolution As Dotnetrix.Controls.TrackBar
    Friend WithEvents lblLess As System.Windows.Forms.Label
    Friend WithEvents lblMore As System.Windows.Forms.Label
    Friend WithEvents lblResolution As System.Windows.Forms.Label
    Friend WithEvents tmrTermProp As System.Windows.Forms.Timer
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
End Class

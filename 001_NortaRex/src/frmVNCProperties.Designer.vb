<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVNCProperties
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVNCProperties))
        Me.lblHeader = New System.Windows.Forms.Label
        Me.tabVNC = New System.Windows.Forms.TabControl
        Me.pagGeneral = New System.Windows.Forms.TabPage
        Me.fraLogon = New System.Windows.Forms.GroupBox
        Me.nudVNCPort = New System.Windows.Forms.NumericUpDown
        Me.lblVNCPort = New System.Windows.Forms.Label
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.lblPassword = New System.Windows.Forms.Label
        Me.txtComputer = New System.Windows.Forms.TextBox
        Me.lblComputer = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.lblDescr = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblName = New System.Windows.Forms.Label
        Me.picVNC = New System.Windows.Forms.PictureBox
        Me.pagDisplay = New System.Windows.Forms.TabPage
        Me.fraDesktop = New System.Windows.Forms.GroupBox
        Me.lblResolution = New System.Windows.Forms.Label
        Me.lblMore = New System.Windows.Forms.Label
        Me.trbResolution = New Dotnetrix.Controls.TrackBar
        Me.lblLess = New System.Windows.Forms.Label
        Me.rabFloated = New System.Windows.Forms.RadioButton
        Me.rabInTab = New System.Windows.Forms.RadioButton
        Me.picDesktop = New System.Windows.Forms.PictureBox
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.tmrVNCProp = New System.Windows.Forms.Timer(Me.components)
        Me.tabVNC.SuspendLayout()
        Me.pagGeneral.SuspendLayout()
        Me.fraLogon.SuspendLayout()
        CType(Me.nudVNCPort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picVNC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pagDisplay.SuspendLayout()
        Me.fraDesktop.SuspendLayout()
        CType(Me.trbResolution, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDesktop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblHeader
        '
        Me.lblHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.ForeColor = System.Drawing.Color.White
        Me.lblHeader.Image = CType(resources.GetObject("lblHeader.Image"), System.Drawing.Image)
        Me.lblHeader.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblHeader.Location = New System.Drawing.Point(0, 0)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(398, 52)
        Me.lblHeader.TabIndex = 0
        Me.lblHeader.Text = "VNC Connection Properties"
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tabVNC
        '
        Me.tabVNC.Controls.Add(Me.pagGeneral)
        Me.tabVNC.Controls.Add(Me.pagDisplay)
        Me.tabVNC.Location = New System.Drawing.Point(12, 65)
        Me.tabVNC.Name = "tabVNC"
        Me.tabVNC.SelectedIndex = 0
        Me.tabVNC.Size = New System.Drawing.Size(374, 208)
        Me.tabVNC.TabIndex = 1
        '
        'pagGeneral
        '
        Me.pagGeneral.Controls.Add(Me.fraLogon)
        Me.pagGeneral.Location = New System.Drawing.Point(4, 22)
        Me.pagGeneral.Name = "pagGeneral"
        Me.pagGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.pagGeneral.Size = New System.Drawing.Size(366, 182)
        Me.pagGeneral.TabIndex = 0
        Me.pagGeneral.Text = "General"
        Me.pagGeneral.UseVisualStyleBackColor = True
        '
        'fraLogon
        '
        Me.fraLogon.Controls.Add(Me.nudVNCPort)
        Me.fraLogon.Controls.Add(Me.lblVNCPort)
        Me.fraLogon.Controls.Add(Me.txtPassword)
        Me.fraLogon.Controls.Add(Me.lblPassword)
        Me.fraLogon.Controls.Add(Me.txtComputer)
        Me.fraLogon.Controls.Add(Me.lblComputer)
        Me.fraLogon.Controls.Add(Me.txtDescription)
        Me.fraLogon.Controls.Add(Me.lblDescr)
        Me.fraLogon.Controls.Add(Me.txtName)
        Me.fraLogon.Controls.Add(Me.lblName)
        Me.fraLogon.Controls.Add(Me.picVNC)
        Me.fraLogon.Location = New System.Drawing.Point(7, 7)
        Me.fraLogon.Name = "fraLogon"
        Me.fraLogon.Size = New System.Drawing.Size(353, 162)
        Me.fraLogon.TabIndex = 0
        Me.fraLogon.TabStop = False
        Me.fraLogon.Text = "Logon settings:"
        '
        'nudVNCPort
        '
        Me.nudVNCPort.Location = New System.Drawing.Point(115, 127)
        Me.nudVNCPort.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudVNCPort.Name = "nudVNCPort"
        Me.nudVNCPort.Size = New System.Drawing.Size(232, 20)
        Me.nudVNCPort.TabIndex = 10
        Me.nudVNCPort.Value = New Decimal(New Integer() {5900, 0, 0, 0})
        '
        'lblVNCPort
        '
        Me.lblVNCPort.AutoSize = True
        Me.lblVNCPort.Location = New System.Drawing.Point(45, 129)
        Me.lblVNCPort.Name = "lblVNCPort"
        Me.lblVNCPort.Size = New System.Drawing.Size(54, 13)
        Me.lblVNCPort.TabIndex = 9
        Me.lblVNCPort.Text = "VNC Port:"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(115, 100)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(35)
        Me.txtPassword.Size = New System.Drawing.Size(232, 20)
        Me.txtPassword.TabIndex = 8
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.Location = New System.Drawing.Point(45, 103)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(56, 13)
        Me.lblPassword.TabIndex = 7
        Me.lblPassword.Text = "Password:"
        '
        'txtComputer
        '
        Me.txtComputer.Location = New System.Drawing.Point(115, 73)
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
        Me.txtDescription.Location = New System.Drawing.Point(115, 46)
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
        Me.txtName.Location = New System.Drawing.Point(115, 19)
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
        'picVNC
        '
        Me.picVNC.Image = CType(resources.GetObject("picVNC.Image"), System.Drawing.Image)
        Me.picVNC.Location = New System.Drawing.Point(7, 20)
        Me.picVNC.Name = "picVNC"
        Me.picVNC.Size = New System.Drawing.Size(32, 32)
        Me.picVNC.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picVNC.TabIndex = 0
        Me.picVNC.TabStop = False
        '
        'pagDisplay
        '
        Me.pagDisplay.Controls.Add(Me.fraDesktop)
        Me.pagDisplay.Location = New System.Drawing.Point(4, 22)
        Me.pagDisplay.Name = "pagDisplay"
        Me.pagDisplay.Padding = New System.Windows.Forms.Padding(3)
        Me.pagDisplay.Size = New System.Drawing.Size(366, 182)
        Me.pagDisplay.TabIndex = 1
        Me.pagDisplay.Text = "Display"
        Me.pagDisplay.UseVisualStyleBackColor = True
        '
        'fraDesktop
        '
        Me.fraDesktop.Controls.Add(Me.lblResolution)
        Me.fraDesktop.Controls.Add(Me.lblMore)
        Me.fraDesktop.Controls.Add(Me.trbResolution)
        Me.fraDesktop.Controls.Add(Me.lblLess)
        Me.fraDesktop.Controls.Add(Me.rabFloated)
        Me.fraDesktop.Controls.Add(Me.rabInTab)
        Me.fraDesktop.Controls.Add(Me.picDesktop)
        Me.fraDesktop.Location = New System.Drawing.Point(7, 7)
        Me.fraDesktop.Name = "fraDesktop"
        Me.fraDesktop.Size = New System.Drawing.Size(353, 145)
        Me.fraDesktop.TabIndex = 0
        Me.fraDesktop.TabStop = False
        Me.fraDesktop.Text = "Remote desktop size:"
        '
        'lblResolution
        '
        Me.lblResolution.Enabled = False
        Me.lblResolution.Location = New System.Drawing.Point(101, 112)
        Me.lblResolution.Name = "lblResolution"
        Me.lblResolution.Size = New System.Drawing.Size(104, 16)
        Me.lblResolution.TabIndex = 6
        Me.lblResolution.Text = "Full Screen"
        Me.lblResolution.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMore
        '
        Me.lblMore.AutoSize = True
        Me.lblMore.Enabled = False
        Me.lblMore.Location = New System.Drawing.Point(211, 79)
        Me.lblMore.Name = "lblMore"
        Me.lblMore.Size = New System.Drawing.Size(31, 13)
        Me.lblMore.TabIndex = 5
        Me.lblMore.Text = "More"
        '
        'trbResolution
        '
        Me.trbResolution.Enabled = False
        Me.trbResolution.Location = New System.Drawing.Point(101, 67)
        Me.trbResolution.Maximum = 7
        Me.trbResolution.Minimum = 1
        Me.trbResolution.Name = "trbResolution"
        Me.trbResolution.Size = New System.Drawing.Size(104, 42)
        Me.trbResolution.TabIndex = 4
        Me.trbResolution.Value = 7
        '
        'lblLess
        '
        Me.lblLess.AutoSize = True
        Me.lblLess.Enabled = False
        Me.lblLess.Location = New System.Drawing.Point(66, 79)
        Me.lblLess.Name = "lblLess"
        Me.lblLess.Size = New System.Drawing.Size(29, 13)
        Me.lblLess.TabIndex = 3
        Me.lblLess.Text = "Less"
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
        'picDesktop
        '
        Me.picDesktop.Image = CType(resources.GetObject("picDesktop.Image"), System.Drawing.Image)
        Me.picDesktop.Location = New System.Drawing.Point(7, 20)
        Me.picDesktop.Name = "picDesktop"
        Me.picDesktop.Size = New System.Drawing.Size(32, 32)
        Me.picDesktop.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDesktop.TabIndex = 0
        Me.picDesktop.TabStop = False
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(310, 280)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.TabIndex = 2
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(229, 280)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'tmrVNCProp
        '
        Me.tmrVNCProp.Interval = 1
        '
        'frmVNCProperties
        '
        Me.AcceptButton = Me.cmdSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(398, 309)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.tabVNC)
        Me.Controls.Add(Me.lblHeader)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVNCProperties"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "VNC Connection Properties"
        Me.tabVNC.ResumeLayout(False)
        Me.pagGeneral.ResumeLayout(False)
        Me.fraLogon.ResumeLayout(False)
        Me.fraLogon.PerformLayout()
        CType(Me.nudVNCPort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picVNC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pagDisplay.ResumeLayout(False)
        Me.fraDesktop.ResumeLayout(False)
        Me.fraDesktop.PerformLayout()
        CType(Me.trbResolution, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDesktop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents tabVNC As System.Windows.Forms.TabControl
    Friend WithEvents pagGeneral As System.Windows.Forms.TabPage
    Friend WithEvents pagDisplay As System.Windows.Forms.TabPage
    Friend WithEvents fraLogon As System.Windows.Forms.GroupBox
    Friend WithEvents picVNC As System.Windows.Forms.PictureBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents txtComputer As System.Windows.Forms.TextBox
    Friend WithEvents lblComputer As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblDescr As System.Windows.Forms.Label
    Friend WithEvents nudVNCPort As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblVNCPort As System.Windows.Forms.Label
    Friend WithEvents fraDesktop As System.Windows.Forms.GroupBox
    Friend WithEvents picDesktop As System.Windows.Forms.PictureBox
    Friend WithEvents rabInTab As System.Windows.Forms.RadioButton
    Friend WithEvents rabFloated As System.Windows.Forms.RadioButton
    Friend WithEvents trbResolution As Dotnetrix.Controls.TrackBar
    Friend WithEvents lblLess As System.Windows.Forms.Label
    Friend WithEvents lblMore As System.Windows.Forms.Label
    Friend WithEvents lblResolution As System.Windows.Forms.Label
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents tmrVNCProp As System.Windows.Forms.Timer
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWebProperties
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWebProperties))
        Me.lblHeader = New System.Windows.Forms.Label
        Me.tabWeb = New System.Windows.Forms.TabControl
        Me.pagGeneral = New System.Windows.Forms.TabPage
        Me.lblName = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblDescr = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.lblURL = New System.Windows.Forms.Label
        Me.txtURL = New System.Windows.Forms.TextBox
        Me.lblProtocol = New System.Windows.Forms.Label
        Me.cboProtocol = New System.Windows.Forms.ComboBox
        Me.lblWebPort = New System.Windows.Forms.Label
        Me.nudWebPort = New System.Windows.Forms.NumericUpDown
        Me.pagDisplay = New System.Windows.Forms.TabPage
        Me.rabInTab = New System.Windows.Forms.RadioButton
        Me.rabFloated = New System.Windows.Forms.RadioButton
        Me.lblLess = New System.Windows.Forms.Label
        Me.trbResolution = New Dotnetrix.Controls.TrackBar
        Me.lblMore = New System.Windows.Forms.Label
        Me.lblResolution = New System.Windows.Forms.Label
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.tmrWebProp = New System.Windows.Forms.Timer(Me.components)
        Me.tabWeb.SuspendLayout()
        Me.pagGeneral.SuspendLayout()
        Me.pagDisplay.SuspendLayout()
        CType(Me.nudWebPort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbResolution, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblHeader.Text = "Web Connection Properties"
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblHeader.TabIndex = 0
        '
        'tabWeb
        '
        Me.tabWeb.Controls.Add(Me.pagGeneral)
        Me.tabWeb.Controls.Add(Me.pagDisplay)
        Me.tabWeb.Location = New System.Drawing.Point(12, 65)
        Me.tabWeb.Name = "tabWeb"
        Me.tabWeb.Size = New System.Drawing.Size(374, 190)
        Me.tabWeb.TabIndex = 1
        '
        'pagGeneral
        '
        Me.pagGeneral.Controls.Add(Me.lblName)
        Me.pagGeneral.Controls.Add(Me.txtName)
        Me.pagGeneral.Controls.Add(Me.lblDescr)
        Me.pagGeneral.Controls.Add(Me.txtDescription)
        Me.pagGeneral.Controls.Add(Me.lblURL)
        Me.pagGeneral.Controls.Add(Me.txtURL)
        Me.pagGeneral.Controls.Add(Me.lblProtocol)
        Me.pagGeneral.Controls.Add(Me.cboProtocol)
        Me.pagGeneral.Controls.Add(Me.lblWebPort)
        Me.pagGeneral.Controls.Add(Me.nudWebPort)
        Me.pagGeneral.Location = New System.Drawing.Point(4, 22)
        Me.pagGeneral.Name = "pagGeneral"
        Me.pagGeneral.Text = "General"
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(10, 15)
        Me.lblName.Name = "lblName"
        Me.lblName.Text = "Name:"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(110, 12)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(245, 20)
        '
        'lblDescr
        '
        Me.lblDescr.AutoSize = True
        Me.lblDescr.Location = New System.Drawing.Point(10, 41)
        Me.lblDescr.Name = "lblDescr"
        Me.lblDescr.Text = "Description:"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(110, 38)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(245, 20)
        '
        'lblURL
        '
        Me.lblURL.AutoSize = True
        Me.lblURL.Location = New System.Drawing.Point(10, 67)
        Me.lblURL.Name = "lblURL"
        Me.lblURL.Text = "URL:"
        '
        'txtURL
        '
        Me.txtURL.Location = New System.Drawing.Point(110, 64)
        Me.txtURL.Name = "txtURL"
        Me.txtURL.Size = New System.Drawing.Size(245, 20)
        '
        'lblProtocol
        '
        Me.lblProtocol.AutoSize = True
        Me.lblProtocol.Location = New System.Drawing.Point(10, 93)
        Me.lblProtocol.Name = "lblProtocol"
        Me.lblProtocol.Text = "Protocol:"
        '
        'cboProtocol
        '
        Me.cboProtocol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProtocol.Items.AddRange(New Object() {"http", "https"})
        Me.cboProtocol.Location = New System.Drawing.Point(110, 90)
        Me.cboProtocol.Name = "cboProtocol"
        Me.cboProtocol.Size = New System.Drawing.Size(245, 21)
        '
        'lblWebPort
        '
        Me.lblWebPort.AutoSize = True
        Me.lblWebPort.Location = New System.Drawing.Point(10, 119)
        Me.lblWebPort.Name = "lblWebPort"
        Me.lblWebPort.Text = "Port:"
        '
        'nudWebPort
        '
        Me.nudWebPort.Location = New System.Drawing.Point(110, 116)
        Me.nudWebPort.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudWebPort.Name = "nudWebPort"
        Me.nudWebPort.Size = New System.Drawing.Size(245, 20)
        Me.nudWebPort.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'pagDisplay
        '
        Me.pagDisplay.Controls.Add(Me.rabInTab)
        Me.pagDisplay.Controls.Add(Me.rabFloated)
        Me.pagDisplay.Controls.Add(Me.lblLess)
        Me.pagDisplay.Controls.Add(Me.trbResolution)
        Me.pagDisplay.Controls.Add(Me.lblMore)
        Me.pagDisplay.Controls.Add(Me.lblResolution)
        Me.pagDisplay.Location = New System.Drawing.Point(4, 22)
        Me.pagDisplay.Name = "pagDisplay"
        Me.pagDisplay.Text = "Display"
        '
        'rabInTab
        '
        Me.rabInTab.AutoSize = True
        Me.rabInTab.Checked = True
        Me.rabInTab.Location = New System.Drawing.Point(10, 12)
        Me.rabInTab.Name = "rabInTab"
        Me.rabInTab.Text = "Open and fit in Tab"
        '
        'rabFloated
        '
        Me.rabFloated.AutoSize = True
        Me.rabFloated.Location = New System.Drawing.Point(10, 35)
        Me.rabFloated.Name = "rabFloated"
        Me.rabFloated.Text = "Open in new (floated) Window"
        '
        'lblLess
        '
        Me.lblLess.AutoSize = True
        Me.lblLess.Enabled = False
        Me.lblLess.Location = New System.Drawing.Point(40, 72)
        Me.lblLess.Name = "lblLess"
        Me.lblLess.Text = "Less"
        '
        'trbResolution
        '
        Me.trbResolution.Enabled = False
        Me.trbResolution.Location = New System.Drawing.Point(75, 60)
        Me.trbResolution.Maximum = 7
        Me.trbResolution.Minimum = 1
        Me.trbResolution.Name = "trbResolution"
        Me.trbResolution.Size = New System.Drawing.Size(104, 42)
        Me.trbResolution.Value = 7
        '
        'lblMore
        '
        Me.lblMore.AutoSize = True
        Me.lblMore.Enabled = False
        Me.lblMore.Location = New System.Drawing.Point(185, 72)
        Me.lblMore.Name = "lblMore"
        Me.lblMore.Text = "More"
        '
        'lblResolution
        '
        Me.lblResolution.Enabled = False
        Me.lblResolution.Location = New System.Drawing.Point(75, 105)
        Me.lblResolution.Name = "lblResolution"
        Me.lblResolution.Size = New System.Drawing.Size(104, 16)
        Me.lblResolution.Text = "Full Screen"
        Me.lblResolution.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(310, 261)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.TabIndex = 2
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(229, 261)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.TabIndex = 3
        '
        'tmrWebProp
        '
        Me.tmrWebProp.Interval = 1
        '
        'frmWebProperties
        '
        Me.AcceptButton = Me.cmdSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(398, 292)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.tabWeb)
        Me.Controls.Add(Me.lblHeader)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWebProperties"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Web Connection Properties"
        Me.tabWeb.ResumeLayout(False)
        Me.pagGeneral.ResumeLayout(False)
        Me.pagGeneral.PerformLayout()
        Me.pagDisplay.ResumeLayout(False)
        Me.pagDisplay.PerformLayout()
        CType(Me.nudWebPort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbResolution, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents tabWeb As System.Windows.Forms.TabControl
    Friend WithEvents pagGeneral As System.Windows.Forms.TabPage
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblDescr As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblURL As System.Windows.Forms.Label
    Friend WithEvents txtURL As System.Windows.Forms.TextBox
    Friend WithEvents lblProtocol As System.Windows.Forms.Label
    Friend WithEvents cboProtocol As System.Windows.Forms.ComboBox
    Friend WithEvents lblWebPort As System.Windows.Forms.Label
    Friend WithEvents nudWebPort As System.Windows.Forms.NumericUpDown
    Friend WithEvents pagDisplay As System.Windows.Forms.TabPage
    Friend WithEvents rabInTab As System.Windows.Forms.RadioButton
    Friend WithEvents rabFloated As System.Windows.Forms.RadioButton
    Friend WithEvents lblLess As System.Windows.Forms.Label
    Friend WithEvents trbResolution As Dotnetrix.Controls.TrackBar
    Friend WithEvents lblMore As System.Windows.Forms.Label
    Friend WithEvents lblResolution As System.Windows.Forms.Label
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents tmrWebProp As System.Windows.Forms.Timer
End Class

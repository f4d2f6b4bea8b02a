<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdd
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdd))
        Me.lblAddInfo = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rabTerminal = New System.Windows.Forms.RadioButton
        Me.picTerminal = New System.Windows.Forms.PictureBox
        Me.rabVNC = New System.Windows.Forms.RadioButton
        Me.picVNC = New System.Windows.Forms.PictureBox
        Me.rabWeb = New System.Windows.Forms.RadioButton
        Me.picWeb = New System.Windows.Forms.PictureBox
        Me.rabRDP = New System.Windows.Forms.RadioButton
        Me.picRDP = New System.Windows.Forms.PictureBox
        Me.cmdContinue = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        CType(Me.picTerminal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picVNC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWeb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRDP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblAddInfo
        '
        Me.lblAddInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblAddInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblAddInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddInfo.ForeColor = System.Drawing.Color.White
        Me.lblAddInfo.Image = CType(resources.GetObject("lblAddInfo.Image"), System.Drawing.Image)
        Me.lblAddInfo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAddInfo.Location = New System.Drawing.Point(0, 0)
        Me.lblAddInfo.Name = "lblAddInfo"
        Me.lblAddInfo.Size = New System.Drawing.Size(318, 36)
        Me.lblAddInfo.TabIndex = 0
        Me.lblAddInfo.Text = "Add Connection"
        Me.lblAddInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rabTerminal)
        Me.GroupBox1.Controls.Add(Me.picTerminal)
        Me.GroupBox1.Controls.Add(Me.rabVNC)
        Me.GroupBox1.Controls.Add(Me.picVNC)
        Me.GroupBox1.Controls.Add(Me.rabWeb)
        Me.GroupBox1.Controls.Add(Me.picWeb)
        Me.GroupBox1.Controls.Add(Me.rabRDP)
        Me.GroupBox1.Controls.Add(Me.picRDP)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 48)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(295, 182)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Select connection type:"
        '
        'rabTerminal
        '
        Me.rabTerminal.AutoSize = True
        Me.rabTerminal.Location = New System.Drawing.Point(46, 152)
        Me.rabTerminal.Name = "rabTerminal"
        Me.rabTerminal.Size = New System.Drawing.Size(248, 17)
        Me.rabTerminal.TabIndex = 7
        Me.rabTerminal.TabStop = True
        Me.rabTerminal.Text = "Terminal Connection (Telnet, SSH, Rlogin, raw)"
        Me.rabTerminal.UseVisualStyleBackColor = True
        '
        'picTerminal
        '
        Me.picTerminal.Image = CType(resources.GetObject("picTerminal.Image"), System.Drawing.Image)
        Me.picTerminal.Location = New System.Drawing.Point(7, 137)
        Me.picTerminal.Name = "picTerminal"
        Me.picTerminal.Size = New System.Drawing.Size(32, 32)
        Me.picTerminal.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTerminal.TabIndex = 6
        Me.picTerminal.TabStop = False
        '
        'rabVNC
        '
        Me.rabVNC.AutoSize = True
        Me.rabVNC.Location = New System.Drawing.Point(46, 113)
        Me.rabVNC.Name = "rabVNC"
        Me.rabVNC.Size = New System.Drawing.Size(181, 17)
        Me.rabVNC.TabIndex = 5
        Me.rabVNC.TabStop = True
        Me.rabVNC.Text = "Virtual Network Computing (VNC)"
        Me.rabVNC.UseVisualStyleBackColor = True
        '
        'picVNC
        '
        Me.picVNC.Image = CType(resources.GetObject("picVNC.Image"), System.Drawing.Image)
        Me.picVNC.Location = New System.Drawing.Point(7, 98)
        Me.picVNC.Name = "picVNC"
        Me.picVNC.Size = New System.Drawing.Size(32, 32)
        Me.picVNC.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picVNC.TabIndex = 4
        Me.picVNC.TabStop = False
        '
        'rabWeb
        '
        Me.rabWeb.AutoSize = True
        Me.rabWeb.Location = New System.Drawing.Point(46, 73)
        Me.rabWeb.Name = "rabWeb"
        Me.rabWeb.Size = New System.Drawing.Size(212, 17)
        Me.rabWeb.TabIndex = 3
        Me.rabWeb.TabStop = True
        Me.rabWeb.Text = "Web Page Connection (HTTP/HTTPS)"
        Me.rabWeb.UseVisualStyleBackColor = True
        '
        'picWeb
        '
        Me.picWeb.Image = CType(resources.GetObject("picWeb.Image"), System.Drawing.Image)
        Me.picWeb.Location = New System.Drawing.Point(7, 59)
        Me.picWeb.Name = "picWeb"
        Me.picWeb.Size = New System.Drawing.Size(32, 32)
        Me.picWeb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWeb.TabIndex = 2
        Me.picWeb.TabStop = False
        '
        'rabRDP
        '
        Me.rabRDP.AutoSize = True
        Me.rabRDP.Location = New System.Drawing.Point(46, 34)
        Me.rabRDP.Name = "rabRDP"
        Me.rabRDP.Size = New System.Drawing.Size(194, 17)
        Me.rabRDP.TabIndex = 1
        Me.rabRDP.TabStop = True
        Me.rabRDP.Text = "Remote Desktop Connection (RDP)"
        Me.rabRDP.UseVisualStyleBackColor = True
        '
        'picRDP
        '
        Me.picRDP.Image = CType(resources.GetObject("picRDP.Image"), System.Drawing.Image)
        Me.picRDP.Location = New System.Drawing.Point(7, 20)
        Me.picRDP.Name = "picRDP"
        Me.picRDP.Size = New System.Drawing.Size(32, 32)
        Me.picRDP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRDP.TabIndex = 0
        Me.picRDP.TabStop = False
        '
        'cmdContinue
        '
        Me.cmdContinue.Location = New System.Drawing.Point(231, 236)
        Me.cmdContinue.Name = "cmdContinue"
        Me.cmdContinue.Size = New System.Drawing.Size(75, 23)
        Me.cmdContinue.TabIndex = 2
        Me.cmdContinue.Text = "C&ontinue"
        Me.cmdContinue.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(150, 236)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'frmAdd
        '
        Me.AcceptButton = Me.cmdContinue
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(318, 265)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdContinue)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblAddInfo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAdd"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add Connection"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.picTerminal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picVNC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWeb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRDP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblAddInfo As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rabWeb As System.Windows.Forms.RadioButton
    Friend WithEvents picWeb As System.Windows.Forms.PictureBox
    Friend WithEvents rabRDP As System.Windows.Forms.RadioButton
    Friend WithEvents picRDP As System.Windows.Forms.PictureBox
    Friend WithEvents cmdContinue As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents rabVNC As System.Windows.Forms.RadioButton
    Friend WithEvents picVNC As System.Windows.Forms.PictureBox
    Friend WithEvents picTerminal As System.Windows.Forms.PictureBox
    Friend WithEvents rabTerminal As System.Windows.Forms.RadioButton
End Class

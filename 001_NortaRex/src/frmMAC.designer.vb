<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMAC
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMAC))
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.txtMAC1 = New System.Windows.Forms.TextBox()
        Me.txtMAC2 = New System.Windows.Forms.TextBox()
        Me.txtMAC3 = New System.Windows.Forms.TextBox()
        Me.txtMAC4 = New System.Windows.Forms.TextBox()
        Me.txtMAC5 = New System.Windows.Forms.TextBox()
        Me.txtMAC6 = New System.Windows.Forms.TextBox()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(12, 13)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(180, 57)
        Me.lblInfo.TabIndex = 0
        Me.lblInfo.Text = "Remote Desktops tries to get the MAC Address automatically. Sometimes this is not" & _
            " possible. In that case it can be filled in here."
        '
        'txtMAC1
        '
        Me.txtMAC1.Location = New System.Drawing.Point(12, 73)
        Me.txtMAC1.MaxLength = 2
        Me.txtMAC1.Name = "txtMAC1"
        Me.txtMAC1.Size = New System.Drawing.Size(25, 20)
        Me.txtMAC1.TabIndex = 1
        '
        'txtMAC2
        '
        Me.txtMAC2.Location = New System.Drawing.Point(43, 73)
        Me.txtMAC2.MaxLength = 2
        Me.txtMAC2.Name = "txtMAC2"
        Me.txtMAC2.Size = New System.Drawing.Size(25, 20)
        Me.txtMAC2.TabIndex = 2
        '
        'txtMAC3
        '
        Me.txtMAC3.Location = New System.Drawing.Point(74, 73)
        Me.txtMAC3.MaxLength = 2
        Me.txtMAC3.Name = "txtMAC3"
        Me.txtMAC3.Size = New System.Drawing.Size(25, 20)
        Me.txtMAC3.TabIndex = 3
        '
        'txtMAC4
        '
        Me.txtMAC4.Location = New System.Drawing.Point(105, 73)
        Me.txtMAC4.MaxLength = 2
        Me.txtMAC4.Name = "txtMAC4"
        Me.txtMAC4.Size = New System.Drawing.Size(25, 20)
        Me.txtMAC4.TabIndex = 4
        '
        'txtMAC5
        '
        Me.txtMAC5.Location = New System.Drawing.Point(136, 73)
        Me.txtMAC5.MaxLength = 2
        Me.txtMAC5.Name = "txtMAC5"
        Me.txtMAC5.Size = New System.Drawing.Size(25, 20)
        Me.txtMAC5.TabIndex = 5
        '
        'txtMAC6
        '
        Me.txtMAC6.Location = New System.Drawing.Point(167, 73)
        Me.txtMAC6.MaxLength = 2
        Me.txtMAC6.Name = "txtMAC6"
        Me.txtMAC6.Size = New System.Drawing.Size(25, 20)
        Me.txtMAC6.TabIndex = 6
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(228, 70)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 7
        Me.cmdOK.Text = "&OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(228, 41)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 8
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'frmMAC
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(315, 105)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.txtMAC6)
        Me.Controls.Add(Me.txtMAC5)
        Me.Controls.Add(Me.txtMAC4)
        Me.Controls.Add(Me.txtMAC3)
        Me.Controls.Add(Me.txtMAC2)
        Me.Controls.Add(Me.txtMAC1)
        Me.Controls.Add(Me.lblInfo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMAC"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "MAC Address"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents txtMAC1 As System.Windows.Forms.TextBox
    Friend WithEvents txtMAC2 As System.Windows.Forms.TextBox
    Friend WithEvents txtMAC3 As System.Windows.Forms.TextBox
    Friend WithEvents txtMAC4 As System.Windows.Forms.TextBox
    Friend WithEvents txtMAC5 As System.Windows.Forms.TextBox
    Friend WithEvents txtMAC6 As System.Windows.Forms.TextBox
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
End Class

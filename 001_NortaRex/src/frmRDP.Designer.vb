<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRDP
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRDP))
        Me.rdpControl = New AxMSTSCLib.AxMsRdpClient6NotSafeForScripting()
        Me.tmrConnect = New System.Windows.Forms.Timer(Me.components)
        Me.tmrClose = New System.Windows.Forms.Timer(Me.components)
        CType(Me.rdpControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rdpControl
        '
        Me.rdpControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdpControl.Enabled = True
        Me.rdpControl.Location = New System.Drawing.Point(0, 0)
        Me.rdpControl.Name = "rdpControl"
        Me.rdpControl.OcxState = CType(resources.GetObject("rdpControl.OcxState"), System.Windows.Forms.AxHost.State)
        Me.rdpControl.Size = New System.Drawing.Size(784, 564)
        Me.rdpControl.TabIndex = 0
        '
        'tmrConnect
        '
        Me.tmrConnect.Interval = 1
        '
        'tmrClose
        '
        Me.tmrClose.Interval = 1
        '
        'frmRDP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(784, 564)
        Me.Controls.Add(Me.rdpControl)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmRDP"
        Me.Text = "BrimeRen Remote Desktops RDP Form"
        CType(Me.rdpControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rdpControl As AxMSTSCLib.AxMsRdpClient6NotSafeForScripting
    Friend WithEvents tmrConnect As System.Windows.Forms.Timer
    Friend WithEvents tmrClose As System.Windows.Forms.Timer
End Class

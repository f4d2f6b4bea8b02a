<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVNC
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVNC))
        Me.tmrConnect = New System.Windows.Forms.Timer(Me.components)
        Me.tmrClose = New System.Windows.Forms.Timer(Me.components)
        Me.vncControl = New VncSharp.RemoteDesktop
        Me.SuspendLayout()
        '
        'tmrConnect
        '
        Me.tmrConnect.Interval = 1
        '
        'tmrClose
        '
        Me.tmrClose.Interval = 1
        '
        'vncControl
        '
        Me.vncControl.AutoScroll = True
        Me.vncControl.AutoScrollMinSize = New System.Drawing.Size(608, 427)
        Me.vncControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.vncControl.Location = New System.Drawing.Point(0, 0)
        Me.vncControl.Name = "vncControl"
        Me.vncControl.Size = New System.Drawing.Size(784, 564)
        Me.vncControl.TabIndex = 1
        Me.vncControl.Text = "RemoteDesktop1"
        '
        'frmVNC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(784, 564)
        Me.Controls.Add(Me.vncControl)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmVNC"
        Me.Text = "BrimeRen Remote Desktops VNC Form"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tmrConnect As System.Windows.Forms.Timer
    Friend WithEvents tmrClose As System.Windows.Forms.Timer
    Friend WithEvents vncControl As VncSharp.RemoteDesktop
End Class

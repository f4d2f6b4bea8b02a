<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWeb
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWeb))
        Me.webControl = New System.Windows.Forms.WebBrowser()
        Me.tmrConnect = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'webControl
        '
        Me.webControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webControl.Location = New System.Drawing.Point(0, 0)
        Me.webControl.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webControl.Name = "webControl"
        Me.webControl.Size = New System.Drawing.Size(784, 564)
        Me.webControl.TabIndex = 0
        '
        'tmrConnect
        '
        Me.tmrConnect.Interval = 1
        '
        'frmWeb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 564)
        Me.Controls.Add(Me.webControl)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmWeb"
        Me.Text = "BrimeRen Remote Desktops Web Form"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents webControl As System.Windows.Forms.WebBrowser
    Friend WithEvents tmrConnect As System.Windows.Forms.Timer
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConnectOnStart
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConnectOnStart))
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.lvwConnect = New System.Windows.Forms.ListView()
        Me.imlConnect = New System.Windows.Forms.ImageList(Me.components)
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cmdUnselect = New System.Windows.Forms.Button()
        Me.cmdSelect = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(13, 13)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(440, 33)
        Me.lblInfo.TabIndex = 0
        Me.lblInfo.Text = "Select the connections which you wish to start automatically when Remote Desktops" & _
            " Starts. WARNING: When you select a lot connections, Remote Desktops will start " & _
            "slower!"
        '
        'lvwConnect
        '
        Me.lvwConnect.CheckBoxes = True
        Me.lvwConnect.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lvwConnect.FullRowSelect = True
        Me.lvwConnect.Location = New System.Drawing.Point(16, 49)
        Me.lvwConnect.Name = "lvwConnect"
        Me.lvwConnect.ShowItemToolTips = True
        Me.lvwConnect.Size = New System.Drawing.Size(437, 238)
        Me.lvwConnect.SmallImageList = Me.imlConnect
        Me.lvwConnect.TabIndex = 1
        Me.lvwConnect.UseCompatibleStateImageBehavior = False
        Me.lvwConnect.View = System.Windows.Forms.View.SmallIcon
        '
        'imlConnect
        '
        Me.imlConnect.ImageStream = CType(resources.GetObject("imlConnect.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlConnect.TransparentColor = System.Drawing.Color.Transparent
        Me.imlConnect.Images.SetKeyName(0, "Connection.ico")
        Me.imlConnect.Images.SetKeyName(1, "http.ico")
        Me.imlConnect.Images.SetKeyName(2, "vncviewer.ico")
        Me.imlConnect.Images.SetKeyName(3, "TerminalClient.ico")
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(378, 293)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.TabIndex = 2
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(297, 293)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 200
        '
        'cmdUnselect
        '
        Me.cmdUnselect.Location = New System.Drawing.Point(16, 293)
        Me.cmdUnselect.Name = "cmdUnselect"
        Me.cmdUnselect.Size = New System.Drawing.Size(75, 23)
        Me.cmdUnselect.TabIndex = 4
        Me.cmdUnselect.Text = "&Unselect All"
        Me.cmdUnselect.UseVisualStyleBackColor = True
        '
        'cmdSelect
        '
        Me.cmdSelect.Location = New System.Drawing.Point(97, 293)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.Size = New System.Drawing.Size(75, 23)
        Me.cmdSelect.TabIndex = 5
        Me.cmdSelect.Text = "Select &All"
        Me.cmdSelect.UseVisualStyleBackColor = True
        '
        'frmConnectOnStart
        '
        Me.AcceptButton = Me.cmdSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(465, 328)
        Me.Controls.Add(Me.cmdSelect)
        Me.Controls.Add(Me.cmdUnselect)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.lvwConnect)
        Me.Controls.Add(Me.lblInfo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConnectOnStart"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Connect these Connections on Startup"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents lvwConnect As System.Windows.Forms.ListView
    Friend WithEvents imlConnect As System.Windows.Forms.ImageList
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmdUnselect As System.Windows.Forms.Button
    Friend WithEvents cmdSelect As System.Windows.Forms.Button
End Class

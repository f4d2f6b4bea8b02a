<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.lblWizard = New System.Windows.Forms.Label
        Me.fraSource = New System.Windows.Forms.GroupBox
        Me.rabPuTTY = New System.Windows.Forms.RadioButton
        Me.rab1101 = New System.Windows.Forms.RadioButton
        Me.lblSourceInfo = New System.Windows.Forms.Label
        Me.cmdNextFinish = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.fra1101 = New System.Windows.Forms.GroupBox
        Me.cmdBrowse1101 = New System.Windows.Forms.Button
        Me.txtSourceDatabaseFile = New System.Windows.Forms.TextBox
        Me.lblSourceDatabaseFile = New System.Windows.Forms.Label
        Me.lbl1101Info = New System.Windows.Forms.Label
        Me.ofdMain = New System.Windows.Forms.OpenFileDialog
        Me.cmdPrevious = New System.Windows.Forms.Button
        Me.fraDestination = New System.Windows.Forms.GroupBox
        Me.cboFolders = New System.Windows.Forms.ComboBox
        Me.lblDestinationFolder = New System.Windows.Forms.Label
        Me.lblDestionation = New System.Windows.Forms.Label
        Me.fraPuTTY = New System.Windows.Forms.GroupBox
        Me.lvwPuTTY = New System.Windows.Forms.ListView
        Me.clmName = New System.Windows.Forms.ColumnHeader
        Me.lblPuTTYinfo = New System.Windows.Forms.Label
        Me.cmdSelectAll = New System.Windows.Forms.Button
        Me.cmdSelectNone = New System.Windows.Forms.Button
        Me.fraSource.SuspendLayout()
        Me.fra1101.SuspendLayout()
        Me.fraDestination.SuspendLayout()
        Me.fraPuTTY.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblWizard
        '
        Me.lblWizard.BackColor = System.Drawing.Color.White
        Me.lblWizard.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblWizard.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblWizard.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWizard.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblWizard.Image = CType(resources.GetObject("lblWizard.Image"), System.Drawing.Image)
        Me.lblWizard.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblWizard.Location = New System.Drawing.Point(0, 0)
        Me.lblWizard.Name = "lblWizard"
        Me.lblWizard.Size = New System.Drawing.Size(494, 52)
        Me.lblWizard.TabIndex = 0
        Me.lblWizard.Text = "BrimeRen Remote Desktops Import Wizard"
        Me.lblWizard.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'fraSource
        '
        Me.fraSource.Controls.Add(Me.rabPuTTY)
        Me.fraSource.Controls.Add(Me.rab1101)
        Me.fraSource.Controls.Add(Me.lblSourceInfo)
        Me.fraSource.Location = New System.Drawing.Point(13, 56)
        Me.fraSource.Name = "fraSource"
        Me.fraSource.Size = New System.Drawing.Size(469, 253)
        Me.fraSource.TabIndex = 1
        Me.fraSource.TabStop = False
        Me.fraSource.Text = "Select Source type:"
        '
        'rabPuTTY
        '
        Me.rabPuTTY.AutoSize = True
        Me.rabPuTTY.Location = New System.Drawing.Point(7, 44)
        Me.rabPuTTY.Name = "rabPuTTY"
        Me.rabPuTTY.Size = New System.Drawing.Size(59, 17)
        Me.rabPuTTY.TabIndex = 2
        Me.rabPuTTY.TabStop = True
        Me.rabPuTTY.Text = "PuTTY"
        Me.rabPuTTY.UseVisualStyleBackColor = True
        '
        'rab1101
        '
        Me.rab1101.AutoSize = True
        Me.rab1101.Location = New System.Drawing.Point(7, 20)
        Me.rab1101.Name = "rab1101"
        Me.rab1101.Size = New System.Drawing.Size(176, 17)
        Me.rab1101.TabIndex = 1
        Me.rab1101.TabStop = True
        Me.rab1101.Text = "BrimeRen Remote Desktops 1.1.0.1"
        Me.rab1101.UseVisualStyleBackColor = True
        '
        'lblSourceInfo
        '
        Me.lblSourceInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSourceInfo.Location = New System.Drawing.Point(313, 16)
        Me.lblSourceInfo.Name = "lblSourceInfo"
        Me.lblSourceInfo.Size = New System.Drawing.Size(150, 224)
        Me.lblSourceInfo.TabIndex = 0
        Me.lblSourceInfo.Text = "Select the Source type to import from. You can select to import from version 1.1." & _
            "0.1 of Remote Desktops or to import from your PuTTY connections."
        '
        'cmdNextFinish
        '
        Me.cmdNextFinish.Location = New System.Drawing.Point(407, 315)
        Me.cmdNextFinish.Name = "cmdNextFinish"
        Me.cmdNextFinish.Size = New System.Drawing.Size(75, 23)
        Me.cmdNextFinish.TabIndex = 2
        Me.cmdNextFinish.Text = "&Next"
        Me.cmdNextFinish.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(12, 315)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'fra1101
        '
        Me.fra1101.Controls.Add(Me.cmdBrowse1101)
        Me.fra1101.Controls.Add(Me.txtSourceDatabaseFile)
        Me.fra1101.Controls.Add(Me.lblSourceDatabaseFile)
        Me.fra1101.Controls.Add(Me.lbl1101Info)
        Me.fra1101.Location = New System.Drawing.Point(12, 56)
        Me.fra1101.Name = "fra1101"
        Me.fra1101.Size = New System.Drawing.Size(470, 253)
        Me.fra1101.TabIndex = 2
        Me.fra1101.TabStop = False
        Me.fra1101.Text = "Select database:"
        Me.fra1101.Visible = False
        '
        'cmdBrowse1101
        '
        Me.cmdBrowse1101.Location = New System.Drawing.Point(232, 64)
        Me.cmdBrowse1101.Name = "cmdBrowse1101"
        Me.cmdBrowse1101.Size = New System.Drawing.Size(75, 23)
        Me.cmdBrowse1101.TabIndex = 3
        Me.cmdBrowse1101.Text = "&Browse"
        Me.cmdBrowse1101.UseVisualStyleBackColor = True
        '
        'txtSourceDatabaseFile
        '
        Me.txtSourceDatabaseFile.Location = New System.Drawing.Point(10, 37)
        Me.txtSourceDatabaseFile.Name = "txtSourceDatabaseFile"
        Me.txtSourceDatabaseFile.ReadOnly = True
        Me.txtSourceDatabaseFile.Size = New System.Drawing.Size(298, 20)
        Me.txtSourceDatabaseFile.TabIndex = 2
        '
        'lblSourceDatabaseFile
        '
        Me.lblSourceDatabaseFile.AutoSize = True
        Me.lblSourceDatabaseFile.Location = New System.Drawing.Point(7, 20)
        Me.lblSourceDatabaseFile.Name = "lblSourceDatabaseFile"
        Me.lblSourceDatabaseFile.Size = New System.Drawing.Size(109, 13)
        Me.lblSourceDatabaseFile.TabIndex = 1
        Me.lblSourceDatabaseFile.Text = "Source Database file:"
        '
        'lbl1101Info
        '
        Me.lbl1101Info.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl1101Info.Location = New System.Drawing.Point(314, 16)
        Me.lbl1101Info.Name = "lbl1101Info"
        Me.lbl1101Info.Size = New System.Drawing.Size(150, 224)
        Me.lbl1101Info.TabIndex = 0
        Me.lbl1101Info.Text = "When a Remote Desktops 1.1.0.1 database is found, the location is already filled i" & _
            "n. You can browse for another database (or backup) file if you wish."
        '
        'ofdMain
        '
        Me.ofdMain.FileName = "OpenFileDialog1"
        '
        'cmdPrevious
        '
        Me.cmdPrevious.Enabled = False
        Me.cmdPrevious.Location = New System.Drawing.Point(326, 315)
        Me.cmdPrevious.Name = "cmdPrevious"
        Me.cmdPrevious.Size = New System.Drawing.Size(75, 23)
        Me.cmdPrevious.TabIndex = 4
        Me.cmdPrevious.Text = "&Previous"
        Me.cmdPrevious.UseVisualStyleBackColor = True
        '
        'fraDestination
        '
        Me.fraDestination.Controls.Add(Me.cboFolders)
        Me.fraDestination.Controls.Add(Me.lblDestinationFolder)
        Me.fraDestination.Controls.Add(Me.lblDestionation)
        Me.fraDestination.Location = New System.Drawing.Point(12, 56)
        Me.fraDestination.Name = "fraDestination"
        Me.fraDestination.Size = New System.Drawing.Size(470, 253)
        Me.fraDestination.TabIndex = 4
        Me.fraDestination.TabStop = False
        Me.fraDestination.Text = "Destination Folder:"
        Me.fraDestination.Visible = False
        '
        'cboFolders
        '
        Me.cboFolders.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFolders.FormattingEnabled = True
        Me.cboFolders.IntegralHeight = False
        Me.cboFolders.Location = New System.Drawing.Point(10, 44)
        Me.cboFolders.Name = "cboFolders"
        Me.cboFolders.Size = New System.Drawing.Size(270, 21)
        Me.cboFolders.TabIndex = 2
        '
        'lblDestinationFolder
        '
        Me.lblDestinationFolder.AutoSize = True
        Me.lblDestinationFolder.Location = New System.Drawing.Point(7, 20)
        Me.lblDestinationFolder.Name = "lblDestinationFolder"
        Me.lblDestinationFolder.Size = New System.Drawing.Size(194, 13)
        Me.lblDestinationFolder.TabIndex = 1
        Me.lblDestinationFolder.Text = "Destination Folder in Remote Desktops:"
        '
        'lblDestionation
        '
        Me.lblDestionation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDestionation.Location = New System.Drawing.Point(314, 16)
        Me.lblDestionation.Name = "lblDestionation"
        Me.lblDestionation.Size = New System.Drawing.Size(150, 224)
        Me.lblDestionation.TabIndex = 0
        Me.lblDestionation.Text = "Select the Favorites Folder in BrimeRen Remote Desktops to place the imported conne" & _
            "ctions in."
        '
        'fraPuTTY
        '
        Me.fraPuTTY.Controls.Add(Me.cmdSelectNone)
        Me.fraPuTTY.Controls.Add(Me.cmdSelectAll)
        Me.fraPuTTY.Controls.Add(Me.lvwPuTTY)
        Me.fraPuTTY.Controls.Add(Me.lblPuTTYinfo)
        Me.fraPuTTY.Location = New System.Drawing.Point(12, 56)
        Me.fraPuTTY.Name = "fraPuTTY"
        Me.fraPuTTY.Size = New System.Drawing.Size(470, 253)
        Me.fraPuTTY.TabIndex = 5
        Me.fraPuTTY.TabStop = False
        Me.fraPuTTY.Text = "Select PuTTY connections:"
        Me.fraPuTTY.Visible = False
        '
        'lvwPuTTY
        '
        Me.lvwPuTTY.CheckBoxes = True
        Me.lvwPuTTY.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clmName})
        Me.lvwPuTTY.FullRowSelect = True
        Me.lvwPuTTY.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvwPuTTY.HideSelection = False
        Me.lvwPuTTY.Location = New System.Drawing.Point(8, 20)
        Me.lvwPuTTY.Name = "lvwPuTTY"
        Me.lvwPuTTY.Size = New System.Drawing.Size(299, 193)
        Me.lvwPuTTY.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lvwPuTTY.TabIndex = 2
        Me.lvwPuTTY.UseCompatibleStateImageBehavior = False
        Me.lvwPuTTY.View = System.Windows.Forms.View.Details
        '
        'clmName
        '
        Me.clmName.Text = "Name:"
        Me.clmName.Width = 270
        '
        'lblPuTTYinfo
        '
        Me.lblPuTTYinfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPuTTYinfo.Location = New System.Drawing.Point(313, 16)
        Me.lblPuTTYinfo.Name = "lblPuTTYinfo"
        Me.lblPuTTYinfo.Size = New System.Drawing.Size(150, 224)
        Me.lblPuTTYinfo.TabIndex = 1
        Me.lblPuTTYinfo.Text = "The wizards automatically finds your stored PuTTY connections. Select the connect" & _
            "ions you wish to import."
        '
        'cmdSelectAll
        '
        Me.cmdSelectAll.Location = New System.Drawing.Point(231, 220)
        Me.cmdSelectAll.Name = "cmdSelectAll"
        Me.cmdSelectAll.Size = New System.Drawing.Size(75, 23)
        Me.cmdSelectAll.TabIndex = 3
        Me.cmdSelectAll.Text = "Select &All"
        Me.cmdSelectAll.UseVisualStyleBackColor = True
        '
        'cmdSelectNone
        '
        Me.cmdSelectNone.Location = New System.Drawing.Point(150, 220)
        Me.cmdSelectNone.Name = "cmdSelectNone"
        Me.cmdSelectNone.Size = New System.Drawing.Size(75, 23)
        Me.cmdSelectNone.TabIndex = 4
        Me.cmdSelectNone.Text = "Select &None"
        Me.cmdSelectNone.UseVisualStyleBackColor = True
        '
        'frmMain
        '
        Me.AcceptButton = Me.cmdNextFinish
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(494, 350)
        Me.Controls.Add(Me.fraPuTTY)
        Me.Controls.Add(Me.fra1101)
        Me.Controls.Add(Me.fraSource)
        Me.Controls.Add(Me.fraDestination)
        Me.Controls.Add(Me.cmdPrevious)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdNextFinish)
        Me.Controls.Add(Me.lblWizard)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.Text = "BrimeRen Remote Desktops Import Wizard"
        Me.fraSource.ResumeLayout(False)
        Me.fraSource.PerformLayout()
        Me.fra1101.ResumeLayout(False)
        Me.fra1101.PerformLayout()
        Me.fraDestination.ResumeLayout(False)
        Me.fraDestination.PerformLayout()
        Me.fraPuTTY.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblWizard As System.Windows.Forms.Label
    Friend WithEvents fraSource As System.Windows.Forms.GroupBox
    Friend WithEvents cmdNextFinish As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents lblSourceInfo As System.Windows.Forms.Label
    Friend WithEvents rab1101 As System.Windows.Forms.RadioButton
    Friend WithEvents fra1101 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl1101Info As System.Windows.Forms.Label
    Friend WithEvents lblSourceDatabaseFile As System.Windows.Forms.Label
    Friend WithEvents txtSourceDatabaseFile As System.Windows.Forms.TextBox
    Friend WithEvents cmdBrowse1101 As System.Windows.Forms.Button
    Friend WithEvents ofdMain As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cmdPrevious As System.Windows.Forms.Button
    Friend WithEvents fraDestination As System.Windows.Forms.GroupBox
    Friend WithEvents lblDestionation As System.Windows.Forms.Label
    Friend WithEvents cboFolders As System.Windows.Forms.ComboBox
    Friend WithEvents lblDestinationFolder As System.Windows.Forms.Label
    Friend WithEvents rabPuTTY As System.Windows.Forms.RadioButton
    Friend WithEvents fraPuTTY As System.Windows.Forms.GroupBox
    Friend WithEvents lblPuTTYinfo As System.Windows.Forms.Label
    Friend WithEvents lvwPuTTY As System.Windows.Forms.ListView
    Friend WithEvents clmName As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmdSelectNone As System.Windows.Forms.Button
    Friend WithEvents cmdSelectAll As System.Windows.Forms.Button

End Class

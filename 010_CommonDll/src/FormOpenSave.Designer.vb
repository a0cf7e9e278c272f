<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormOpenSave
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
        Me.TreeFiles = New System.Windows.Forms.TreeView()
        Me.TreeContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CM_Rename = New System.Windows.Forms.ToolStripMenuItem()
        Me.CM_Insert = New System.Windows.Forms.ToolStripMenuItem()
        Me.CM_Exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.LB_Dir = New System.Windows.Forms.Label()
        Me.LBL_Dir = New System.Windows.Forms.Label()
        Me.LBL_File = New System.Windows.Forms.Label()
        Me.TS_Tools = New System.Windows.Forms.ToolStrip()
        Me.BT_NewDirectory = New System.Windows.Forms.ToolStripButton()
        Me.BT_Save = New System.Windows.Forms.ToolStripButton()
        Me.BT_Exit = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TX_File = New System.Windows.Forms.TextBox()
        Me.LB_File = New System.Windows.Forms.Label()
        Me.BT_Open = New System.Windows.Forms.ToolStripButton()
        Me.TreeContextMenu.SuspendLayout()
        Me.TS_Tools.SuspendLayout()
        Me.SuspendLayout()
        '
        'TreeFiles
        '
        Me.TreeFiles.BackColor = System.Drawing.Color.White
        Me.TreeFiles.ContextMenuStrip = Me.TreeContextMenu
        Me.TreeFiles.Location = New System.Drawing.Point(5, 5)
        Me.TreeFiles.Name = "TreeFiles"
        Me.TreeFiles.Size = New System.Drawing.Size(535, 305)
        Me.TreeFiles.TabIndex = 0
        '
        'TreeContextMenu
        '
        Me.TreeContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CM_Rename, Me.CM_Insert, Me.CM_Exit})
        Me.TreeContextMenu.Name = "ContextTools"
        Me.TreeContextMenu.Size = New System.Drawing.Size(183, 70)
        '
        'CM_Rename
        '
        Me.CM_Rename.Name = "CM_Rename"
        Me.CM_Rename.Size = New System.Drawing.Size(182, 22)
        Me.CM_Rename.Text = "Rename this Directory"
        '
        'CM_Insert
        '
        Me.CM_Insert.Name = "CM_Insert"
        Me.CM_Insert.Size = New System.Drawing.Size(182, 22)
        Me.CM_Insert.Text = "Insert a new Directory"
        '
        'CM_Exit
        '
        Me.CM_Exit.Name = "CM_Exit"
        Me.CM_Exit.Size = New System.Drawing.Size(182, 22)
        Me.CM_Exit.Text = "Exit"
        '
        'LB_Dir
        '
        Me.LB_Dir.BackColor = System.Drawing.Color.White
        Me.LB_Dir.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LB_Dir.Location = New System.Drawing.Point(70, 340)
        Me.LB_Dir.Name = "LB_Dir"
        Me.LB_Dir.Size = New System.Drawing.Size(465, 20)
        Me.LB_Dir.TabIndex = 4
        Me.LB_Dir.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBL_Dir
        '
        Me.LBL_Dir.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_Dir.Location = New System.Drawing.Point(10, 340)
        Me.LBL_Dir.Name = "LBL_Dir"
        Me.LBL_Dir.Size = New System.Drawing.Size(55, 20)
        Me.LBL_Dir.TabIndex = 5
        Me.LBL_Dir.Text = "Directory"
        Me.LBL_Dir.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBL_File
        '
        Me.LBL_File.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_File.Location = New System.Drawing.Point(10, 365)
        Me.LBL_File.Name = "LBL_File"
        Me.LBL_File.Size = New System.Drawing.Size(55, 20)
        Me.LBL_File.TabIndex = 6
        Me.LBL_File.Text = "File"
        Me.LBL_File.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TS_Tools
        '
        Me.TS_Tools.AutoSize = False
        Me.TS_Tools.Dock = System.Windows.Forms.DockStyle.Right
        Me.TS_Tools.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TS_Tools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BT_NewDirectory, Me.BT_Open, Me.BT_Save, Me.BT_Exit})
        Me.TS_Tools.Location = New System.Drawing.Point(542, 0)
        Me.TS_Tools.Name = "TS_Tools"
        Me.TS_Tools.Size = New System.Drawing.Size(32, 395)
        Me.TS_Tools.TabIndex = 1
        '
        'BT_NewDirectory
        '
        Me.BT_NewDirectory.AutoSize = False
        Me.BT_NewDirectory.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BT_NewDirectory.Image = My.Resources.FolderNew
        Me.BT_NewDirectory.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BT_NewDirectory.Name = "BT_NewDirectory"
        Me.BT_NewDirectory.Size = New System.Drawing.Size(30, 20)
        Me.BT_NewDirectory.Text = "Create New Directory"
        '
        'BT_Save
        '
        Me.BT_Save.AutoSize = False
        Me.BT_Save.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BT_Save.Image = My.Resources.FileSave
        Me.BT_Save.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BT_Save.Name = "BT_Save"
        Me.BT_Save.Size = New System.Drawing.Size(30, 20)
        Me.BT_Save.Text = "Save File"
        '
        'BT_Exit
        '
        Me.BT_Exit.AutoSize = False
        Me.BT_Exit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BT_Exit.Image = My.Resources.BmpExit
        Me.BT_Exit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BT_Exit.Name = "BT_Exit"
        Me.BT_Exit.Size = New System.Drawing.Size(30, 20)
        Me.BT_Exit.Text = "Exit"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Location = New System.Drawing.Point(5, 315)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(530, 20)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Use right mouse button to ed operate the Dialog Box"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TX_File
        '
        Me.TX_File.Location = New System.Drawing.Point(70, 355)
        Me.TX_File.Name = "TX_File"
        Me.TX_File.Size = New System.Drawing.Size(465, 20)
        Me.TX_File.TabIndex = 8
        '
        'LB_File
        '
        Me.LB_File.BackColor = System.Drawing.Color.White
        Me.LB_File.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LB_File.Location = New System.Drawing.Point(70, 365)
        Me.LB_File.Name = "LB_File"
        Me.LB_File.Size = New System.Drawing.Size(465, 20)
        Me.LB_File.TabIndex = 9
        Me.LB_File.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BT_Open
        '
        Me.BT_Open.AutoSize = False
        Me.BT_Open.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BT_Open.Image = My.Resources.FileOpen
        Me.BT_Open.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BT_Open.Name = "BT_Open"
        Me.BT_Open.Size = New System.Drawing.Size(30, 20)
        Me.BT_Open.Text = "Open File"
        '
        'FormOpenSave
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(574, 395)
        Me.Controls.Add(Me.LB_File)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TX_File)
        Me.Controls.Add(Me.TS_Tools)
        Me.Controls.Add(Me.LBL_File)
        Me.Controls.Add(Me.LBL_Dir)
        Me.Controls.Add(Me.LB_Dir)
        Me.Controls.Add(Me.TreeFiles)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormOpenSave"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Open Module Configuration File"
        Me.TreeContextMenu.ResumeLayout(False)
        Me.TS_Tools.ResumeLayout(False)
        Me.TS_Tools.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TreeFiles As System.Windows.Forms.TreeView
    Friend WithEvents LB_Dir As System.Windows.Forms.Label
    Friend WithEvents LBL_Dir As System.Windows.Forms.Label
    Friend WithEvents LBL_File As System.Windows.Forms.Label
    Friend WithEvents TS_Tools As System.Windows.Forms.ToolStrip
    Friend WithEvents BT_Open As System.Windows.Forms.ToolStripButton
    Friend WithEvents BT_NewDirectory As System.Windows.Forms.ToolStripButton
    Friend WithEvents BT_Exit As System.Windows.Forms.ToolStripButton
    Friend WithEvents BT_Save As System.Windows.Forms.ToolStripButton
    Friend WithEvents TreeContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CM_Rename As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CM_Insert As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CM_Exit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TX_File As System.Windows.Forms.TextBox
    Friend WithEvents LB_File As System.Windows.Forms.Label
End Class

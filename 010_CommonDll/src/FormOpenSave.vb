''' <summary>
''' A modal file dialog that browses local drives in a TreeView and returns a chosen path in
''' _FileName, either to open an existing file or to save under a typed name. Directory nodes are
''' filled lazily: NodeFill reads one level from disk, and OnBeforeExpand calls it again when a
''' folder is opened. Each node's Tag records its state (1 not yet filled, 2 filled and expanded, 3
''' file), and event handlers branch on it. Set _OperatingMode and _Extension before the form loads,
''' because Form_Load picks the visible controls from the mode and NodeFill filters files by the
''' extension.
''' </summary>
Public Class FormOpenSave

    Private Class NodeSorter
        Implements IComparer
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Dim NodeX As TreeNode
            Dim NodeY As TreeNode
            NodeX = CType(x, TreeNode)
            NodeY = CType(y, TreeNode)
            ' Directory names carry an "A" prefix and file names a "B" prefix, so comparing Name
            ' puts folders before files within each parent.
            Return String.Compare(NodeX.Name, NodeY.Name)
        End Function
    End Class

    '-----------
    '-- Lists --
    '-----------
    Private Const NodeContracted As Integer = 1
    ''' <summary>
    ''' These values match the Tag numbers that the handlers below compare against as literals.
    ''' </summary>
    Private Const NodeExpanded As Integer = 2
    Private Const NodeFile As Integer = 3

    Private TreeImages As ImageList

    '------------------------
    '-- Access to Controls --
    '------------------------
    Public Enum OperatingModes
        ModeOpen
        ModeSave
    End Enum

    Private __OperatingMode As OperatingModes = OperatingModes.ModeOpen
    Private __FileName As String = ""
    ''' <summary>
    ''' Stored without a dot, because it is joined as "*." + _Extension and "." + _Extension.
    ''' </summary>
    Private __Extension As String = "res"

    Public Property _OperatingMode() As OperatingModes
        Get
            Return __OperatingMode
        End Get
        Set(ByVal Value As OperatingModes)
            __OperatingMode = Value
        End Set
    End Property

    Public ReadOnly Property _FileName() As String
        Get
            Return __FileName
        End Get
    End Property

    Public Property _Extension() As String
        Get
            Return __Extension
        End Get
        Set(ByVal value As String)
            __Extension = value
        End Set
    End Property

    '-------------------
    '-- Fill TreeView --
    '-------------------
    Private Sub NodeFill(ByVal dirnode As TreeNode)
        Dim dir As IO.DirectoryInfo
        dir = Nothing
        ' For a drive node the Text is "C:", so FullPath + "\" gives "C:\", a root path instead of
        ' a drive-relative one.
        dir = New IO.DirectoryInfo(dirnode.FullPath + "\")
        Try
            Dim dinfo As IO.DirectoryInfo
            Dim ndir As TreeNode
            For Each dinfo In dir.GetDirectories
                ndir = New TreeNode
                ndir.Text = dinfo.Name
                ndir.Name = "A" + dinfo.Name
                ndir.ImageIndex = 0
                ndir.SelectedImageIndex = 0
                ndir.Tag = 1
                ' Placeholder child so the node shows an expand glyph before its contents are
                ' read; OnBeforeExpand clears it.
                ndir.Nodes.Add("")
                dirnode.Nodes.Add(ndir)
            Next
            Dim finfo As New IO.FileInfo(dirnode.FullPath)
            Dim nfile As TreeNode
            ' With the default extension the pattern is "*.res", so only matching files are listed
            ' under each folder.
            For Each finfo In dir.GetFiles("*." + _Extension)
                nfile = New TreeNode
                nfile.Text = finfo.Name
                nfile.Name = "B" + finfo.Name
                nfile.ImageIndex = 2
                nfile.SelectedImageIndex = 2
                nfile.Tag = 3
                dirnode.Nodes.Add(nfile)
            Next
        Catch e As Exception
        End Try
    End Sub

    Private Sub NewDirectoryNode()
        If TreeFiles.SelectedNode Is Nothing Then
            Exit Sub
        End If
        ' LB_Dir holds the folder of the current selection, set by OnAfterSelect, so the new
        ' folder goes beside a selected file or inside a selected folder.
        My.Computer.FileSystem.CreateDirectory(LB_Dir.Text & "\" & "New Directory")
        Dim dirnode As TreeNode = TreeFiles.SelectedNode
        If dirnode.Tag = 3 Then
            dirnode = dirnode.Parent
        End If
        ' The branch is rebuilt from disk and marked unfilled again, so it shows the new folder
        ' and can refresh on the next expand.
        dirnode.Nodes.Clear()
        dirnode.Tag = 1
        NodeFill(dirnode)
    End Sub

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TreeImages = New ImageList()
        ' Insertion order fixes the image indices used throughout: 0 closed folder, 1 open folder,
        ' 2 file.
        TreeImages.Images.Add(My.Resources.FolderClosed)
        TreeImages.Images.Add(My.Resources.FolderOpen)
        TreeImages.Images.Add(My.Resources.FormData)
        TreeFiles.ImageList = TreeImages
        TreeFiles.TreeViewNodeSorter = New NodeSorter()
        TreeFiles.Nodes.Clear()
        Dim dinfo As IO.DriveInfo
        Dim drives As IO.DriveInfo() = IO.DriveInfo.GetDrives()
        For Each dinfo In drives
            Dim ndir As New TreeNode
            ' Drops the trailing backslash, turning "C:\" into "C:" so child FullPath values join
            ' with a single separator.
            ndir.Text = Mid(dinfo.Name, 1, dinfo.Name.Length - 1)
            ndir.Name = "A" + dinfo.Name
            ndir.ImageIndex = 0
            ndir.SelectedImageIndex = 0
            ndir.Tag = 1
            TreeFiles.Nodes.Add(ndir)
            NodeFill(ndir)
            If dinfo.Name = "C:\" Then
                ' Expanding raises BeforeExpand, which clears this already filled drive and reads
                ' it again because its Tag is still 1.
                ndir.Expand()
            End If
        Next
        TreeFiles.Sort()

        'Position the edit boxes
        TX_File.Location = New Point(70, 365)
        LB_File.Location = New Point(70, 365)

        If __OperatingMode = OperatingModes.ModeOpen Then
            BT_NewDirectory.Visible = False
            BT_Open.Visible = True
            BT_Save.Visible = False
            BT_Open.Enabled = False
            CM_Insert.Visible = False
            CM_Rename.Visible = True
            TX_File.Visible = False
            LB_File.Visible = True
        Else
            BT_NewDirectory.Visible = True
            BT_Open.Visible = False
            BT_Save.Visible = True
            CM_Insert.Visible = True
            CM_Rename.Visible = True
            TX_File.Visible = True
            LB_File.Visible = False
        End If
        ' Cleared so a dialog closed by Exit or the window button reports an empty name.
        __FileName = ""
    End Sub

    Private Sub Form_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        TreeImages.Dispose()
    End Sub

    Private Sub FormReturnOpen()
        __FileName = LB_Dir.Text + "\" + LB_File.Text
        ' Setting DialogResult on a modal form closes it and returns OK to the caller.
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub FormReturnSave()
        Dim Illegal As String
        Dim FNames() As String
        Dim Fname As String

        'Clear leading and trailing spaces

        TX_File.Text = Trim(TX_File.Text)

        'Check that the file name is not empty

        If TX_File.Text = "" Then
            MsgError("Name of File is empty!")
            Exit Sub
        End If

        'Check that the file name does not contain illegal characters

        Illegal = "\/:*?" & Chr(34) & "<>|"
        For Each letter As Char In Illegal
            If InStr(TX_File.Text, letter) > 0 Then
                MsgError("File name contains invalid characters")
                TX_File.Text = ""
                Exit Sub
            End If
        Next letter

        'Check that the file has an extension

        Fname = LB_Dir.Text + "\" + TX_File.Text
        ' Splits the whole path, not just the name. For example, "data" becomes "data.res",
        ' "data.txt" becomes "data.txt.res" and "data.res" is kept. A folder such as "my.dir"
        ' containing "data" also gets ".res" appended, because the last piece is "dir\data".
        FNames = Split(Fname, ".")
        If FNames.Length = 1 Then
            Fname = Fname + "." + _Extension
        Else
            If FNames(FNames.Length - 1) <> _Extension Then
                Fname = Fname + "." + _Extension
            End If
        End If

        'Check whether the file already exists

        If IO.File.Exists(Fname) Then
            If Not MsgYesNo("File: " + Fname + " already exists: overwrite it?") Then
                Exit Sub
            End If
        End If

        'Set results

        __FileName = Fname
        ' Records the name as typed, without any extension added above, together with its folder.
        General.SelectedFileName = TX_File.Text
        General.SelectedDir = LB_Dir.Text
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub OnBeforeExpand(ByVal Sender As Object, ByVal e As TreeViewCancelEventArgs) Handles TreeFiles.BeforeExpand
        ' Only unfilled folders are read from disk, so a folder that was already expanded keeps
        ' its cached children.
        If e.Node.Tag = 1 Then
            e.Node.Nodes.Clear()
            NodeFill(e.Node)
            ' An empty folder keeps Tag 1 and is read again on every later expand.
            If e.Node.Nodes.Count > 0 Then
                e.Node.Tag = 2
                e.Node.ImageIndex = 1
                e.Node.SelectedImageIndex = 1
            End If
        End If
    End Sub

    Private Sub OnBeforeCollapse(ByVal Sender As Object, ByVal e As TreeViewCancelEventArgs) Handles TreeFiles.BeforeCollapse
        ' Only the icon is reset. Tag stays 2, so re-expanding does not reload from disk.
        e.Node.ImageIndex = 0
        e.Node.SelectedImageIndex = 0
    End Sub

    Private Sub OnAfterSelect(ByVal Sender As Object, ByVal e As TreeViewEventArgs) Handles TreeFiles.AfterSelect
        If e.Node.Tag = 3 Then
            ' For a file the folder is its parent's path. In Save mode the file name is copied
            ' into the edit box, ready to overwrite.
            LB_Dir.Text = e.Node.Parent.FullPath
            LB_File.Text = e.Node.Text
            TX_File.Text = e.Node.Text
            BT_Open.Enabled = True
        Else
            LB_Dir.Text = e.Node.FullPath
            LB_File.Text = ""
            TX_File.Text = ""
            BT_Open.Enabled = False
        End If
    End Sub

    Private Sub NodeClk(ByVal Sender As Object, ByVal e As TreeNodeMouseClickEventArgs) Handles TreeFiles.NodeMouseClick
        ' NodeMouseClick fires for every mouse button, so right-clicking also selects the node
        ' that the context menu commands act on.
        TreeFiles.SelectedNode = e.Node
    End Sub

    Private Sub NodeDblClk(ByVal Sender As Object, ByVal e As TreeNodeMouseClickEventArgs) Handles TreeFiles.NodeMouseDoubleClick
        ' Only a double-click on a file node is accepted. For a file, OnAfterSelect has already
        ' filled TX_File.
        If e.Node.Tag <> 3 Or TX_File.Text = "" Then
            Exit Sub
        End If
        If __OperatingMode = OperatingModes.ModeOpen Then
            FormReturnOpen()
        Else
            FormReturnSave()
        End If
    End Sub

    Private Sub AfterEdit(ByVal Sender As Object, ByVal e As NodeLabelEditEventArgs) Handles TreeFiles.AfterLabelEdit
        Try
            ' Any failed rename cancels the edit, so the label keeps the item's name on disk.
            If e.Node.Tag = 3 Then
                ' During AfterLabelEdit, Text still holds the old name, so it forms the source
                ' path and e.Label is the new name.
                My.Computer.FileSystem.RenameFile(e.Node.Parent.FullPath + "\" + e.Node.Text, e.Label)
            Else
                My.Computer.FileSystem.RenameDirectory(e.Node.Parent.FullPath + "\" + e.Node.Text, e.Label)
            End If
        Catch ex As Exception
            e.CancelEdit = True
        End Try
        ' Editing is switched off again so labels can be changed only through the Rename command.
        TreeFiles.LabelEdit = False
    End Sub

    Private Sub CM_Rename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CM_Rename.Click
        If TreeFiles.SelectedNode Is Nothing Then
            Exit Sub
        End If
        ' BeginEdit has no effect unless LabelEdit is enabled, so it is switched on just for this
        ' edit.
        TreeFiles.LabelEdit = True
        TreeFiles.SelectedNode.BeginEdit()
    End Sub

    Private Sub CM_Insert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CM_Insert.Click
        NewDirectoryNode()
    End Sub

    Private Sub CM_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CM_Exit.Click
        ' Closing without setting a result leaves _FileName empty as cleared in Form_Load.
        Me.Close()
    End Sub

    Private Sub Open_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BT_Open.Click
        FormReturnOpen()
    End Sub

    Private Sub Save_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BT_Save.Click
        FormReturnSave()
    End Sub

    Private Sub NewDirectory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BT_NewDirectory.Click
        ' The button and the Insert menu item share the same path.
        NewDirectoryNode()
    End Sub

    Private Sub Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BT_Exit.Click
        ' Leaves _FileName empty, the same as the Exit menu item.
        Me.Close()
    End Sub
End Class

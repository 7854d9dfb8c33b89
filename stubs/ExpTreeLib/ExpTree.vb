' Stands in for ExpTreeLib's ExpTree control, written from how the program uses it.
Namespace ExpTreeLib

    ''' <summary>
    ''' A tree of the file system's folders that starts at the Desktop (the user's home folder) and
    ''' reads each folder's sub-folders when it is first expanded. Selecting a folder raises
    ''' <see cref="ExpTreeNodeSelected"/>.
    ''' </summary>
    Public Class ExpTree
        Inherits UserControl

        ''' <summary>
        ''' Where the tree starts.
        ''' </summary>
        Public Enum StartDir
            ''' <summary>The Desktop: the user's home folder.</summary>
            Desktop
        End Enum

        ''' <summary>
        ''' Raised when a folder is selected, with its path and its item.
        ''' </summary>
        Public Event ExpTreeNodeSelected(SelPath As String, Item As CShItem)

        Private WithEvents tvFolders As New TreeView
        Private mStartUpDirectory As StartDir = StartDir.Desktop
        Private mRoot As CShItem

        Public Sub New()
            tvFolders.Dock = DockStyle.Fill
            tvFolders.HideSelection = False
            tvFolders.ShowRootLines = True
            Controls.Add(tvFolders)
        End Sub

        ''' <summary>
        ''' Whether folder names may be edited in the tree; the tree never renames folders, the
        ''' value is only held.
        ''' </summary>
        Public Property AllowFolderRename As Boolean

        ''' <summary>
        ''' Whether hidden folders are listed (read when a folder's sub-folders are read).
        ''' </summary>
        Public Property ShowHiddenFolders As Boolean

        Public Property ShowRootLines As Boolean
            Get
                Return tvFolders.ShowRootLines
            End Get
            Set(value As Boolean)
                tvFolders.ShowRootLines = value
            End Set
        End Property

        ''' <summary>
        ''' Where the tree starts; setting it shows that folder as the expanded root.
        ''' </summary>
        Public Property StartUpDirectory As StartDir
            Get
                Return mStartUpDirectory
            End Get
            Set(value As StartDir)
                mStartUpDirectory = value
                ShowRoot()
            End Set
        End Property

        ''' <summary>
        ''' The selected folder, or Nothing.
        ''' </summary>
        Public ReadOnly Property SelectedItem As CShItem
            Get
                Return TryCast(tvFolders.SelectedNode?.Tag, CShItem)
            End Get
        End Property

        Private Sub ShowRoot()
            mRoot = New CShItem(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), Nothing, Me)
            tvFolders.Nodes.Clear()
            tvFolders.Nodes.Add(NewNode(mRoot, "Desktop"))
            mRoot.Filled = True
            mRoot.Node.Nodes.Clear()
            ShowFolders(mRoot)
            mRoot.Node.Expand()
        End Sub

        ''' <summary>
        ''' A node for a folder; a folder with sub-folders gets an empty child so that it can be
        ''' expanded before they are read.
        ''' </summary>
        Private Function NewNode(item As CShItem, text As String) As TreeNode
            item.Node = New TreeNode(text) With {.Tag = item}
            item.Filled = False
            If item.Folders().Count > 0 Then item.Node.Nodes.Add(New TreeNode())
            Return item.Node
        End Function

        ''' <summary>
        ''' Shows an item's sub-folders as they are on disk now. A node not yet expanded only keeps
        ''' or drops its empty child.
        ''' </summary>
        Friend Sub ShowFolders(item As CShItem)
            Dim node As TreeNode = item.Node
            If node Is Nothing Then Return
            Dim folders As List(Of CShItem) = item.Folders()
            tvFolders.BeginUpdate()
            Try
                If Not item.Filled Then
                    node.Nodes.Clear()
                    If folders.Count > 0 Then node.Nodes.Add(New TreeNode())
                    Return
                End If
                For Each child As TreeNode In node.Nodes.Cast(Of TreeNode).ToList()
                    If Not folders.Contains(TryCast(child.Tag, CShItem)) Then node.Nodes.Remove(child)
                Next
                For i As Integer = 0 To folders.Count - 1
                    Dim folder As CShItem = folders(i)
                    If folder.Node Is Nothing OrElse folder.Node.Parent IsNot node Then node.Nodes.Insert(i, NewNode(folder, IO.Path.GetFileName(folder.Path)))
                Next
            Finally
                tvFolders.EndUpdate()
            End Try
        End Sub

        Private Sub tvFolders_BeforeExpand(sender As Object, e As TreeViewCancelEventArgs) Handles tvFolders.BeforeExpand
            Dim item As CShItem = TryCast(e.Node.Tag, CShItem)
            If item Is Nothing OrElse item.Filled Then Return
            item.Filled = True
            e.Node.Nodes.Clear()
            ShowFolders(item)
        End Sub

        Private Sub tvFolders_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvFolders.AfterSelect
            Dim item As CShItem = TryCast(e.Node?.Tag, CShItem)
            If item IsNot Nothing Then RaiseEvent ExpTreeNodeSelected(item.Path, item)
        End Sub
    End Class

End Namespace

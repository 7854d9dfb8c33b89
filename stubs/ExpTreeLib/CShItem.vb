' Stands in for ExpTreeLib's CShItem, written from how the program uses it.
Namespace ExpTreeLib

    ''' <summary>
    ''' One folder of an <see cref="ExpTree"/>: its path, the folder above it and the sub-folders
    ''' last read from disk. The tree lists folders only, so there are no file items.
    ''' </summary>
    Public Class CShItem

        Private mFolders As List(Of CShItem)
        Private mStale As Boolean

        Friend Sub New(path As String, parent As CShItem, tree As ExpTree)
            Me.Path = path
            Me.Parent = parent
            Me.Tree = tree
        End Sub

        ''' <summary>
        ''' The full path of the folder.
        ''' </summary>
        Public ReadOnly Property Path As String

        ''' <summary>
        ''' The folder above this one; Nothing for the tree's root.
        ''' </summary>
        Public ReadOnly Property Parent As CShItem

        Friend ReadOnly Property Tree As ExpTree

        ''' <summary>
        ''' The tree node that shows this folder, once it is shown.
        ''' </summary>
        Friend Property Node As TreeNode

        ''' <summary>
        ''' True once the node shows the sub-folders themselves (it has been expanded).
        ''' </summary>
        Friend Property Filled As Boolean

        ''' <summary>
        ''' The sub-folders, read from disk on first use and after <see cref="ClearItems"/>.
        ''' </summary>
        Friend Function Folders() As List(Of CShItem)
            If mFolders Is Nothing OrElse mStale Then ReadFolders()
            Return mFolders
        End Function

        ''' <summary>
        ''' Reads the sub-folders again (sorted by name, hidden ones only when the tree shows them).
        ''' A folder already known keeps its item, so its node and its state stay.
        ''' </summary>
        Private Sub ReadFolders()
            Dim known As List(Of CShItem) = If(mFolders, New List(Of CShItem))
            Dim list As New List(Of CShItem)
            Try
                For Each dir As DirectoryInfo In New DirectoryInfo(Path).GetDirectories().OrderBy(Function(d) d.Name, StringComparer.OrdinalIgnoreCase)
                    If Not Tree.ShowHiddenFolders AndAlso (dir.Attributes And FileAttributes.Hidden) = FileAttributes.Hidden Then Continue For
                    Dim item As CShItem = known.FirstOrDefault(Function(k) k.Path = dir.FullName)
                    list.Add(If(item, New CShItem(dir.FullName, Me, Tree)))
                Next
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException
                ' A folder that cannot be read (gone, or no access) shows no sub-folders.
            End Try
            mFolders = list
            mStale = False
        End Sub

        ''' <summary>
        ''' Forgets the contents read so far; the next refresh or expansion reads them again.
        ''' </summary>
        ''' <param name="clearFiles">Files are not listed by the tree, so there are none to forget.</param>
        ''' <param name="clearFolders">Forget the sub-folders.</param>
        Public Sub ClearItems(clearFiles As Boolean, clearFolders As Boolean)
            If clearFolders Then mStale = True
        End Sub

        ''' <summary>
        ''' Reads the folder again and shows the change in the tree: new sub-folders appear, removed
        ''' ones go, the others keep their nodes.
        ''' </summary>
        ''' <param name="updateFiles">Files are not listed by the tree, so there are none to update.</param>
        ''' <param name="updateFolders">Read and show the sub-folders again.</param>
        Public Sub UpdateRefresh(updateFiles As Boolean, updateFolders As Boolean)
            If Not updateFolders Then Return
            mStale = True
            Tree.ShowFolders(Me)
        End Sub

        ''' <summary>
        ''' The tree draws its folders without icons, so there is no cached icon to drop; the node is
        ''' only drawn again.
        ''' </summary>
        Public Sub ResetIconIndex()
            If Node IsNot Nothing AndAlso Node.TreeView IsNot Nothing Then Node.TreeView.Invalidate(Node.Bounds)
        End Sub

        Public Overrides Function ToString() As String
            Return Path
        End Function
    End Class

End Namespace

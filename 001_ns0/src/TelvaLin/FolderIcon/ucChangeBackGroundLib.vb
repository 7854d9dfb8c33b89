Namespace TelvaLin.FolderIcon
''' <summary>
''' Makes a background template (tblBackgrounds, managed in ucManageBackgrounds) the background of
''' the selected folders.
''' </summary>
Public Class ucChangeBackGroundLib

    Public Event Close()
    ''' <summary>
    ''' Raised when the background is set.
    ''' </summary>
    Public Event ChangeBackGround()

    ''' <summary>
    ''' The folders to change: in the main window, the folder its path bar shows (from the opening
    ''' on, as the path bar changes). frmChangeBackground leaves it empty and gives the folders in
    ''' AppSettings.SelectedFolders.
    ''' </summary>
    Public Property Paths As New List(Of String)

    Private Sub ucChangeBackGroundLib_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If TypeOf ParentForm Is frmMain Then Paths = New List(Of String) From {CType(ParentForm, frmMain).ucSelectedPath.Path}
        dgv00.DataSource = DataAccess.GetData(DataAccess.dtBackgrounds)
        dgv01_ItemClick(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Previews the focused template. Reads only the focused row, so Load calls it with Nothing.
    ''' </summary>
    Private Sub dgv01_ItemClick(sender As Object, e As DevExpress.XtraGrid.Views.WinExplorer.WinExplorerViewItemClickEventArgs) Handles dgv01.ItemClick
        If dgv01.FocusedRowHandle < 0 Then Exit Sub
        pbPreview.Image = ConvertSvgPng(CStr(dgv01.GetFocusedDataRow()("clmSvg")), 256)
    End Sub

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        If dgv01.FocusedRowHandle < 0 Then Exit Sub
        ' The template is drawn 1024 pixels on its longer side.
        Dim img As Image = ConvertSvgPng(CStr(dgv01.GetFocusedDataRow()("clmSvg")), 1024)
        If img Is Nothing Then Exit Sub
        If ucChangeBackground.ApplyBackground(Paths, img, chkRecursive.Checked, chkShadowedText.Checked) Then
            RaiseEvent ChangeBackGround()
        Else
            msgPath.Show()
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        RaiseEvent Close()
    End Sub
End Class
End Namespace

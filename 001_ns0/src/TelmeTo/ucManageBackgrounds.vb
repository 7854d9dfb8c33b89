' Lets the user install, preview and delete SVG backgrounds. Installing reads a chosen SVG file,
' saves its name, its text and an image made from it through SingleItem_Background, then calls
' LoadBacks to rebind dgv00 from DataAccess. Clicking an item in dgv01 previews its stored SVG.
' Deleting removes the focused row's record by ID, reloads the list and refreshes the preview.
Namespace TelmeTo
Public Class ucManageBackgrounds

    Private Sub btnInstall_Click(sender As Object, e As EventArgs) Handles btnInstall.Click
        If ofdBackGround.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim Back As New SingleItem_Background()
            With Back
                ' The stored image is converted from the SVG text. The raw SVG is also kept in
                ' clmSvg so a preview can be made later at a different size.
                .clmImage = Utilities.ToByte(ConvertSvgPng(FileIO.FileSystem.ReadAllText(ofdBackGround.FileName), 150))
                .clmName = FileIO.FileSystem.GetName(ofdBackGround.FileName)
                .clmSvg = FileIO.FileSystem.ReadAllText(ofdBackGround.FileName)
                .Save()
            End With
            ' Rebinding after Save is what makes the new background appear in the list.
            LoadBacks()
        End If
    End Sub

    Sub LoadBacks()
        dgv00.DataSource = DataAccess.GetData(DataAccess.dtBackgrounds)
    End Sub

    Private Sub dgv01_ItemClick(sender As Object, e As DevExpress.XtraGrid.Views.WinExplorer.WinExplorerViewItemClickEventArgs) Handles dgv01.ItemClick
        ' A negative handle means no data row is focused, so there is nothing to preview.
        If dgv01.FocusedRowHandle < 0 Then Exit Sub
        pbPreview.Image = ConvertSvgPng(CStr(dgv01.GetFocusedDataRow()("clmSvg")), 256)
    End Sub

    Private Sub ucManageBackgrounds_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadBacks()
    End Sub

    Private Sub btnDeletePack_Click(sender As Object, e As EventArgs) Handles btnDeletePack.Click
        If dgv01.FocusedRowHandle < 0 Then Exit Sub
        If msgDelete.Show() = Windows.Forms.DialogResult.Yes Then
            Dim Back As New SingleItem_Background(CInt(dgv01.GetFocusedDataRow()("ID")))
            Back.Delete()
            LoadBacks()
            ' Reuses the click handler to preview the row focused after the reload. If no row is
            ' focused it exits early and the old preview stays.
            dgv01_ItemClick(Nothing, Nothing)
        End If
    End Sub
End Class
End Namespace

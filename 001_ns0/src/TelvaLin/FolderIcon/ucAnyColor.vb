Namespace TelvaLin.FolderIcon
''' <summary>
''' Change Folder Icon Using Any Color: the SVG template packs (clmIsSvg and clmTemplate) on the
''' left, the focused template painted in the picked colour in the preview. The preview is the one
''' the folder gets, so it may show the folder's own files (GetSvgDetails.Paint_AutomaticThumbnail).
''' </summary>
Public Class ucAnyColor

    ''' <summary>
    ''' Show Close event
    ''' </summary>
    Public Event Close()
    ''' <summary>
    ''' Carries the painted icon as .ico bytes, the template pack's name, the template icon's ID and
    ''' the colour as #RRGGBB.
    ''' </summary>
    Public Event ChangeIcon(_Icon As Byte(), _Pack As String, _Code_1 As String, _Code_2 As String)

    ''' <summary>
    ''' Get or Set the Paths of Folders
    ''' </summary>
    Public Property Paths As List(Of String) = New List(Of String)

    ''' <summary>
    ''' Get or Set visibility of Switch to....
    ''' </summary>
    Public Property ShowSwitch As DevExpress.XtraLayout.Utils.LayoutVisibility
        Get
            Return LayoutControlItem4.Visibility
        End Get
        Set(value As DevExpress.XtraLayout.Utils.LayoutVisibility)
            LayoutControlItem4.Visibility = value
        End Set
    End Property

    ''' <summary>The template last painted; Nothing when none is focused or it cannot be read.</summary>
    Private mTemplate As GetSvgDetails

    Private Sub ucAnyColor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        gc00.DataSource = DataAccess.GetData(DataAccess.dtPacks, "clmIsSvg=1 AND clmTemplate=1")
        dgv00.FocusedRowHandle = 0
        PaintFolder()
    End Sub

    Private Sub dgv00_ItemClick(sender As Object, e As DevExpress.XtraGrid.Views.WinExplorer.WinExplorerViewItemClickEventArgs) Handles dgv00.ItemClick
        PaintFolder()
    End Sub

    ''' <summary>
    ''' Paints the focused template for the first folder of Paths (frmMain calls this when the folder
    ''' changes, since the picture may show the folder's files).
    ''' </summary>
    Public Sub PaintFolderPathChanged()
        PaintFolder()
    End Sub

    ''' <summary>
    ''' Paints the focused template in the picked colour into the preview; with no template the
    ''' preview is empty.
    ''' </summary>
    Private Sub PaintFolder()
        mTemplate = FocusedTemplate(dgv00)
        If mTemplate Is Nothing Then
            pbPreview.Image = Nothing
            Return
        End If
        Dim folder As String = If(Paths IsNot Nothing AndAlso Paths.Count > 0, Paths(0), "")
        pbPreview.Image = mTemplate.Paint_AutomaticThumbnail(folder, cpcColor.SelectedColor)
    End Sub

    Private Sub cpcColor_SelectedColorChanged() Handles cpcColor.SelectedColorChanged
        PaintFolder()
    End Sub

    ''' <summary>
    ''' The template of _View's focused row (ucTexture reads its template here too). It is read
    ''' again, so a pack changed meanwhile paints as it is now; Nothing when no row is focused or
    ''' its SVG cannot be read (registered to another machine).
    ''' </summary>
    Friend Shared Function FocusedTemplate(_View As DevExpress.XtraGrid.Views.WinExplorer.WinExplorerView) As GetSvgDetails
        If _View.GetFocusedDataRow() Is Nothing Then Return Nothing
        Dim template As New GetSvgDetails(CInt(_View.GetFocusedDataRow()("ID")), -1)
        Return If(template.NormalSvg.Trim = "", Nothing, template)
    End Function

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        RaiseEvent Close()
    End Sub

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        If pbPreview.Image Is Nothing Then
            DevExpress.XtraEditors.XtraMessageBox.Show("To continue, please select a folder template and then try again.")
            Return
        End If
        ' The folder list is stored before the event is raised, so the handler sees the target
        ' folders.
        AppSettings.SelectedFolders = Paths
        RaiseEvent ChangeIcon(Conversions.ConvertIconByte(Conversions.ConvertImgIcon(pbPreview.Image)(0)),
                              dgv00.GetFocusedDataRow()("clmPackName").ToString,
                              mTemplate.ID.ToString,
                              Conversions.ConvertColorToHex(cpcColor.SelectedColor))
    End Sub

    Private Sub btnSwitchTo_Click(sender As Object, e As EventArgs) Handles btnSwitchTo.Click
        Dim _new As New frmSwitchTo
        ' The paths are handed over before this panel asks to be closed.
        _new.Paths = Paths
        _new.Show()
        RaiseEvent Close()
    End Sub
End Class
End Namespace

Imports TelvaLin.Paint

Namespace TelmeTo
''' <summary>
''' Icon Factory: a folder template painted in the picked colour gives the back (Canvas Image) and
''' a locked cover layer; shapes from the icon-merge library, images and texts are added as layers
''' the user moves and resizes on the canvas. A design is saved and loaded as a project; Apply
''' sends the flattened image as .ico bytes.
''' </summary>
Public Class ucIconFactory

    Public Event Close()
    ''' <summary>
    ''' Carries the designed icon as .ico bytes, plus a pack name and two codes, all empty here.
    ''' </summary>
    Public Event ChangeIcon(_Icon As Byte(), _Pack As String, _Code_1 As String, _Code_2 As String)

    Public Property Paths As List(Of String) = New List(Of String)

    ''' <summary>
    ''' Shows or hides the "Switch to..." button.
    ''' </summary>
    Public Property ShowSwitch As DevExpress.XtraLayout.Utils.LayoutVisibility
        Get
            Return LayoutControlItem9.Visibility
        End Get
        Set(ByVal value As DevExpress.XtraLayout.Utils.LayoutVisibility)
            LayoutControlItem9.Visibility = value
        End Set
    End Property

    Public Property CoverRegion As Region
    Public Property TextutePath As String = ""

    ' True while a project is put back, so setting its colour and template does not repaint over
    ' its layers.
    Private _Loading As Boolean

    Private Sub ucIconFactory_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadThumbnails()
        If dgv00.RowCount > 0 Then
            dgv00.FocusedRowHandle = 0
            PaintTemplate()
        End If
    End Sub

    ''' <summary>
    ''' Lists the SVG folder templates, each previewed as the current folder would look with it
    ''' (its files as thumbnails), or with its logo when that cannot be painted. The focused
    ''' template stays focused.
    ''' </summary>
    Public Sub LoadThumbnails()
        Dim focused As Object = If(dgv00.FocusedRowHandle >= 0, dgv00.GetFocusedDataRow()("ID"), Nothing)
        Dim dt As DataTable = DataAccess.GetData(DataAccess.dtPacks, "clmIsSvg=1 AND clmTemplate=1")
        For Each row As DataRow In dt.Rows
            Try
                Dim thumb As Image = New GetSvgDetails(CInt(row("ID")), -1).Paint_AutomaticThumbnail(Paths.FirstOrDefault(), cpcColor.SelectedColor)
                row("clmLogo") = thumb.ResizeImage(New Size(128, 128), True).ToByte()
            Catch
            End Try
        Next
        gc00.DataSource = dt
        For i = 0 To dgv00.RowCount - 1
            If Object.Equals(dgv00.GetRowCellValue(i, "ID"), focused) Then dgv00.FocusedRowHandle = i
        Next
    End Sub

    ''' <summary>
    ''' Paints the focused template in the picked colour: Layer_0/Layer_1 become the canvas
    ''' background and Layer_2 to Layer_4 the cover layer, which keeps its place among the layers.
    ''' A template without both SVG layers is painted whole as the background, without a cover.
    ''' </summary>
    Private Sub PaintTemplate()
        If _Loading OrElse dgv00.FocusedRowHandle < 0 Then Return
        Dim row As DataRow = dgv00.GetFocusedDataRow()
        Dim c As Color = cpcColor.SelectedColor
        Dim cover As Image = Nothing
        With Canvas1.BaseCanvas
            Try
                Dim _Template As New GetSvgDetails(CInt(row("ID")), -1)
                If _Template.Layer_1.Trim() <> "" AndAlso _Template.Layer_3.Trim() <> "" Then
                    .Image = _Template.Paint_Back(c, True)
                    cover = _Template.Paint_Front(c)
                Else
                    .Image = _Template.Paint_NormalView_Image(c)
                End If
            Catch
                .Image = Nothing
            End Try
            .Template = row("ID").ToString
            .BaseColor = Conversions.ConvertColorToHex(c)
            .CustomBackColor = .BaseColor

            If .gAnnotates Is Nothing Then .gAnnotates = New List(Of Annotater)
            Dim index As Integer = .gAnnotates.FindIndex(Function(a) a.IsCover)
            If cover Is Nothing Then
                If index >= 0 Then .gAnnotates.RemoveAt(index)
            ElseIf index >= 0 Then
                .gAnnotates(index).BackgroundImage = cover
            Else
                .gAnnotates.Insert(0, New Annotater With {.ID = "cover", .Title = row("clmPackName").ToString, .BackgroundImage = cover,
                                                          .ObjectWidth = 512, .ObjectHeight = 512, .Locked = True, .IsCover = True})
            End If
            .AssembleBitmap()
        End With
    End Sub

    Private Sub dgv00_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.WinExplorer.WinExplorerViewItemClickEventArgs) Handles dgv00.ItemClick
        PaintTemplate()
    End Sub

    Private Sub cpcColor_SelectedColorChanged() Handles cpcColor.SelectedColorChanged
        PaintTemplate()
    End Sub

#Region "Layers"

    Private Sub btnAddShape_Click(sender As Object, e As EventArgs) Handles btnAddShape.Click
        Using frm As New frmAddShape With {.Canvas1 = Canvas1}
            If frm.ShowDialog() <> DialogResult.OK Then Return
            Canvas1.BaseCanvas.AddAnotation(Utilities.ByteToImage(IO.File.ReadAllBytes(frm.ImagePath)))
            With Canvas1.BaseCanvas.CurrgAnnotater
                .Title = IO.Path.GetFileNameWithoutExtension(frm.ImagePath)
                .KeepRatio = True
                ' A library SVG stays a drawn layer with its markup and colours (SvgImage,
                ' SvgColor), so a saved project keeps it as SVG.
                If frm.SvgContent <> "" Then
                    .AnnotaterType = Annotater.ObjectModes.ModeReactDrawRotate
                    .SvgImage = frm.SvgContent
                    .ExtractColors(frm.SvgContent)
                End If
            End With
        End Using
        Canvas1.BaseCanvas.AssembleBitmap()
    End Sub

    Private Sub btnAddImage_Click(sender As Object, e As EventArgs) Handles btnAddImage.Click
        If ofdImage.ShowDialog() <> DialogResult.OK Then Return
        Dim img As Image = Utilities.ByteToImage(IO.File.ReadAllBytes(ofdImage.FileName))
        If img Is Nothing Then Return
        Canvas1.BaseCanvas.AddAnotation(img)
        Canvas1.BaseCanvas.CurrgAnnotater.Title = IO.Path.GetFileNameWithoutExtension(ofdImage.FileName)
        Canvas1.BaseCanvas.CurrgAnnotater.KeepRatio = True
        Canvas1.BaseCanvas.AssembleBitmap()
    End Sub

    ''' <summary>
    ''' Adds a text layer across the middle of the icon; its text is edited in the canvas' tools.
    ''' </summary>
    Private Sub btnAddText_Click(sender As Object, e As EventArgs) Handles btnAddText.Click
        With Canvas1.BaseCanvas
            If .gAnnotates Is Nothing Then .gAnnotates = New List(Of Annotater)
            Dim _ID As String = .gAnnotates.Count & Now.ToString("yyyy_MM_dd_HH_mm_ss")
            Dim a As New Annotater With {.ID = _ID, .Title = "Text", .Text = "Text",
                                         .AnnotaterType = Annotater.ObjectModes.ModeReactDrawRotate,
                                         .Object_X = 64, .Object_Y = 192, .ObjectWidth = 384, .ObjectHeight = 128}
            .gAnnotates.Add(a)
            .CurrgAnnotater = a
            .AssembleBitmap()
        End With
    End Sub

#End Region

#Region "Projects"

    ''' <summary>
    ''' Saves the design through frmSaveProject: the background goes in as the project file, the
    ''' layers as the project's details.
    ''' </summary>
    Private Sub btnSaveProject_Click(sender As Object, e As EventArgs) Handles btnSaveProject.Click
        Dim _Canvas As Canvas = Canvas1.BaseCanvas
        Dim _ProjectPath As String = IO.Path.Combine(IO.Path.GetTempPath(), "prj_" & Now.ToString("HHmmss") & ".prj")
        IO.File.WriteAllBytes(_ProjectPath, If(_Canvas.Image Is Nothing, New Byte() {}, _Canvas.Image.ToByte()))
        Using frm As New frmSaveProject With {.Canvas = _Canvas, .ProjectPath = _ProjectPath, .Theme = _Canvas.Template,
                                              .ThemeBackColor = _Canvas.CustomBackColor, .ThemeDefaultColor = _Canvas.BaseColor}
            frm.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Opens a project chosen in frmLoadProject: its background, layers, colour and template.
    ''' </summary>
    Private Sub btnLoadProject_Click(sender As Object, e As EventArgs) Handles btnLoadProject.Click
        Using frm As New frmLoadProject With {.Canvas = Canvas1}
            If frm.ShowDialog() <> DialogResult.OK Then Return
            _Loading = True
            Try
                For Each a In frm.Layers
                    a.IsLoading = False
                Next
                With Canvas1.BaseCanvas
                    .Template = frm.Theme
                    .CustomBackColor = frm.Themeback
                    .BaseColor = frm.ThemeColor
                    .Image = Utilities.ByteToImage(frm.ImageByte)
                    .gAnnotates = frm.Layers
                    .CurrgAnnotater = Nothing
                End With
                If frm.ThemeColor <> "" Then cpcColor.SelectedColor = Conversions.ConvertHexToColor(frm.ThemeColor)
                For i = 0 To dgv00.RowCount - 1
                    If dgv00.GetRowCellValue(i, "ID").ToString = frm.Theme Then dgv00.FocusedRowHandle = i
                Next
            Finally
                _Loading = False
            End Try
            Canvas1.BaseCanvas.AssembleBitmap()
        End Using
    End Sub

#End Region

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        AppSettings.SelectedFolders = Paths
        RaiseEvent ChangeIcon(Conversions.ConvertIconByte(Conversions.ConvertImgIcon(Canvas1.BaseCanvas.AnnotatedImage)(0)), "", "", "")
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        RaiseEvent Close()
    End Sub

    Private Sub btnSwitchTo_Click(sender As Object, e As EventArgs) Handles btnSwitchTo.Click
        Dim frmSwitch As frmSwitchTo = New frmSwitchTo()
        frmSwitch.Paths = Paths
        frmSwitch.Show()

        RaiseEvent Close()
    End Sub

End Class
End Namespace

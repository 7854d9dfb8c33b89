' Lets the user combine a folder-style base picture with a second icon on Canvas1 and hands the
' result back as icon bytes. The grid dgv00 picks the base. For SVG entries, its layered template
' is recoloured with cpcColor, rendered at 512×512, and its colour layer becomes a locked cover
' annotation. The overlay is the single unlocked annotation that the size and position editors
' move. It comes from the library grid dgv01, filtered by cbIconPacks, on the first tab, or from a
' loaded image file on the second tab. btnApply turns Canvas1.AnnotatedImage into icon bytes and
' raises ChangeIcon.
Imports TelvaLin.Paint
Imports ExpTreeLib, System.Drawing.Drawing2D, TelvaLin.Global.Functions
Imports System.Linq
Imports IconLib, IconLib.MetroFramework, System.ComponentModel

Namespace TelmeTo
Public Class ucIconMerge

    ''' <summary>
    ''' Holds the last recoloured SVG markup. PaintFolder() first stores the coloured Layer_1 here
    ''' and then overwrites it with the coloured Layer_3.
    ''' </summary>
    Private strLayer_1$ = ""
    ''' <summary>
    ''' Raw Layer_3 markup of the focused template, kept so it can be recoloured with the picked
    ''' colour.
    ''' </summary>
    Private strLayer_3$ = ""
    ''' <summary>
    ''' Colour variables passed to Conversions.ApplyColor. dgv00_ItemClick sets them from
    ''' clmNormalVariables, and PaintFolder() replaces them with the template's variables joined by
    ''' newlines.
    ''' </summary>
    Private strVariables$ = ""

    ''' <summary>
    ''' Raised by btnClose and also after btnSwitchTo opens its form.
    ''' </summary>
    Public Event Close()
    ''' <summary>
    ''' btnApply sends the merged icon bytes with three empty strings for the other arguments.
    ''' </summary>
    Public Event ChangeIcon(_Icon As Byte(), _Pack As String, _Code_1 As String, _Code_2 As String)

    ''' <summary>
    ''' Target folders for the icon; the same list object is assigned to AppSettings.SelectedFolders
    ''' on apply and to frmSwitchTo.Paths.
    ''' </summary>
    Public Property Paths As List(Of String) = New List(Of String)

    ''' <summary>
    ''' Lets the host show or hide LayoutControlItem3 without reaching into the layout.
    ''' </summary>
    Public Property ShowSwitch As DevExpress.XtraLayout.Utils.LayoutVisibility
        Get
            Return LayoutControlItem3.Visibility
        End Get
        Set(ByVal value As DevExpress.XtraLayout.Utils.LayoutVisibility)
            LayoutControlItem3.Visibility = value
        End Set
    End Property

    ''' <summary>
    ''' The order matters. The grids are filled before rows are focused, and each handler is called
    ''' directly with Nothing arguments because none of them reads its event arguments. Any
    ''' exception ends loading at that step.
    ''' </summary>
    Private Sub ucIconMerge_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            Canvas1.ContextMenuStrip = Nothing

            LoadDetails()
            ' Setting SelectedIndex to 0 below raises SelectedIndexChanged, which fills gc01
            ' before dgv01 gets its focused row.
            LoadPacks()

            dgv00.FocusedRowHandle = 0
            dgv00_ItemClick(Nothing, Nothing)

            cbIconPacks.SelectedIndex = 0
            dgv01.FocusedRowHandle = 0
            CheckEdit1_CheckedChanged(Nothing, Nothing)

            ' Applied after the first paint, so the user can only move and resize the existing
            ' annotations, not add, delete, reorder or deselect them.
            With Canvas1
                .AllowAddElements = False
                .AllowDelete = False
                .AllowOrder = False
                .AllowClearSelection = False
            End With
        Catch
        End Try
    End Sub

#Region "Load databases"

    Sub LoadPacks()
        ' Distinct pack names among rows with a positive ID that allow merging, one combo item per
        ' name.
        Dim packs As DataTable = DataAccess.GetData(DataAccess.dtIconMerge, "ID>0 And clmAllowMerge=1", "Distinct(clmPack)")
        cbIconPacks.Properties.Items.Clear()
        For i As Integer = 0 To packs.Rows.Count - 1
            cbIconPacks.Properties.Items.Add(packs.Rows(i)("clmPack"))
        Next
    End Sub

    ''' <summary>
    ''' For a layered entry, Layer_0 plus the recoloured Layer_1 form the canvas background, and the
    ''' recoloured Layer_3 becomes the locked cover annotation. Layer_1 takes the template's
    ''' DefaultBackColor when it has one, otherwise the picked colour.
    ''' </summary>
    Sub PaintFolder()
        Try
            If dgv00.GetFocusedDataRow()("clmIsSvg") = True Then
                Dim _Temp As GetSvgDetails = New GetSvgDetails(CInt(dgv00.GetFocusedDataRow()("ID")), -1)
                If _Temp.Layer_1.ToString() <> "" Then
                    Dim _Templete As GetSvgDetails = New GetSvgDetails(CInt(dgv00.GetFocusedDataRow()("ID")), -1)
                    strLayer_3 = _Templete.Layer_3
                    strVariables = Join(_Templete.Variables.ToArray(), vbNewLine)

                    If _Templete.DefaultBackColor = Nothing Then
                        strLayer_1 = Conversions.ApplyColor(_Templete.Layer_1, cpcColor.SelectedColor, strVariables)
                    Else
                        strLayer_1 = Conversions.ApplyColor(_Templete.Layer_1, _Temp.DefaultBackColor, strVariables)
                    End If

                    Dim _BMP_1 As Bitmap = New Bitmap(512, 512)
                    Dim g As Graphics = Graphics.FromImage(_BMP_1)
                    If _Temp.Layer_0 IsNot Nothing Then g.DrawImage(_Temp.Layer_0, 0, 0)
                    g.DrawImage(Conversions.ConvertSvgPng(strLayer_1, 512), 0, 0)

                    Canvas1.Image = _BMP_1

                    Dim _BMP_2 As Bitmap = New Bitmap(512, 512)
                    g = Graphics.FromImage(_BMP_2)
                    If _Temp.Layer_2 IsNot Nothing Then g.DrawImage(_Temp.Layer_2, 0, 0)
                    ' From here on strLayer_1 holds the coloured Layer_3, which is the markup the
                    ' cover annotation below is rendered from.
                    strLayer_1 = Conversions.ApplyColor(strLayer_3, cpcColor.SelectedColor, strVariables)
                    g.DrawImage(Conversions.ConvertSvgPng(strLayer_1, 512), 0, 0)

                    g = Graphics.FromImage(_BMP_2)
                    If _Temp.Layer_4 IsNot Nothing Then g.DrawImage(_Temp.Layer_4, 0, 0)

                    ' With no annotations yet, the cover is created at 0,0 and 512×512. Later
                    ' calls only refresh locked annotations in place, so the overlay annotation
                    ' survives colour changes.
                    If Canvas1.gAnnotates.Count = 0 Then
                        Canvas1.AddAnotation(Conversions.ConvertSvgPng(strLayer_1, 512))
                        Canvas1.gAnnotates(0).ObjectWidth = 512
                        Canvas1.gAnnotates(0).ObjectHeight = 512
                        Canvas1.gAnnotates(0).Locked = True
                        Canvas1.gAnnotates(0).Object_X = 0
                        Canvas1.gAnnotates(0).Object_Y = 0
                        Canvas1.gAnnotates(0).IsCover = True
                    Else
                        For i = 0 To Canvas1.gAnnotates.Count - 1
                            If Canvas1.gAnnotates(i).Locked = True Then
                                Canvas1.gAnnotates(i).BackgroundImage = Conversions.ConvertSvgPng(strLayer_1, 512)
                                Canvas1.gAnnotates(i).ObjectWidth = 512
                                Canvas1.gAnnotates(i).ObjectHeight = 512
                                Canvas1.gAnnotates(i).Object_X = 0
                                Canvas1.gAnnotates(i).Object_Y = 0
                                Canvas1.gAnnotates(i).IsCover = True
                            End If
                        Next
                    End If
                Else
                    ' Entries without Layer_1 are drawn flat from NormalSvg with no cover
                    ' annotation.
                    Dim _Templete As GetSvgDetails = New GetSvgDetails(CInt(dgv00.GetFocusedDataRow()("ID")), -1)
                    strVariables = Join(_Templete.Variables.ToArray(), vbNewLine)
                    strLayer_1 = Conversions.ApplyColor(_Templete.NormalSvg, cpcColor.SelectedColor, strVariables)
                    Canvas1.Image = Conversions.ConvertSvgPng(strLayer_1, 512)
                End If
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Renders the focused pack's NormalSvg in the given colour, using clmNormalVariables, and
    ''' replaces Canvas1.Image with it. If no details row exists, Rows(0) throws and the image stays
    ''' as it was.
    ''' </summary>
    Public Sub PaintFolder(_Color As Color)
        Try
            If dgv00.GetFocusedDataRow()("clmIsSvg") = True Then
                Dim templateSvg As String = New GetSvgDetails(CInt(dgv00.GetFocusedDataRow()("ID")), -1).NormalSvg
                Dim variables As String = DataAccess.GetData(DataAccess.dtIconDetails, "clmPackID=" & dgv00.GetFocusedDataRow()("ID")).Rows(0)("clmNormalVariables").ToString
                Dim coloredSvg As String = Conversions.ApplyColor(templateSvg, _Color, variables)
                Canvas1.Image = Conversions.ConvertSvgPng(coloredSvg, 512)
            End If
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the canvas for the focused base entry: background and cover via PaintFolder(), then
    ''' the overlay from whichever tab is active, then cover transparency and colour.
    ''' </summary>
    Private Sub dgv00_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.WinExplorer.WinExplorerViewItemClickEventArgs) Handles dgv00.ItemClick
        Try
            If dgv00.FocusedRowHandle >= 0 Then
                If dgv00.GetFocusedDataRow()("clmIsSvg") = True Then
                    Dim _Templete As GetSvgDetails = New GetSvgDetails(CInt(dgv00.GetFocusedDataRow()("ID")), -1)

                    ' Entries whose template has no Layer_1 show msgUnRegistered and stop before
                    ' anything on the canvas changes.
                    If _Templete.Layer_1.Trim() = "" Then
                        msgUnRegistered.Show()
                        Return
                    End If

                    strVariables = DataAccess.GetData(DataAccess.dtIconDetails, "clmPackID=" & dgv00.GetFocusedDataRow()("ID")).Rows(0)("clmNormalVariables").ToString

                    ' PaintFolder() reads gAnnotates.Count, so the list must exist first.
                    If Canvas1.gAnnotates Is Nothing Then Canvas1.gAnnotates = New List(Of Annotater)

                    Call PaintFolder()

                    If tpMergeSource.SelectedTabPageIndex = 0 Then
                        If dgv01.FocusedRowHandle >= 0 Then
                            ' A count of 1 means only the cover exists, so the overlay is added.
                            ' Otherwise each unlocked annotation gets the new image, and the cover
                            ' is left alone.
                            If Canvas1.gAnnotates.Count = 1 Then
                                Canvas1.AddAnotation(Transactions.GetIconMerge(dgv01.GetFocusedDataRow()("ID")))

                                For i = 0 To Canvas1.gAnnotates.Count - 1
                                    If Canvas1.gAnnotates(i).Locked = False Then
                                        Canvas1.CurrgAnnotater = Canvas1.gAnnotates(i)
                                        Canvas1.SendToBackAnnotation()
                                    End If
                                Next
                            Else
                                For i = 0 To Canvas1.gAnnotates.Count - 1
                                    If Canvas1.gAnnotates(i).Locked = False Then
                                        Canvas1.gAnnotates(i).BackgroundImage = Transactions.GetIconMerge(dgv01.GetFocusedDataRow()("ID"))
                                        Canvas1.CurrgAnnotater = Canvas1.gAnnotates(i)
                                        Canvas1.SendToBackAnnotation()
                                    End If
                                Next
                            End If
                        End If
                    Else
                        ' On the image tab, the picture already loaded in pbIconMerge is reused as
                        ' the overlay.
                        pbIconMerge_ImageChanged(Nothing, Nothing)
                    End If
                End If
                ' Packs whose name contains "windows" in any letter case keep the user's
                ' CheckEdit1 choice; every other pack forces it on.
                If dgv00.GetFocusedDataRow()("clmPackName").ToString.ToLower.Contains("windows") Then
                    Canvas1.ChangeCoverTransparency(CheckEdit1.Checked)
                Else
                    CheckEdit1.Checked = True
                    Canvas1.ChangeCoverTransparency(CheckEdit1.Checked)
                End If

                ' Runs after PaintFolder(), so for SVG entries Canvas1.Image ends up as the
                ' NormalSvg rendering in the current colour.
                Call PaintFolder(cpcColor.SelectedColor)

                ' The library icon goes on the overlay only on the library tab; the browse tab keeps its image.
                If tpMergeSource.SelectedTabPageIndex = 0 Then dgv01_ItemClick(Nothing, Nothing)
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Offers only SVG packs whose detail row has no clmImage and both Layer_1 and Layer_3. The -1
    ''' seed keeps the IN list valid: packs 4 and 7 give "ID IN (-1, 4, 7)", and no packs give "ID
    ''' IN (-1)".
    ''' </summary>
    Sub LoadDetails()
        Dim dt As DataTable = DataAccess.GetData(DataAccess.dtIconDetails, "clmImage Is Null")
        Dim lst As List(Of String) = New List(Of String)
        lst.Add(-1)
        For i As Integer = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("clmLayer_3").ToString = "" OrElse dt.Rows(i)("clmLayer_1").ToString = "" Then Continue For
            lst.Add(dt.Rows(i)("clmPackID"))
        Next
        gc00.DataSource = DataAccess.GetData(DataAccess.dtPacks, "clmIsSvg=1 AND ID IN (" & Join(lst.ToArray, ", ") & ")")
    End Sub
#End Region

    ''' <summary>
    ''' Re-running the full selection recolours both background and cover, and then the transparency
    ''' choice is applied again.
    ''' </summary>
    Private Sub cpcColor_SelectedColorChanged() Handles cpcColor.SelectedColorChanged
        dgv00_ItemClick(Nothing, Nothing)

        Canvas1.ChangeCoverTransparency(CheckEdit1.Checked)
    End Sub

    Private Sub cbIconPacks_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbIconPacks.SelectedIndexChanged
        Try
            ' Single quotes in the pack name are doubled so the name stays inside the quoted
            ' filter literal. On any error the grid is emptied.
            gc01.DataSource = DataAccess.GetData(DataAccess.dtIconMerge, "clmPack Like '" & cbIconPacks.Text.Replace("'", "''") & "'")
        Catch
            gc01.DataSource = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Places the focused library icon as the overlay. It does nothing until a base has created
    ''' gAnnotates, and it shows msgUnRegistered without touching the canvas when no image is
    ''' stored.
    ''' </summary>
    Private Sub dgv01_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.WinExplorer.WinExplorerViewItemClickEventArgs) Handles dgv01.ItemClick
        If Canvas1.gAnnotates Is Nothing Then Exit Sub

        If dgv01.FocusedRowHandle >= 0 Then
            If Canvas1.gAnnotates.Count = 1 Then
                Dim _Img As Image = Transactions.GetIconMerge(dgv01.GetFocusedDataRow()("ID"))
                If _Img Is Nothing Then
                    msgUnRegistered.Show()
                    Exit Sub
                End If
                Canvas1.AddAnotation(_Img)

                ' With SVG markup, the annotation keeps it and its extracted colours, which
                ' SimpleButton2 needs. Without markup, the SVG data is cleared and the bitmap is
                ' used as is.
                Dim _SVG As String = Transactions.GetSVG(dgv01.GetFocusedDataRow()("ID"))
                If _SVG <> "" Then
                    Canvas1.CurrgAnnotater.SvgImage = _SVG
                    Canvas1.CurrgAnnotater.ExtractColors(_SVG)
                Else
                    Canvas1.CurrgAnnotater.SvgImage = ""
                    Canvas1.CurrgAnnotater.SvgColor = New ColorsList
                    Canvas1.CurrgAnnotater.BackgroundImage = _Img
                End If

                ' A newly added library overlay starts at 256×256, half the 512 canvas.
                ' CurrgAnnotater is used here as the annotation just added.
                Canvas1.CurrgAnnotater.ObjectWidth = 256
                Canvas1.CurrgAnnotater.ObjectHeight = 256

                Canvas1.SendToBackAnnotation()

                chkAspectRatio_CheckedChanged(Nothing, Nothing)
            Else
                Dim _Img As Image = Transactions.GetIconMerge(dgv01.GetFocusedDataRow()("ID"))
                If _Img Is Nothing Then
                    msgUnRegistered.Show()
                    Exit Sub
                End If
                For i = 0 To Canvas1.gAnnotates.Count - 1
                    If Canvas1.gAnnotates(i).Locked = False Then
                        Canvas1.gAnnotates(i).BackgroundImage = _Img

                        Dim _SVG As String = Transactions.GetSVG(dgv01.GetFocusedDataRow()("ID"))
                        If _SVG <> "" Then
                            Canvas1.gAnnotates(i).SvgImage = _SVG
                            Canvas1.gAnnotates(i).ExtractColors(_SVG)
                        Else
                            Canvas1.gAnnotates(i).SvgImage = ""
                            Canvas1.gAnnotates(i).SvgColor = New ColorsList
                            Canvas1.gAnnotates(i).BackgroundImage = _Img
                        End If

                        Canvas1.CurrgAnnotater = Canvas1.gAnnotates(i)
                        Canvas1.SendToBackAnnotation()

                        chkAspectRatio_CheckedChanged(Nothing, Nothing)

                        Canvas1.CurrgAnnotater = Canvas1.gAnnotates(i)
                    End If
                Next
            End If
        End If

        ' Mirrors the current annotation's position into the text boxes; CurrgAnnotater may be
        ' Nothing here.
        Try
            txtX.Text = Canvas1.CurrgAnnotater.Object_X
            txtY.Text = Canvas1.CurrgAnnotater.Object_Y
        Catch
        End Try
        Canvas1.ChangeCoverTransparency(CheckEdit1.Checked)
        Canvas1.Refresh()
    End Sub

    ''' <summary>
    ''' Acts only while the user is on the track bar, so values written by Canvas1_CheckProperties
    ''' are not fed back. With the aspect box checked, height copies width, so 300 gives 300×300.
    ''' </summary>
    Private Sub tbWidth_Scroll(sender As System.Object, e As System.EventArgs) Handles tbWidth.Scroll
        If tbWidth.Focused Then
            If chkAspectRatio.Checked Then tbHeight.Value = tbWidth.Value

            ' Resizes the last annotation unless it is the cover, in which case it resizes the
            ' first one if that is not the cover.
            If Canvas1.gAnnotates.Last.IsCover = False Then
                Canvas1.gAnnotates.Last.ObjectWidth = tbWidth.Value
                Canvas1.gAnnotates.Last.ObjectHeight = tbHeight.Value
                Canvas1.RebuildAll()
            Else
                If Canvas1.gAnnotates.First.IsCover = False Then
                    Canvas1.gAnnotates.First.ObjectWidth = tbWidth.Value
                    Canvas1.gAnnotates.First.ObjectHeight = tbHeight.Value
                    Canvas1.RebuildAll()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirror of tbWidth_Scroll: width follows height when the aspect box is checked, and the same
    ''' non-cover annotation is resized.
    ''' </summary>
    Private Sub tbHeight_Scroll(sender As System.Object, e As System.EventArgs) Handles tbHeight.Scroll
        If tbHeight.Focused Then
            If chkAspectRatio.Checked Then tbWidth.Value = tbHeight.Value

            If Canvas1.gAnnotates.Last.IsCover = False Then
                Canvas1.gAnnotates.Last.ObjectWidth = tbWidth.Value
                Canvas1.gAnnotates.Last.ObjectHeight = tbHeight.Value
                Canvas1.RebuildAll()
            Else
                If Canvas1.gAnnotates.First.IsCover = False Then
                    Canvas1.gAnnotates.First.ObjectWidth = tbWidth.Value
                    Canvas1.gAnnotates.First.ObjectHeight = tbHeight.Value
                    Canvas1.RebuildAll()
                End If
            End If
        End If
    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        RaiseEvent Close()
    End Sub

    Private Sub btnApply_Click(sender As System.Object, e As System.EventArgs) Handles btnApply.Click
        AppSettings.SelectedFolders = Paths

        ' Element 0 of the converted icon set is encoded as bytes for the host.
        RaiseEvent ChangeIcon(Conversions.ConvertIconByte(Conversions.ConvertImgIcon(Canvas1.AnnotatedImage)(0)), "", "", "")
    End Sub

    ''' <summary>
    ''' Called by the canvas to push the current annotation's geometry into the editors. An error,
    ''' such as having no current annotation, skips the remaining assignments.
    ''' </summary>
    Private Sub Canvas1_CheckProperties(_Annotater As Annotater) Handles Canvas1.CheckProperties
        Try
            txtX.Text = Canvas1.CurrgAnnotater.Object_X
            txtY.Text = Canvas1.CurrgAnnotater.Object_Y
            tbWidth.Value = Canvas1.CurrgAnnotater.ObjectWidth
            tbHeight.Value = Canvas1.CurrgAnnotater.ObjectHeight
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' IsEditorActive limits this to user typing. Text that does not parse yet, such as "-", makes
    ''' CSng throw and is ignored. The target annotation is chosen as in tbWidth_Scroll.
    ''' </summary>
    Private Sub txtX_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtX.EditValueChanged
        Try
            If txtX.IsEditorActive Then
                If Canvas1.gAnnotates.Last.IsCover = False Then
                    Canvas1.gAnnotates.Last.Object_X = CSng(txtX.Text)
                    Canvas1.RebuildAll()
                Else
                    If Canvas1.gAnnotates.First.IsCover = False Then
                        Canvas1.gAnnotates.First.Object_X = CSng(txtX.Text)
                        Canvas1.RebuildAll()
                    End If
                End If
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Same as txtX_EditValueChanged, but for the Y position.
    ''' </summary>
    Private Sub txtY_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtY.EditValueChanged
        Try
            If txtY.IsEditorActive Then
                If Canvas1.gAnnotates.Last.IsCover = False Then
                    Canvas1.gAnnotates.Last.Object_Y = CSng(txtY.Text)
                    Canvas1.RebuildAll()
                Else
                    If Canvas1.gAnnotates.First.IsCover = False Then
                        Canvas1.gAnnotates.First.Object_Y = CSng(txtY.Text)
                        Canvas1.RebuildAll()
                    End If
                End If
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Switching to the library tab re-applies the focused library icon and the keep-ratio setting.
    ''' Switching to the image tab swaps in the loaded picture only if one exists.
    ''' </summary>
    Private Sub tpMergeSource_SelectedPageChanged(sender As System.Object, e As DevExpress.XtraLayout.LayoutTabPageChangedEventArgs) Handles tpMergeSource.SelectedPageChanged
        If tpMergeSource.SelectedTabPageIndex = 0 Then
            If Canvas1.gAnnotates Is Nothing Then Canvas1.gAnnotates = New List(Of Annotater)
            dgv01_ItemClick(Nothing, Nothing)
            chkKeepRatio_CheckedChanged(Nothing, Nothing)
        Else
            If pbIconMerge.Image IsNot Nothing Then
                If Canvas1.gAnnotates Is Nothing Then Canvas1.gAnnotates = New List(Of Annotater)
                If Canvas1.gAnnotates.Count = 1 Then
                    Canvas1.AddAnotation(pbIconMerge.Image)
                    Canvas1.SendToBackAnnotation()
                Else
                    For i = 0 To Canvas1.gAnnotates.Count - 1
                        If Canvas1.gAnnotates(i).Locked = False Then
                            Canvas1.gAnnotates(i).BackgroundImage = pbIconMerge.Image
                            Canvas1.CurrgAnnotater = Canvas1.gAnnotates(i)
                            Canvas1.SendToBackAnnotation()
                        End If
                    Next
                End If
            End If
            Canvas1.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Button 0 browses for a file, starting in the first selected folder when there is one. Button
    ''' 1 crops the loaded picture. Any other button reloads the file.
    ''' </summary>
    Private Sub txtImage_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtImage.ButtonClick
        If e.Button.Index = 0 Then
            If AppSettings.SelectedFolders IsNot Nothing AndAlso AppSettings.SelectedFolders.Count > 0 AndAlso AppSettings.SelectedFolders.First.Trim() <> "" Then ofdImage.InitialDirectory = AppSettings.SelectedFolders.First
            If ofdImage.ShowDialog() = Windows.Forms.DialogResult.OK Then txtImage.Text = ofdImage.FileName
        ElseIf e.Button.Index = 1 Then
            If pbIconMerge.Image IsNot Nothing Then
                Dim frmCropImage As frmCrop = New frmCrop()
                frmCropImage.BaseImage = pbIconMerge.Image
                If frmCropImage.ShowDialog() = Windows.Forms.DialogResult.OK Then pbIconMerge.Image = frmCropImage.CroppedImaged
            End If
        Else
            txtImage_EditValueChanged(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Clears every annotation, rebuilds the base, then loads the file. Setting pbIconMerge.Image
    ''' raises ImageChanged, which adds the overlay. Any read or decode failure clears the picture.
    ''' </summary>
    Private Sub txtImage_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles txtImage.EditValueChanged
        Try
            Canvas1.gAnnotates.Clear()
            dgv00_ItemClick(Nothing, Nothing)
            Dim _Bytes As Byte() = FileIO.FileSystem.ReadAllBytes(txtImage.Text)
            pbIconMerge.Image = Utilities.ByteToImage(_Bytes)
        Catch
            pbIconMerge.Image = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Adds the picture as the overlay when only the cover exists, or swaps it into each unlocked
    ''' annotation. The first unlocked annotation is then made current, so the editors target it.
    ''' </summary>
    Private Sub pbIconMerge_ImageChanged(sender As System.Object, e As System.EventArgs) Handles pbIconMerge.ImageChanged
        If pbIconMerge.Image IsNot Nothing Then
            If Canvas1.gAnnotates.Count = 1 Then
                Canvas1.AddAnotation(pbIconMerge.Image)
                Canvas1.SendToBackAnnotation()

                chkKeepRatio_CheckedChanged(Nothing, Nothing)

                For i = 0 To Canvas1.gAnnotates.Count - 1
                    If Canvas1.gAnnotates(i).Locked = False Then
                        Canvas1.CurrgAnnotater = Canvas1.gAnnotates(i)
                        Exit For
                    End If
                Next
            Else
                For i = 0 To Canvas1.gAnnotates.Count - 1
                    If Canvas1.gAnnotates(i).Locked = False Then
                        Canvas1.gAnnotates(i).BackgroundImage = pbIconMerge.Image
                        Canvas1.CurrgAnnotater = Canvas1.gAnnotates(i)
                        Canvas1.SendToBackAnnotation()
                    End If
                Next

                For i = 0 To Canvas1.gAnnotates.Count - 1
                    If Canvas1.gAnnotates(i).Locked = False Then
                        Canvas1.CurrgAnnotater = Canvas1.gAnnotates(i)
                        Exit For
                    End If
                Next

                chkKeepRatio_CheckedChanged(Nothing, Nothing)
            End If
        End If


        Canvas1.Refresh()
    End Sub

    ''' <summary>
    ''' Writes KeepRatio to every unlocked annotation; chkKeepRatio_CheckedChanged writes the same
    ''' property, so whichever runs last wins.
    ''' </summary>
    Private Sub chkAspectRatio_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkAspectRatio.CheckedChanged
        Try
            For i = 0 To Canvas1.gAnnotates.Count - 1
                If Canvas1.gAnnotates(i).Locked = False Then Canvas1.gAnnotates(i).KeepRatio = chkAspectRatio.Checked
            Next
        Catch
        End Try
    End Sub

    Private Sub chkKeepRatio_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkKeepRatio.CheckedChanged
        Try
            For i = 0 To Canvas1.gAnnotates.Count - 1
                If Canvas1.gAnnotates(i).Locked = False Then Canvas1.gAnnotates(i).KeepRatio = chkKeepRatio.Checked
            Next
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Opens the picker without blocking and hides the parent form. GetColor restores the form when
    ''' the picker closes.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        frmPicker = New frmColorPicker()
        frmPicker.ColorPickerCtrlMini1.SetColor(cpcColor.SelectedColor)
        frmPicker.Refer = Me.ParentForm
        AddHandler frmPicker.FormClosed, Sub() GetColor()
        frmPicker.Show()
        Me.ParentForm.Hide()
    End Sub

    ''' <summary>
    ''' Holds the open picker so GetColor can read its result; it is replaced each time the picker
    ''' opens.
    ''' </summary>
    Dim frmPicker As frmColorPicker
    Public Sub GetColor()
        ' Only an OK result changes cpcColor; the parent form is shown again either way.
        If frmPicker.DialogResult = Windows.Forms.DialogResult.OK Then
            cpcColor.SelectedColor = frmPicker.SelectedColor
            Me.ParentForm.Show()
        Else
            Me.ParentForm.Show()
        End If
    End Sub

    Private Sub ColorPickerToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ColorPickerToolStripMenuItem.Click
        SimpleButton1_Click(Nothing, Nothing)
    End Sub

    Private Sub CheckEdit1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckEdit1.CheckedChanged
        Canvas1.ChangeCoverTransparency(CheckEdit1.Checked)
    End Sub

    ''' <summary>
    ''' Opens the help page in the default browser; failures are ignored.
    ''' </summary>
    Private Sub lblWebsite_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblWebsite.LinkClicked
        Try
            Process.Start("https://www.iconstudio.example/free-icon-merge/")
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Hands the same Paths list to frmSwitchTo, then raises Close so the host can dismiss this
    ''' control.
    ''' </summary>
    Private Sub btnSwitchTo_Click(sender As System.Object, e As System.EventArgs) Handles btnSwitchTo.Click
        Dim frmSwitch As frmSwitchTo = New frmSwitchTo()
        frmSwitch.Paths = Paths
        frmSwitch.Show()

        RaiseEvent Close()
    End Sub

    Private Sub SimpleButton2_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton2.Click
        ' Shape editing needs a current annotation with extracted SVG colours, which only library
        ' overlays with SVG markup get.
        If Canvas1.CurrgAnnotater Is Nothing OrElse (Canvas1.CurrgAnnotater IsNot Nothing AndAlso Canvas1.CurrgAnnotater.SvgColor.Count = 0) Then Return
        ' The canvas bitmap is reassembled only when EditShape reports True.
        If Canvas1.CurrgAnnotater.EditShape() = True Then Canvas1.AssembleBitmap()
    End Sub
End Class
End Namespace

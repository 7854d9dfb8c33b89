Imports System.Data
Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' Icon Factory and Icon Merge: ucIconFactory with TelvaLin.Paint, ucIconMerge, projects through
''' frmSaveProject and frmLoadProject, and frmMain.CanChangeThePanel.
''' </summary>
Public Class IconFactoryTests

    ''' <summary>
    ''' A 512 x 512 star whose only fill is #E74C3C; the merge test expects exactly that colour in
    ''' the overlay's SvgColor.
    ''' </summary>
    Private Const StarSvg As String = "<svg xmlns=""http://www.w3.org/2000/svg"" width=""512"" height=""512"" viewBox=""0 0 512 512""><polygon points=""256,40 318,190 480,196 354,296 398,456 256,366 114,456 158,296 32,196 194,190"" fill=""#E74C3C""/></svg>"

#Region "Helpers"

    ''' <summary>Calls a private event handler of a control, as its event would.</summary>
    Private Shared Sub Raise(target As Object, handler As String)
        ' GetMethod finds the non-public handler by name, and both sender and event args are
        ' passed as Nothing, so only handlers that read neither can be raised this way; a misspelt
        ' name makes GetMethod return Nothing and the Invoke call throw.
        target.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {Nothing, Nothing})
    End Sub

    ''' <summary>The 48 x 48 image of .ico bytes.</summary>
    Private Shared Function IconImage(_Ico As Byte()) As Bitmap
        ' The Icon constructor picks the entry of the .ico closest to 48 x 48, so the pixel checks
        ' run on that one size.
        Using ms As New MemoryStream(_Ico), ico As New Icon(ms, 48, 48)
            Return ico.ToBitmap()
        End Using
    End Function

    ''' <summary>
    ''' Counts the pixels that are more than half opaque (alpha above 128), as a measure of how much
    ''' of the icon is drawn.
    ''' </summary>
    Private Shared Function OpaquePixels(bmp As Bitmap) As Integer
        Dim n As Integer = 0
        For y = 0 To bmp.Height - 1
            For x = 0 To bmp.Width - 1
                If bmp.GetPixel(x, y).A > 128 Then n += 1
            Next
        Next
        Return n
    End Function

#End Region

    <Fact>
    Public Sub IconFactory_TwoLayers_ApplyGivesTheIcoOfTheDesign()
        Dim uc As New TelmeTo.ucIconFactory
        Using Host(uc)
            ' With the layers cleared to Nothing, the canvas holds only what the test adds, so the
            ' count is exactly the square and the text.
            uc.Canvas1.BaseCanvas.gAnnotates = Nothing

            ' A red square in the middle, and a text layer over it.
            uc.Canvas1.BaseCanvas.AddAnotation(Square(Color.Red, 64))
            Find(Of Button)(uc, "btnAddText").PerformClick()
            Assert.Equal(2, uc.Canvas1.BaseCanvas.gAnnotates.Count)
            ' The text button adds a layer, makes it the current one and gives it the text "Text".
            Assert.Equal("Text", uc.Canvas1.BaseCanvas.CurrgAnnotater.Text)

            Dim sent As Byte() = Nothing
            ' Only the icon bytes are kept; the pack and code arguments go unused here.
            AddHandler uc.ChangeIcon, Sub(_Icon, _Pack, _Code_1, _Code_2) sent = _Icon
            Find(Of Button)(uc, "btnApply").PerformClick()

            Assert.NotNull(sent)
            Dim img As Bitmap = IconImage(sent)
            ' At least an eighth of the 2304 pixels, that is 288, must be opaque.
            Assert.True(OpaquePixels(img) > 48 * 48 / 8, "the icon is blank")
            ' Above the text, the square shows red.
            Dim c As Color = img.GetPixel(24, 16)
            ' Loose channel bounds leave room for the colours the resize to 48 x 48 blends.
            Assert.True(c.R > 200 AndAlso c.G < 60 AndAlso c.B < 60, "not red: " & c.ToString)
            ' Outside the layers the icon stays transparent.
            Assert.True(img.GetPixel(2, 2).A < 16)
        End Using
    End Sub

    <Fact>
    Public Sub IconMerge_TemplateAndOverlay_ApplyGivesIcoBytes()
        ' A GUID in the pack name keeps each run's pack apart, so this pack holds only the star.
        Dim packName As String = "Merge Shapes " & Guid.NewGuid.ToString("N")
        ' clmImage is a 64-pixel red square encoded as PNG by ToByte.
        Dim star As New TelvaLin.SingleItem_IconMerge With {.clmPack = packName, .clmTitle = "Star", .clmSvg = StarSvg, .clmSerial = "", .clmData = "",
                                                           .clmAllowMerge = True, .clmImage = Square(Color.Red, 64).ToByte()}
        star.Save()

        Dim uc As New TelmeTo.ucIconMerge
        Using Host(uc)

            ' Pick the template, then the pack and its icon.
            Focus(View(uc, "gc00"), "clmPackName", ShippedTemplates)
            ' Focus selects the template row, and raising the item-click handler then acts on it
            ' as a click in the grid would.
            Raise(uc, "dgv00_ItemClick")
            Dim packs = Find(Of DevExpress.XtraEditors.ComboBoxEdit)(uc, "cbIconPacks")
            ' IndexOf looks the new pack up among the combo's items by name; a missing pack would
            ' give -1 and leave nothing selected.
            packs.SelectedIndex = packs.Properties.Items.IndexOf(packName)
            Focus(View(uc, "gc01"), "clmTitle", "Star")
            Raise(uc, "dgv01_ItemClick")

            ' The canvas holds the cover and the overlay, which is behind it.
            Dim canvas As TelvaLin.Paint.Canvas = Find(Of TelvaLin.Paint.Canvas)(uc, "Canvas1")
            Assert.Equal(2, canvas.gAnnotates.Count)
            ' The template's cover is the last layer and is locked, while the star overlay sits at
            ' index 0.
            Assert.True(canvas.gAnnotates(1).IsCover AndAlso canvas.gAnnotates(1).Locked)
            Assert.Equal(StarSvg, canvas.gAnnotates(0).SvgImage)
            ' SvgColor holds the colours found in the overlay's SVG, which here is only the star's
            ' fill.
            Assert.Equal({ColorTranslator.FromHtml("#E74C3C")}, canvas.gAnnotates(0).SvgColor.ToArray)

            Dim sent As Byte() = Nothing
            AddHandler uc.ChangeIcon, Sub(_Icon, _Pack, _Code_1, _Code_2) sent = _Icon
            Find(Of Button)(uc, "btnApply").PerformClick()

            Assert.NotNull(sent)
            Dim img As Bitmap = IconImage(sent)
            ' The merged icon must be at least a third opaque, that is 768 of its 2304 pixels.
            Assert.True(OpaquePixels(img) > 48 * 48 / 3, "the icon is blank")
            ' In the middle the red star shows through the faded yellow cover (the template alone
            ' is 246;220;111 there).
            Dim c As Color = img.GetPixel(24, 24)
            ' A G value below 190 rules out the template's own green of 220, so red at this point
            ' can only come from the star.
            Assert.True(c.R > 200 AndAlso c.G < 190, "no overlay: " & c.ToString)

            ' On the browse tab, another colour keeps the browsed image on the overlay.
            Dim tabs = CType(GetType(TelmeTo.ucIconMerge).GetProperty("tpMergeSource", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(uc), DevExpress.XtraLayout.TabbedControlGroup)
            tabs.SelectedTabPageIndex = 1
            Dim browsed As Bitmap = Square(Color.Blue, 64)
            Find(Of DevExpress.XtraEditors.PictureEdit)(uc, "pbIconMerge").Image = browsed
            Find(Of TelmeTo.ucColorSettings)(uc, "cpcColor").SelectedColor = Color.Green
            ' Assert.Same demands the very Bitmap set on pbIconMerge, and Single demands exactly
            ' one unlocked layer.
            Assert.Same(browsed, canvas.gAnnotates.Single(Function(a) Not a.Locked).BackgroundImage)
        End Using
    End Sub

    ''' <summary>Calls one of frmCrop's mouse handlers, as a press, move or release on pbImage does.</summary>
    Private Shared Sub Mouse(frm As Form, handler As String, x As Integer, y As Integer)
        ' Builds a left-button event with one click and no wheel delta at x, y in picture-box
        ' pixels, and passes Nothing as the sender.
        GetType(TelvaLin.GridView.Win.UI.frmCrop).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {Nothing, New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
    End Sub

    <Fact>
    Public Sub Crop_AShortClickEndsTheDrag_AndCropTakesTheDraggedPixelsOnce()
        ' Twice the picture box (810 x 535), so it is shown at half size.
        Using frm As New TelvaLin.GridView.Win.UI.frmCrop With {.BaseImage = New Bitmap(Square(Color.Red, 1620), 1620, 1070)}
            frm.Show()
            Mouse(frm, "pbImage_MouseDown", 100, 100)
            Mouse(frm, "pbImage_MouseMove", 110, 110)
            Mouse(frm, "pbImage_MouseUp", 110, 110)
            ' A press, a 10-pixel move and a release must leave the drag flag off.
            Assert.False(frm._MouseDown)

            Mouse(frm, "pbImage_MouseDown", 100, 100)
            Mouse(frm, "pbImage_MouseMove", 300, 300)
            Mouse(frm, "pbImage_MouseUp", 300, 300)
            Click(frm, "btnCrop")
            Dim cropped As Image = frm.CroppedImaged
            ' The drag spans 200 box pixels each way, which at half size is 400 image pixels,
            ' hence 400 x 400.
            Assert.Equal(New Size(400, 400), cropped.Size)

            ' Without a new selection, a second crop crops nothing.
            ClickAnswering(frm, "btnCrop", Reply("Crop Area", DialogResult.OK))
            ' Once the "Crop Area" message is answered OK, CroppedImaged must still be the same
            ' instance as the first crop.
            Assert.Same(cropped, frm.CroppedImaged)
        End Using
    End Sub

    <Fact>
    Public Sub Project_SavedFromIconFactory_IsListedAndOpensAgain()
        ' A GUID in the title makes the database query find exactly this project.
        Dim title As String = "Project " & Guid.NewGuid.ToString("N")

        Dim uc As New TelmeTo.ucIconFactory
        Using Host(uc)
            Dim canvas As TelvaLin.Paint.Canvas = uc.Canvas1.BaseCanvas

            ' The template, a red square moved to the corner, and a text.
            Focus(View(uc, "gc00"), "clmPackName", ShippedTemplates)
            Raise(uc, "dgv00_ItemClick")
            canvas.AddAnotation(Square(Color.Red, 64))
            ' The square just added is the current layer, and these four values are checked again
            ' after reopening.
            canvas.CurrgAnnotater.Object_X = 10
            canvas.CurrgAnnotater.Object_Y = 20
            canvas.CurrgAnnotater.ObjectWidth = 100
            canvas.CurrgAnnotater.ObjectHeight = 100
            Find(Of Button)(uc, "btnAddText").PerformClick()
            canvas.CurrgAnnotater.Text = "Docs"
            Assert.Equal(3, canvas.gAnnotates.Count)
            ' The design is rendered before saving, so the reopened design can be compared with it
            ' pixel by pixel.
            Dim saved As Bitmap = CType(canvas.AnnotatedImage, Bitmap)

            ' ClickAnswering clicks the button, and the OnForm callback names the project in the
            ' save dialog it opens and then applies.
            ClickAnswering(uc, "btnSaveProject", OnForm(Of TelvaLinFolderIcon_Pro.frmSaveProject)(Sub(dlg)
                                                                                                   Find(Of TextBox)(dlg, "txtProjectName").Text = title
                                                                                                   Click(dlg, "btnApply")
                                                                                               End Sub))
            ' The stored project reads back with its layers and colour.
            Dim row As DataRow = Query("Select ID, clmColor From tblProject Where clmTitle = @p0", title).Rows(0)
            ' The project is loaded back by the ID the query returned.
            Dim stored As New TelvaLin.SingleItem_Project(CInt(row("ID")))
            Assert.Equal(3, stored.Annotates.Count)
            ' The colour read through the object must equal the clmColor column as text.
            Assert.Equal(row("clmColor").ToString, stored.clmColor)

            ' Another design in between.
            canvas.gAnnotates = New List(Of TelvaLin.Paint.Annotater)
            ' With the image and template cleared, the checks after loading can pass only if
            ' loading restores them.
            canvas.Image = Nothing
            canvas.Template = ""

            ClickAnswering(uc, "btnLoadProject", OnForm(Of TelmeTo.frmLoadProject)(Sub(dlg)
                                                                                   Focus(View(dlg, "dgv00"), "clmTitle", title)
                                                                                   Click(dlg, "btnOK")
                                                                               End Sub))

            ' Template holds the pack's ID as text, not its name.
            Assert.Equal(TelvaLin.Transactions.GetPackID(ShippedTemplates).ToString, canvas.Template)
            Assert.NotNull(canvas.Image)
            Assert.Equal(3, canvas.gAnnotates.Count)
            ' After loading, the cover comes first, followed by the square and the text in the
            ' order they were added.
            Assert.True(canvas.gAnnotates(0).IsCover AndAlso canvas.gAnnotates(0).Locked)
            Assert.True(canvas.HasCover)
            Dim redSquare = canvas.gAnnotates(1)
            ' The sizes are cast to Single so that all four values compare as one Single array.
            Assert.Equal({10.0F, 20.0F, 100.0F, 100.0F}, {redSquare.Object_X, redSquare.Object_Y, CSng(redSquare.ObjectWidth), CSng(redSquare.ObjectHeight)})
            Assert.Equal(TelvaLin.Paint.Annotater.ObjectModes.ModeBitmap, redSquare.AnnotaterType)
            Assert.Equal("Docs", canvas.gAnnotates(2).Text)

            ' The reopened design looks as it was saved.
            Dim reopened As Bitmap = CType(canvas.AnnotatedImage, Bitmap)
            ' Four sample points, from near the corners to the middle, must have identical colours
            ' in both renderings.
            For Each p In {New Point(60, 70), New Point(256, 256), New Point(100, 300), New Point(5, 500)}
                Assert.Equal(saved.GetPixel(p.X, p.Y), reopened.GetPixel(p.X, p.Y))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub CanChangeThePanel_AsksOnlyForUnfinishedIconFactoryWork()
        Using main As New TelmeTo.frmMain
            ' Replacing the panel's controls with a fresh Icon Factory gives CanChangeThePanel a
            ' known design to judge.
            Dim panel As Control = Find(Of Control)(main, "pnlObjects")
            Dim uc As New TelmeTo.ucIconFactory
            panel.Controls.Clear()
            panel.Controls.Add(uc)
            Dim canvas As TelvaLin.Paint.Canvas = uc.Canvas1.BaseCanvas

            ' Nothing drawn, or only the template's cover: no question.
            canvas.gAnnotates = Nothing
            ' No reply is supplied, so the call is expected to return True without asking
            ' anything.
            Answering(Sub() Assert.True(main.CanChangeThePanel()))
            ' A layer list that holds only a locked cover counts as nothing drawn.
            canvas.gAnnotates = New List(Of TelvaLin.Paint.Annotater) From {New TelvaLin.Paint.Annotater With {.IsCover = True, .Locked = True}}
            Answering(Sub() Assert.True(main.CanChangeThePanel()))

            ' One layer without a cover: asked; No leaves the Icon Factory.
            canvas.gAnnotates = New List(Of TelvaLin.Paint.Annotater)
            canvas.AddAnotation(Square(Color.Red, 64))
            Dim answer As Object = Nothing
            ' Answering No allows the switch, so CanChangeThePanel returns True.
            Answering(Sub() answer = main.CanChangeThePanel(), Reply("Icon Factory", DialogResult.No))
            Assert.Equal(True, answer)

            ' More than one layer: asked; Yes keeps the design.
            canvas.AddAnotation(Square(Color.Red, 64))
            ' A second layer still makes it ask; answering Yes keeps the design, so the panel must
            ' not change and the result is False.
            Answering(Sub() answer = main.CanChangeThePanel(), Reply("Icon Factory", DialogResult.Yes))
            Assert.Equal(False, answer)
        End Using
    End Sub

End Class

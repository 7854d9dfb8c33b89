Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' Icon Factory and Icon Merge (issue 8): ucIconFactory with TelvaLin.Paint, ucIconMerge, projects
''' through frmSaveProject and frmLoadProject, and frmMain.CanChangeThePanel.
''' </summary>
Public Class IconFactoryTests

    Private Const BackSvg As String = "<svg xmlns=""http://www.w3.org/2000/svg"" width=""512"" height=""512"" viewBox=""0 0 512 512""><path d=""M32 88 H200 L236 124 H480 V440 H32 Z"" fill=""#F6DC6F""/></svg>"
    Private Const FrontSvg As String = "<svg xmlns=""http://www.w3.org/2000/svg"" width=""512"" height=""512"" viewBox=""0 0 512 512""><rect x=""32"" y=""176"" width=""448"" height=""272"" fill=""#F6DC6F""/></svg>"
    Private Const StarSvg As String = "<svg xmlns=""http://www.w3.org/2000/svg"" width=""512"" height=""512"" viewBox=""0 0 512 512""><polygon points=""256,40 318,190 480,196 354,296 398,456 256,366 114,456 158,296 32,196 194,190"" fill=""#E74C3C""/></svg>"

#Region "Helpers"

    Private Shared Function Find(Of T As Control)(parent As Control, name As String) As T
        For Each c As Control In parent.Controls
            If c.Name = name AndAlso TypeOf c Is T Then Return CType(c, T)
            Dim found As T = Find(Of T)(c, name)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    Private Shared Function FindButton(parent As Control, result As DialogResult) As Button
        For Each c As Control In parent.Controls
            If TypeOf c Is Button AndAlso CType(c, Button).DialogResult = result Then Return CType(c, Button)
            Dim found As Button = FindButton(c, result)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    ''' <summary>Calls a private event handler of a control, as its event would.</summary>
    Private Shared Sub Raise(target As Object, handler As String)
        target.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {Nothing, Nothing})
    End Sub

    ''' <summary>
    ''' Runs _Act while a timer, ticking inside the modal loop _Act starts, hands the form whose
    ''' type or title is _Window to _Answer once.
    ''' </summary>
    Private Shared Sub WithDialog(_Window As Func(Of Form, Boolean), _Answer As Action(Of Form), _Act As Action)
        Dim answered As Boolean = False
        Using tmr As New System.Windows.Forms.Timer With {.Interval = 200}
            AddHandler tmr.Tick, Sub()
                                     Dim dlg As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(_Window)
                                     If dlg Is Nothing OrElse answered Then Exit Sub
                                     answered = True
                                     tmr.Stop()
                                     _Answer(dlg)
                                 End Sub
            tmr.Start()
            _Act()
        End Using
        Assert.True(answered, "the dialog did not open")
    End Sub

    ''' <summary>The 48 x 48 image of .ico bytes.</summary>
    Private Shared Function IconImage(_Ico As Byte()) As Bitmap
        Using ms As New MemoryStream(_Ico), ico As New Icon(ms, 48, 48)
            Return ico.ToBitmap()
        End Using
    End Function

    Private Shared Function OpaquePixels(bmp As Bitmap) As Integer
        Dim n As Integer = 0
        For y = 0 To bmp.Height - 1
            For x = 0 To bmp.Width - 1
                If bmp.GetPixel(x, y).A > 128 Then n += 1
            Next
        Next
        Return n
    End Function

    Private Shared Function RedSquare() As Bitmap
        Dim bmp As New Bitmap(64, 64)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.Red)
        End Using
        Return bmp
    End Function

    ''' <summary>
    ''' Adds an SVG folder template (back Layer_1, front Layer_3) and returns its pack ID.
    ''' </summary>
    Private Shared Function AddTemplate(_Name As String) As Integer
        Dim pack As New TelvaLin.SingleItem_Pack With {.clmPackName = _Name, .clmIsSvg = True, .clmTemplate = True, .clmSerial = "", .clmColor = "246;220;111",
                                                       .clmLogo = RedSquare().ToByte(), .clmShell = RedSquare().ToByte()}
        pack.Save()
        Dim id As Integer = TelvaLin.Transactions.GetPackID(_Name)
        Dim icon As New TelvaLin.SingleItem_IconDetails With {.clmPackID = id, .clmTitle = _Name, .clmLayer_1 = BackSvg, .clmLayer_3 = FrontSvg,
                                                              .clmNormal = BackSvg, .clmNormalVariables = "#F6DC6F", .clmColor = "246;220;111",
                                                              .clmDefaultBackColor = "246;220;111"}
        icon.Save()
        Return id
    End Function

    ''' <summary>Focuses the grid row whose _Field is _Value.</summary>
    Private Shared Sub FocusRow(view As DevExpress.XtraGrid.Views.WinExplorer.WinExplorerView, _Field As String, _Value As String)
        For i = 0 To view.RowCount - 1
            If view.GetRowCellValue(i, _Field).ToString = _Value Then
                view.FocusedRowHandle = i
                Return
            End If
        Next
        Assert.Fail(_Value & " is not listed")
    End Sub

#End Region

    <Fact>
    Public Sub IconFactory_TwoLayers_ApplyGivesTheIcoOfTheDesign()
        Using frm As New Form With {.ClientSize = New Size(940, 591)}, uc As New ns0.ucIconFactory With {.Dock = DockStyle.Fill}
            frm.Controls.Add(uc)
            frm.Show()
            Application.DoEvents()
            uc.Canvas1.BaseCanvas.gAnnotates = Nothing

            ' A red square in the middle, and a text layer over it.
            uc.Canvas1.BaseCanvas.AddAnotation(RedSquare())
            Find(Of Button)(uc, "btnAddText").PerformClick()
            Assert.Equal(2, uc.Canvas1.BaseCanvas.gAnnotates.Count)
            Assert.Equal("Text", uc.Canvas1.BaseCanvas.CurrgAnnotater.Text)

            Dim sent As Byte() = Nothing
            AddHandler uc.ChangeIcon, Sub(_Icon, _Pack, _Code_1, _Code_2) sent = _Icon
            Find(Of Button)(uc, "btnApply").PerformClick()

            Assert.NotNull(sent)
            Dim img As Bitmap = IconImage(sent)
            Assert.True(OpaquePixels(img) > 48 * 48 / 8, "the icon is blank")
            ' Above the text, the square shows red.
            Dim c As Color = img.GetPixel(24, 16)
            Assert.True(c.R > 200 AndAlso c.G < 60 AndAlso c.B < 60, "not red: " & c.ToString)
            ' Outside the layers the icon stays transparent.
            Assert.True(img.GetPixel(2, 2).A < 16)
        End Using
    End Sub

    <Fact>
    Public Sub IconMerge_TemplateAndOverlay_ApplyGivesIcoBytes()
        Dim template As String = "Merge Template " & Guid.NewGuid.ToString("N")
        Dim packName As String = "Merge Shapes " & Guid.NewGuid.ToString("N")
        AddTemplate(template)
        Dim star As New TelvaLin.SingleItem_IconMerge With {.clmPack = packName, .clmTitle = "Star", .clmSvg = StarSvg, .clmSerial = "", .clmData = "",
                                                           .clmAllowMerge = True, .clmImage = RedSquare().ToByte()}
        star.Save()

        Using frm As New Form With {.ClientSize = New Size(800, 480)}, uc As New ns0.ucIconMerge With {.Dock = DockStyle.Fill}
            frm.Controls.Add(uc)
            frm.Show()
            Application.DoEvents()

            ' Pick the template, then the pack and its icon.
            FocusRow(CType(Find(Of DevExpress.XtraGrid.GridControl)(uc, "gc00").MainView, DevExpress.XtraGrid.Views.WinExplorer.WinExplorerView), "clmPackName", template)
            Raise(uc, "dgv00_ItemClick")
            Dim packs = Find(Of DevExpress.XtraEditors.ComboBoxEdit)(uc, "cbIconPacks")
            packs.SelectedIndex = packs.Properties.Items.IndexOf(packName)
            Dim icons = CType(Find(Of DevExpress.XtraGrid.GridControl)(uc, "gc01").MainView, DevExpress.XtraGrid.Views.WinExplorer.WinExplorerView)
            FocusRow(icons, "clmTitle", "Star")
            Raise(uc, "dgv01_ItemClick")

            ' The canvas holds the cover and the overlay, which is behind it.
            Dim canvas As TelvaLin.Paint.Canvas = Find(Of TelvaLin.Paint.Canvas)(uc, "Canvas1")
            Assert.Equal(2, canvas.gAnnotates.Count)
            Assert.True(canvas.gAnnotates(1).IsCover AndAlso canvas.gAnnotates(1).Locked)
            Assert.Equal(StarSvg, canvas.gAnnotates(0).SvgImage)
            Assert.Equal({ColorTranslator.FromHtml("#E74C3C")}, canvas.gAnnotates(0).SvgColor.ToArray)

            Dim sent As Byte() = Nothing
            AddHandler uc.ChangeIcon, Sub(_Icon, _Pack, _Code_1, _Code_2) sent = _Icon
            Find(Of Button)(uc, "btnApply").PerformClick()

            Assert.NotNull(sent)
            Dim img As Bitmap = IconImage(sent)
            Assert.True(OpaquePixels(img) > 48 * 48 / 3, "the icon is blank")
            ' In the middle the red star shows through the faded yellow cover (the template alone
            ' is 246;220;111 there).
            Dim c As Color = img.GetPixel(24, 24)
            Assert.True(c.R > 200 AndAlso c.G < 190, "no overlay: " & c.ToString)
        End Using
    End Sub

    <Fact>
    Public Sub Project_SavedFromIconFactory_IsListedAndOpensAgain()
        Dim template As String = "Project Template " & Guid.NewGuid.ToString("N")
        Dim templateID As Integer = AddTemplate(template)
        Dim title As String = "Project " & Guid.NewGuid.ToString("N")

        Using frm As New Form With {.ClientSize = New Size(940, 591)}, uc As New ns0.ucIconFactory With {.Dock = DockStyle.Fill}
            frm.Controls.Add(uc)
            frm.Show()
            Application.DoEvents()
            Dim canvas As TelvaLin.Paint.Canvas = uc.Canvas1.BaseCanvas

            ' The template, a red square moved to the corner, and a text.
            FocusRow(CType(Find(Of DevExpress.XtraGrid.GridControl)(uc, "gc00").MainView, DevExpress.XtraGrid.Views.WinExplorer.WinExplorerView), "clmPackName", template)
            Raise(uc, "dgv00_ItemClick")
            canvas.AddAnotation(RedSquare())
            canvas.CurrgAnnotater.Object_X = 10
            canvas.CurrgAnnotater.Object_Y = 20
            canvas.CurrgAnnotater.ObjectWidth = 100
            canvas.CurrgAnnotater.ObjectHeight = 100
            Find(Of Button)(uc, "btnAddText").PerformClick()
            canvas.CurrgAnnotater.Text = "Docs"
            Assert.Equal(3, canvas.gAnnotates.Count)
            Dim saved As Bitmap = CType(canvas.AnnotatedImage, Bitmap)

            WithDialog(Function(f) TypeOf f Is TelvaLinFolderIcon_Pro.frmSaveProject,
                       Sub(dlg)
                           Find(Of TextBox)(dlg, "txtProjectName").Text = title
                           Find(Of Button)(dlg, "btnApply").PerformClick()
                       End Sub,
                       Sub() Find(Of Button)(uc, "btnSaveProject").PerformClick())

            ' Another design in between.
            canvas.gAnnotates = New List(Of TelvaLin.Paint.Annotater)
            canvas.Image = Nothing
            canvas.Template = ""

            WithDialog(Function(f) TypeOf f Is ns0.frmLoadProject,
                       Sub(dlg)
                           FocusRow(CType(Find(Of DevExpress.XtraGrid.GridControl)(dlg, "dgv00").MainView, DevExpress.XtraGrid.Views.WinExplorer.WinExplorerView), "clmTitle", title)
                           Find(Of Button)(dlg, "btnOK").PerformClick()
                       End Sub,
                       Sub() Find(Of Button)(uc, "btnLoadProject").PerformClick())

            Assert.Equal(templateID.ToString, canvas.Template)
            Assert.NotNull(canvas.Image)
            Assert.Equal(3, canvas.gAnnotates.Count)
            Assert.True(canvas.gAnnotates(0).IsCover AndAlso canvas.gAnnotates(0).Locked)
            Assert.True(canvas.HasCover)
            Dim square = canvas.gAnnotates(1)
            Assert.Equal({10.0F, 20.0F, 100.0F, 100.0F}, {square.Object_X, square.Object_Y, CSng(square.ObjectWidth), CSng(square.ObjectHeight)})
            Assert.Equal(TelvaLin.Paint.Annotater.ObjectModes.ModeBitmap, square.AnnotaterType)
            Assert.Equal("Docs", canvas.gAnnotates(2).Text)

            ' The reopened design looks as it was saved.
            Dim reopened As Bitmap = CType(canvas.AnnotatedImage, Bitmap)
            For Each p In {New Point(60, 70), New Point(256, 256), New Point(100, 300), New Point(5, 500)}
                Assert.Equal(saved.GetPixel(p.X, p.Y), reopened.GetPixel(p.X, p.Y))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub CanChangeThePanel_AsksOnlyForUnfinishedIconFactoryWork()
        Using main As New TelmeTo.frmMain
            Dim panel As Control = Find(Of Control)(main, "pnlObjects")
            Dim uc As New ns0.ucIconFactory
            panel.Controls.Clear()
            panel.Controls.Add(uc)
            Dim canvas As TelvaLin.Paint.Canvas = uc.Canvas1.BaseCanvas
            Dim isQuestion As Func(Of Form, Boolean) = Function(f) f.Text = "Icon Factory" AndAlso TypeOf f IsNot TelmeTo.frmMain

            ' Nothing drawn, or only the template's cover: no question.
            canvas.gAnnotates = Nothing
            Assert.True(main.CanChangeThePanel())
            canvas.gAnnotates = New List(Of TelvaLin.Paint.Annotater) From {New TelvaLin.Paint.Annotater With {.IsCover = True, .Locked = True}}
            Assert.True(main.CanChangeThePanel())
            Assert.False(Application.OpenForms.Cast(Of Form).Any(isQuestion))

            ' One layer without a cover: asked; No leaves the Icon Factory.
            canvas.gAnnotates = New List(Of TelvaLin.Paint.Annotater)
            canvas.AddAnotation(RedSquare())
            Dim answer As Object = Nothing
            WithDialog(isQuestion, Sub(dlg) FindButton(dlg, DialogResult.No).PerformClick(), Sub() answer = main.CanChangeThePanel())
            Assert.Equal(True, answer)

            ' More than one layer: asked; Yes keeps the design.
            canvas.AddAnotation(RedSquare())
            WithDialog(isQuestion, Sub(dlg) FindButton(dlg, DialogResult.Yes).PerformClick(), Sub() answer = main.CanChangeThePanel())
            Assert.Equal(False, answer)
        End Using
    End Sub

End Class

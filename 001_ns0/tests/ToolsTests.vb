Imports System.Drawing.IconLib
Imports System.Reflection
Imports System.Windows.Forms
Imports DevExpress.XtraGrid.Views.WinExplorer
Imports TelmeTo
Imports TelvaLin
Imports TelvaLin.Folder_Icon

''' <summary>
''' The icon tools Icon Library, Any Color, Texture and From Any Source, each made as the main
''' window makes it, given a pack, colour or file made here, and applied.
''' </summary>
Public Class ToolsTests

    ''' <summary>
    ''' The icon as IconLib reads it back from a file; its 48x48 image.
    ''' </summary>
    Private Shared Function ReadBack(bytes As Byte()) As Bitmap
        ' MultiIcon is loaded from a path, so the bytes go through a temp file with a fresh GUID
        ' name, and the Finally deletes that file even when an assert below fails.
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "telmeto_" & Guid.NewGuid.ToString("N") & ".ico")
        IO.File.WriteAllBytes(file, bytes)
        Try
            Dim icons As New MultiIcon
            icons.Load(file)
            ' The file must hold exactly one icon, and that icon exactly one 48x48 image, because
            ' Single throws on none or on several; the tests then sample that image's centre pixel
            ' at (24, 24).
            Assert.Equal(1, icons.Count)
            Return icons(0).Cast(Of IconImage).Single(Function(i) i.Size = New Size(48, 48)).Icon.ToBitmap
        Finally
            IO.File.Delete(file)
        End Try
    End Function

    ''' <summary>
    ''' What the main window does with a tool: Paths holds the picked folder and the switch button
    ''' is hidden.
    ''' </summary>
    Private Shared Sub SetUpAsMainWindowDoes(tool As Object, folder As String)
        ' tool is typed Object, so Paths and ShowSwitch are bound late at run time; a tool without
        ' these members fails here with a MissingMemberException. Paths gets a new list, so the
        ' tool holds only this test's folder.
        tool.Paths = New List(Of String)
        tool.ShowSwitch = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        tool.Paths.Add(folder)
    End Sub

    <Fact>
    Public Sub IconLibrary_ApplyInTheHostForm_GivesTheFolderTheChosenIconOfTheChosenPack()
        ' The settings folder is made, and a main form is set only when none is set yet, so later
        ' tests reuse the same main form.
        Directory.CreateDirectory(AppSettings.SettingsPath)
        If AppSettings.MainForm Is Nothing Then AppSettings.MainForm = New frmMain
        Dim packName As String = "Library " & Guid.NewGuid.ToString("N")
        ' The pack holds two icons, red and blue, so the icon grid must show 2 rows, and the icon
        ' is chosen by its name rather than by its position.
        Transactions.tblPacks_Insert(-1, packName, Square(Color.Gray, 128).ToByte(), Square(Color.Gray, 16).ToByte(), False, "", False, "")
        Dim packID As Integer = Transactions.GetPackID(packName)
        Dim blue As Byte() = Ico(Color.Blue)
        Transactions.tblIconDetails_Insert(-1, packID, Square(Color.Red, 128).ToByte(), Nothing, Ico(Color.Red), Nothing, "", Nothing, "", Nothing, "", "", "red", "", "", "", "", "", "", "", "", "", "", "", "")
        Transactions.tblIconDetails_Insert(-1, packID, Square(Color.Blue, 128).ToByte(), Nothing, blue, Nothing, "", Nothing, "", Nothing, "", "", "blue", "", "", "", "", "", "", "", "", "", "", "", "")
        Dim folder As String = NewFolder()
        Dim seen As Object() = Nothing
        Dim form As New frmIconLibrary
        Try
            Dim tool As ucLibrary = Find(Of ucLibrary)(form, "UcLibrary1")
            tool.Paths = New List(Of String) From {folder}
            ' The handler keeps the four event arguments; seen stays Nothing unless ChangeIcon is
            ' raised.
            AddHandler tool.ChangeIcon, Sub(b, p, c1, c2) seen = {b, p, c1, c2}
            ' Show raises the form's Load, and DoEvents handles pending messages before the grids
            ' are searched.
            form.Show()
            Application.DoEvents()

            Focus(View(tool, "gc00"), "clmPackName", packName)
            ' What a click on that pack runs.
            GetType(ucLibrary).GetMethod("dgv00_ItemClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(tool, {Nothing, Nothing})
            Dim icons As WinExplorerView = View(tool, "gc01")
            Assert.Equal(2, icons.RowCount)
            Focus(icons, "clmName", "blue")
            Find(Of Button)(tool, "btnApply").PerformClick()

            ' Apply must close the host form. The event's first argument must be the blue icon's
            ' bytes unchanged, and its centre pixel must read back blue.
            Assert.True(form.IsDisposed)
            Assert.Equal(blue, CType(seen(0), Byte()))
            Assert.Equal(Color.Blue.ToArgb, ReadBack(CType(seen(0), Byte())).GetPixel(24, 24).ToArgb)
            Assert.Equal(packName, seen(1))
            Dim ini As String() = File.ReadAllLines(IO.Path.Combine(folder, "desktop.ini"))
            ' "IconResource=" is 13 characters, so Substring(13) keeps only the value; from a line
            ' IconResource=x.ico,0 the ",0" is removed, and x.ico is joined to the folder path.
            Dim iconFile As String = IO.Path.Combine(folder, ini.First(Function(l) l.StartsWith("IconResource=")).Substring(13).Replace(",0", ""))
            Assert.Equal(blue, File.ReadAllBytes(iconFile))
            Assert.Contains("Pack=" & packName, ini)
        Finally
            ' Apply has already disposed the form, and a second Dispose has no effect; the pack
            ' and folder are removed so the next run starts with a fresh unique pack name.
            form.Dispose()
            DeletePack(packID)
            DeleteFolder(folder)
        End Try
    End Sub

    <Fact>
    Public Sub AnyColor_Apply_GivesTheTemplatePaintedInThePickedColour()
        Dim folder As String = NewFolder()
        Dim tool As New TelvaLin.FolderIcon.ucAnyColor
        Dim seen As Object() = Nothing
        SetUpAsMainWindowDoes(tool, folder)
        AddHandler tool.ChangeIcon, Sub(b, p, c1, c2) seen = {b, p, c1, c2}
        Dim f As Form = Host(tool)
        Try
            Focus(View(tool, "gc00"), "clmPackName", ShippedTemplates)
            ' Red 200, green 30 and blue 40 are C8, 1E and 28 in hex, which is the "#C81E28" that
            ' the event's fourth argument must carry.
            Find(Of ucColorSettings)(tool, "cpcColor").SelectedColor = Color.FromArgb(200, 30, 40)
            Find(Of Button)(tool, "btnApply").PerformClick()

            Assert.NotNull(seen)
            Assert.Equal(Color.FromArgb(200, 30, 40).ToArgb, ReadBack(CType(seen(0), Byte())).GetPixel(24, 24).ToArgb)
            Assert.Equal(ShippedTemplates, seen(1))
            Assert.Equal("#C81E28", seen(3))
            Assert.Equal(New List(Of String) From {folder}, AppSettings.SelectedFolders)
        Finally
            f.Dispose()
            DeleteFolder(folder)
        End Try
    End Sub

    ''' <summary>
    ''' The preview of a folder holding files (GetSvgDetails.Paint_AutomaticThumbnail, as Any Color
    ''' shows it) of a template with foreground art (Layer_2) and no preview corners (clmThumb_*).
    ''' </summary>
    <Fact>
    Public Sub FolderPreview_OfAFolderWithFiles_DrawsTheTemplatesForegroundArt()
        ' Layers 1 and 3 and the normal image are an empty 512x512 SVG, so any red at the centre
        ' can only come from Layer_2, the solid red 512x512 square.
        Dim blank As String = "<svg xmlns=""http://www.w3.org/2000/svg"" width=""512"" height=""512""/>"
        Dim name As String = "Art " & Guid.NewGuid.ToString("N")
        Call New SingleItem_Pack With {.clmPackName = name, .clmLogo = Square(Color.Red, 16).ToByte, .clmShell = Square(Color.Red, 16).ToByte, .clmIsSvg = True, .clmSerial = "", .clmTemplate = True, .clmColor = "246;220;111"}.Save()
        Dim packID As Integer = Transactions.GetPackID(name)
        Call New SingleItem_IconDetails With {.clmPackID = packID, .clmTitle = name, .clmLayer_1 = blank, .clmLayer_3 = blank, .clmNormal = blank, .clmLayer_2 = Square(Color.Red, 512).ToByte}.Save()
        Dim one As String = NewFolder(), two As String = NewFolder()
        ' Folder one holds one file and folder two holds two, so the preview is checked for both
        ' file counts.
        For Each file In {IO.Path.Combine(one, "a.txt"), IO.Path.Combine(two, "a.txt"), IO.Path.Combine(two, "b.txt")}
            IO.File.WriteAllText(file, "a")
        Next
        Try
            Dim template As New GetSvgDetails(packID)
            ' Every call paints in blue, or in blue and green, yet the centre pixel at (256, 256)
            ' must stay red, for either folder and for each of the three painting calls.
            For Each preview In {template.Paint_AutomaticThumbnail(one, Color.Blue), template.Paint_AutomaticThumbnail(two, Color.Blue),
                                 template.Paint_AutomaticThumbnail(one, Color.Blue, Color.Green), template.Paint_AutomaticThumbnail(two, Color.Blue, Color.Green),
                                 template.Paint_Thumbnail(one, one, one, Color.Blue)}
                Assert.Equal(Color.Red.ToArgb, CType(preview, Bitmap).GetPixel(256, 256).ToArgb)
            Next
        Finally
            DeletePack(packID)
        End Try
    End Sub

    <Fact>
    Public Sub Texture_Apply_GivesTheTemplateFilledWithTheOpenedImage()
        Dim folder As String = NewFolder()
        Dim texture As String = IO.Path.Combine(folder, "texture.png")
        ' A 300x300 solid PNG in the colour (20, 160, 60) is written into the target folder; its
        ' file name is what the event must report back.
        File.WriteAllBytes(texture, Square(Color.FromArgb(20, 160, 60), 300).ToByte())
        Dim tool As New ucTexture
        Dim seen As Object() = Nothing
        SetUpAsMainWindowDoes(tool, folder)
        AddHandler tool.ChangeIcon, Sub(b, p, c1, c2) seen = {b, p, c1, c2}
        Dim f As Form = Host(tool)
        Try
            Focus(View(tool, "gc00"), "clmPackName", ShippedTemplates)
            Find(Of Control)(tool, "txtTexture").Text = texture
            Find(Of Button)(tool, "btnApply").PerformClick()

            Assert.NotNull(seen)
            Dim icon As Bitmap = ReadBack(CType(seen(0), Byte()))
            ' Inside the template the texture shows; outside it the icon stays transparent.
            Assert.Equal(Color.FromArgb(20, 160, 60).ToArgb, icon.GetPixel(24, 24).ToArgb)
            Assert.Equal(0, icon.GetPixel(24, 1).A)
            Assert.Equal(ShippedTemplates, seen(1))
            ' The fourth argument carries only the texture's file name, without its folder.
            Assert.Equal("texture.png", seen(3))
        Finally
            f.Dispose()
            DeleteFolder(folder)
        End Try
    End Sub

    <Fact>
    Public Sub FromAnySource_OpeningAnIcoFile_ListsItsIcon_AndApplyGivesIt()
        Dim folder As String = NewFolder()
        Dim source As String = IO.Path.Combine(folder, "source.ico")
        File.WriteAllBytes(source, Ico(Color.Orange))
        Dim tool As New ucFrom
        Dim seen As Object() = Nothing
        SetUpAsMainWindowDoes(tool, folder)
        AddHandler tool.ChangeIcon, Sub(b, p, c1, c2) seen = {b, p, c1, c2}
        Dim f As Form = Host(tool)
        Try
            ' Setting the text alone must open the file and list its one icon; no button is
            ' pressed first.
            Find(Of Control)(tool, "txtFile").Text = source
            Assert.Equal(1, View(tool, "gc00").RowCount)
            Find(Of Button)(tool, "btnApply").PerformClick()

            Assert.NotNull(seen)
            Assert.Equal(Color.Orange.ToArgb, ReadBack(CType(seen(0), Byte())).GetPixel(24, 24).ToArgb)
            ' The second argument is the source file's name with its extension, and the third is
            ' the same name without it.
            Assert.Equal("source.ico", seen(1))
            Assert.Equal("source", seen(2))
        Finally
            f.Dispose()
            DeleteFolder(folder)
        End Try
    End Sub

    <Fact>
    Public Sub FromAnySource_AFileThatHoldsNoIcon_ListsNothing()
        Dim folder As String = NewFolder()
        Dim source As String = IO.Path.Combine(folder, "notes.dll")
        ' This .dll is plain text and holds no icon resources, so listing from it must give no
        ' rows.
        File.WriteAllText(source, "not a library")
        Dim tool As New ucFrom
        SetUpAsMainWindowDoes(tool, folder)
        Dim f As Form = Host(tool)
        Try
            ' First a real icon is listed; a file without icons then empties the list, so Apply has
            ' nothing to give.
            File.WriteAllBytes(IO.Path.Combine(folder, "real.ico"), Ico(Color.Orange))
            Find(Of Control)(tool, "txtFile").Text = IO.Path.Combine(folder, "real.ico")
            Assert.Equal(1, View(tool, "gc00").RowCount)
            Find(Of Control)(tool, "txtFile").Text = source
            Assert.Equal(0, View(tool, "gc00").RowCount)
            ' The focused data row must be Nothing too, rather than the row of real.ico left over
            ' from before.
            Assert.Null(View(tool, "gc00").GetFocusedDataRow())
        Finally
            f.Dispose()
            DeleteFolder(folder)
        End Try
    End Sub
End Class

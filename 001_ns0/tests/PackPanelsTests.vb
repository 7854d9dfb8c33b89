Imports System.CodeDom.Compiler
Imports System.Data
Imports System.Data.SQLite
Imports System.Reflection
Imports System.Windows.Forms
Imports DevExpress.XtraGrid.Views.WinExplorer
Imports TelvaLin

''' <summary>
''' The pack, icon-merge and project panels (ucCreateIconPackFromImages,
''' ucCreateIconPackFromOtherSources, ucManage, ucIconMergeLibrary, ucProjectCenter) and their
''' dialogs, driven as a user drives them: each panel sits in a shown form as frmMain hosts it, its
''' buttons are clicked, and the windows it opens (TelvaLin.Message boxes, the dialogs, the file
''' dialogs of Mono's Windows Forms) are answered by a timer that ticks inside their modal loops.
''' Everything lands in db_Icons.db beside the test assembly.
''' </summary>
<Collection("db_Icons.db")>
Public Class PackPanelsTests

    ' ---- files a user would have ----

    Private Shared ReadOnly WorkDir As String = Path.Combine(Path.GetTempPath(), "telmeto_packs_" & Guid.NewGuid.ToString("N"))

    ''' <summary>
    ''' CreateDirectory does nothing when the folder exists, so any helper can run first. The same
    ''' name gives the same path, so a second MakePng("red.png", …) overwrites the earlier file in
    ''' this run's GUID folder.
    ''' </summary>
    Private Shared Function NewFile(name As String) As String
        Directory.CreateDirectory(WorkDir)
        Return Path.Combine(WorkDir, name)
    End Function

    ''' <summary>
    ''' A 200x200 PNG holding a filled circle of the colour.
    ''' </summary>
    Private Shared Function MakePng(name As String, c As Color) As String
        Dim file As String = NewFile(name)
        Using bmp As New Bitmap(200, 200)
            Using g As Graphics = Graphics.FromImage(bmp)
                ' The background is transparent, so only the circle holds colour. The circle spans
                ' 10 to 190 with its centre at 100,100 and radius 90, so the centre pixel of any
                ' scaled copy lies inside it.
                g.Clear(Color.Transparent)
                Using b As New SolidBrush(c)
                    g.FillEllipse(b, 10, 10, 180, 180)
                End Using
            End Using
            bmp.Save(file, Imaging.ImageFormat.Png)
        End Using
        Return file
    End Function

    ''' <summary>
    ''' An .ico file (16 to 256 px, 32 bit) of a square of the colour.
    ''' </summary>
    Private Shared Function MakeIco(name As String, c As Color) As String
        Dim file As String = NewFile(name)
        Using bmp As New Bitmap(256, 256)
            Using g As Graphics = Graphics.FromImage(bmp)
                ' The whole square is filled, so any pixel of any size taken from it has the
                ' colour, such as pixel 8,8 of the 16 px shell checked later.
                g.Clear(c)
            End Using
            ' Only the first item returned by ConvertImgIcon is turned into .ico bytes and
            ' written.
            IO.File.WriteAllBytes(file, Conversions.ConvertIconByte(Conversions.ConvertImgIcon(bmp)(0)))
        End Using
        Return file
    End Function

    ''' <summary>
    ''' A small library compiled with the icon as its Win32 icon (as ApplicationIcon does).
    ''' </summary>
    Private Shared Function MakeDll(name As String, ico As String) As String
        Dim file As String = NewFile(name)
        Using provider As New Microsoft.CSharp.CSharpCodeProvider()
            ' /win32icon embeds the .ico as the library's Win32 icon resource. The doubled quotes
            ' keep a temp path with spaces as one argument.
            Dim options As New CompilerParameters With {.OutputAssembly = file, .GenerateExecutable = False, .CompilerOptions = "/win32icon:""" & ico & """"}
            Dim result As CompilerResults = provider.CompileAssemblyFromSource(options, "public class IconHolder { }")
            ' The error texts are joined into the failure message, so a failed compile shows why
            ' it failed.
            Assert.False(result.Errors.HasErrors, String.Join(" ", result.Errors.Cast(Of CompilerError).Select(Function(e) e.ErrorText)))
        End Using
        Return file
    End Function

    ''' <summary>
    ''' This is used for the icon table of the SVG pack files. clmIcon and the layer BLOB columns
    ''' are never given values by the insert below, so they stay NULL.
    ''' </summary>
    Private Shared ReadOnly IconDetailsDDL As String = "CREATE TABLE tblIconDetails (ID INTEGER PRIMARY KEY AUTOINCREMENT, clmPackID INTEGER, clmImage BLOB, clmShell BLOB, clmIcon BLOB, clmLayer_0 BLOB, clmLayer_1 TEXT, clmLayer_2 BLOB, clmLayer_3 TEXT, clmLayer_4 BLOB, clmNormal TEXT, clmDouble TEXT, clmTitle TEXT, clmThumb_0 TEXT, clmThumb_1 TEXT, clmThumb_2 TEXT, clmBackMask TEXT, clmFrontMask TEXT, clmColor TEXT, clmColors TEXT, clmNormalVariables TEXT, clmDoubleVariables TEXT, clmDefaultBackColor TEXT, clmCoverTransform TEXT, clmBackTransform TEXT)"

    ''' <summary>
    ''' An SVG pack file (.fip_pack): one tblPacks row and an icon per SVG. The SVGs paint
    ''' "#main-color", the template variable a recolour replaces.
    ''' </summary>
    Private Shared Function MakeSvgPackFile(packName As String, normals As String()) As String
        Dim file As String = NewFile(packName & ".fip_pack")
        Dim logo As Byte() = IO.File.ReadAllBytes(MakePng(packName & "_logo.png", Color.Blue))
        Using cnn As New SQLiteConnection("Data Source=" & file & ";Version=3")
            cnn.Open()
            ' clmColor holds R;G;B separated by semicolons. The insert below sets both clmIsSvg
            ' and clmTemplate to 1.
            Using cmd As New SQLiteCommand("CREATE TABLE tblPacks (ID INTEGER PRIMARY KEY AUTOINCREMENT, clmPackName TEXT, clmLogo BLOB, clmShell BLOB, clmIsSvg BOOLEAN, clmSerial TEXT, clmTemplate BOOLEAN, clmColor TEXT)", cnn)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SQLiteCommand(IconDetailsDDL, cnn)
                cmd.ExecuteNonQuery()
            End Using
            ' The same logo bytes go into both clmLogo and clmShell.
            Using cmd As New SQLiteCommand("INSERT INTO tblPacks (clmPackName, clmLogo, clmShell, clmIsSvg, clmSerial, clmTemplate, clmColor) VALUES (@name, @logo, @logo, 1, '', 1, '246;220;111')", cnn)
                cmd.Parameters.AddWithValue("@name", packName)
                cmd.Parameters.AddWithValue("@logo", logo)
                cmd.ExecuteNonQuery()
            End Using
            ' Each icon row uses clmPackID 1. That is the AUTOINCREMENT ID of the only tblPacks
            ' row in this new file. Titles run "Icon 0", "Icon 1" and so on, in the order of
            ' normals.
            For i As Integer = 0 To normals.Length - 1
                ' clmNormalVariables names '#main-color' as the variable to replace. The colour
                ' columns start at 246;220;111, which a later recolour overwrites.
                Using cmd As New SQLiteCommand("INSERT INTO tblIconDetails (clmPackID, clmImage, clmShell, clmLayer_1, clmLayer_3, clmNormal, clmDouble, clmTitle, clmThumb_0, clmThumb_1, clmThumb_2, clmBackMask, clmFrontMask, clmColor, clmColors, clmNormalVariables, clmDoubleVariables, clmDefaultBackColor, clmCoverTransform, clmBackTransform) VALUES (1, @logo, @logo, '', '', @normal, '', @title, '', '', '', '', '', '246;220;111', '246;220;111', '#main-color', '', '246;220;111', '', '')", cnn)
                    cmd.Parameters.AddWithValue("@logo", logo)
                    cmd.Parameters.AddWithValue("@normal", normals(i))
                    cmd.Parameters.AddWithValue("@title", "Icon " & i)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
        Return file
    End Function

    Private Shared Function TemplateSvg(shape As String) As String
        ' Both the XML comment and the shape's fill carry "main-color". The protected-pack test
        ' leaves this marker out.
        Return "<svg xmlns=""http://www.w3.org/2000/svg"" width=""256"" height=""256"" viewBox=""0 0 256 256""><!-- main-color -->" & shape & "</svg>"
    End Function

    ''' <summary>
    ''' A project file (.fip_project) with one tblProject row, as frmSaveProject stores projects.
    ''' </summary>
    Private Shared Function MakeProjectFile(title As String, password As String) As String
        Dim file As String = NewFile(title & ".fip_project")
        Using cnn As New SQLiteConnection("Data Source=" & file & ";Version=3")
            cnn.Open()
            ' clmPassword is what separates the two project tests: an empty value is a plain
            ' project, and "SERIAL-REQUIRED" is a protected one.
            Using cmd As New SQLiteCommand("CREATE TABLE tblProject(ID integer NOT NULL PRIMARY KEY AUTOINCREMENT UNIQUE,clmTitle text,clmPreview blob,clmBack blob, 'clmTemplate' Text, 'clmColor' Text, 'clmBackColor' Text, 'clmPassword' Text)", cnn)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SQLiteCommand("INSERT INTO tblProject (clmTitle, clmPreview, clmBack, clmTemplate, clmColor, clmBackColor, clmPassword) VALUES (@title, @preview, @back, 'Folder', '246;220;111', '255;255;255', @password)", cnn)
                cmd.Parameters.AddWithValue("@title", title)
                cmd.Parameters.AddWithValue("@preview", IO.File.ReadAllBytes(MakePng(title & "_preview.png", Color.Green)))
                ' Three known bytes in clmBack let the import test check that the blob arrives
                ' unchanged.
                cmd.Parameters.AddWithValue("@back", New Byte() {1, 2, 3})
                cmd.Parameters.AddWithValue("@password", password)
                cmd.ExecuteNonQuery()
            End Using
        End Using
        Return file
    End Function

    ' ---- reading db_Icons.db ----

    Private Shared Function IconTitles(packName As String) As String()
        ' The pack is matched by name through a join, and d.ID orders the titles as they were
        ' inserted. The name is passed as parameter @p0, not pasted into the SQL.
        Return Query("Select d.clmTitle From tblIconDetails d Join tblPacks p On p.ID = d.clmPackID Where p.clmPackName = @p0 Order By d.ID", packName).Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString).ToArray
    End Function

    Private Shared Function UniqueName(prefix As String) As String
        ' Eight hex characters of a GUID keep names from clashing in the shared db_Icons.db.
        ' Duplicate-name refusals then only happen where a test sets them up.
        Return prefix & " " & Guid.NewGuid.ToString("N").Substring(0, 8)
    End Function

    ' ---- driving the panels ----

    ''' <summary>
    ''' Focuses the item and raises the view's ItemClick, as a click on it does.
    ''' </summary>
    Private Shared Sub ClickItem(view As WinExplorerView, column As String, value As String)
        Focus(view, column, value)
        ' Outside code cannot raise the event, so the private ItemClickEvent delegate is read by
        ' reflection and invoked with Nothing as its arguments. If no handler is attached the
        ' delegate is Nothing, and ?. skips the call.
        Dim handler = CType(GetType(WinExplorerView).GetField("ItemClickEvent", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(view), [Delegate])
        handler?.DynamicInvoke(view, Nothing)
        ' DoEvents runs the messages the handler queued, such as loading the clicked pack's icons,
        ' before the caller asserts.
        Application.DoEvents()
    End Sub

    ' ---- Create Icon Pack: from images ----

    ''' <summary>
    ''' The images panel, as frmMain's btnCreatePackImage creates it (the class is Friend).
    ''' </summary>
    Private Shared Function NewImagesPanel() As Control
        ' The class is Friend, so it is found by its full name in the assembly that holds
        ' ucManage. Activator then calls its parameterless constructor.
        Return CType(Activator.CreateInstance(GetType(TelmeTo.ucManage).Assembly.GetType("TelmeTo.ucCreateIconPackFromImages")), Control)
    End Function

    Private Shared Sub LoadFiles(panel As Control, files As String())
        ' What the Browse button does after its dialog: the paths go to Tag, then the text shows them.
        Dim box = Find(Of DevExpress.XtraEditors.ButtonEdit)(panel, "txtFilePath")
        box.Tag = files
        ' The paths are joined with " | " only for display; the list stays in Tag.
        box.Text = Join(files, " | ")
        ' The panel handles the change before the caller counts grid rows.
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub CreatePackFromImages_ThreePngs_AddsThePackWithTheTickedIcons()
        Dim packName As String = UniqueName("Circles")
        Dim panel As Control = NewImagesPanel()
        Using Host(panel)
            LoadFiles(panel, {MakePng("red.png", Color.Red), MakePng("green.png", Color.Green), MakePng("blue.png", Color.Blue)})
            ' One grid row appears per loaded file: 3 PNGs give 3 rows.
            Assert.Equal(3, View(panel, "dgv00").RowCount)
            Click(panel, "btnSelectAll")
            ' Row 1 is green.png. Unticking it after Select All leaves red and blue, so the pack
            ' should hold exactly those two, titled by file name without extension.
            View(panel, "dgv00").SetRowCellValue(1, "clmState", False)

            Find(Of TextBox)(panel, "txtPackName").Text = packName
            ' Exactly one window, the "Operation Done" box, is expected. Any other box would show
            ' up in seen.
            Dim seen = ClickAnswering(panel, "btnCreatePack", Reply("Operation Done", DialogResult.OK))

            Assert.Single(seen)
            Assert.Equal({"red", "blue"}, IconTitles(packName))
            Dim icon As Byte() = Query("Select d.clmIcon From tblIconDetails d Join tblPacks p On p.ID = d.clmPackID Where p.clmPackName = @p0", packName).Rows(0)(0)
            ' An .ico file starts with 00 00 01 00: a reserved zero, then type 1 for an icon. So
            ' clmIcon holds real icon bytes, not the PNG.
            Assert.Equal(New Byte() {0, 0, 1, 0}, icon.Take(4).ToArray)
            ' A successful create empties the grid.
            Assert.Equal(0, View(panel, "dgv00").RowCount)
        End Using
    End Sub

    <Fact>
    Public Sub CreatePackFromImages_EmptyOrTakenName_IsRefused()
        Dim panel As Control = NewImagesPanel()
        Using Host(panel)
            LoadFiles(panel, {MakePng("red.png", Color.Red)})
            ' The pack count is taken first, so the end of the test can show that none of the
            ' three refusals added a pack.
            Dim packs As Integer = Query("Select ID From tblPacks").Rows.Count

            ' Loading files ticks no row, so this first click is refused for having no icon
            ' ticked.
            Find(Of TextBox)(panel, "txtPackName").Text = UniqueName("Nothing Ticked")
            Assert.Contains("no icon", ClickAnswering(panel, "btnCreatePack", Reply("No Icon Found", DialogResult.OK)).Single)
            Click(panel, "btnSelectAll")
            ' A name of only spaces is refused like an empty one.
            Find(Of TextBox)(panel, "txtPackName").Text = "   "
            Assert.Contains("please anter a name", ClickAnswering(panel, "btnCreatePack", Reply("No Name", DialogResult.OK)).Single)
            ' The name is taken as it is saved, trimmed.
            Find(Of TextBox)(panel, "txtPackName").Text = "My Icons "
            ' This relies on a pack named "My Icons" already being in db_Icons.db.
            Assert.Contains("already exists", ClickAnswering(panel, "btnCreatePack", Reply("Duplicate Name", DialogResult.OK)).Single)

            Assert.Equal(packs, Query("Select ID From tblPacks").Rows.Count)
            ' The refused create must not have added red to that existing pack.
            Assert.Empty(IconTitles("My Icons").Where(Function(t) t = "red"))
            ' Unlike a success, a refusal leaves the loaded row in the grid.
            Assert.Equal(1, View(panel, "dgv00").RowCount)
        End Using
    End Sub

    <Fact>
    Public Sub CreatePackFromImages_IcoAndDll_AddsTheIconsOfEveryFile()
        Dim packName As String = UniqueName("Icon Files")
        Dim panel As Control = NewImagesPanel()
        Using Host(panel)
            LoadFiles(panel, {MakeIco("tool.ico", Color.Orange), MakeDll("purple.dll", MakeIco("purple.ico", Color.Purple))})
            ' One row per file: the .ico gives one icon, and the library gives its single Win32
            ' icon.
            Assert.Equal(2, View(panel, "dgv00").RowCount)

            Click(panel, "btnSelectAll")
            Find(Of TextBox)(panel, "txtPackName").Text = packName
            ClickAnswering(panel, "btnCreatePack", Reply("Operation Done", DialogResult.OK))

            ' In this panel both icons are titled "Icon Code" plus their index, whatever file they
            ' came from.
            Assert.Equal({"Icon Code 0", "Icon Code 1"}, IconTitles(packName))
        End Using
    End Sub

    ' ---- Create Icon Pack: from other sources ----

    <Fact>
    Public Sub CreatePackFromOtherSources_IcoAndDll_AddsTheirIcons()
        Dim packName As String = UniqueName("Tools")
        ' This panel is public in TelvaLin, so it is built directly and not through reflection.
        Dim panel As New TelvaLin.ucCreateIconPackFromOtherSources
        Using Host(panel)
            LoadFiles(panel, {MakeIco("tool.ico", Color.Orange), MakeDll("purple.dll", MakeIco("purple.ico", Color.Purple))})
            Assert.Equal(2, View(panel, "dgv00").RowCount)

            Click(panel, "btnSelectAll")
            Find(Of TextBox)(panel, "txtPackName").Text = packName
            ClickAnswering(panel, "btnCreatePack", Reply("Operation Done", DialogResult.OK))

            ' Here the .ico keeps its file name as title. Only the library's icon gets the "Icon
            ' Code 1" title.
            Assert.Equal({"tool", "Icon Code 1"}, IconTitles(packName))
            ' Rows(1) is the library's icon, the second by ID. Its shell must be 16 px wide and
            ' purple at the centre pixel 8,8.
            Dim shell As Byte() = Query("Select d.clmShell From tblIconDetails d Join tblPacks p On p.ID = d.clmPackID Where p.clmPackName = @p0 Order By d.ID", packName).Rows(1)(0)
            Using img = shell.ByteToImage()
                Assert.Equal(16, img.Width)
                Assert.Equal(Color.Purple.ToArgb, CType(img, Bitmap).GetPixel(8, 8).ToArgb)
            End Using

            ' The name is taken as it is saved, trimmed.
            LoadFiles(panel, {MakeIco("tool.ico", Color.Orange)})
            ' LoadFiles replaces the grid's contents, so Select All ticks only the new tool.ico
            ' row.
            Click(panel, "btnSelectAll")
            Find(Of TextBox)(panel, "txtPackName").Text = packName & " "
            ClickAnswering(panel, "btnCreatePack", Reply("Duplicate Name", DialogResult.OK))
            ' Still one pack of that name: the trailing space did not get past the duplicate
            ' check.
            Assert.Equal(1, Query("Select ID From tblPacks Where clmPackName = @p0", packName).Rows.Count)
        End Using
    End Sub

    ' ---- Manage Icon Library ----

    ''' <summary>
    ''' A normal pack of the three PNGs, made through the images panel.
    ''' </summary>
    Private Shared Function CreateImagePack() As String
        Dim packName As String = UniqueName("Shapes")
        Dim panel As Control = NewImagesPanel()
        ' The images panel is disposed before returning, so the ucManage panel each caller creates
        ' next reads a finished pack.
        Using Host(panel)
            LoadFiles(panel, {MakePng("red.png", Color.Red), MakePng("green.png", Color.Green), MakePng("blue.png", Color.Blue)})
            Click(panel, "btnSelectAll")
            Find(Of TextBox)(panel, "txtPackName").Text = packName
            ClickAnswering(panel, "btnCreatePack", Reply("Operation Done", DialogResult.OK))
        End Using
        Return packName
    End Function

    Private Shared Function Icons(panel As TelmeTo.ucManage) As String()
        Dim v = View(panel, "gc01")
        ' These are the icon titles of the pack picked in gc00, as the icon grid gc01 shows them.
        Return Enumerable.Range(0, v.RowCount).Select(Function(i) v.GetDataRow(i)("clmText").ToString).ToArray
    End Function

    <Fact>
    Public Sub ManageIconLibrary_AddIcon_AddsTheChosenPngToThePack()
        Dim packName As String = CreateImagePack()
        Dim panel As New TelmeTo.ucManage
        Using Host(panel)
            Dim packs = View(panel, "gc00")
            ' Clicking the pack fills gc01 with its icons, so the icon buttons act on that pack.
            ClickItem(packs, "clmPackName", packName)

            ' The file dialog that btnAddIcon opens is answered with the new PNG's path.
            ClickAnswering(panel, "btnAddIcon", ChooseFile(MakePng("yellow.png", Color.Yellow)))

            ' Three icons from CreateImagePack plus the added one gives 4.
            Assert.Equal(4, Icons(panel).Length)
            ' Ordering by ID descending makes Rows(0) the icon just added.
            Dim added As DataRow = Query("Select d.clmImage, d.clmShell, d.clmIcon From tblIconDetails d Join tblPacks p On p.ID = d.clmPackID Where p.clmPackName = @p0 Order By d.ID Desc", packName).Rows(0)
            Using img = CType(added("clmImage"), Byte()).ByteToImage()
                ' clmImage is stored 128 px wide. Pixel 64,64 is the centre of the 200 px circle
                ' scaled down, so it must be yellow.
                Assert.Equal(128, img.Width)
                Assert.Equal(Color.Yellow.ToArgb, CType(img, Bitmap).GetPixel(64, 64).ToArgb)
            End Using
            ' The shell is stored at 16 px.
            Assert.Equal(16, CType(added("clmShell"), Byte()).ByteToImage().Width)
        End Using
    End Sub

    <Fact>
    Public Sub ManageIconLibrary_DeleteIcon_RemovesTheFocusedIcon()
        Dim packName As String = CreateImagePack()
        Dim panel As New TelmeTo.ucManage
        Using Host(panel)
            Dim packs = View(panel, "gc00")
            ClickItem(packs, "clmPackName", packName)
            ' With no icon focused, nothing is asked and nothing goes.
            View(panel, "gc01").FocusedRowHandle = -1
            ' No answers are scripted and an empty list is expected: the click must open no window
            ' at all.
            Assert.Empty(ClickAnswering(panel, "btnDeleteIcon"))
            Focus(View(panel, "gc01"), "clmText", "green")

            ' Yes on the "Delete Icon" question lets the delete go ahead.
            Dim seen = ClickAnswering(panel, "btnDeleteIcon", Reply("Delete Icon", DialogResult.Yes))

            Assert.Single(seen)
            Assert.Equal({"red", "blue"}, IconTitles(packName))
            ' Both the database and the grid must have dropped green, keeping the other two in
            ' order.
            Assert.Equal({"red", "blue"}, Icons(panel))
        End Using
    End Sub

    <Fact>
    Public Sub ManageIconLibrary_EditPack_SavesTheNewNameAndLogo()
        Dim packName As String = CreateImagePack()
        Dim newName As String = UniqueName("Renamed")
        Dim logo As String = MakePng("logo.png", Color.Magenta)
        Dim panel As New TelmeTo.ucManage
        Using Host(panel)
            Dim packs = View(panel, "gc00")
            ClickItem(packs, "clmPackName", packName)

            ' The answers come in the order the windows open. First the edit form comes up with
            ' the current name. Its btnOpen then opens a file dialog, answered by
            ' ChooseFile(logo), before btnApply saves.
            ClickAnswering(panel, "btnEdit",
                           OnForm(Of TelmeTo.frmNewPack)(Sub(frm)
                                                             Assert.Equal(packName, Find(Of TextBox)(frm, "TextEdit1").Text)
                                                             Find(Of TextBox)(frm, "TextEdit1").Text = newName
                                                             Click(frm, "btnOpen")
                                                             Click(frm, "btnApply")
                                                         End Sub),
                           ChooseFile(logo))

            ' The old name is gone, so the pack was renamed in place and not copied.
            Assert.False(Transactions.IsPackExists(packName))
            Dim saved As New SingleItem_Pack(Transactions.GetPackID(newName))
            Using img = saved.clmLogo.ByteToImage()
                ' The new logo is stored at 128 px and the shell at 16 px, the same sizes an added
                ' icon gets.
                Assert.Equal(128, img.Width)
                Assert.Equal(Color.Magenta.ToArgb, CType(img, Bitmap).GetPixel(64, 64).ToArgb)
            End Using
            Assert.Equal(16, saved.clmShell.ByteToImage().Width)
            ' The three icons stay with the renamed pack.
            Assert.Equal({"red", "green", "blue"}, IconTitles(newName))
            ' RowOf returns -1 for a missing row, so this checks that the pack grid shows the new
            ' name.
            Assert.NotEqual(-1, RowOf(View(panel, "gc00"), "clmPackName", newName))
        End Using
    End Sub

    <Fact>
    Public Sub ManageIconLibrary_ApplyColor_RecoloursTheSvgTemplatePack()
        Dim packName As String = UniqueName("Template Folders")
        Dim file As String = MakeSvgPackFile(packName, {TemplateSvg("<rect x=""16"" y=""48"" width=""224"" height=""176"" fill=""#main-color""/>"),
                                                        TemplateSvg("<circle cx=""128"" cy=""128"" r=""120"" fill=""#main-color""/>")})
        Dim panel As New TelmeTo.ucManage
        Using Host(panel)
            ' The file dialog is answered with the pack file, then the "Install" box with OK.
            ClickAnswering(panel, "btnInstall", ChooseFile(file), Reply("Install", DialogResult.OK))
            Dim packs = View(panel, "gc00")
            ClickItem(packs, "clmPackName", packName)
            Assert.Equal({"Icon 0", "Icon 1"}, Icons(panel))

            ' The colour is set straight on the colour control instead of through its picker.
            ' btnApply then recolours every icon of the picked pack.
            Find(Of TelmeTo.ucColorSettings)(panel, "UcColorSettings1").SelectedColor = Color.FromArgb(0, 128, 255)
            Click(panel, "btnApply")

            ' Both icons must carry the new colour, written R;G;B as "0;128;255". At 256 px, pixel
            ' 64,64 lies inside both the rect (x 16–240, y 48–224) and the circle (centre 128,
            ' radius 120). At 128 px it maps to 128,128, which is also inside both.
            Dim rows = Query("Select d.clmColor, d.clmImage From tblIconDetails d Join tblPacks p On p.ID = d.clmPackID Where p.clmPackName = @p0 Order By d.ID", packName).Rows
            Assert.Equal(2, rows.Count)
            For Each row As DataRow In rows
                Assert.Equal("0;128;255", row("clmColor"))
                Using img = CType(row("clmImage"), Byte()).ByteToImage()
                    Assert.Equal(Color.FromArgb(0, 128, 255).ToArgb, CType(img, Bitmap).GetPixel(64, 64).ToArgb)
                End Using
            Next
        End Using
    End Sub

    <Fact>
    Public Sub ManageIconLibrary_ExportDeleteInstall_BringsThePackBack()
        Dim packName As String = CreateImagePack()
        Dim file As String = NewFile(packName & ".fip_pack")
        Dim panel As New TelmeTo.ucManage
        Using Host(panel)
            Dim packs = View(panel, "gc00")
            ClickItem(packs, "clmPackName", packName)
            ' The save dialog is answered with the target path. Only the "Export" box should then
            ' appear.
            Dim seen = ClickAnswering(panel, "btnExportPack", ChooseFile(file), Reply("Export", DialogResult.OK))
            Assert.Single(seen)
            ' The exported file is read back on its own: it is valid, has no password, keeps the
            ' pack name and holds all 3 icons.
            Dim exported As New TelmeTo.IconPack(file)
            Assert.True(exported.IsValid)
            Assert.False(exported.HasPass)
            Assert.Equal(packName, exported.Pack("clmPackName"))
            Assert.Equal(3, exported.Icons.Rows.Count)

            ' The pack is clicked again so btnDeletePack acts on it.
            ClickItem(packs, "clmPackName", packName)
            ClickAnswering(panel, "btnDeletePack", Reply("Delete Pack", DialogResult.Yes))
            Assert.False(Transactions.IsPackExists(packName))
            ' The deleted pack must also leave the pack grid.
            Assert.Equal(-1, RowOf(View(panel, "gc00"), "clmPackName", packName))

            ClickAnswering(panel, "btnInstall", ChooseFile(file), Reply("Install", DialogResult.OK))
            ' Reinstalling from the export brings back all three icons in their first order.
            Assert.Equal({"red", "green", "blue"}, IconTitles(packName))
            ' The pack is picked again so gc01 reloads from the reinstalled rows.
            ClickItem(packs, "clmPackName", packName)
            Assert.Equal({"red", "green", "blue"}, Icons(panel))
        End Using
    End Sub

    <Fact>
    Public Sub ManageIconLibrary_InstallingAnInstalledPackAgain_ReplacesItsIcons()
        Dim packName As String = CreateImagePack()
        Dim file As String = NewFile(packName & ".fip_pack")
        Dim panel As New TelmeTo.ucManage
        Using Host(panel)
            Dim packs = View(panel, "gc00")
            ClickItem(packs, "clmPackName", packName)
            ClickAnswering(panel, "btnExportPack", ChooseFile(file), Reply("Export", DialogResult.OK))

            ' Because the pack is still installed, a "Duplicate Pack" question comes first; Yes
            ' replaces the pack, then "Install" confirms. So two windows are expected.
            Dim seen = ClickAnswering(panel, "btnInstall", ChooseFile(file), Reply("Duplicate Pack", DialogResult.Yes), Reply("Install", DialogResult.OK))

            Assert.Equal(2, seen.Count)
            ' One pack row, not two, and the three titles appear once each: the old icons were
            ' replaced, not added to.
            Assert.Equal(1, Query("Select ID From tblPacks Where clmPackName = @p0", packName).Rows.Count)
            Assert.Equal({"red", "green", "blue"}, IconTitles(packName))
            ' No icon row may be left with clmPackID -1 after the replace.
            Assert.Equal(0, Query("Select ID From tblIconDetails Where clmPackID = -1").Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub ManageIconLibrary_ProtectedPack_GoesToTheSerialCheckWhichRefusesIt()
        Dim packName As String = UniqueName("Premium Folders")
        ' Its SVG is ciphertext, without the "-color" of a template: a protected pack.
        Dim file As String = MakeSvgPackFile(packName, {"U2FsdGVkX1+cipherTextOfAProtectedSvg0000"})
        Dim panel As New TelmeTo.ucManage
        Dim serialBox As Boolean = False
        ' SetSetting returns the earlier value, which is restored after the panel is disposed.
        ' Meanwhile the license server setting points at LicenseServerUrl.Value.
        Dim oldUrl As String = SetSetting("LicenseServerUrl", LicenseServerUrl.Value)
        Using Host(panel)
            ' The installer form is answered first: it records whether the serial box shows,
            ' enters a serial and presses OK. Then whatever message box follows is answered. Then
            ' the installer comes back and btnSave is pressed.
            Dim seen = ClickAnswering(panel, "btnInstall", ChooseFile(file),
                                      OnForm(Of TelmeTo.frmPackInstaller)(Sub(frm)
                                                                          serialBox = Find(Of TextBox)(frm, "txtSerial").Visible
                                                                          Find(Of TextBox)(frm, "txtSerial").Text = "ABCD-1234-EFGH"
                                                                          Click(frm, "btnOK")
                                                                      End Sub),
                                      ReplyMessageBox(),
                                      OnForm(Of TelmeTo.frmPackInstaller)(Sub(frm) Click(frm, "btnSave")))

            ' The serial box was shown, a message box came up, and the pack was not installed.
            Assert.True(serialBox)
            Assert.Contains("MessageBox", seen)
            Assert.False(Transactions.IsPackExists(packName))
        End Using
        SetSetting("LicenseServerUrl", oldUrl)
    End Sub

    ' ---- Icon-merge library ----

    Private Shared Function MergePacks(panel As Control) As String()
        ' The names listed in lstPacks, as their items' ToString gives them.
        Return Find(Of ListBox)(panel, "lstPacks").Items.Cast(Of Object).Select(Function(o) o.ToString).ToArray
    End Function

    <Fact>
    Public Sub IconMergeLibrary_CreateFromTwoPngs_ListsThePackThenDeletesIt()
        Dim packName As String = UniqueName("Badges")
        Dim files As String() = {MakePng("green.png", Color.Green), MakePng("red.png", Color.Red)}
        Dim panel As New TelvaLinFolderIcon.ucIconMergeLibrary
        Using Host(panel)
            ' The pack form takes the name, and each btnAdd opens a file dialog. The two
            ' ChooseFile answers serve those dialogs in order, green then red.
            ClickAnswering(panel, "btnCreate",
                           OnForm(Of TelmeTo.frmNewIconMergePack)(Sub(frm)
                                                                      Find(Of TextBox)(frm, "txtPackName").Text = packName
                                                                      Click(frm, "btnAdd")
                                                                      Click(frm, "btnAdd")
                                                                      Click(frm, "btnOK")
                                                                  End Sub),
                           ChooseFile(files(0)), ChooseFile(files(1)))

            Assert.Contains(packName, MergePacks(panel))
            ' Selecting the pack in the list loads its icons into dgv00.
            Find(Of ListBox)(panel, "lstPacks").SelectedItem = packName
            Application.DoEvents()
            Dim items = View(panel, "dgv00")
            Assert.Equal({"green", "red"}, Enumerable.Range(0, items.RowCount).Select(Function(i) items.GetDataRow(i)("clmTitle").ToString).ToArray)
            ' The first icon's stored image keeps the green of the first chosen file.
            Assert.Equal(Color.Green.ToArgb, CType(CType(items.GetDataRow(0)("clmImage"), Byte()).ByteToImage(), Bitmap).GetPixel(24, 24).ToArgb)

            ClickAnswering(panel, "btnDelete", Reply("Delete", DialogResult.Yes))
            Assert.DoesNotContain(packName, MergePacks(panel))
            ' Deleting removes the pack's rows from tblIconMerge, not just from the list.
            Assert.Equal(0, Query("Select ID From tblIconMerge Where clmPack = @p0", packName).Rows.Count)
        End Using
    End Sub

    ''' <summary>
    ''' A plain .fim_pack with an icon per colour; allowMerge holds each icon's clmAllowMerge.
    ''' </summary>
    Private Shared Function MakeFimPack(packName As String, colors As Color(), allowMerge As Object()) As String
        ' allowMerge is Object so a test can pass DBNull.Value and leave clmAllowMerge NULL.
        Dim file As String = NewFile(packName & ".fim_pack")
        Using cnn As New SQLiteConnection("Data Source=" & file & ";Version=3")
            cnn.Open()
            Using cmd As New SQLiteCommand("CREATE TABLE tblIconMerge (ID INTEGER PRIMARY KEY AUTOINCREMENT, clmPack TEXT, clmImage BLOB, clmTitle TEXT, clmSvg TEXT, clmSerial TEXT, clmData TEXT, clmAllowMerge BOOLEAN)", cnn)
                cmd.ExecuteNonQuery()
            End Using
            For i As Integer = 0 To colors.Length - 1
                ' The title and file name come from Color.Name, so Color.Green gives "Green".
                Dim png As Byte() = IO.File.ReadAllBytes(MakePng(colors(i).Name & ".png", colors(i)))
                Using cmd As New SQLiteCommand("INSERT INTO tblIconMerge (clmPack, clmImage, clmTitle, clmSvg, clmSerial, clmData, clmAllowMerge) VALUES (@pack, @image, @title, @svg, '', '', @allow)", cnn)
                    cmd.Parameters.AddWithValue("@pack", packName)
                    cmd.Parameters.AddWithValue("@image", png)
                    cmd.Parameters.AddWithValue("@title", colors(i).Name)
                    ' clmSvg holds the PNG bytes as Base64 text.
                    cmd.Parameters.AddWithValue("@svg", Convert.ToBase64String(png))
                    cmd.Parameters.AddWithValue("@allow", allowMerge(i))
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
        Return file
    End Function

    <Fact>
    Public Sub IconMergeLibrary_AddPlainFimPack_InstallsItsIcons()
        Dim packName As String = UniqueName("Overlays")
        Dim file As String = MakeFimPack(packName, {Color.Green, Color.Blue}, {1, 1})
        Dim panel As New TelvaLinFolderIcon.ucIconMergeLibrary
        Using Host(panel)
            ClickAnswering(panel, "btnAdd", ChooseFile(file), Reply("Icon Merge", DialogResult.OK))

            Assert.Contains(packName, MergePacks(panel))
            Dim rows = Query("Select clmTitle, clmData, clmAllowMerge From tblIconMerge Where clmPack = @p0 Order By ID", packName).Rows
            Assert.Equal({"Green", "Blue"}, rows.Cast(Of DataRow).Select(Function(r) r("clmTitle").ToString).ToArray)
            ' Each icon was written with clmAllowMerge 1, read back here as True.
            Assert.True(CBool(rows(0)("clmAllowMerge")))
            ' The pack is removed afterwards, because db_Icons.db is shared by all tests of this
            ' collection.
            Transactions.tblIconMerge_BatchDelete(packName)
        End Using
    End Sub

    <Fact>
    Public Sub IconMergeLibrary_APackFileFailingHalfway_AddsNothing_AndTheNextPackIsSaved()
        Dim broken As String = UniqueName("Broken")
        Dim good As String = UniqueName("Good")
        Dim panel As New TelvaLinFolderIcon.ucIconMergeLibrary
        Using Host(panel)
            ' The second icon has no clmAllowMerge, so its save fails after the first was saved.
            Assert.Equal({"MessageBox"}, ClickAnswering(panel, "btnAdd", ChooseFile(MakeFimPack(broken, {Color.Green, Color.Blue}, {1, DBNull.Value})), ReplyMessageBox()))
            ' No rows of the broken pack stay, including the first icon saved before the failure.
            Assert.Equal(0, Query("Select ID From tblIconMerge Where clmPack = @p0", broken).Rows.Count)

            ' No transaction is left open on the shared connection: the next pack is committed.
            ClickAnswering(panel, "btnAdd", ChooseFile(MakeFimPack(good, {Color.Red}, {1})), Reply("Icon Merge", DialogResult.OK))
            ' The good pack's single icon was committed.
            Assert.Equal(1, Query("Select ID From tblIconMerge Where clmPack = @p0", good).Rows.Count)
            Transactions.tblIconMerge_BatchDelete(good)
        End Using
    End Sub

    ''' <summary>
    ''' The installer of protected .fim_packs, as ucIconMergeLibrary opens it (Icons, PackName,
    ''' HasPass): a pack name already in the icon-merge library is a duplicate.
    ''' </summary>
    <Fact>
    Public Sub IconMergeInstaller_NameInTheMergeLibrary_IsADuplicate_ANewOneGoesToTheSerialCheck()
        Dim existing As String = UniqueName("Merge Installed")
        ' A row under the name existing is put in tblIconMerge first, so the installer's duplicate
        ' check has something to find.
        Transactions.tblIconMerge_Insert(-1, existing, IO.File.ReadAllBytes(MakePng("x.png", Color.Red)), "x", "", "", "", True)
        Dim packs As Integer = Query("Select ID From tblIconMerge").Rows.Count

        ' The same script runs twice: with the name already in the merge library, and with a new
        ' name.
        For Each name In {existing, UniqueName("Merge New")}
            Dim icons As New DataTable
            For Each col In {"clmPack", "clmImage", "clmTitle", "clmSvg", "clmAllowMerge"}
                ' clmImage is a byte array, clmAllowMerge a Boolean and the rest strings, the
                ' column types the installer gets from a .fim_pack.
                icons.Columns.Add(col, If(col = "clmImage", GetType(Byte()), If(col = "clmAllowMerge", GetType(Boolean), GetType(String))))
            Next
            icons.Rows.Add(name, IO.File.ReadAllBytes(MakePng("y.png", Color.Blue)), "y", "cipher", True)
            Dim seen As List(Of String)
            ' The installer is built and shown directly, with the properties ucIconMergeLibrary
            ' would set. The Answers script wraps only this ShowDialog.
            Using installer As New TelmeTo.frmIconMergeInstaller With {.Icons = icons, .PackName = name, .HasPass = True}
                Using script As New Answers(OnForm(Of TelmeTo.frmIconMergeInstaller)(Sub(frm)
                                                                                        Find(Of TextBox)(frm, "txtSerial").Text = "ABCD-1234"
                                                                                        Click(frm, "btnOK")
                                                                                    End Sub),
                                            If(name = existing, Reply("Duplicate Pack", DialogResult.OK), ReplyMessageBox()),
                                            OnForm(Of TelmeTo.frmIconMergeInstaller)(Sub(frm) Click(frm, "btnCancel")))
                    installer.ShowDialog()
                    ' AssertAllAnswered fails if any scripted answer went unused, such as the
                    ' second installer step.
                    script.AssertAllAnswered()
                    seen = script.Seen
                End Using
            End Using
            ' Each seen entry starts with the window's title before a colon, so the first part is
            ' compared. Exactly one window is expected per name.
            Assert.Equal(If(name = existing, "Duplicate Pack", "MessageBox"), seen.Single.Split(":"c)(0))
            ' Neither the duplicate nor the refused serial adds a merge row.
            Assert.Equal(packs, Query("Select ID From tblIconMerge").Rows.Count)
        Next
        Transactions.tblIconMerge_BatchDelete(existing)
    End Sub

    ' ---- Projects ----

    Private Shared Function Projects(panel As Control) As String()
        Dim v = View(panel, "dgv00")
        Return Enumerable.Range(0, v.RowCount).Select(Function(i) v.GetDataRow(i)("clmTitle").ToString).ToArray
    End Function

    <Fact>
    Public Sub ProjectCenter_ImportExportDelete()
        Dim title As String = UniqueName("My Project")
        ' An empty password makes this an unprotected project, so import needs no serial.
        Dim file As String = MakeProjectFile(title, "")
        ' The export target is a zip archive with the .fipx_project extension.
        Dim archive As String = NewFile(title & ".fipx_project")
        Dim panel As New TelmeTo.ucProjectCenter
        Using Host(panel)
            ClickAnswering(panel, "btnImport",
                           OnForm(Of TelmeTo.frmAddProject)(Sub(frm)
                                                            ' OK before a file is chosen does nothing.
                                                            Click(frm, "btnOK")
                                                            ' The ButtonEdit's first Button child is its browse
                                                            ' button. Pressing it opens the file dialog answered
                                                            ' by ChooseFile(file).
                                                            Find(Of DevExpress.XtraEditors.ButtonEdit)(frm, "txtPath").Controls.OfType(Of Button).First.PerformClick()
                                                            Click(frm, "btnOK")
                                                        End Sub),
                           ChooseFile(file))
            Assert.Contains(title, Projects(panel))
            ' Single also checks that the import made exactly one project row of that title.
            Dim row As DataRow = Query("Select clmTemplate, clmBack, clmPassword From tblProject Where clmTitle = @p0", title).Rows.Cast(Of DataRow).Single
            Assert.Equal("Folder", row("clmTemplate"))
            ' The template and back blob come through the import unchanged.
            Assert.Equal(New Byte() {1, 2, 3}, row("clmBack"))

            Focus(View(panel, "dgv00"), "clmTitle", title)
            ' A message box after export is answered. The archive must then hold exactly one
            ' entry, the .fip_project file.
            ClickAnswering(panel, "btnExport", ChooseFile(archive), ReplyMessageBox())
            Using zip As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(archive)
                Assert.EndsWith(".fip_project", zip.EntryFileNames.Single)
            End Using
            ' Exporting again over that file replaces the archive.
            ClickAnswering(panel, "btnExport", ChooseFile(archive), ReplyMessageBox(), ReplyMessageBox())
            Using zip As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(archive)
                Assert.EndsWith(".fip_project", zip.EntryFileNames.Single)
            End Using

            Focus(View(panel, "dgv00"), "clmTitle", title)
            ' Yes on "Delete" removes the project from both the grid and tblProject.
            ClickAnswering(panel, "btnDelete", Reply("Delete", DialogResult.Yes))
            Assert.DoesNotContain(title, Projects(panel))
            Assert.Equal(0, Query("Select ID From tblProject Where clmTitle = @p0", title).Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub ProjectCenter_ProtectedProject_GoesToTheSerialCheckWhichRefusesIt()
        Dim title As String = UniqueName("Premium Project")
        ' A non-empty clmPassword marks the project as protected.
        Dim file As String = MakeProjectFile(title, "SERIAL-REQUIRED")
        Dim panel As New TelmeTo.ucProjectCenter
        Dim serialBox As Boolean = False
        Dim oldUrl As String = SetSetting("ProjectLicenseServerUrl", LicenseServerUrl.Value)
        Using Host(panel)
            Dim seen = ClickAnswering(panel, "btnImport",
                                      OnForm(Of TelmeTo.frmAddProject)(Sub(frm)
                                                                       ' The file is chosen first; the serial box is
                                                                       ' checked only after that.
                                                                       Find(Of DevExpress.XtraEditors.ButtonEdit)(frm, "txtPath").Controls.OfType(Of Button).First.PerformClick()
                                                                       serialBox = Find(Of TextBox)(frm, "txtSerial").Visible
                                                                       ' OK with an empty serial brings up the box answered
                                                                       ' by Reply("Install", …), whose text must mention
                                                                       ' the serial number. The typed serial then goes to
                                                                       ' the check, whose message box is answered next.
                                                                       ' Cancel closes the form.
                                                                       Click(frm, "btnOK")
                                                                       Find(Of TextBox)(frm, "txtSerial").Text = "ABCD-1234"
                                                                       Click(frm, "btnOK")
                                                                       Click(frm, "btnCancel")
                                                                   End Sub),
                                      ChooseFile(file),
                                      Reply("Install", DialogResult.OK),
                                      ReplyMessageBox())

            Assert.True(serialBox)
            Assert.Contains("serial number", seen(0))
            Assert.Equal("MessageBox", seen(1))
            ' The refused project appears neither in the grid nor in tblProject.
            Assert.DoesNotContain(title, Projects(panel))
            Assert.Equal(0, Query("Select ID From tblProject Where clmTitle = @p0", title).Rows.Count)
        End Using
        SetSetting("ProjectLicenseServerUrl", oldUrl)
    End Sub

End Class

Imports System.Drawing.IconLib
Imports System.Reflection
Imports System.Windows.Forms
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.WinExplorer
Imports ns0
Imports TelmeTo
Imports TelvaLin
Imports TelvaLin.Folder_Icon

''' <summary>
''' The icon tools of issue 7 (Icon Library, Any Color, Texture, From Any Source), each made as the
''' main window makes it, given a pack, colour or file made here, and applied.
''' </summary>
Public Class ToolsTests

    ''' <summary>
    ''' A folder shape in the template yellow, #F6DC6F, which is the colour variable.
    ''' </summary>
    Private Const TemplateSvg As String = "<svg xmlns=""http://www.w3.org/2000/svg"" width=""64"" height=""64""><rect x=""4"" y=""10"" width=""56"" height=""46"" fill=""#F6DC6F""/></svg>"

    Private Shared Function Find(Of T As Control)(parent As Control, name As String) As T
        Return CType(parent.Controls.Find(name, True).Single(), T)
    End Function

    Private Shared Function View(parent As Control, gridName As String) As WinExplorerView
        Return CType(Find(Of GridControl)(parent, gridName).MainView, WinExplorerView)
    End Function

    ''' <summary>
    ''' Focuses the row whose column has the value, as a click on that item does.
    ''' </summary>
    Private Shared Sub Focus(v As WinExplorerView, column As String, value As Object)
        For i = 0 To v.RowCount - 1
            If v.GetRowCellValue(i, column).ToString = value.ToString Then
                v.FocusedRowHandle = i
                Return
            End If
        Next
        Throw New Xunit.Sdk.XunitException("No row with " & column & "=" & value.ToString)
    End Sub

    Private Shared Function NewFolder() As String
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "telmeto_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(path)
        Return path
    End Function

    ''' <summary>
    ''' Deletes a test folder; an applied icon leaves it and its files read-only.
    ''' </summary>
    Private Shared Sub DeleteFolder(path As String)
        For Each f As String In Directory.GetFiles(path)
            File.SetAttributes(f, FileAttributes.Normal)
        Next
        Dim dir As New DirectoryInfo(path) With {.Attributes = FileAttributes.Directory}
        Directory.Delete(path, True)
    End Sub

    Private Shared Function Png(c As Color, size As Integer) As Byte()
        Using bmp As New Bitmap(size, size)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(c)
            End Using
            Return bmp.ToByte()
        End Using
    End Function

    Private Shared Function Ico(c As Color) As Byte()
        Return Conversions.ConvertIconByte(Conversions.ConvertImgIcon(Png(c, 64).ByteToImage())(0))
    End Function

    ''' <summary>
    ''' The icon as IconLib reads it back from a file; its 48x48 image.
    ''' </summary>
    Private Shared Function ReadBack(bytes As Byte()) As Bitmap
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "telmeto_" & Guid.NewGuid.ToString("N") & ".ico")
        IO.File.WriteAllBytes(file, bytes)
        Try
            Dim icons As New MultiIcon
            icons.Load(file)
            Assert.Equal(1, icons.Count)
            Return icons(0).Cast(Of IconImage).Single(Function(i) i.Size = New Size(48, 48)).Icon.ToBitmap
        Finally
            IO.File.Delete(file)
        End Try
    End Function

    ''' <summary>
    ''' A folder template: an SVG pack flagged as template, with one icon painted through its colour
    ''' variable.
    ''' </summary>
    Private Shared Function AddTemplatePack(name As String) As Integer
        Transactions.tblPacks_Insert(-1, name, Png(Color.Gray, 128), Png(Color.Gray, 16), True, "", True, "246;220;111")
        Dim packID As Integer = Transactions.GetPackID(name)
        Transactions.tblIconDetails_Insert(-1, packID, Nothing, Nothing, Nothing, Nothing, "", Nothing, "", Nothing,
            TemplateSvg, "", "Folder", Nothing, Nothing, Nothing, "", "", "246;220;111", "", "#F6DC6F", "", "246;220;111", "", "")
        Return packID
    End Function

    Private Shared Sub DeletePack(packID As Integer)
        Transactions.tblIconDetails_DeleteBatch(packID)
        Transactions.tblPacks_Delete(packID)
    End Sub

    ''' <summary>
    ''' Shows a tool docked in a window, as the main window's panel holds it, so that it loads.
    ''' </summary>
    Private Shared Function Host(tool As Control) As Form
        Dim f As New Form With {.Size = New Size(950, 560)}
        f.Controls.Add(tool)
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>
    ''' What the main window does with a tool: Paths holds the picked folder, the switch button is
    ''' hidden, and ChangeIcon is handled.
    ''' </summary>
    Private Shared Sub SetUpAsMainWindowDoes(tool As Object, folder As String)
        tool.Dock = DockStyle.Fill
        tool.Paths = New List(Of String)(0)
        tool.ShowSwitch = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        tool.Paths.Add(folder)
    End Sub

    <Fact>
    Public Sub IconLibrary_ApplyInTheHostForm_GivesTheFolderTheChosenIconOfTheChosenPack()
        Directory.CreateDirectory(AppSettings.SettingsPath)
        If AppSettings.MainForm Is Nothing Then AppSettings.MainForm = New frmMain
        Dim packName As String = "Library " & Guid.NewGuid.ToString("N")
        Transactions.tblPacks_Insert(-1, packName, Png(Color.Gray, 128), Png(Color.Gray, 16), False, "", False, "")
        Dim packID As Integer = Transactions.GetPackID(packName)
        Dim blue As Byte() = Ico(Color.Blue)
        Transactions.tblIconDetails_Insert(-1, packID, Png(Color.Red, 128), Nothing, Ico(Color.Red), Nothing, "", Nothing, "", Nothing, "", "", "red", "", "", "", "", "", "", "", "", "", "", "", "")
        Transactions.tblIconDetails_Insert(-1, packID, Png(Color.Blue, 128), Nothing, blue, Nothing, "", Nothing, "", Nothing, "", "", "blue", "", "", "", "", "", "", "", "", "", "", "", "")
        Dim folder As String = NewFolder()
        Dim seen As Object() = Nothing
        Dim form As New frmIconLibrary
        Try
            Dim tool As ucLibrary = Find(Of ucLibrary)(form, "UcLibrary1")
            tool.Paths = New List(Of String) From {folder}
            AddHandler tool.ChangeIcon, Sub(b, p, c1, c2) seen = {b, p, c1, c2}
            form.Show()
            Application.DoEvents()

            Focus(View(tool, "gc00"), "clmPackName", packName)
            ' What a click on that pack runs.
            GetType(ucLibrary).GetMethod("dgv00_ItemClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(tool, {Nothing, Nothing})
            Dim icons As WinExplorerView = View(tool, "gc01")
            Assert.Equal(2, icons.RowCount)
            Focus(icons, "clmName", "blue")
            Find(Of Button)(tool, "btnApply").PerformClick()

            Assert.True(form.IsDisposed)
            Assert.Equal(blue, CType(seen(0), Byte()))
            Assert.Equal(Color.Blue.ToArgb, ReadBack(CType(seen(0), Byte())).GetPixel(24, 24).ToArgb)
            Assert.Equal(packName, seen(1))
            Dim ini As String() = File.ReadAllLines(IO.Path.Combine(folder, "desktop.ini"))
            Dim iconFile As String = IO.Path.Combine(folder, ini.First(Function(l) l.StartsWith("IconResource=")).Substring(13).Replace(",0", ""))
            Assert.Equal(blue, File.ReadAllBytes(iconFile))
            Assert.Contains("Pack=" & packName, ini)
        Finally
            form.Dispose()
            DeletePack(packID)
            DeleteFolder(folder)
        End Try
    End Sub

    <Fact>
    Public Sub AnyColor_Apply_GivesTheTemplatePaintedInThePickedColour()
        Dim packName As String = "Template " & Guid.NewGuid.ToString("N")
        Dim packID As Integer = AddTemplatePack(packName)
        Dim folder As String = NewFolder()
        Dim tool As New TelvaLin.FolderIcon.ucAnyColor
        Dim seen As Object() = Nothing
        SetUpAsMainWindowDoes(tool, folder)
        AddHandler tool.ChangeIcon, Sub(b, p, c1, c2) seen = {b, p, c1, c2}
        Dim f As Form = Host(tool)
        Try
            Focus(View(tool, "gc00"), "clmPackName", packName)
            Find(Of ucColorSettings)(tool, "cpcColor").SelectedColor = Color.FromArgb(200, 30, 40)
            Find(Of Button)(tool, "btnApply").PerformClick()

            Assert.NotNull(seen)
            Assert.Equal(Color.FromArgb(200, 30, 40).ToArgb, ReadBack(CType(seen(0), Byte())).GetPixel(24, 24).ToArgb)
            Assert.Equal(packName, seen(1))
            Assert.Equal("#C81E28", seen(3))
            Assert.Equal(New List(Of String) From {folder}, AppSettings.SelectedFolders)
        Finally
            f.Dispose()
            DeletePack(packID)
            DeleteFolder(folder)
        End Try
    End Sub

    <Fact>
    Public Sub Texture_Apply_GivesTheTemplateFilledWithTheOpenedImage()
        Dim packName As String = "Template " & Guid.NewGuid.ToString("N")
        Dim packID As Integer = AddTemplatePack(packName)
        Dim folder As String = NewFolder()
        Dim texture As String = IO.Path.Combine(folder, "texture.png")
        File.WriteAllBytes(texture, Png(Color.FromArgb(20, 160, 60), 300))
        Dim tool As New ucTexture
        Dim seen As Object() = Nothing
        SetUpAsMainWindowDoes(tool, folder)
        AddHandler tool.ChangeIcon, Sub(b, p, c1, c2) seen = {b, p, c1, c2}
        Dim f As Form = Host(tool)
        Try
            Focus(View(tool, "gc00"), "clmPackName", packName)
            Find(Of Control)(tool, "txtTexture").Text = texture
            Find(Of Button)(tool, "btnApply").PerformClick()

            Assert.NotNull(seen)
            Dim icon As Bitmap = ReadBack(CType(seen(0), Byte()))
            ' Inside the template the texture shows; outside it the icon stays transparent.
            Assert.Equal(Color.FromArgb(20, 160, 60).ToArgb, icon.GetPixel(24, 24).ToArgb)
            Assert.Equal(0, icon.GetPixel(24, 1).A)
            Assert.Equal(packName, seen(1))
            Assert.Equal("texture.png", seen(3))
        Finally
            f.Dispose()
            DeletePack(packID)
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
            Find(Of Control)(tool, "txtFile").Text = source
            Assert.Equal(1, View(tool, "gc00").RowCount)
            Find(Of Button)(tool, "btnApply").PerformClick()

            Assert.NotNull(seen)
            Assert.Equal(Color.Orange.ToArgb, ReadBack(CType(seen(0), Byte())).GetPixel(24, 24).ToArgb)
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
            Assert.Null(View(tool, "gc00").GetFocusedDataRow())
        Finally
            f.Dispose()
            DeleteFolder(folder)
        End Try
    End Sub
End Class

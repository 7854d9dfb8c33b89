Imports System.Data
Imports System.Data.SQLite
Imports System.Reflection
Imports System.Windows.Forms
Imports DevExpress.XtraGrid.Views.WinExplorer
Imports TelmeTo
Imports TelvaLin
Imports TelvaLin.Folder_Icon
Imports TelvaLinFolderIcon

''' <summary>
''' The shell-menu settings (ucShellSettings, frmIconList), the colour palettes
''' (frmColorPalettes) and the folder backgrounds (ucChangeBackground), on db_Icons.db beside the
''' program. Run with MONO_IOMAP=all: the program builds its paths with "\".
''' </summary>
Public Class SettingsTests

    ''' <summary>
    ''' A pack with one icon per title; returns the pack's ID.
    ''' </summary>
    Private Shared Function NewPack(name As String, titles As String()) As Integer
        ' Each image is a solid square from Square, turned to bytes with ToByte: a blue 128-pixel
        ' logo and a blue 16-pixel shell image for the pack. Each icon gets a red 128-pixel image
        ' and a red 16-pixel shell image, so the shell table can later be checked for 16-pixel
        ' images.
        Dim pack As New SingleItem_Pack With {.clmPackName = name, .clmLogo = Square(Color.Blue, 128).ToByte, .clmShell = Square(Color.Blue, 16).ToByte}
        pack.Save()
        ' The ID is read back by the pack's name after Save, so the name must be unique in
        ' db_Icons.db; callers add a GUID tag to it.
        Dim packID As Integer = Transactions.GetPackID(name)
        For Each title As String In titles
            Dim icon As New SingleItem_IconDetails With {.clmPackID = packID, .clmTitle = title, .clmImage = Square(Color.Red, 128).ToByte, .clmShell = Square(Color.Red, 16).ToByte}
            icon.Save()
        Next
        Return packID
    End Function

    Private Shared Function IconIDs(packID As Integer) As String()
        ' IDs come back as strings in ascending ID order, which is the order NewPack saved the
        ' titles, so index 0 is the first title given; strings match the text IDs that frmIconList
        ' and AppSettings.Pack_01 to Pack_05 hold.
        Return Query("Select ID From tblIconDetails Where clmPackID=@p0 Order By ID", packID).Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray
    End Function

    ''' <summary>
    ''' Points every settings file into the folder; returns the old paths.
    ''' </summary>
    Private Shared Function MoveSettings(folder As String) As String()
        ' The nine current paths are kept in the order RestoreSettings assigns them, so handing
        ' this array back to RestoreSettings undoes the move.
        Dim old As String() = {AppSettings.SettingsPath, AppSettings.SettingsPath_Packs, AppSettings.SettingsPath_Pack_01, AppSettings.SettingsPath_Pack_02,
                               AppSettings.SettingsPath_Pack_03, AppSettings.SettingsPath_Pack_04, AppSettings.SettingsPath_Pack_05,
                               AppSettings.SettingsPath_Skin, AppSettings.SettingsShellIcon}
        ' The names line up index by index with old and with the assignments in RestoreSettings: 0
        ' is SettingsPath, then the packs list, the five pack lists, the skin and the shell
        ' database.
        Dim names As String() = {"", "Shell.mst", "Pack_01.lst", "Pack_02.lst", "Pack_03.lst", "Pack_04.lst", "Pack_05.lst", "Skin.mst", "Shell.db"}
        Dim paths As String() = names.Select(Function(n) IO.Path.Combine(folder, n)).ToArray
        ' The move reuses RestoreSettings, since it assigns any array of paths in that order.
        RestoreSettings(paths)
        Return old
    End Function

    ''' <summary>
    ''' Assignment is by position, so paths needs nine entries in MoveSettings' order; a shorter
    ''' array throws partway, after some paths have already changed.
    ''' </summary>
    Private Shared Sub RestoreSettings(paths As String())
        AppSettings.SettingsPath = paths(0)
        AppSettings.SettingsPath_Packs = paths(1)
        AppSettings.SettingsPath_Pack_01 = paths(2)
        AppSettings.SettingsPath_Pack_02 = paths(3)
        AppSettings.SettingsPath_Pack_03 = paths(4)
        AppSettings.SettingsPath_Pack_04 = paths(5)
        AppSettings.SettingsPath_Pack_05 = paths(6)
        AppSettings.SettingsPath_Skin = paths(7)
        AppSettings.SettingsShellIcon = paths(8)
    End Sub

    ''' <summary>
    ''' As a click on a pack's check box: the grid ticks the pack and raises ItemClick, whose
    ''' handler shows frmIconList; there the given icons are ticked and OK pressed.
    ''' </summary>
    Private Shared Sub TickPack(uc As TelmeTo.ucShellSettings, packID As Integer, icons As String())
        Dim packs As WinExplorerView = View(uc, "dgv00")
        ' Focus asserts the pack is listed, so a pack missing from dgv00 fails here rather than
        ' inside the handler.
        Focus(packs, "ID", packID.ToString)
        Dim handle As Integer = packs.FocusedRowHandle
        ' Setting clmSel on the focused row is the tick the check box would make before the grid
        ' raises ItemClick.
        packs.SetRowCellValue(handle, "clmSel", True)
        ' The handler is private, so it is called by reflection with the packs view as sender and
        ' an item for the focused handle; it shows frmIconList modally, so the call runs inside
        ' Answering, whose OnForm answer works on the list once it is open.
        Answering(Sub() GetType(TelmeTo.ucShellSettings).GetMethod("dgv01_ItemClick", BindingFlags.NonPublic Or BindingFlags.Instance).
                      Invoke(uc, {packs, New WinExplorerViewItemClickEventArgs(New WinExplorerItemViewInfo(handle, False))}),
                  OnForm(Of frmIconList)(Sub(list)
                                             For Each row As DataRow In list.IconDataTable.Rows
                                                 ' A row is ticked only if its ID is in icons, so
                                                 ' every icon not given ends up unticked, whatever
                                                 ' the list showed.
                                                 row("clmSel") = icons.Contains(CStr(row("ID")))
                                             Next
                                             list.Check()
                                             Click(list, "btnOK")
                                         End Sub))
    End Sub

    <Fact>
    Public Sub ShellSettings_SavesTwoPacks_AndLoadSettingsReadsThemBack()
        ' A fresh folder means the test starts with no settings files; the old paths go back in
        ' Finally.
        Dim old As String() = MoveSettings(NewFolder())
        Dim tag As String = Guid.NewGuid.ToString("N")
        Dim packA As Integer = NewPack("Shell A " & tag, {"a1", "a2", "a3"})
        Dim packB As Integer = NewPack("Shell B " & tag, {"b1", "b2"})
        Dim iconsA As String() = IconIDs(packA), iconsB As String() = IconIDs(packB)
        Try
            Dim uc As New TelmeTo.ucShellSettings
            Dim saved As Integer = 0
            ' Saved is counted so the test can check that one click on btnSave raises it once.
            AddHandler uc.Saved, Sub() saved += 1
            ' Load finds no settings yet: it creates them, empty.
            Using Host(uc)
                ' An empty Pack_05 file shows that Load created the settings files empty.
                Assert.Equal("", File.ReadAllText(AppSettings.SettingsPath_Pack_05))

                ' Pack A is ticked first and B second, and the asserts below expect that order to
                ' set their places: A becomes Pack_01 and section 1, B Pack_02 and section 2.
                TickPack(uc, packA, {iconsA(0), iconsA(2)})
                TickPack(uc, packB, {iconsB(1)})
                Click(uc, "btnSave")
                Assert.Equal(1, saved)
            End Using

            ' LoadSettings reads the files btnSave wrote back into AppSettings; the pack IDs
            ' compare as strings because the settings hold text.
            AppSettings.LoadSettings()
            Assert.Equal({CStr(packA), CStr(packB)}, AppSettings.ShellIconPacks)
            Assert.Equal({iconsA(0), iconsA(2)}, AppSettings.Pack_01)
            Assert.Equal({iconsB(1)}, AppSettings.Pack_02)
            ' Only two packs were ticked, so the third pack list stays empty.
            Assert.Empty(AppSettings.Pack_03)

            ' tblShell holds the chosen icons, 16x16, numbered by their pack's place in the menu.
            Using cnn As New SQLiteConnection("Data Source=" & AppSettings.SettingsShellIcon & ";Version=3")
                Dim rows As New DataTable
                Using da As New SQLiteDataAdapter("Select clmSection, clmImage From tblShell Order By ID", cnn)
                    da.Fill(rows)
                End Using
                ' Worked through: A's two chosen icons give two rows with section 1, and B's one
                ' icon gives a row with section 2, so {1, 1, 2} in ID order; CLng is used because
                ' SQLite returns integers as 64-bit values.
                Assert.Equal({1L, 1L, 2L}, rows.Rows.Cast(Of DataRow).Select(Function(r) CLng(r("clmSection"))).ToArray)
                ' A width of 16 shows that the 16-pixel shell image was stored, not the 128-pixel
                ' one.
                Assert.Equal(16, CType(rows.Rows(0)("clmImage"), Byte()).ByteToImage().Width)
            End Using
        Finally
            ' Cleanup runs even when an assert fails; DeletePack removes the pack's icon rows and
            ' then the pack.
            DeletePack(packA)
            DeletePack(packB)
            RestoreSettings(old)
        End Try
    End Sub

    ''' <summary>
    ''' The table has the columns frmIconList reads, with IDs 11, 12 and 13 and clmSel left unset,
    ''' so the form itself decides what is ticked.
    ''' </summary>
    Private Shared Function IconTable() As DataTable
        Dim icons As New DataTable
        icons.Columns.Add("ID", GetType(Long))
        icons.Columns.Add("clmTitle", GetType(String))
        icons.Columns.Add("clmImage", GetType(Byte()))
        icons.Columns.Add("clmNormal", GetType(String))
        icons.Columns.Add("clmColor", GetType(String))
        icons.Columns.Add("clmSel", GetType(Boolean))
        For Each id As Integer In {11, 12, 13}
            ' An SVG icon (clmNormal) takes a colour and a title.
            icons.Rows.Add(id, "Icon " & id, Square(Color.Gold, 48).ToByte, "<svg xmlns=""http://www.w3.org/2000/svg""/>", "246;220;111")
        Next
        Return icons
    End Function

    <Fact>
    Public Sub IconList_ReturnsTheTickedIDs_LedByTheColourEntry()
        Dim icons As DataTable = IconTable()
        ' Icons starts with a colour entry, "r;g;b|title", followed by the IDs to tick; here red
        ' titled Old, then ID 12.
        Using frm As New frmIconList With {.IconDataTable = icons, .Icons = {"255;0;0|Old", "12"}}
            Dim shown As String = Nothing
            Answering(Sub() Assert.Equal(DialogResult.OK, frm.ShowDialog()),
                      OnForm(Of frmIconList)(Sub(f)
                                                 Dim colour As TelmeTo.ucColorSettings = Find(Of TelmeTo.ucColorSettings)(frm, "cpeColor")
                                                 Dim title As TextBox = Find(Of TextBox)(frm, "TextEdit1")
                                                 ' shown records what the form loaded: whether the
                                                 ' picker shows pure red, the title text, and clmSel
                                                 ' for the three rows; with only 12 given, that is
                                                 ' False,True,False.
                                                 shown = String.Format("{0}|{1}|{2}", colour.SelectedColor.ToArgb = Color.FromArgb(255, 0, 0).ToArgb, title.Text,
                                                                       String.Join(",", icons.Rows.Cast(Of DataRow).Select(Function(r) r("clmSel"))))
                                                 ' Row 2 is ID 13, ticked the same way a user would;
                                                 ' Check is called before OK, as TickPack does.
                                                 icons.Rows(2)("clmSel") = True
                                                 frm.Check()
                                                 colour.SelectedColor = Color.FromArgb(10, 20, 30)
                                                 title.Text = "Work"
                                                 Click(frm, "btnOK")
                                             End Sub))
            Assert.Equal("True|Old|False,True,False", shown)
            ' The result leads with the rebuilt colour entry, "10;20;30|Work", followed by the
            ' ticked IDs in row order, 12 and 13.
            Assert.Equal({"10;20;30|Work", "12", "13"}, frm.Icons)
        End Using
    End Sub

    <Fact>
    Public Sub IconList_Cancel_KeepsTheGivenIcons()
        Using frm As New frmIconList With {.IconDataTable = IconTable(), .Icons = {"12"}}
            ' btnSave on this form ends the dialog with Cancel, as the assert requires, and Icons
            ' keeps the array it was given.
            Answering(Sub() Assert.Equal(DialogResult.Cancel, frm.ShowDialog()), OnForm(Of frmIconList)(Sub(f) Click(f, "btnSave")))
            Assert.Equal({"12"}, frm.Icons)
        End Using
    End Sub

    <Fact>
    Public Sub Palette_GainsAndLosesAColour_AndSelectedColorIsThePick()
        Dim title As String = "Palette " & Guid.NewGuid.ToString("N")
        Dim palette As New SingleItem_Colors With {.clmTitle = title, .clmColors = "10;20;30", .clmImage = New Bitmap(106, 16).ToByte}
        palette.Save()
        ' The palette's ID is found by its unique title, because Save does not return it.
        Dim id As Integer = CInt(Query("Select ID From tblColors Where clmTitle=@p0", title).Rows(0)(0))
        ' stored queries the database on each call, so the asserts see what the form wrote rather
        ' than what it shows.
        Dim stored As Func(Of String) = Function() CStr(Query("Select clmColors From tblColors Where ID=@p0", id).Rows(0)(0))
        Try
            Using frm As New TelmeTo.frmColorPalettes With {.ShowInTaskbar = False}
                frm.Show()
                Dim cb As DevExpress.XtraEditors.ImageComboBoxEdit = Find(Of DevExpress.XtraEditors.ImageComboBoxEdit)(frm, "cbPalettes")
                ' The combo item whose Value is the palette's ID is selected; Single fails if that
                ' ID is listed more or fewer times than once.
                cb.SelectedIndex = Enumerable.Range(0, cb.Properties.Items.Count).Single(Function(i) CInt(CType(cb.Properties.Items(i), DevExpress.XtraEditors.Controls.ImageComboBoxItem).Value) = id)

                ' The list shows the stored palette.
                Dim list As TelvaLin.ColorPicker.ColorListBox = Find(Of TelvaLin.ColorPicker.ColorListBox)(frm, "clbColors")
                Assert.Equal({Color.FromArgb(10, 20, 30).ToArgb}, list.Items.Cast(Of Color).Select(Function(c) c.ToArgb).ToArray)

                Find(Of DevExpress.XtraEditors.ColorPickEdit)(frm, "cpeColor").Color = Color.FromArgb(200, 100, 50)
                Find(Of Button)(frm, "btnAddColor").PerformClick()
                ' Adding 200;100;50 appends it on its own line, so the stored text becomes
                ' "10;20;30" & vbCrLf & "200;100;50".
                Assert.Equal("10;20;30" & vbCrLf & "200;100;50", stored())
                Assert.Equal(2, list.Items.Count)

                ' Removing asks first.
                list.SelectedIndex = 0
                ' Removing waits on a "Delete" box; Answering fails unless that box appears and
                ' takes Yes, after which only the second colour is left.
                ClickAnswering(frm, "btnRemoveIcon", Reply("Delete", DialogResult.Yes))
                Assert.Equal("200;100;50", stored())

                ' A pick in the palette's table is the form's SelectedColor.
                Dim picked As New List(Of Color)
                AddHandler frm.SelectedColorChanged, Sub(c) picked.Add(c)
                Dim table As TelvaLin.ColorPicker.ColorTable = Find(Of TelvaLin.ColorPicker.ColorPickerCtrl)(frm, "cpcColors").m_colorTable
                ' Selecting the last colour in the table must set the form's SelectedColor and
                ' raise SelectedColorChanged exactly once with that colour.
                table.SelectedIndex = table.Colors.Length - 1
                Assert.Equal(table.Colors.Last(), frm.SelectedColor)
                Assert.Equal({table.Colors.Last()}, picked.ToArray)
            End Using
            ' The next opening restores the palette picked last.
            Using frm As New TelmeTo.frmColorPalettes With {.ShowInTaskbar = False}
                frm.Show()
                Dim item = Find(Of DevExpress.XtraEditors.ImageComboBoxEdit)(frm, "cbPalettes").SelectedItem
                Assert.Equal(id, CInt(CType(item, DevExpress.XtraEditors.Controls.ImageComboBoxItem).Value))
            End Using
        Finally
            ' Deletion runs in Finally, so the palette row goes even if an assert fails; the check
            ' after it runs only when no exception was thrown.
            Call New SingleItem_Colors(id).Delete()
        End Try
        Assert.Equal(0, Query("Select ID From tblColors Where ID=@p0", id).Rows.Count)
    End Sub

    <Fact>
    Public Sub ChangeBackground_InTheMainWindow_WritesTheAveFolderSection_IntoThePathBarsFolder()
        Dim folder As String = NewFolder()
        ' A desktop.ini that is there already keeps its attributes.
        File.WriteAllText(IO.Path.Combine(folder, "desktop.ini"), "[.ShellClassInfo]" & vbCrLf)
        ' The desktop.ini is made read-only first, so the asserts at the end can show that writing
        ' the section kept that attribute.
        File.SetAttributes(IO.Path.Combine(folder, "desktop.ini"), FileAttributes.ReadOnly)
        Dim main As frmMain = Start()
        Try
            Find(Of ucPath)(main, "ucSelectedPath").Path = folder
            ' What a click on "From ..." of the main window's background menu runs.
            GetType(frmMain).GetMethod("btnBackgroundFromFile_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main, {Nothing, EventArgs.Empty})
            Application.DoEvents()
            Dim uc = CType(Find(Of Control)(main, "pnlObjects").Controls(0), TelvaLin.FolderIcon.ucChangeBackground)
            Dim changed As Integer = 0
            AddHandler uc.ChangeBackground, Sub() changed += 1
            ' A red 40-pixel square, so its centre pixel, (20, 20), can be checked in the written
            ' file.
            Find(Of DevExpress.XtraEditors.PictureEdit)(uc, "pbImage").Image = Square(Color.Red, 40)
            Find(Of CheckBox)(uc, "chkShadowedText").Checked = True
            ' No window opens: a "Select a folder first." fails the test.
            ClickAnswering(uc, "btnApply")
            Assert.Equal(1, changed)
        Finally
            ' The main window is disposed before the files are read, even when a step fails.
            [Stop](main)
        End Try

        Assert.True(File.GetAttributes(IO.Path.Combine(folder, "desktop.ini")).HasFlag(FileAttributes.ReadOnly))
        Dim ini As String() = File.ReadAllLines(IO.Path.Combine(folder, "desktop.ini"))
        Assert.Contains("[AveFolder]", ini)
        Assert.Contains("Recursive=0", ini)
        Assert.Contains("ShadowedText=1", ini)
        ' The image is written into the folder, and the section points at it.
        Dim image As String = ini.Single(Function(l) l.StartsWith("IconArea_Image=")).Substring("IconArea_Image=".Length)
        Assert.Equal(Color.Red.ToArgb, CType(File.ReadAllBytes(image).ByteToImage(), Bitmap).GetPixel(20, 20).ToArgb)
    End Sub

    <Fact>
    Public Sub ChangeBackground_WithoutAnExistingFolder_AsksForOne_AndWritesNothing()
        ' A random name under the temp folder, so the path is one that does not exist.
        Dim missing As String = IO.Path.Combine(IO.Path.GetTempPath(), "telmeto_missing_" & Guid.NewGuid.ToString("N"))
        Dim old As List(Of String) = AppSettings.SelectedFolders
        AppSettings.SelectedFolders = New List(Of String) From {missing}
        Try
            Using uc As New TelvaLin.FolderIcon.ucChangeBackground
                Dim changed As Integer = 0
                AddHandler uc.ChangeBackground, Sub() changed += 1
                Find(Of DevExpress.XtraEditors.PictureEdit)(uc, "pbImage").Image = Square(Color.Red, 40)
                ' The "Change Background" box must appear and take OK, because Answering fails if
                ' an answer goes unused.
                ClickAnswering(uc, "btnApply", Reply("Change Background", DialogResult.OK))
                Assert.Equal(0, changed)
            End Using
            ' The tool neither raised ChangeBackground nor created the missing folder.
            Assert.False(Directory.Exists(missing))
        Finally
            ' SelectedFolders is shared through AppSettings, so the saved list goes back even if
            ' the test fails.
            AppSettings.SelectedFolders = old
        End Try
    End Sub

End Class

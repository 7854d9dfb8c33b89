Imports System.Data
Imports System.Data.SQLite
Imports System.Reflection
Imports System.Windows.Forms
Imports DevExpress.XtraGrid.Views.WinExplorer
Imports TelvaLin
Imports TelvaLin.Folder_Icon
Imports _TelvaLinFolderIcon

''' <summary>
''' Issue 9: the shell-menu settings (ucShellSettings, frmIconList), the colour palettes
''' (frmColorPalettes) and the folder backgrounds (ucChangeBackground), on db_Icons.db beside the
''' program. Run with MONO_IOMAP=all: the program builds its paths with "\".
''' </summary>
Public Class SettingsTests

    Private Shared ReadOnly DbFile As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(Transactions).Assembly.Location), "db_Icons.db")

    Private Shared Function NewFolder() As String
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "telmeto_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(path)
        Return path
    End Function

    Private Shared Function Square(c As Color, size As Integer) As Bitmap
        Dim bmp As New Bitmap(size, size)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(c)
        End Using
        Return bmp
    End Function

    Private Shared Function FindControl(Of T As Control)(parent As Control, name As String) As T
        Return CType(parent.Controls.Find(name, True).Single(), T)
    End Function

    Private Shared Function FindButton(parent As Control, result As DialogResult) As Button
        For Each c As Control In parent.Controls
            If TypeOf c Is Button AndAlso CType(c, Button).DialogResult = result Then Return CType(c, Button)
            Dim found As Button = FindButton(c, result)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' While a modal window runs, a timer of the UI thread hands the first open form that matches
    ''' to the action (once).
    ''' </summary>
    Private Shared Function WhenShown(match As Func(Of Form, Boolean), action As Action(Of Form)) As Timer
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 Dim frm As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) match(f))
                                 If frm Is Nothing Then Exit Sub
                                 tmr.Stop()
                                 action(frm)
                             End Sub
        tmr.Start()
        Return tmr
    End Function

    Private Shared Function Query(sql As String, value As Object) As List(Of Object)
        Using cnn As New SQLiteConnection("Data Source=" & DbFile & ";Version=3")
            cnn.Open()
            Using cmd As New SQLiteCommand(sql, cnn)
                cmd.Parameters.AddWithValue("@v", value)
                Using rd = cmd.ExecuteReader()
                    Dim values As New List(Of Object)
                    While rd.Read()
                        values.Add(rd(0))
                    End While
                    Return values
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' A pack with one icon per title; returns the pack's ID.
    ''' </summary>
    Private Shared Function NewPack(name As String, titles As String()) As Integer
        Dim pack As New SingleItem_Pack With {.clmPackName = name, .clmLogo = Square(Color.Blue, 128).ToByte, .clmShell = Square(Color.Blue, 16).ToByte}
        pack.Save()
        Dim packID As Integer = Transactions.GetPackID(name)
        For Each title As String In titles
            Dim icon As New SingleItem_IconDetails With {.clmPackID = packID, .clmTitle = title, .clmImage = Square(Color.Red, 128).ToByte, .clmShell = Square(Color.Red, 16).ToByte}
            icon.Save()
        Next
        Return packID
    End Function

    Private Shared Function IconIDs(packID As Integer) As String()
        Return Query("Select ID From tblIconDetails Where clmPackID=@v Order By ID", packID).Select(Function(v) CStr(v)).ToArray
    End Function

    ''' <summary>
    ''' Points every settings file into the folder; returns the old paths.
    ''' </summary>
    Private Shared Function MoveSettings(folder As String) As String()
        Dim old As String() = {AppSettings.SettingsPath, AppSettings.SettingsPath_Packs, AppSettings.SettingsPath_Pack_01, AppSettings.SettingsPath_Pack_02,
                               AppSettings.SettingsPath_Pack_03, AppSettings.SettingsPath_Pack_04, AppSettings.SettingsPath_Pack_05,
                               AppSettings.SettingsPath_Skin, AppSettings.SettingsShellIcon}
        Dim names As String() = {"", "Shell.mst", "Pack_01.lst", "Pack_02.lst", "Pack_03.lst", "Pack_04.lst", "Pack_05.lst", "Skin.mst", "Shell.db"}
        Dim paths As String() = names.Select(Function(n) IO.Path.Combine(folder, n)).ToArray
        RestoreSettings(paths)
        Return old
    End Function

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
        Dim view As WinExplorerView = CType(FindControl(Of DevExpress.XtraGrid.GridControl)(uc, "dgv00").MainView, WinExplorerView)
        Dim handle As Integer = Enumerable.Range(0, view.RowCount).Single(Function(i) CInt(view.GetDataRow(i)("ID")) = packID)
        view.FocusedRowHandle = handle
        view.SetRowCellValue(handle, "clmSel", True)
        Using WhenShown(Function(f) TypeOf f Is frmIconList,
                        Sub(f)
                            Dim list As frmIconList = CType(f, frmIconList)
                            For Each row As DataRow In list.IconDataTable.Rows
                                row("clmSel") = icons.Contains(CStr(row("ID")))
                            Next
                            list.Check()
                            FindControl(Of Button)(list, "btnOK").PerformClick()
                        End Sub)
            GetType(TelmeTo.ucShellSettings).GetMethod("dgv01_ItemClick", BindingFlags.NonPublic Or BindingFlags.Instance).
                Invoke(uc, {view, New WinExplorerViewItemClickEventArgs(New WinExplorerItemViewInfo(handle, False))})
        End Using
    End Sub

    <Fact>
    Public Sub ShellSettings_SavesTwoPacks_AndLoadSettingsReadsThemBack()
        Dim old As String() = MoveSettings(NewFolder())
        Dim tag As String = Guid.NewGuid.ToString("N")
        Dim packA As Integer = NewPack("Shell A " & tag, {"a1", "a2", "a3"})
        Dim packB As Integer = NewPack("Shell B " & tag, {"b1", "b2"})
        Dim iconsA As String() = IconIDs(packA), iconsB As String() = IconIDs(packB)
        Try
            Using frm As New Form With {.ShowInTaskbar = False, .Size = New Size(600, 400)}
                Dim uc As New TelmeTo.ucShellSettings With {.Dock = DockStyle.Fill}
                Dim saved As Integer = 0
                AddHandler uc.Saved, Sub() saved += 1
                frm.Controls.Add(uc)
                ' Load finds no settings yet: it creates them, empty.
                frm.Show()
                Assert.Equal("", File.ReadAllText(AppSettings.SettingsPath_Pack_05))

                TickPack(uc, packA, {iconsA(0), iconsA(2)})
                TickPack(uc, packB, {iconsB(1)})
                FindControl(Of Button)(uc, "btnSave").PerformClick()
                Assert.Equal(1, saved)
            End Using

            AppSettings.LoadSettings()
            Assert.Equal({CStr(packA), CStr(packB)}, AppSettings.ShellIconPacks)
            Assert.Equal({iconsA(0), iconsA(2)}, AppSettings.Pack_01)
            Assert.Equal({iconsB(1)}, AppSettings.Pack_02)
            Assert.Empty(AppSettings.Pack_03)

            ' tblShell holds the chosen icons, 16x16, numbered by their pack's place in the menu.
            Using cnn As New SQLiteConnection("Data Source=" & AppSettings.SettingsShellIcon & ";Version=3")
                Dim rows As New DataTable
                Using da As New SQLiteDataAdapter("Select clmSection, clmImage From tblShell Order By ID", cnn)
                    da.Fill(rows)
                End Using
                Assert.Equal({1L, 1L, 2L}, rows.Rows.Cast(Of DataRow).Select(Function(r) CLng(r("clmSection"))).ToArray)
                Assert.Equal(16, CType(rows.Rows(0)("clmImage"), Byte()).ByteToImage().Width)
            End Using
        Finally
            For Each packID As Integer In {packA, packB}
                Transactions.tblIconDetails_DeleteBatch(packID)
                Call New SingleItem_Pack(packID).Delete()
            Next
            RestoreSettings(old)
        End Try
    End Sub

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
        Using frm As New frmIconList With {.IconDataTable = icons, .Icons = {"255;0;0|Old", "12"}}
            Dim shown As String = Nothing
            Using WhenShown(Function(f) f Is frm,
                            Sub(f)
                                Dim colour As TelmeTo.ucColorSettings = FindControl(Of TelmeTo.ucColorSettings)(frm, "cpeColor")
                                Dim title As TextBox = FindControl(Of TextBox)(frm, "TextEdit1")
                                shown = String.Format("{0}|{1}|{2}", colour.SelectedColor.ToArgb = Color.FromArgb(255, 0, 0).ToArgb, title.Text,
                                                      String.Join(",", icons.Rows.Cast(Of DataRow).Select(Function(r) r("clmSel"))))
                                icons.Rows(2)("clmSel") = True
                                frm.Check()
                                colour.SelectedColor = Color.FromArgb(10, 20, 30)
                                title.Text = "Work"
                                FindControl(Of Button)(frm, "btnOK").PerformClick()
                            End Sub)
                Assert.Equal(DialogResult.OK, frm.ShowDialog())
            End Using
            Assert.Equal("True|Old|False,True,False", shown)
            Assert.Equal({"10;20;30|Work", "12", "13"}, frm.Icons)
        End Using
    End Sub

    <Fact>
    Public Sub IconList_Cancel_KeepsTheGivenIcons()
        Using frm As New frmIconList With {.IconDataTable = IconTable(), .Icons = {"12"}}
            Using WhenShown(Function(f) f Is frm, Sub(f) FindControl(Of Button)(frm, "btnSave").PerformClick())
                Assert.Equal(DialogResult.Cancel, frm.ShowDialog())
            End Using
            Assert.Equal({"12"}, frm.Icons)
        End Using
    End Sub

    <Fact>
    Public Sub Palette_GainsAndLosesAColour_AndSelectedColorIsThePick()
        Dim title As String = "Palette " & Guid.NewGuid.ToString("N")
        Dim palette As New SingleItem_Colors With {.clmTitle = title, .clmColors = "10;20;30", .clmImage = New Bitmap(106, 16).ToByte}
        palette.Save()
        Dim id As Integer = CInt(CLng(Query("Select ID From tblColors Where clmTitle=@v", title).Single()))
        Dim stored As Func(Of String) = Function() CStr(Query("Select clmColors From tblColors Where ID=@v", id).Single())
        Try
            Using frm As New TelmeTo.frmColorPalettes With {.ShowInTaskbar = False}
                frm.Show()
                Dim cb As DevExpress.XtraEditors.ImageComboBoxEdit = FindControl(Of DevExpress.XtraEditors.ImageComboBoxEdit)(frm, "cbPalettes")
                cb.SelectedIndex = Enumerable.Range(0, cb.Properties.Items.Count).Single(Function(i) CInt(CType(cb.Properties.Items(i), DevExpress.XtraEditors.Controls.ImageComboBoxItem).Value) = id)

                ' The list shows the stored palette.
                Dim list As TelvaLin.ColorPicker.ColorListBox = FindControl(Of TelvaLin.ColorPicker.ColorListBox)(frm, "clbColors")
                Assert.Equal({Color.FromArgb(10, 20, 30).ToArgb}, list.Items.Cast(Of Color).Select(Function(c) c.ToArgb).ToArray)

                FindControl(Of DevExpress.XtraEditors.ColorPickEdit)(frm, "cpeColor").Color = Color.FromArgb(200, 100, 50)
                FindControl(Of Button)(frm, "btnAddColor").PerformClick()
                Assert.Equal("10;20;30" & vbCrLf & "200;100;50", stored())
                Assert.Equal(2, list.Items.Count)

                ' Removing asks first.
                list.SelectedIndex = 0
                Using WhenShown(Function(f) f.Text = "Delete", Sub(f) FindButton(f, DialogResult.Yes).PerformClick())
                    FindControl(Of Button)(frm, "btnRemoveIcon").PerformClick()
                End Using
                Assert.Equal("200;100;50", stored())

                ' A pick in the palette's table is the form's SelectedColor.
                Dim picked As New List(Of Color)
                AddHandler frm.SelectedColorChanged, Sub(c) picked.Add(c)
                Dim table As TelvaLin.ColorPicker.ColorTable = FindControl(Of TelvaLin.ColorPicker.ColorPickerCtrl)(frm, "cpcColors").m_colorTable
                table.SelectedIndex = table.Colors.Length - 1
                Assert.Equal(table.Colors.Last(), frm.SelectedColor)
                Assert.Equal({table.Colors.Last()}, picked.ToArray)
            End Using
        Finally
            Call New SingleItem_Colors(id).Delete()
        End Try
        Assert.Empty(Query("Select ID From tblColors Where ID=@v", id))
    End Sub

    <Fact>
    Public Sub ChangeBackground_WritesTheAveFolderSection_IntoTheFoldersDesktopIni()
        Dim folder As String = NewFolder()
        Using uc As New TelvaLin.FolderIcon.ucChangeBackground
            Dim changed As Integer = 0
            AddHandler uc.ChangeBackground, Sub() changed += 1
            uc.Paths = New List(Of String) From {folder}
            FindControl(Of DevExpress.XtraEditors.PictureEdit)(uc, "pbImage").Image = Square(Color.Red, 40)
            FindControl(Of CheckBox)(uc, "chkShadowedText").Checked = True
            FindControl(Of Button)(uc, "btnApply").PerformClick()
            Assert.Equal(1, changed)
        End Using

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
        Dim missing As String = IO.Path.Combine(IO.Path.GetTempPath(), "telmeto_missing_" & Guid.NewGuid.ToString("N"))
        Dim old As List(Of String) = AppSettings.SelectedFolders
        AppSettings.SelectedFolders = New List(Of String) From {missing}
        Try
            Using uc As New TelvaLin.FolderIcon.ucChangeBackground
                Dim changed As Integer = 0
                AddHandler uc.ChangeBackground, Sub() changed += 1
                FindControl(Of DevExpress.XtraEditors.PictureEdit)(uc, "pbImage").Image = Square(Color.Red, 40)
                Dim asked As Boolean = False
                Using WhenShown(Function(f) f.Text = "Change Background",
                                Sub(f)
                                    asked = True
                                    FindButton(f, DialogResult.OK).PerformClick()
                                End Sub)
                    FindControl(Of Button)(uc, "btnApply").PerformClick()
                End Using
                Assert.True(asked)
                Assert.Equal(0, changed)
            End Using
            Assert.False(Directory.Exists(missing))
        Finally
            AppSettings.SelectedFolders = old
        End Try
    End Sub

End Class

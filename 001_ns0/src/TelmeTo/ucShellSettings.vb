Imports System.IO
Imports System.Data.SQLite

Namespace TelmeTo
''' <summary>
''' The settings of the Explorer context menu: which icon packs it offers (up to five, one per
''' Pack_0N.lst in the order they were ticked) and which icons of each (picked in frmIconList).
''' Save writes them through AppSettings and raises Saved.
''' </summary>
Public Class ucShellSettings

    ''' <summary>
    ''' Raised after Save has written the settings.
    ''' </summary>
    Public Event Saved()

    ''' <summary>
    ''' The ticked packs (tblPacks IDs as text), in menu order.
    ''' </summary>
    Private ReadOnly _Packs As New List(Of String)
    ''' <summary>
    ''' The icon list of each ticked pack, as frmIconList returns it: icon IDs, led by a
    ''' "R;G;B|title" entry when the pack takes a colour.
    ''' </summary>
    Private ReadOnly _Icons As New Dictionary(Of String, String())

    ''' <summary>
    ''' All packs, with a clmSel column for the tick.
    ''' </summary>
    Private _PackTable As DataTable

    Private Sub ucShellSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CreateMissingFiles()
        AppSettings.LoadSettings()

        _PackTable = DataAccess.GetData(DataAccess.dtPacks)
        _PackTable.Columns.Add("clmSel", GetType(Boolean))
        For Each row As DataRow In _PackTable.Rows
            row("clmSel") = False
        Next

        ' Shell.mst lists the packs in menu order; line N goes with Pack_0N.lst. Packs that no
        ' longer exist are dropped.
        Dim lists As String()() = {AppSettings.Pack_01, AppSettings.Pack_02, AppSettings.Pack_03, AppSettings.Pack_04, AppSettings.Pack_05}
        For i As Integer = 0 To Math.Min(AppSettings.ShellIconPacks.Length, 5) - 1
            Dim id As String = AppSettings.ShellIconPacks(i).Trim
            Dim found As DataRow() = _PackTable.Select("ID = " & Val(id))
            If id = "" OrElse found.Length = 0 OrElse _Packs.Contains(id) Then Continue For
            found(0)("clmSel") = True
            _Packs.Add(id)
            _Icons(id) = lists(i).Where(Function(s) s.Trim <> "").ToArray
        Next

        dgv00.DataSource = _PackTable
    End Sub

    ''' <summary>
    ''' A first run finds no settings: the folder, the empty lists and the empty skin are created,
    ''' and Shell.db gets tblShell from Shell.sql beside the program.
    ''' </summary>
    Private Sub CreateMissingFiles()
        Directory.CreateDirectory(AppSettings.SettingsPath)
        For Each _Name As String In {AppSettings.SettingsPath_Packs, AppSettings.SettingsPath_Pack_01, AppSettings.SettingsPath_Pack_02,
                                     AppSettings.SettingsPath_Pack_03, AppSettings.SettingsPath_Pack_04, AppSettings.SettingsPath_Pack_05,
                                     AppSettings.SettingsPath_Skin}
            If Not File.Exists(_Name) Then File.WriteAllText(_Name, "")
        Next
        Using S_Con As New SQLiteConnection("Data Source=" & AppSettings.SettingsShellIcon & ";Version=3")
            S_Con.Open()
            Using CMD As New SQLiteCommand(File.ReadAllText(Path.Combine(My.Application.Info.DirectoryPath, "Shell.sql")), S_Con)
                CMD.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' A click on a pack's check box ticks or unticks it (the grid has already flipped clmSel);
    ''' a click elsewhere on the item only focuses it. A newly ticked pack asks for its icons.
    ''' </summary>
    Private Sub dgv01_ItemClick(sender As Object, e As DevExpress.XtraGrid.Views.WinExplorer.WinExplorerViewItemClickEventArgs) Handles dgv01.ItemClick
        Dim row As DataRow = dgv01.GetFocusedDataRow()
        If row Is Nothing OrElse CBool(row("clmSel")) = e.ItemInfo.IsChecked Then Exit Sub
        Dim id As String = CStr(row("ID"))

        If CBool(row("clmSel")) Then
            If _Packs.Count >= 5 Then
                row("clmSel") = False
                msgLimit.Show()
            ElseIf Not ChooseIcons(row) Then
                row("clmSel") = False
            End If
        Else
            _Packs.Remove(id)
            _Icons.Remove(id)
        End If
    End Sub

    ''' <summary>
    ''' Picks again the icons of the focused pack, which must be ticked.
    ''' </summary>
    Private Sub btnIcons_Click(sender As Object, e As EventArgs) Handles btnIcons.Click
        Dim row As DataRow = dgv01.GetFocusedDataRow()
        If row Is Nothing OrElse Not CBool(row("clmSel")) Then Exit Sub
        ChooseIcons(row)
    End Sub

    ''' <summary>
    ''' Shows the pack's icons in frmIconList, with the pack's current choice ticked. OK stores the
    ''' new choice (adding the pack to the menu if it was not there) and returns True.
    ''' </summary>
    Private Function ChooseIcons(_Pack As DataRow) As Boolean
        Dim id As String = CStr(_Pack("ID"))
        Dim icons As DataTable = DataAccess.GetData(DataAccess.dtIconDetails, "clmPackID=" & CInt(_Pack("ID")))
        ' frmIconList reads the first row, so a pack without icons cannot be offered.
        If icons.Rows.Count = 0 Then
            msgNoIcons.Show()
            Return False
        End If
        icons.Columns.Add("clmSel", GetType(Boolean))

        Using frm As New frmIconList
            frm.IconDataTable = icons
            If _Icons.ContainsKey(id) Then frm.Icons = _Icons(id)
            If frm.ShowDialog() <> DialogResult.OK Then Return False
            If Not _Packs.Contains(id) Then _Packs.Add(id)
            _Icons(id) = frm.Icons
        End Using
        Return True
    End Function

    ''' <summary>
    ''' Writes Shell.mst (the pack IDs) and Pack_01..05.lst (each pack's icon list; the unused ones
    ''' empty), then refills tblShell with each chosen icon's image under its pack's number (1-5).
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim lists As String()() = New String(4)() {}
        For i As Integer = 0 To 4
            lists(i) = If(i < _Packs.Count, _Icons(_Packs(i)), New String() {})
        Next
        AppSettings.ShellIconPacks = _Packs.ToArray
        AppSettings.Pack_01 = lists(0)
        AppSettings.Pack_02 = lists(1)
        AppSettings.Pack_03 = lists(2)
        AppSettings.Pack_04 = lists(3)
        AppSettings.Pack_05 = lists(4)
        AppSettings.SaveMySettings()

        AppSettings.ClearShellTable()
        For i As Integer = 0 To _Packs.Count - 1
            ' The colour entry ("R;G;B|title") is not an icon.
            For Each iconID As String In lists(i).Where(Function(s) Not s.Contains("|"))
                Dim icon As DataRow = DataAccess.GetDataRowByID(DataAccess.dtIconDetails.TableName, CInt(iconID))
                If icon Is Nothing OrElse IsDBNull(icon("clmImage")) Then Continue For
                AppSettings.AddIconToShell(i + 1, CType(icon("clmImage"), Byte()).ByteToImage)
            Next
        Next

        RaiseEvent Saved()
    End Sub
End Class
End Namespace

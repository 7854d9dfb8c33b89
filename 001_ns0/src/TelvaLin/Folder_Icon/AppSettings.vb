Imports System.IO
Imports System.Data.SQLite
Imports System.Text

Namespace TelvaLin.Folder_Icon
Public Module AppSettings
    Public MyHardWareID As String = SystemID(True, False, False, True, False, False)

    ''' <summary>
    ''' The hardware fingerprint of this machine. Each switch adds
    ''' one part the machine offers: machine name, processor count, operating system, network (MAC)
    ''' address, size of the program's drive, processor architecture. The parts are hashed with
    ''' SHA-256 into a stable string of five groups of four hex digits, e.g. "1A2B-3C4D-5E6F-7A8B-9C0D".
    ''' </summary>
    Public Function SystemID(ByVal _MachineName As Boolean, ByVal _ProcessorCount As Boolean, ByVal _OperatingSystem As Boolean,
                             ByVal _MacAddress As Boolean, ByVal _DriveSize As Boolean, ByVal _Architecture As Boolean) As String
        Dim parts As New List(Of String)(capacity:=0)
        If _MachineName Then parts.Add(Environment.MachineName)
        If _ProcessorCount Then parts.Add(Environment.ProcessorCount.ToString)
        If _OperatingSystem Then parts.Add(Environment.OSVersion.Platform.ToString)
        If _MacAddress Then
            ' The lowest real network card address, so the choice does not depend on card order.
            Dim nic = Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces().
                Select(Function(n) n.GetPhysicalAddress().ToString).
                Where(Function(a) a.Trim("0"c) <> "").OrderBy(Function(a) a).FirstOrDefault()
            parts.Add(If(nic, ""))
        End If
        If _DriveSize Then parts.Add(New DriveInfo(Path.GetPathRoot(AppDomain.CurrentDomain.BaseDirectory)).TotalSize.ToString)
        If _Architecture Then parts.Add(Runtime.InteropServices.RuntimeInformation.OSArchitecture.ToString)

        Using sha As System.Security.Cryptography.SHA256 = System.Security.Cryptography.SHA256.Create()
            Dim hash As String = BitConverter.ToString(sha.ComputeHash(Encoding.UTF8.GetBytes(Join(parts.ToArray, "|")))).Replace("-", "")
            Return String.Join("-", Enumerable.Range(0, 5).Select(Function(i) hash.Substring(i * 4, 4)))
        End Using
    End Function

    Public SelectedFolders As New List(Of String)
    Public FontList As New List(Of String)
    ''' <summary>
    ''' The trailing backslash lets the file names below be appended directly.
    ''' </summary>
    Public SettingsPath As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\TelvaLin (Brightleaf Studio)\TelmeTo\"
    Public SettingsPath_Packs As String = SettingsPath & "Shell.mst"
    Public SettingsPath_Pack_01 As String = SettingsPath & "Pack_01.lst"
    Public SettingsPath_Pack_02 As String = SettingsPath & "Pack_02.lst"
    Public SettingsPath_Pack_03 As String = SettingsPath & "Pack_03.lst"
    Public SettingsPath_Pack_04 As String = SettingsPath & "Pack_04.lst"
    Public SettingsPath_Pack_05 As String = SettingsPath & "Pack_05.lst"
    Public SettingsPath_Skin As String = SettingsPath & "Skin.mst"
    Public SettingsShellIcon As String = SettingsPath & "Shell.db"

    Public ShellIconPacks() As String
    Public Pack_01() As String
    Public Pack_02() As String
    Public Pack_03() As String
    Public Pack_04() As String
    Public Pack_05() As String
    Public Skin As String

    Public Sub LoadSettings()
        ' Every file must already exist; a missing one throws, and the later ones stay unloaded.
        ShellIconPacks = File.ReadAllLines(SettingsPath_Packs)
        Pack_01 = File.ReadAllLines(SettingsPath_Pack_01)
        Pack_02 = File.ReadAllLines(SettingsPath_Pack_02)
        Pack_03 = File.ReadAllLines(SettingsPath_Pack_03)
        Pack_04 = File.ReadAllLines(SettingsPath_Pack_04)
        Pack_05 = File.ReadAllLines(SettingsPath_Pack_05)
        Skin = File.ReadAllText(SettingsPath_Skin)
    End Sub

    Public Sub SaveMySettings()
        ' The pack list is written as UTF-16 with a byte order mark while the other files use the
        ' default UTF-8, so LoadSettings reads each one correctly by detecting the encoding.
        File.WriteAllLines(SettingsPath_Packs, ShellIconPacks, Encoding.Unicode)
        File.WriteAllLines(SettingsPath_Pack_01, Pack_01)
        File.WriteAllLines(SettingsPath_Pack_02, Pack_02)
        File.WriteAllLines(SettingsPath_Pack_03, Pack_03)
        File.WriteAllLines(SettingsPath_Pack_04, Pack_04)
        File.WriteAllLines(SettingsPath_Pack_05, Pack_05)

        File.WriteAllText(SettingsPath_Skin, Skin)
    End Sub

    Public Sub ClearShellTable()
        Using S_Con As New SQLiteConnection("Data Source=" & SettingsShellIcon & ";Version=3")
            S_Con.Open()
            ' Removes every row, not only one section's icons.
            Using CMD As New SQLiteCommand("Delete From tblShell", S_Con)
                CMD.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Public Sub AddIconToShell(ByVal _Sec As Integer, ByVal _img As Image)
        _img = Utilities.ResizeImage(_img, New Size(16, 16), True)
        ' This query is only used to get the table's column layout into S_DT; Rows.Add then fills
        ' the columns in order: ID (left to the database), section, image as PNG bytes.
        Using S_Con As New SQLiteConnection("Data Source=" & SettingsShellIcon & ";Version=3"), S_DA As New SQLiteDataAdapter("Select * From tblShell Where ID=-1", S_Con), S_DT As New DataTable
            S_DA.Fill(S_DT)
            S_DT.Rows.Add(Nothing, _Sec, _img.ToByte)
            ' The builder goes first: its Dispose still reaches the adapter.
            Using S_CMD As New SQLiteCommandBuilder(S_DA)
                S_DA.InsertCommand = S_CMD.GetInsertCommand
                S_DA.DeleteCommand = S_CMD.GetDeleteCommand
                S_DA.UpdateCommand = S_CMD.GetUpdateCommand
                S_DA.Update(S_DT)
            End Using
        End Using
    End Sub

    Public MainForm As frmMain
    Public TrayForm As frmNotify
End Module
End Namespace

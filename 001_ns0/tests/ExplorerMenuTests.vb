Imports System.Windows.Forms
Imports TelvaLin.Folder_Icon
Imports TelmeTo
Imports FolderIconMaker

''' <summary>
''' The Explorer menu (002_WelbeVan) driving TelmeTo: the menu's click writes Command.mst_cmd,
''' TelmeTo's tray form turns it into the tool chooser, and Random Color gives folders their icons.
''' </summary>
Public Class ExplorerMenuTests

    Private Shared ReadOnly CommandFile As String = AppSettings.SettingsPath & "Command.mst_cmd"

    ''' <summary>
    ''' WelbeVan looks for a process named TelmeTo; a copy of sleep under that name is one.
    ''' </summary>
    Private Shared Function StartProcessNamedTelmeTo() As Process
        Dim exe As String = IO.Path.Combine(NewFolder(), "TelmeTo")
        File.Copy("/bin/sleep", exe)
        Process.Start("chmod", "+x """ & exe & """").WaitForExit()
        Return Process.Start(exe, "60")
    End Function

    ''' <summary>
    ''' The example's steps: hand the paths in, ask CanShowMenu, get the menu and click its item.
    ''' </summary>
    Private Shared Function ClickMenu(ParamArray paths As String()) As Boolean
        Return ClickMenu(New WelbeVan.WelbeVan, paths)
    End Function

    ''' <summary>
    ''' The same steps on an extension Explorer keeps from an earlier right-click.
    ''' </summary>
    Private Shared Function ClickMenu(extension As WelbeVan.WelbeVan, paths As String()) As Boolean
        extension.SelectedItemPaths = paths
        If Not extension.QueryCanShowMenu() Then Return False
        CType(extension.QueryCreateMenu().Items(0), ToolStripMenuItem).PerformClick()
        Return True
    End Function

    <Fact>
    Public Sub MenuClick_WithTelmeToRunning_WritesCursorAndBothPaths()
        Dim a As String = NewFolder(), b As String = NewFolder()
        Directory.CreateDirectory(AppSettings.SettingsPath)
        File.Delete(CommandFile)
        Using running As Process = StartProcessNamedTelmeTo()
            Try
                ' A right-click on another folder first: the file names only this selection.
                Dim extension As New WelbeVan.WelbeVan
                Assert.True(ClickMenu(extension, {NewFolder()}))
                Assert.True(ClickMenu(extension, {a, b}))
            Finally
                running.Kill()
            End Try
        End Using

        Dim lines As String() = File.ReadAllLines(CommandFile)
        File.Delete(CommandFile)
        Assert.Matches("^-?\d+;-?\d+$", lines(0))
        Assert.Equal(New String() {a, b}, lines.Skip(1).ToArray())
    End Sub

    <Fact>
    Public Sub MenuClick_NoSelection_ShowsNoMenu()
        Assert.False(ClickMenu())
    End Sub

    <Fact>
    Public Sub ReadCommandFile_OpensSwitchToWithBothPathsAtTheCursor()
        Dim a As String = NewFolder(), b As String = NewFolder()
        Directory.CreateDirectory(AppSettings.SettingsPath)
        File.WriteAllText(CommandFile, "120;340" & vbCrLf & a & vbCrLf & b)

        Using tray As New frmNotify
            tray.ReadCommandFile()
        End Using

        Dim chooser As frmSwitchTo = Application.OpenForms.OfType(Of frmSwitchTo)().Single()
        Try
            Assert.Equal(New String() {a, b}, chooser.Paths.ToArray())
            Assert.Equal(New Point(120, 340), chooser.Location)
            Assert.Equal(New String() {a, b}, AppSettings.SelectedFolders.ToArray())
            Assert.False(File.Exists(CommandFile))
        Finally
            chooser.Close()
        End Try
    End Sub

    <Fact>
    Public Sub RandomChange_GivesBothFoldersAnIconOfTheChosenPack()
        Dim a As String = NewFolder(), b As String = NewFolder()
        Using f As New frmRandomChange
            f.Paths = New List(Of String) From {a, b}
            f.Show()
            Focus(View(f, "gc00"), "clmPackName", ShippedTemplates)
            Click(f, "btnOK")
        End Using

        Dim colours As New List(Of String)
        For Each folder In {a, b}
            Dim ini As String() = File.ReadAllLines(IO.Path.Combine(folder, "desktop.ini"))
            Dim iconName As String = ini.First(Function(l) l.StartsWith("IconResource=")).Substring(13).Replace(",0", "")
            Assert.True(File.Exists(IO.Path.Combine(folder, iconName)))
            Assert.Contains("Pack=" & ShippedTemplates, ini)
            colours.Add(ini.First(Function(l) l.StartsWith("Code_1=")))
            Assert.Matches("^Code_1=#[0-9A-F]{6}$", colours.Last)
        Next
        ' Each folder gets its own random colour.
        Assert.NotEqual(colours(0), colours(1))
    End Sub
End Class

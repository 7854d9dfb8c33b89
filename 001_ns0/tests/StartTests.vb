Imports System.Drawing.IconLib
Imports System.Reflection
Imports System.Windows.Forms
Imports TelmeTo
Imports TelvaLin.Folder_Icon

''' <summary>
''' The start (tray form, then the main window), picking a folder in the main window's tree, the
''' Windows Icons tool and the path bar's Remove Icon button.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub Start_ThenPickingAFolderInTheTree_SetsThePathBarAndTheHostedToolsPaths()
        ' The tree starts at the home folder, so the folder to pick is made there first.
        Dim folder As String = NewFolder(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile))
        ' Start creates the settings folder and the tray form, then shows the main window without
        ' running a message loop.
        Dim main As frmMain = Start()
        Try
            Assert.Same(main, AppSettings.MainForm)
            Assert.True(main.Visible)
            Assert.False(AppSettings.TrayForm.Visible)

            Dim tree As TreeView = Find(Of ExpTreeLib.ExpTree)(main, "ExpTree1").Controls.OfType(Of TreeView).Single()
            ' The node is looked up by the folder's name among the children of the first root
            ' node, so exactly one child must carry that name.
            tree.SelectedNode = tree.Nodes(0).Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = IO.Path.GetFileName(folder))

            Assert.Equal(folder, Find(Of ucPath)(main, "ucSelectedPath").Path)
            Dim hosted As Object = Find(Of Control)(main, "pnlObjects").Controls(0)
            ' The hosted tool is late-bound, so its Paths is read without knowing its type; it
            ' must hold just the picked folder.
            Assert.Equal(New List(Of String) From {folder}, CType(hosted.Paths, List(Of String)))
        Finally
            [Stop](main)
            DeleteFolder(folder)
        End Try
    End Sub

    <Fact>
    Public Sub ChangeIcon_WithNoFolderPicked_ShowsMsgPathAndWritesNothing()
        Dim main As frmMain = Start()
        Try
            Find(Of ucPath)(main, "ucSelectedPath").Path = ""
            ' The files in the settings folder are listed before the call, so the assert
            ' afterwards can show that nothing was added.
            Dim before As String() = Directory.GetFiles(AppSettings.SettingsPath)

            ' ChangeIcon runs with an empty path and must show an "Apply Icon" box, which takes
            ' OK; Answering returns that box's text.
            Dim seen = Answering(Sub() main.ChangeIcon(Ico(Color.Gray), "", "", ""), Reply("Apply Icon", DialogResult.OK))

            Assert.Contains("To apply the folder icon, please select the folder path.", seen.Single)
            Assert.Equal(before, Directory.GetFiles(AppSettings.SettingsPath))
        Finally
            [Stop](main)
        End Try
    End Sub

    <Fact>
    Public Sub WindowsIcons_Apply_GivesTheFolderTheFirstIconOfWin10Dll_AndThePathBarShowsIt()
        Dim folder As String = NewFolder()
        Dim main As frmMain = Start()
        Try
            Find(Of ucPath)(main, "ucSelectedPath").Path = folder
            ' What a click on "Windows Icons" in the main window's menu runs.
            GetType(frmMain).GetMethod("btnWindowsIcons_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main, {Nothing, EventArgs.Empty})
            Application.DoEvents()
            Dim tool As ucWindowsIcons = CType(Find(Of Control)(main, "pnlObjects").Controls(0), ucWindowsIcons)
            Assert.Equal(New List(Of String) From {folder}, tool.Paths)

            Find(Of Button)(tool, "btnApply").PerformClick()

            Dim ini As String() = File.ReadAllLines(IO.Path.Combine(folder, "desktop.ini"))
            ' "IconResource=" is 13 characters long; dropping ",0" leaves the icon's file name,
            ' which is resolved against the folder.
            Dim iconFile As String = IO.Path.Combine(folder, ini.First(Function(l) l.StartsWith("IconResource=")).Substring(13).Replace(",0", ""))
            Dim library As New MultiIcon
            library.Load(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(frmMain).Assembly.Location), "Win10.dll"))
            Using ms As New MemoryStream
                library(0).Save(ms)
                ' The first icon of Win10.dll is saved to bytes, and the applied icon file must
                ' match those bytes exactly.
                Assert.Equal(ms.ToArray, File.ReadAllBytes(iconFile))
            End Using

            Dim shown As Image = Find(Of PictureBox)(main, "pbIcon").Image
            ' The path bar's image must equal the icon file drawn at 48 by 48.
            Assert.Equal(Utilities.ToByte(New Icon(iconFile, 48, 48).ToBitmap), Utilities.ToByte(shown))
        Finally
            [Stop](main)
            DeleteFolder(folder)
        End Try
    End Sub

    <Fact>
    Public Sub PathBar_RemoveIcon_DeletesTheFoldersIconAndDesktopIni()
        Dim folder As String = NewFolder()
        Dim main As frmMain = Start()
        Try
            Dim bar As ucPath = Find(Of ucPath)(main, "ucSelectedPath")
            bar.Path = folder
            main.ChangeIcon(Ico(Color.Gray), "", "", "")
            ' Applying an icon leaves two files in the folder, the icon and desktop.ini, and the
            ' path bar's image is kept for comparison after removal.
            Assert.Equal(2, Directory.GetFiles(folder).Length)
            Dim withIcon As Byte() = Utilities.ToByte(Find(Of PictureBox)(bar, "pbIcon").Image)

            Find(Of Button)(bar, "btnRemoveIcon").PerformClick()

            ' After Remove Icon the folder holds no files, and the path bar shows a different
            ' image.
            Assert.Empty(Directory.GetFiles(folder))
            Assert.NotEqual(withIcon, Utilities.ToByte(Find(Of PictureBox)(bar, "pbIcon").Image))
        Finally
            [Stop](main)
            DeleteFolder(folder)
        End Try
    End Sub

End Class

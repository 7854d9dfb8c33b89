Imports System.IO

Namespace TelvaLin.FolderIcon
''' <summary>
''' Makes any image the background of the selected folders: the image is written into the folder
''' and BackgroundController points the folder's desktop.ini [AveFolder] section at it.
''' </summary>
Public Class ucChangeBackground

    Public Event Close()
    ''' <summary>
    ''' Raised when the background is set.
    ''' </summary>
    Public Event ChangeBackground()

    ''' <summary>
    ''' The folders to change: in the main window, the folder its path bar shows (from the opening
    ''' on, as the path bar changes). frmChangeBackground leaves it empty and gives the folders in
    ''' AppSettings.SelectedFolders.
    ''' </summary>
    Public Property Paths As New List(Of String)

    Private Sub ucChangeBackground_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If TypeOf ParentForm Is frmMain Then Paths = New List(Of String) From {CType(ParentForm, frmMain).ucSelectedPath.Path}
    End Sub

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
        pbImage.LoadImage()
    End Sub

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        If pbImage.Image Is Nothing Then
            msgImage.Show()
        ElseIf ApplyBackground(Paths, pbImage.Image, chkRecursive.Checked, chkShadowedText.Checked) Then
            RaiseEvent ChangeBackground()
        Else
            msgPath.Show()
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        RaiseEvent Close()
    End Sub

    ''' <summary>
    ''' Writes the image as a PNG into each folder (named from the time, as the folder icons are)
    ''' and replaces the folder's [AveFolder] section with one that points at it. The folders are
    ''' _Paths when given, else AppSettings.SelectedFolders; False when none of them exists.
    ''' </summary>
    Friend Shared Function ApplyBackground(_Paths As List(Of String), _Image As Image, _Recursive As Boolean, _ShadowedText As Boolean) As Boolean
        If _Paths IsNot Nothing AndAlso _Paths.Count > 0 Then AppSettings.SelectedFolders = _Paths
        Dim folders As List(Of String) = AppSettings.SelectedFolders.Where(Function(f) f <> "" AndAlso Directory.Exists(f)).ToList
        If folders.Count = 0 Then Return False

        Dim bytes As Byte() = _Image.ToByte
        For Each folder As String In folders
            Dim img As String = folder & "\" & DateAndTime.Now.ToString("yyyy_MM_dd_HH_mm_ss") & ".png"
            File.WriteAllBytes(img, bytes)
            BackgroundController.RemoveBackGround(folder)
            BackgroundController.SetBackground(folder, img, If(_Recursive, "1", "0"), If(_ShadowedText, "1", "0"))
        Next
        Return True
    End Function
End Class
End Namespace

' Frames a merge control. Its caption gets " -» " plus the first path's name. A ChangeIcon event
' writes the bytes to the selected folders in list order, then to the settings path, before
' closing.
Namespace TelmeTo
Public Class frmIconMerege
    Private Sub frmIconMerege_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = AppSettings.MainForm.Icon
        Try
            Me.Text = Me.Text & " -» " & FileIO.FileSystem.GetName(UcIconMerge1.Paths.First)
        Catch

        End Try
    End Sub

    Private Sub ucIconMerge1_Close() Handles UcIconMerge1.Close
        Me.Close()
    End Sub
    Private Sub ucIconMerge1_ChangeIcon(BytArray As Byte(), Title As String, Info As String, Tip As String) Handles UcIconMerge1.ChangeIcon
        ' The index runs from 0 to Count - 1, so an empty list makes no calls here.
        For i = 0 To AppSettings.SelectedFolders.Count - 1
            Call ChangeFolderIcon(AppSettings.SelectedFolders(i), BytArray, False, Title, Info, Tip)
        Next
        Call ChangeFolderIcon(AppSettings.SettingsPath, BytArray, True, Title, Info, Tip)
        Me.Close()
    End Sub
End Class
End Namespace

' Shows a library control in its own window, with the main form's icon and a caption built from
' the name of the first entry in Paths. A chosen icon goes to each selected folder with the flag
' False and to the settings path with True.
Namespace TelmeTo
Public Class frmIconLibrary
    Private Sub frmIconLibrary_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = AppSettings.MainForm.Icon
        Try
            Me.Text = Me.Text & " -» " & FileIO.FileSystem.GetName(UcLibrary1.Paths.First)
        Catch

        End Try
    End Sub
    Private Sub ucLibrary1_Close() Handles UcLibrary1.Close
        Me.Close()
    End Sub
    Private Sub ucLibrary1_ChangeIcon(BytArray As Byte(), Title As String, Info As String, Tip As String) Handles UcLibrary1.ChangeIcon
        For i = 0 To AppSettings.SelectedFolders.Count - 1
            Call ChangeFolderIcon(AppSettings.SelectedFolders(i), BytArray, False, Title, Info, Tip)
        Next
        Call ChangeFolderIcon(AppSettings.SettingsPath, BytArray, True, Title, Info, Tip)
        ' The window closes only after all folders have been processed.
        Me.Close()
    End Sub
End Class
End Namespace

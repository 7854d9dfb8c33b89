' Wraps a user control in a dialog whose caption shows the name of the first path. ChangeIcon
' pushes the chosen icon bytes to the selected folders, then to the settings path, and closes the
' form.
Namespace TelmeTo
Public Class frmCustomSource
    Private Sub frmCustomSource_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = AppSettings.MainForm.Icon
        Try
            Me.Text = Me.Text & " -» " & FileIO.FileSystem.GetName(UcFrom1.Paths.First)
        Catch

        End Try
    End Sub

    Private Sub UcFrom1_Close() Handles UcFrom1.Close
        Me.Close()
    End Sub
    Private Sub UcFrom1_ChangeIcon(BytArray As Byte(), Title As String, Info As String, Tip As String) Handles UcFrom1.ChangeIcon
        ' An empty selection skips the loop, but the settings path is still updated.
        For i = 0 To AppSettings.SelectedFolders.Count - 1
            Call ChangeFolderIcon(AppSettings.SelectedFolders(i), BytArray, False, Title, Info, Tip)
        Next
        Call ChangeFolderIcon(AppSettings.SettingsPath, BytArray, True, Title, Info, Tip)
        Me.Close()
    End Sub
End Class
End Namespace

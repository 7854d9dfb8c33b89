' Dialog around an icon control. Close only dismisses it, while ChangeIcon applies the received
' bytes, title, info and tip to each selected folder and finally to the settings path, passing
' True only for that last call.
Namespace TelmeTo
Public Class frmIconFactory
    Private Sub ucIconFactory1_Close() Handles UcIconFactory1.Close
        Me.Close()
    End Sub
    Private Sub ucIconFactory1_ChangeIcon(BytArray As Byte(), Title As String, Info As String, Tip As String) Handles UcIconFactory1.ChangeIcon
        For i = 0 To AppSettings.SelectedFolders.Count - 1
            Call ChangeFolderIcon(AppSettings.SelectedFolders(i), BytArray, False, Title, Info, Tip)
        Next
        Call ChangeFolderIcon(AppSettings.SettingsPath, BytArray, True, Title, Info, Tip)
        ' Close comes after both steps, so the dialog stays open if either call throws.
        Me.Close()
    End Sub

    Private Sub frmIconFactory_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = AppSettings.MainForm.Icon
        Try
            Me.Text = Me.Text & " -» " & FileIO.FileSystem.GetName(UcIconFactory1.Paths.First)
        Catch

        End Try
    End Sub
End Class
End Namespace

' Hosts a texture control. Its ChangeIcon event applies the icon bytes to each selected folder,
' then to the settings path with the flag True, and closes the window. Its Close event only closes
' the window.
Namespace TelmeTo
Public Class frmTexture

    Private Sub ucTexture1_ChangeIcon(BytArray As Byte(),
                                      Title As String,
                                      Info As String,
                                      Tip As String) Handles UcTexture1.ChangeIcon
        ' An exception stops the remaining calls and skips Close, so the form stays open. The
        ' empty catch discards the error.
        Try
            For i = 0 To AppSettings.SelectedFolders.Count - 1
                Call ChangeFolderIcon(AppSettings.SelectedFolders(i), BytArray, False, Title, Info, Tip)
            Next
            Call ChangeFolderIcon(AppSettings.SettingsPath, BytArray, True, Title, Info, Tip)
            Me.Close()
        Catch
        End Try
    End Sub
    Private Sub ucTexture1_Close() Handles UcTexture1.Close
        Me.Close()
    End Sub

    Private Sub frmTexture_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = AppSettings.MainForm.Icon
        Try
            Me.Text = Me.Text & " -» " & FileIO.FileSystem.GetName(UcTexture1.Paths.First)
        Catch

        End Try
    End Sub
End Class
End Namespace

' Dialog for the colour control: when it raises ChangeIcon, the icon is applied to every selected
' folder and then to the settings path, and the form closes with OK; a plain Close leaves no
' result.
Namespace TelvaLin.FolderIcon
Public Class frmAnyColor
    Private Sub frmAnyColor_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Icon = My.Resources.ColorWheel
        Try
            ' First throws when Paths is empty, and the empty catch then leaves the title
            ' unchanged.
            Me.Text = Me.Text & " -» " & FileIO.FileSystem.GetName(UcAnyColor1.Paths.First)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub UcAnyColor1_Close() Handles UcAnyColor1.Close
        Me.Close()
    End Sub

    Private Sub UcAnyColor1_ChangeIcon(_Icon As Byte(), _Pack As String, _Code_1 As String, _Code_2 As String) Handles UcAnyColor1.ChangeIcon
        For n = 0 To AppSettings.SelectedFolders.Count - 1
            ChangeFolderIcon(AppSettings.SelectedFolders.Item(n), _Icon, False, _Pack, _Code_1, _Code_2)
        Next
        ' The settings path gets True, unlike the folders.
        ChangeFolderIcon(AppSettings.SettingsPath, _Icon, True, _Pack, _Code_1, _Code_2)
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub frmAnyColor_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.BringToFront()
        Me.Activate()
    End Sub

End Class
End Namespace

' Dialog hosting two background controls: either control's Close shuts the form without a result,
' while ChangeBackground shuts it with OK, so the caller can tell an applied change from a cancel.
Namespace TelvaLin.FolderIcon
Public Class frmChangeBackground

    Private Sub UcChangeBackGroundLib1_Close() Handles UcChangeBackGroundLib1.Close
        Me.Close()
    End Sub

    Private Sub UcChangeBackground1_Close() Handles UcChangeBackground1.Close
        Me.Close()
    End Sub

    Private Sub frmChangeBackground_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Icon = My.Resources.imageBackground
        ' First throws if no folder is selected, so load needs at least one.
        Me.TextEdit1.Text = AppSettings.SelectedFolders.First

    End Sub

    Private Sub UcChangeBackGroundLib1_ChangeBackGround() Handles UcChangeBackGroundLib1.ChangeBackGround
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub UcChangeBackground1_ChangeBackground() Handles UcChangeBackground1.ChangeBackground
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
End Namespace

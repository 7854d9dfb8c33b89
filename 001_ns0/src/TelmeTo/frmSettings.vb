' Window hosting a shell settings control; it takes the resource icon on load and closes once the
' control reports a save.
Namespace TelmeTo
Public Class frmSettings
    Private Sub frmSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.Icon
    End Sub

    Private Sub UcShellSettings1_Saved() Handles UcShellSettings1.Saved
        Me.Close()
    End Sub
End Class
End Namespace

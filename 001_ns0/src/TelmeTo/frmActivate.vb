Namespace TelmeTo
''' <summary>
''' The activation dialog (LicenseFront.ShowMessage): asks for a licence key and hands it to the
''' licence library, which accepts or refuses it. An accepted key closes the form with OK. Trial
''' opens the trial entry (frmTrial).
''' </summary>
Public Class frmActivate

    Private Sub frmActivate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.Icon
    End Sub

    Private Sub btnActivate_Click(sender As Object, e As EventArgs) Handles btnActivate.Click
        If txtKey.Text.Trim = "" Then
            msgEmpty.Show()
            Exit Sub
        End If
        If LicenseMonitor.ActivateLicense(txtKey.Text.Trim) Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            msgRefused.Show()
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnTrial_Click(sender As Object, e As EventArgs) Handles btnTrial.Click
        Using frm As New frmTrial
            frm.ShowDialog(Me)
        End Using
    End Sub

    Private Sub txtKey_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtKey.ButtonClick
        ' Clearing first makes the paste replace the text instead of inserting at the caret.
        txtKey.Text = ""
        txtKey.Paste()
    End Sub
End Class
End Namespace

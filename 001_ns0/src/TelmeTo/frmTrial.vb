Namespace TelmeTo
''' <summary>
''' Activates a trial key. The user pastes a key and enters an email, and the key is decrypted and
''' split on "|". It is accepted only when the first field equals the application title and the
''' second matches the email, ignoring case. On success the key and the lowercased email are saved
''' to settings and the dialog returns OK, while both close paths return Cancel.
''' </summary>
Public Class frmTrial

    Private Sub btnRequest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRequest.Click
        Process.Start("https://www.software-vendor.example/download/?sname=" & My.Application.Info.Title)
    End Sub

    Private Sub btnTry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTry.Click

        ' A blank key or email stops here, before any decryption is tried.
        If txtTrial.Text.Trim = "" Or txtEmail.Text.Trim = "" Then
            msgEmpty.Show(Me)
            Exit Sub
        End If

        Try
            Dim tdes As New TripleDES("569325845")
            Dim str As String = tdes.Decrypt(txtTrial.Text, "569325845")
            ' Chr(124) is "|". A result with no separator leaves a single element, so arr(1)
            ' throws and the Catch reports the key as invalid.
            Dim arr() As String = str.Split(Chr(124))
            If arr(0).Trim = My.Application.Info.Title AndAlso arr(1).Trim.ToLower = txtEmail.Text.Trim.ToLower Then
                My.Settings.TrialKey = txtTrial.Text
                My.Settings.TrialMail = txtEmail.Text.ToLower.Trim
                My.Settings.Save()
                msgActivated.Show(Me)
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                msgInvalid.Show(Me)
            End If
        Catch
            msgInvalid.Show(Me)
        End Try

    End Sub
    Private Sub tbTitle_CloseWindow(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbTitle.CloseWindow
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmTrial_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblSoftware.Text = My.Application.Info.Title
    End Sub

    Private Sub btnPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPaste.Click
        ' Clearing first makes Paste replace the whole key rather than insert at the caret.
        txtTrial.Text = ""
        txtTrial.Paste()
    End Sub
End Class
End Namespace

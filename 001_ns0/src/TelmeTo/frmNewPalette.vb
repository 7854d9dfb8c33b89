Namespace TelmeTo
''' <summary>
''' Names a new colour palette, or renames the palette mID, in tblColors. Save closes the form
''' with OK; the palette's colours are added in frmColorPalettes.
''' </summary>
Public Class frmNewPalette

    ''' <summary>
    ''' The palette to edit; -1 (the default) makes a new one.
    ''' </summary>
    Public mID As Integer = -1

    Private Sub frmNewPalette_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.Icon
        If mID <> -1 Then txtTitle.Text = New SingleItem_Colors(mID).clmTitle
        btnSave.Enabled = txtTitle.Text.Trim <> ""
    End Sub

    Private Sub txtTitle_TextChanged(sender As Object, e As EventArgs) Handles txtTitle.TextChanged
        btnSave.Enabled = txtTitle.Text.Trim <> ""
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim palette As SingleItem_Colors = If(mID = -1, New SingleItem_Colors(), New SingleItem_Colors(mID))
        palette.clmTitle = txtTitle.Text.Trim
        ' A new palette has no colours yet, so its banner is an empty strip.
        If palette.clmImage Is Nothing Then palette.clmImage = New Bitmap(106, 16).ToByte
        palette.Save()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
End Namespace

Namespace TelvaLin.Paint
''' <summary>
''' The Icon Factory's editor: a Canvas (BaseCanvas) under a tool bar that edits its current
''' layer: the text, its font and colour, the layer's place in the stack, and deleting it.
''' </summary>
Public Class Paint

    ' True while the tool bar is filled from the current layer, so that is not written back.
    Private _Showing As Boolean

    Private Sub Paint_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Mono gives a text box hosted in a tool bar only the width of its minimum size.
        txtText.TextBox.MinimumSize = New Size(90, 0)
        ShowProperties()
    End Sub

    Private Sub BaseCanvas_CheckProperties(_Annotater As Annotater) Handles BaseCanvas.CheckProperties
        ShowProperties()
    End Sub

    ''' <summary>
    ''' Shows the current layer's text and enables the tools that apply to it. Locked layers (the
    ''' cover) are not edited.
    ''' </summary>
    Private Sub ShowProperties()
        Dim a As Annotater = BaseCanvas.CurrgAnnotater
        Dim editable As Boolean = a IsNot Nothing AndAlso Not a.Locked
        _Showing = True
        txtText.Text = If(editable, a.Text, "")
        _Showing = False
        txtText.Enabled = editable
        btnFont.Enabled = editable
        btnTextColor.Enabled = editable
        btnBringToFront.Enabled = editable AndAlso BaseCanvas.AllowOrder
        btnSendToBack.Enabled = editable AndAlso BaseCanvas.AllowOrder
        btnDelete.Enabled = editable AndAlso BaseCanvas.AllowDelete
    End Sub

    Private Sub txtText_TextChanged(sender As Object, e As EventArgs) Handles txtText.TextChanged
        If _Showing OrElse BaseCanvas.CurrgAnnotater Is Nothing Then Return
        BaseCanvas.CurrgAnnotater.Text = txtText.Text
        BaseCanvas.AssembleBitmap()
    End Sub

    Private Sub btnFont_Click(sender As Object, e As EventArgs) Handles btnFont.Click
        fdFont.Font = BaseCanvas.CurrgAnnotater.Font
        If fdFont.ShowDialog() <> DialogResult.OK Then Return
        BaseCanvas.CurrgAnnotater.Font = fdFont.Font
        BaseCanvas.AssembleBitmap()
    End Sub

    Private Sub btnTextColor_Click(sender As Object, e As EventArgs) Handles btnTextColor.Click
        cdColor.Color = BaseCanvas.CurrgAnnotater.TextColor
        If cdColor.ShowDialog() <> DialogResult.OK Then Return
        BaseCanvas.CurrgAnnotater.TextColor = cdColor.Color
        BaseCanvas.AssembleBitmap()
    End Sub

    Private Sub btnBringToFront_Click(sender As Object, e As EventArgs) Handles btnBringToFront.Click
        BaseCanvas.BringToFrontAnnotation()
        BaseCanvas.AssembleBitmap()
    End Sub

    Private Sub btnSendToBack_Click(sender As Object, e As EventArgs) Handles btnSendToBack.Click
        BaseCanvas.SendToBackAnnotation()
        BaseCanvas.AssembleBitmap()
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        BaseCanvas.DeleteAnnotation()
        BaseCanvas.AssembleBitmap()
    End Sub

End Class
End Namespace

Namespace TelvaLin.Paint
''' <summary>
''' "Edit Shape": lists the colours of an SVG layer; picking one in the list and then a colour in
''' the picker replaces it. OK returns the list in Colors, in the same order.
''' </summary>
Public Class frmEditShape

    Private _Colors As New ColorsList

    ''' <summary>
    ''' The colours to edit. The form works on a copy, so the caller's list changes only by
    ''' reading this back after OK.
    ''' </summary>
    Public Property Colors As ColorsList
        Get
            Return _Colors
        End Get
        Set(value As ColorsList)
            _Colors = New ColorsList
            _Colors.AddRange(value)
        End Set
    End Property

    Private Sub frmEditShape_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.Icon
        lstColors.Items.Clear()
        For Each c As Color In _Colors
            lstColors.Items.Add(c)
        Next
        If lstColors.Items.Count > 0 Then lstColors.SelectedIndex = 0
    End Sub

    Private Sub lstColors_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstColors.SelectedIndexChanged
        If lstColors.SelectedIndex >= 0 Then cpcColor.SetColor(_Colors(lstColors.SelectedIndex))
    End Sub

    Private Sub cpcColor_SelectedColorChanged() Handles cpcColor.SelectedColorChanged
        Dim i As Integer = lstColors.SelectedIndex
        If i < 0 OrElse cpcColor.SelectedColor = _Colors(i) Then Return
        _Colors(i) = cpcColor.SelectedColor
        lstColors.Items(i) = cpcColor.SelectedColor
    End Sub

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
End Namespace

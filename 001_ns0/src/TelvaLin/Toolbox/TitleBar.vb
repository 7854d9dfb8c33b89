Namespace TelvaLin.Toolbox
''' <summary>
''' The title bar of a borderless form: shows the form's Text, drags the form, and has a close
''' button (raising CloseWindow).
''' </summary>
Public Class TitleBar
    Inherits UserControl

    Public Event CloseWindow(sender As Object, e As EventArgs)

    ' Held for the designer, which turns the minimize and settings buttons off; the bar has none.
    Public Property TitleContextMenu As ContextMenuStrip
    Public Property ShowMinimize As Boolean
    Public Property ShowSettings As Boolean

    Private ReadOnly lblTitle As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleLeft, .Padding = New Padding(6, 0, 0, 0)}
    Private ReadOnly btnClose As New Button With {.Text = "X", .Dock = DockStyle.Right, .Width = 30, .FlatStyle = FlatStyle.Flat, .TabStop = False}
    Private dragOffset As Point
    Private titleForm As Form

    Public Sub New()
        Size = New Size(300, 25)
        btnClose.FlatAppearance.BorderSize = 0
        Controls.Add(lblTitle)
        Controls.Add(btnClose)
        AddHandler btnClose.Click, Sub() RaiseEvent CloseWindow(Me, EventArgs.Empty)
        AddHandler lblTitle.MouseDown, Sub(s, e) dragOffset = e.Location
        AddHandler lblTitle.MouseMove, AddressOf lblTitle_MouseMove
    End Sub

    Private Sub lblTitle_MouseMove(sender As Object, e As MouseEventArgs)
        If e.Button = MouseButtons.Left AndAlso FindForm() IsNot Nothing Then
            FindForm().Location += New Size(e.X - dragOffset.X, e.Y - dragOffset.Y)
        End If
    End Sub

    ''' <summary>Follows the form's Text once the bar sits on a form.</summary>
    Protected Overrides Sub OnParentChanged(e As EventArgs)
        MyBase.OnParentChanged(e)
        AttachForm()
    End Sub

    ''' <summary>A bar put on a panel before the panel is on its form finds the form here.</summary>
    Protected Overrides Sub OnHandleCreated(e As EventArgs)
        MyBase.OnHandleCreated(e)
        AttachForm()
    End Sub

    Private Sub AttachForm()
        If titleForm IsNot Nothing Then RemoveHandler titleForm.TextChanged, AddressOf titleForm_TextChanged
        titleForm = FindForm()
        If titleForm IsNot Nothing Then AddHandler titleForm.TextChanged, AddressOf titleForm_TextChanged
        titleForm_TextChanged(Nothing, Nothing)
    End Sub

    Private Sub titleForm_TextChanged(sender As Object, e As EventArgs)
        If titleForm IsNot Nothing Then lblTitle.Text = titleForm.Text
    End Sub
End Class
End Namespace

Namespace TelvaLin.Toolbox
''' <summary>
''' The title bar of a borderless form: shows the form's Text, drags the form, and has a close
''' button (raising CloseWindow), an optional minimize button and an optional settings button that
''' opens TitleContextMenu.
''' </summary>
Public Class TitleBar
    Inherits UserControl

    Public Event CloseWindow(sender As Object, e As EventArgs)

    ''' <summary>The menu the settings button opens.</summary>
    Public Property TitleContextMenu As ContextMenuStrip

    Private ReadOnly lblTitle As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleLeft, .Padding = New Padding(6, 0, 0, 0)}
    Private ReadOnly btnClose As Button = NewButton("X")
    Private ReadOnly btnMinimize As Button = NewButton("_")
    Private ReadOnly btnSettings As Button = NewButton("...")
    Private dragOffset As Point
    Private titleForm As Form

    Public Sub New()
        Size = New Size(300, 25)
        btnMinimize.Visible = False
        btnSettings.Visible = False
        ' Docked Right in this order: close stays rightmost.
        Controls.Add(lblTitle)
        Controls.Add(btnSettings)
        Controls.Add(btnMinimize)
        Controls.Add(btnClose)
        AddHandler btnClose.Click, Sub() RaiseEvent CloseWindow(Me, EventArgs.Empty)
        AddHandler btnMinimize.Click, Sub() If FindForm() IsNot Nothing Then FindForm().WindowState = FormWindowState.Minimized
        AddHandler btnSettings.Click, Sub() If TitleContextMenu IsNot Nothing Then TitleContextMenu.Show(btnSettings, 0, btnSettings.Height)
        AddHandler lblTitle.MouseDown, Sub(s, e) dragOffset = e.Location
        AddHandler lblTitle.MouseMove, AddressOf lblTitle_MouseMove
    End Sub

    Public Property ShowMinimize As Boolean
        Get
            Return btnMinimize.Visible
        End Get
        Set(value As Boolean)
            btnMinimize.Visible = value
        End Set
    End Property

    Public Property ShowSettings As Boolean
        Get
            Return btnSettings.Visible
        End Get
        Set(value As Boolean)
            btnSettings.Visible = value
        End Set
    End Property

    Private Shared Function NewButton(_Text As String) As Button
        Dim btn As New Button With {.Text = _Text, .Dock = DockStyle.Right, .Width = 30, .FlatStyle = FlatStyle.Flat, .TabStop = False}
        btn.FlatAppearance.BorderSize = 0
        Return btn
    End Function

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

Imports System.ComponentModel

Namespace TelvaLin.Message
''' <summary>
''' A message box placed on a designer as a component: its text, title and buttons are set there,
''' and Show() asks the user and returns the button pressed.
''' </summary>
Public Class Message
    Inherits Component

    Public Property Buttons As MessageBoxButtons = MessageBoxButtons.OK
    Public Property Font As Font = New Font("Tahoma", 8.25!)
    ''' <summary>Where the box opens when WinLocation is Manual.</summary>
    Public Property FormLocation As Point = Point.Empty
    ''' <summary>The owner of the box; Nothing shows it without an owner.</summary>
    Public Property ParentForm As Form
    Public Property Text As String = ""
    Public Property Title As String = ""
    Public Property WinLocation As FormStartPosition = FormStartPosition.CenterScreen

    ''' <summary>
    ''' Shows Text under Title with one real Button per answer, and returns the DialogResult of the
    ''' button pressed (Cancel when a box that has a Cancel answer is closed).
    ''' </summary>
    Public Function Show() As DialogResult
        Using frm As New Form
            frm.Text = Title
            frm.Font = Font
            frm.FormBorderStyle = FormBorderStyle.FixedDialog
            frm.MinimizeBox = False
            frm.MaximizeBox = False
            frm.ShowInTaskbar = False
            frm.AutoSize = True
            frm.AutoSizeMode = AutoSizeMode.GrowAndShrink
            frm.Padding = New Padding(0, 0, 12, 12)
            frm.StartPosition = WinLocation
            If WinLocation = FormStartPosition.Manual Then frm.Location = FormLocation

            Dim layout As New TableLayoutPanel With {.AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink, .ColumnCount = 1, .RowCount = 2, .Location = New Point(12, 12)}
            layout.Controls.Add(New Label With {.Text = Text, .AutoSize = True, .MaximumSize = New Size(400, 0), .Margin = New Padding(0, 0, 0, 12)}, 0, 0)
            Dim panel As New FlowLayoutPanel With {.AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink, .Anchor = AnchorStyles.Right, .Margin = Padding.Empty}
            layout.Controls.Add(panel, 0, 1)
            frm.Controls.Add(layout)

            ' The first answer of the set is the leftmost button and has the focus.
            Dim answers As DialogResult() = ButtonSet(Buttons)
            For i = 0 To answers.Length - 1
                Dim btn As New Button With {.Text = answers(i).ToString, .DialogResult = answers(i), .Size = New Size(75, 23), .TabIndex = i}
                panel.Controls.Add(btn)
                If i = 0 Then frm.AcceptButton = btn : frm.ActiveControl = btn
                If answers(i) = DialogResult.Cancel Then frm.CancelButton = btn
            Next
            ' Without a Cancel answer the box cannot be closed except by its buttons.
            If Array.IndexOf(answers, DialogResult.Cancel) < 0 AndAlso answers.Length > 1 Then frm.ControlBox = False

            If ParentForm IsNot Nothing Then Return frm.ShowDialog(ParentForm)
            Return frm.ShowDialog()
        End Using
    End Function

    Private Shared Function ButtonSet(_Buttons As MessageBoxButtons) As DialogResult()
        Select Case _Buttons
            Case MessageBoxButtons.OKCancel : Return {DialogResult.OK, DialogResult.Cancel}
            Case MessageBoxButtons.AbortRetryIgnore : Return {DialogResult.Abort, DialogResult.Retry, DialogResult.Ignore}
            Case MessageBoxButtons.YesNoCancel : Return {DialogResult.Yes, DialogResult.No, DialogResult.Cancel}
            Case MessageBoxButtons.YesNo : Return {DialogResult.Yes, DialogResult.No}
            Case MessageBoxButtons.RetryCancel : Return {DialogResult.Retry, DialogResult.Cancel}
            Case Else : Return {DialogResult.OK}
        End Select
    End Function
End Class
End Namespace

Imports System.ComponentModel

Namespace TelvaLin.Toolbox
''' <summary>
''' A message box placed on a designer as a component; Show(owner) asks the user through
''' TelvaLin.Message.Message and returns the button pressed.
''' </summary>
Public Class MessageBox
    Inherits Component

    Public Property Buttons As MessageBoxButtons = MessageBoxButtons.OK
    Public Property Message As String = ""
    Public Property Title As String = ""

    ''' <summary>Owner may be Nothing; an owner that is a Form centres the box on it.</summary>
    Public Function Show(owner As IWin32Window) As DialogResult
        Dim msg As New TelvaLin.Message.Message With {.Buttons = Buttons, .Text = Message, .Title = Title}
        msg.ParentForm = TryCast(owner, Form)
        If msg.ParentForm IsNot Nothing Then msg.WinLocation = FormStartPosition.CenterParent
        Return msg.Show()
    End Function
End Class
End Namespace

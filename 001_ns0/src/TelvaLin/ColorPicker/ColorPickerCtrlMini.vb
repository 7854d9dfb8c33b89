Namespace TelvaLin.ColorPicker
''' <summary>
''' A small picker over the default colour table; SetColor shows a colour picked elsewhere.
''' </summary>
Public Class ColorPickerCtrlMini
    Inherits ColorPickerCtrl

    ''' <summary>Makes _Color the selected colour, whether or not the table holds it.</summary>
    Public Sub SetColor(_Color As Color)
        SelectedColor = _Color
    End Sub
End Class
End Namespace

Namespace TelvaLin.ColorPicker
''' <summary>
''' A colour as hue, saturation and lightness; changing Lightness and reading Color gives a
''' lighter or darker shade of the same hue.
''' </summary>
Public Class HSLColor

    Private hue As Double ' 0 to 360
    Private saturation As Double ' 0 to 1

    ''' <summary>0 is black, 0.5 the pure hue, 1 white.</summary>
    Public Property Lightness As Double

    Public Sub New(_Color As Color)
        hue = _Color.GetHue()
        saturation = _Color.GetSaturation()
        Lightness = _Color.GetBrightness()
    End Sub

    Public ReadOnly Property Color As Color
        Get
            Dim l As Double = Math.Max(0, Math.Min(1, Lightness))
            Dim q As Double = If(l < 0.5, l * (1 + saturation), l + saturation - l * saturation)
            Dim p As Double = 2 * l - q
            Dim h As Double = hue / 360
            Return Color.FromArgb(Channel(p, q, h + 1 / 3), Channel(p, q, h), Channel(p, q, h - 1 / 3))
        End Get
    End Property

    Private Shared Function Channel(p As Double, q As Double, t As Double) As Integer
        If t < 0 Then t += 1
        If t > 1 Then t -= 1
        Dim v As Double
        If t < 1 / 6 Then
            v = p + (q - p) * 6 * t
        ElseIf t < 1 / 2 Then
            v = q
        ElseIf t < 2 / 3 Then
            v = p + (q - p) * (2 / 3 - t) * 6
        Else
            v = p
        End If
        Return CInt(Math.Round(v * 255))
    End Function
End Class
End Namespace

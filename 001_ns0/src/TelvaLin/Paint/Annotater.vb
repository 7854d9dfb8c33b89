Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Text.RegularExpressions

Namespace TelvaLin.Paint
''' <summary>
''' One layer of a Canvas: an image (a bitmap, or an SVG drawn to BackgroundImage), a text, or
''' both, placed at Object_X/Object_Y with ObjectWidth x ObjectHeight in the canvas' 512 x 512
''' space. A locked layer cannot be picked with the mouse; the cover is the template's front.
''' </summary>
Public Class Annotater

    ''' <summary>
    ''' How a layer is stored in a project: a bitmap keeps its image bytes, a drawn layer (SVG or
    ''' text) is built again from its SVG and text.
    ''' </summary>
    Public Enum ObjectModes As Integer
        ModeBitmap
        ModeReactDrawRotate
    End Enum

    ''' <summary>
    ''' Matches the hex colours of SVG markup, #RRGGBB and #RGB.
    ''' </summary>
    Private Shared ReadOnly SvgHexColor As New Regex("#(?:[0-9a-fA-F]{6}|[0-9a-fA-F]{3})\b")

    Public Property ID As String = ""
    ''' <summary>Set while a layer is read back from a project.</summary>
    Public Property IsLoading As Boolean
    Public Property AnnotaterType As ObjectModes = ObjectModes.ModeBitmap
    Public Property Title As String = ""

    Public Property Object_X As Single
    Public Property Object_Y As Single
    Public Property ObjectWidth As Integer = 256
    Public Property ObjectHeight As Integer = 256
    ''' <summary>A corner drag keeps the width to height ratio.</summary>
    Public Property KeepRatio As Boolean
    Public Property Locked As Boolean
    Public Property IsCover As Boolean

    Public Property BackgroundImage As Image
    Public Property BackColor As Color = Color.Transparent
    ''' <summary>Opacity of the back colour and image, 0 to 100.</summary>
    Public Property BackOpacity As Integer = 100
    Public Property SvgImage As String = ""
    Public Property SvgColor As New ColorsList

    Public Property Text As String = ""
    Public Property Font As Font = New Font("Tahoma", 48.0!, FontStyle.Bold)
    Public Property TextColor As Color = Color.Black
    ''' <summary>Opacity of the text, 0 to 100.</summary>
    Public Property TextOpacity As Integer = 100
    ''' <summary>Width of the text outline; 0 draws none.</summary>
    Public Property TextOutline As Integer
    Public Property TextOutlineColor As Color = Color.White
    Public Property TextMargin As Padding

    ' Kept with the layer and saved with the project.
    Public Property BackgroundImageFlip As Integer
    Public Property BorderColor As Color = Color.Transparent
    Public Property BorderLine As Integer
    Public Property BorderType As Integer
    Public Property BorderWidth As Integer
    Public Property IsMaskActive As Boolean
    Public Property Mask As Region
    Public Property HorizontalSkew As Integer
    Public Property VerticalSkew As Integer
    Public Property IsMerge As Boolean
    Public Property Radius As Integer
    Public Property RotateAngle As Integer
    Public Property SkipBuild As Boolean
    Public Property TextOutlineLineJoin As Integer
    Public Property TextOutlineOpacity As Integer = 100
    Public Property TextType As Integer

    ''' <summary>
    ''' The layer's place in the canvas' 512 x 512 space.
    ''' </summary>
    Friend ReadOnly Property Bounds As RectangleF
        Get
            Return New RectangleF(Object_X, Object_Y, ObjectWidth, ObjectHeight)
        End Get
    End Property

    ''' <summary>
    ''' Fills SvgColor with the hex colours of _Svg, each once, in the order they appear.
    ''' </summary>
    Public Sub ExtractColors(_Svg As String)
        SvgColor = New ColorsList
        For Each m As Match In SvgHexColor.Matches(If(_Svg, ""))
            Dim c As Color = ColorTranslator.FromHtml(m.Value)
            If Not SvgColor.Contains(c) Then SvgColor.Add(c)
        Next
    End Sub

    ''' <summary>
    ''' Lets the user give each colour of the SVG a new one (frmEditShape). On OK the markup is
    ''' recoloured, drawn again into BackgroundImage, and True is returned.
    ''' </summary>
    Public Function EditShape() As Boolean
        If SvgImage.Trim() = "" OrElse SvgColor.Count = 0 Then Return False

        Using frm As New frmEditShape
            frm.Colors = SvgColor
            If frm.ShowDialog() <> DialogResult.OK Then Return False

            ' Old colour (as #RRGGBB) to new colour, for every colour the user changed.
            Dim map As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For i = 0 To SvgColor.Count - 1
                map(Conversions.ConvertColorToHex(SvgColor(i))) = Conversions.ConvertColorToHex(frm.Colors(i))
            Next
            SvgImage = SvgHexColor.Replace(SvgImage, Function(m)
                                                         Dim hex As String = Conversions.ConvertColorToHex(ColorTranslator.FromHtml(m.Value))
                                                         Return If(map.ContainsKey(hex), map(hex), m.Value)
                                                     End Function)
            SvgColor = frm.Colors
        End Using

        BackgroundImage = Conversions.ConvertSvgPng(SvgImage, 512)
        Return True
    End Function

    ''' <summary>
    ''' Draws the layer: back colour, image stretched over its bounds, then the text centred in
    ''' them. _Opacity (0 to 1) fades the whole layer, as the canvas does for a transparent cover.
    ''' </summary>
    Friend Sub Draw(g As Graphics, _Opacity As Single)
        Dim r As RectangleF = Bounds
        Dim back As Single = _Opacity * Fraction(BackOpacity)

        If BackColor.A > 0 Then
            Using b As New SolidBrush(Color.FromArgb(CInt(BackColor.A * back), BackColor))
                g.FillRectangle(b, r)
            End Using
        End If

        If BackgroundImage IsNot Nothing Then
            Using ia As New ImageAttributes
                ia.SetColorMatrix(New ColorMatrix With {.Matrix33 = back})
                g.DrawImage(BackgroundImage, Rectangle.Round(r), 0, 0, BackgroundImage.Width, BackgroundImage.Height, GraphicsUnit.Pixel, ia)
            End Using
        End If

        If Text <> "" Then
            Dim area As New RectangleF(r.X + TextMargin.Left, r.Y + TextMargin.Top, r.Width - TextMargin.Horizontal, r.Height - TextMargin.Vertical)
            Using path As New GraphicsPath, sf As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                ' Points to pixels at 96 dpi, so the text has the same size on every screen.
                path.AddString(Text, Font.FontFamily, Font.Style, Font.SizeInPoints * 96.0F / 72.0F, area, sf)
                If TextOutline > 0 Then
                    Using p As New Pen(Color.FromArgb(CInt(TextOutlineColor.A * _Opacity * Fraction(TextOutlineOpacity)), TextOutlineColor), TextOutline * 2) With {.LineJoin = LineJoin.Round}
                        g.DrawPath(p, path)
                    End Using
                End If
                Using b As New SolidBrush(Color.FromArgb(CInt(TextColor.A * _Opacity * Fraction(TextOpacity)), TextColor))
                    g.FillPath(b, path)
                End Using
            End Using
        End If
    End Sub

    ''' <summary>
    ''' An opacity setting as a fraction; values outside 0 to 100 (unset) count as full.
    ''' </summary>
    Private Shared Function Fraction(_Value As Integer) As Single
        If _Value < 0 OrElse _Value > 100 Then Return 1.0F
        Return _Value / 100.0F
    End Function

End Class
End Namespace

Namespace TelvaLin.ColorPicker
''' <summary>
''' A list box whose Items are Colors, each drawn as a swatch with its R;G;B values.
''' </summary>
Public Class ColorListBox
    Inherits ListBox

    ''' <summary>
    ''' OwnerDrawFixed makes every row go through OnDrawItem at one height; with ItemHeight 18 each
    ''' swatch is 18 - 4 = 14 pixels tall.
    ''' </summary>
    Public Sub New()
        DrawMode = DrawMode.OwnerDrawFixed
        ItemHeight = 18
    End Sub

    Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
        e.DrawBackground()
        ' Index -1 comes up when the list is empty; rows that are not a Color get only the
        ' background and focus rectangle.
        If e.Index >= 0 AndAlso e.Index < Items.Count AndAlso TypeOf Items(e.Index) Is Color Then
            Dim c As Color = Items(e.Index)
            Using b As New SolidBrush(c)
                e.Graphics.FillRectangle(b, e.Bounds.X + 2, e.Bounds.Y + 2, 28, e.Bounds.Height - 4)
            End Using
            e.Graphics.DrawRectangle(Pens.Gray, e.Bounds.X + 2, e.Bounds.Y + 2, 28, e.Bounds.Height - 4)
            ' The text starts 36 pixels in, past the 2-pixel margin, the 28-pixel swatch and a
            ' gap; Color.Orange reads "255;165;0".
            TextRenderer.DrawText(e.Graphics, String.Format("{0};{1};{2}", c.R, c.G, c.B), e.Font, New Point(e.Bounds.X + 36, e.Bounds.Y + 2), e.ForeColor)
        End If
        e.DrawFocusRectangle()
    End Sub
End Class
End Namespace

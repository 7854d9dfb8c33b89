Namespace TelvaLin.ColorPicker
''' <summary>
''' An eyedropper: press the mouse on it, move anywhere on the screen and release; the colour of
''' the screen pixel under the pointer becomes SelectedColor and SelectedColorChanged is raised.
''' </summary>
Public Class EyedropColorPicker
    Inherits Control

    Public Event SelectedColorChanged(sender As Object, e As EventArgs)

    Private mSelectedColor As Color = Color.Empty
    ''' <summary>
    ''' True only from a left press until its release; sample keeps the last pixel seen while
    ''' moving, which OnPaint shows instead of SelectedColor.
    ''' </summary>
    Private sampling As Boolean
    Private sample As Color = Color.Empty

    Public Sub New()
        DoubleBuffered = True
        Size = New Size(24, 24)
        Cursor = Cursors.Cross
    End Sub

    Public Property SelectedColor As Color
        Get
            Return mSelectedColor
        End Get
        Set(value As Color)
            ' Picking the same colour again raises no event and does not repaint.
            If value = mSelectedColor Then Exit Property
            mSelectedColor = value
            Invalidate()
            RaiseEvent SelectedColorChanged(Me, EventArgs.Empty)
        End Set
    End Property

    ''' <summary>
    ''' Copies one screen pixel into a 1x1 bitmap and reads it back; the point is in screen
    ''' coordinates, so callers pass Cursor.Position, not the control-relative e.Location.
    ''' </summary>
    Private Shared Function ScreenPixel(_Point As Point) As Color
        Using bmp As New Bitmap(1, 1)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.CopyFromScreen(_Point, Point.Empty, New Size(1, 1))
            End Using
            Return bmp.GetPixel(0, 0)
        End Using
    End Function

    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        If e.Button <> MouseButtons.Left Then Exit Sub
        sampling = True
        ' Capturing the mouse keeps move and release messages coming to this control while the
        ' pointer is outside it, so any pixel on the screen can be sampled.
        Capture = True
    End Sub

    Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        If Not sampling Then Exit Sub
        sample = ScreenPixel(Cursor.Position)
        Invalidate()
    End Sub

    Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        If Not sampling Then Exit Sub
        sampling = False
        Capture = False
        ' The pixel is read again at release instead of reusing sample, so a press and release
        ' with no move still picks the colour under the pointer.
        SelectedColor = ScreenPixel(Cursor.Position)
    End Sub

    ''' <summary>Shows the colour under the pointer while sampling, else SelectedColor.</summary>
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim c As Color = If(sampling, sample, mSelectedColor)
        ' An empty colour leaves the plain background; the frame and crosshair are always drawn.
        If Not c.IsEmpty Then
            Using b As New SolidBrush(c)
                e.Graphics.FillRectangle(b, ClientRectangle)
            End Using
        End If
        e.Graphics.DrawRectangle(Pens.Gray, 0, 0, Width - 1, Height - 1)
        ' For the default 24x24 size the vertical line runs at x = 12 from y = 3 to 20.
        e.Graphics.DrawLine(Pens.Black, Width \ 2, 3, Width \ 2, Height - 4)
        e.Graphics.DrawLine(Pens.Black, 3, Height \ 2, Width - 4, Height \ 2)
    End Sub
End Class
End Namespace

Namespace TelvaLin.ColorPicker
''' <summary>
''' A grid of colour swatches, Cols per row; a click selects one swatch and raises
''' SelectedIndexChanged.
''' </summary>
Public Class ColorTable
    Inherits Control

    Public Event SelectedIndexChanged(sender As Object, e As EventArgs)

    Private mCols As Integer = 8
    Private mColors As Color() = DefaultColors()
    Private mSelectedIndex As Integer = -1

    Public Sub New()
        DoubleBuffered = True
        Size = New Size(160, 100)
    End Sub

    ''' <summary>Swatches per row.</summary>
    Public Property Cols As Integer
        Get
            Return mCols
        End Get
        Set(value As Integer)
            mCols = Math.Max(1, value)
            Invalidate()
        End Set
    End Property

    ''' <summary>The swatches, row by row; setting them clears the selection.</summary>
    Public Property Colors As Color()
        Get
            Return mColors
        End Get
        Set(value As Color())
            mColors = If(value, New Color() {})
            mSelectedIndex = -1
            Invalidate()
        End Set
    End Property

    Public Property SelectedIndex As Integer
        Get
            Return mSelectedIndex
        End Get
        Set(value As Integer)
            If value < -1 OrElse value >= mColors.Length Then value = -1
            If value = mSelectedIndex Then Exit Property
            mSelectedIndex = value
            Invalidate()
            RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
        End Set
    End Property

    ''' <summary>The selected swatch's colour, Color.Empty when none is selected.</summary>
    Public ReadOnly Property SelectedItem As Color
        Get
            Return If(mSelectedIndex >= 0, mColors(mSelectedIndex), Color.Empty)
        End Get
    End Property

    ''' <summary>
    ''' Eight hues (the last a grey) in five shades, lightest row first: the table a picker shows
    ''' until it is given its own colours.
    ''' </summary>
    Public Shared Function DefaultColors() As Color()
        Dim hues As Color() = {Color.Red, Color.Orange, Color.Yellow, Color.Lime, Color.Cyan, Color.Blue, Color.DarkViolet, Color.Gray}
        Dim list As New List(Of Color)
        For Each light As Double In {0.85, 0.7, 0.5, 0.35, 0.2}
            For Each c As Color In hues
                Dim hsl As New HSLColor(c)
                hsl.Lightness = light
                list.Add(hsl.Color)
            Next
        Next
        Return list.ToArray
    End Function

    Private Function CellSize() As SizeF
        Dim rows As Integer = Math.Max(1, CInt(Math.Ceiling(mColors.Length / mCols)))
        Return New SizeF(ClientSize.Width / mCols, ClientSize.Height / rows)
    End Function

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim cell As SizeF = CellSize()
        For i = 0 To mColors.Length - 1
            Dim r As New RectangleF((i Mod mCols) * cell.Width, (i \ mCols) * cell.Height, cell.Width, cell.Height)
            Using b As New SolidBrush(mColors(i))
                e.Graphics.FillRectangle(b, r.X + 1, r.Y + 1, r.Width - 2, r.Height - 2)
            End Using
            If i = mSelectedIndex Then e.Graphics.DrawRectangle(Pens.Black, r.X, r.Y, r.Width - 1, r.Height - 1)
        Next
    End Sub

    Protected Overrides Sub OnResize(e As EventArgs)
        MyBase.OnResize(e)
        Invalidate()
    End Sub

    ''' <summary>Selects the swatch under the click, also when it is already selected.</summary>
    Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
        MyBase.OnMouseClick(e)
        Dim cell As SizeF = CellSize()
        Dim col As Integer = CInt(Math.Floor(e.X / cell.Width))
        Dim index As Integer = CInt(Math.Floor(e.Y / cell.Height)) * mCols + col
        If col >= mCols OrElse index < 0 OrElse index >= mColors.Length Then Exit Sub
        If index = mSelectedIndex Then
            RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
        Else
            SelectedIndex = index
        End If
    End Sub
End Class
End Namespace

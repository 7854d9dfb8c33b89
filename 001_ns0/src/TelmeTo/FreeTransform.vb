Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

Namespace TelmeTo
''' <summary>
''' Four-corner perspective warp. Set Bitmap to the source image and FourCorners to the points its
''' corners go to (top-left, top-right, bottom-right, bottom-left); reading Bitmap then gives the
''' warped image. The result covers the corners' bounding box, so its top-left pixel sits at the
''' smallest X and Y of the corners (corner 0 when that corner is the top-left one). Pixels outside
''' the quadrilateral are transparent.
''' </summary>
Public Class FreeTransform

    Private _Source As Bitmap
    Private _Corners As PointF() = New PointF() {}

    Public Property FourCorners As PointF()
        Get
            Return _Corners
        End Get
        Set(value As PointF())
            _Corners = value
        End Set
    End Property

    Public Property Bitmap As Bitmap
        Get
            Return Warp()
        End Get
        Set(value As Bitmap)
            _Source = value
        End Set
    End Property

    ''' <summary>
    ''' Maps every pixel of the corners' bounding box back into the source through the inverse of
    ''' the projective mapping (source rectangle to quadrilateral) and samples it bilinearly.
    ''' </summary>
    Private Function Warp() As Bitmap
        Dim minX As Single = _Corners.Min(Function(p) p.X)
        Dim minY As Single = _Corners.Min(Function(p) p.Y)
        Dim width As Integer = Math.Max(1, CInt(Math.Ceiling(_Corners.Max(Function(p) p.X) - minX)))
        Dim height As Integer = Math.Max(1, CInt(Math.Ceiling(_Corners.Max(Function(p) p.Y) - minY)))

        ' The mapping from the unit square (u, v) to the quadrilateral, as x = (a u + b v + c) / w and
        ' y = (d u + e v + f) / w with w = g u + h v + 1.
        Dim x0 As Double = _Corners(0).X - minX, y0 As Double = _Corners(0).Y - minY
        Dim x1 As Double = _Corners(1).X - minX, y1 As Double = _Corners(1).Y - minY
        Dim x2 As Double = _Corners(2).X - minX, y2 As Double = _Corners(2).Y - minY
        Dim x3 As Double = _Corners(3).X - minX, y3 As Double = _Corners(3).Y - minY
        Dim sx As Double = x0 - x1 + x2 - x3, sy As Double = y0 - y1 + y2 - y3
        Dim g As Double = 0, h As Double = 0
        If sx <> 0 OrElse sy <> 0 Then
            Dim dx1 As Double = x1 - x2, dx2 As Double = x3 - x2
            Dim dy1 As Double = y1 - y2, dy2 As Double = y3 - y2
            Dim den As Double = dx1 * dy2 - dx2 * dy1
            g = (sx * dy2 - dx2 * sy) / den
            h = (dx1 * sy - sx * dy1) / den
        End If
        Dim a As Double = x1 - x0 + g * x1, b As Double = x3 - x0 + h * x3, c As Double = x0
        Dim d As Double = y1 - y0 + g * y1, e As Double = y3 - y0 + h * y3, f As Double = y0

        ' The inverse (adjugate) mapping from the quadrilateral back to the unit square.
        Dim A11 As Double = e - f * h, A12 As Double = c * h - b, A13 As Double = b * f - c * e
        Dim A21 As Double = f * g - d, A22 As Double = a - c * g, A23 As Double = c * d - a * f
        Dim A31 As Double = d * h - e * g, A32 As Double = b * g - a * h, A33 As Double = a * e - b * d

        Dim srcW As Integer = _Source.Width, srcH As Integer = _Source.Height
        Dim src As Integer() = ReadPixels(_Source)
        Dim dst(width * height - 1) As Integer

        For py As Integer = 0 To height - 1
            For px As Integer = 0 To width - 1
                Dim X As Double = px + 0.5, Y As Double = py + 0.5
                Dim w As Double = A31 * X + A32 * Y + A33
                If w = 0 Then Continue For
                Dim u As Double = (A11 * X + A12 * Y + A13) / w
                Dim v As Double = (A21 * X + A22 * Y + A23) / w
                If u < 0 OrElse u > 1 OrElse v < 0 OrElse v > 1 Then Continue For
                dst(py * width + px) = Sample(src, srcW, srcH, u * srcW - 0.5, v * srcH - 0.5)
            Next
        Next

        Dim result As New Bitmap(width, height, PixelFormat.Format32bppArgb)
        Dim data As BitmapData = result.LockBits(New Rectangle(0, 0, width, height), ImageLockMode.WriteOnly, PixelFormat.Format32bppArgb)
        For row As Integer = 0 To height - 1
            Marshal.Copy(dst, row * width, data.Scan0 + row * data.Stride, width)
        Next
        result.UnlockBits(data)
        Return result
    End Function

    ''' <summary>
    ''' The source pixels as 32-bit ARGB values, row by row.
    ''' </summary>
    Private Shared Function ReadPixels(ByVal bmp As Bitmap) As Integer()
        Dim pixels(bmp.Width * bmp.Height - 1) As Integer
        Dim data As BitmapData = bmp.LockBits(New Rectangle(0, 0, bmp.Width, bmp.Height), ImageLockMode.ReadOnly, PixelFormat.Format32bppArgb)
        For row As Integer = 0 To bmp.Height - 1
            Marshal.Copy(data.Scan0 + row * data.Stride, pixels, row * bmp.Width, bmp.Width)
        Next
        bmp.UnlockBits(data)
        Return pixels
    End Function

    ''' <summary>
    ''' Bilinear sample at (x, y) in source pixel coordinates, clamped to the image edges; the
    ''' channels are weighted by alpha so transparent pixels do not darken the edges.
    ''' </summary>
    Private Shared Function Sample(ByVal src As Integer(), ByVal w As Integer, ByVal h As Integer, ByVal x As Double, ByVal y As Double) As Integer
        x = Math.Min(Math.Max(x, 0), w - 1)
        y = Math.Min(Math.Max(y, 0), h - 1)
        Dim ix As Integer = Math.Min(CInt(Math.Floor(x)), w - 1), iy As Integer = Math.Min(CInt(Math.Floor(y)), h - 1)
        Dim jx As Integer = Math.Min(ix + 1, w - 1), jy As Integer = Math.Min(iy + 1, h - 1)
        Dim fx As Double = x - ix, fy As Double = y - iy

        Dim weights As Double() = {(1 - fx) * (1 - fy), fx * (1 - fy), (1 - fx) * fy, fx * fy}
        Dim pixels As Integer() = {src(iy * w + ix), src(iy * w + jx), src(jy * w + ix), src(jy * w + jx)}
        Dim alpha, red, green, blue As Double
        For k As Integer = 0 To 3
            Dim p As Integer = pixels(k)
            Dim pa As Double = ((p >> 24) And &HFF) * weights(k)
            alpha += pa
            red += ((p >> 16) And &HFF) * pa
            green += ((p >> 8) And &HFF) * pa
            blue += (p And &HFF) * pa
        Next
        If alpha <= 0 Then Return 0
        Return Color.FromArgb(CInt(Math.Round(alpha)), CInt(Math.Round(red / alpha)), CInt(Math.Round(green / alpha)), CInt(Math.Round(blue / alpha))).ToArgb()
    End Function

End Class
End Namespace

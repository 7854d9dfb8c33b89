Imports System.IO
Imports System.Runtime.CompilerServices

''' <summary>
''' The image helpers every part calls: PNG bytes to and from images, and resizing into a
''' transparent canvas of a given size.
''' </summary>
Public Module Utilities

    ''' <summary>
    ''' Encodes an image as PNG bytes, the form every image column of the database holds.
    ''' </summary>
    <Extension>
    Public Function ToByte(ByVal _Image As Image) As Byte()

        Using ms As New MemoryStream
            _Image.Save(ms, Imaging.ImageFormat.Png)
            Return ms.ToArray
        End Using

    End Function

    ''' <summary>
    ''' Decodes image bytes (PNG, BMP, JPG, ICO...). The image keeps no hold on the bytes. No bytes
    ''' (Nothing or empty, as a null blob column gives) decode to Nothing.
    ''' </summary>
    <Extension>
    Public Function ByteToImage(ByVal _Bytes As Byte()) As Image

        If _Bytes Is Nothing OrElse _Bytes.Length = 0 Then Return Nothing

        Using ms As New MemoryStream(_Bytes)
            Return New Bitmap(Image.FromStream(ms))
        End Using

    End Function

    ''' <summary>
    ''' Decodes an image stored as base64 text. Text that is not base64, or whose bytes are not an
    ''' image (SVG markup, ciphertext, ""), gives Nothing instead of an error.
    ''' </summary>
    Public Function FromBase64(ByVal _Text As String) As Image

        Try
            Return ByteToImage(Convert.FromBase64String(_Text))
        Catch
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Draws the image into a new transparent bitmap of the given size. With _KeepRatio the image is
    ''' scaled to fit and centred; without it, it is stretched.
    ''' </summary>
    <Extension>
    Public Function ResizeImage(ByVal _Image As Image, ByVal _Size As Size, ByVal _KeepRatio As Boolean) As Image

        Dim target As New Rectangle(Point.Empty, _Size)

        If _KeepRatio Then
            Dim scale As Double = Math.Min(_Size.Width / _Image.Width, _Size.Height / _Image.Height)
            Dim w As Integer = Math.Max(1, CInt(_Image.Width * scale))
            Dim h As Integer = Math.Max(1, CInt(_Image.Height * scale))
            target = New Rectangle((_Size.Width - w) \ 2, (_Size.Height - h) \ 2, w, h)
        End If

        Dim bmp As New Bitmap(_Size.Width, _Size.Height, Imaging.PixelFormat.Format32bppArgb)

        Using g As Graphics = Graphics.FromImage(bmp)
            g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            g.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
            g.DrawImage(_Image, target)
        End Using

        Return bmp

    End Function

End Module

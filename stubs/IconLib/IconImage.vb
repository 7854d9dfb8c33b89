' Stands in for IconLib's IconImage (System.Drawing.IconLib), written from how the program uses it.
Namespace System.Drawing.IconLib

    ''' <summary>
    ''' One image of an icon: its pixels, its AND mask and the pixel format it is stored in.
    ''' </summary>
    Public Class IconImage

        ' The entry bytes as read from a file (a DIB or a PNG); Nothing once the image is made here.
        Private mRaw As Byte()
        Private mSize As Size
        Private mPixelFormat As PixelFormat
        ' The pixels in 32bppArgb; read from mRaw on first use.
        Private mImage As Bitmap
        ' True where the AND mask marks a pixel transparent, rows from the top.
        Private mMask As Boolean()

        ''' <summary>
        ''' An image from the bytes of an icon entry (a PNG, or a DIB with its AND mask).
        ''' </summary>
        Friend Sub New(raw As Byte())
            mRaw = raw
            If IsPng(raw) Then
                mSize = New Size(BigEndian(raw, 16), BigEndian(raw, 20))
                mPixelFormat = PixelFormat.Format32bppArgb
            Else
                mSize = New Size(BitConverter.ToInt32(raw, 4), BitConverter.ToInt32(raw, 8) \ 2)
                Select Case BitConverter.ToInt16(raw, 14)
                    Case 1 : mPixelFormat = PixelFormat.Format1bppIndexed
                    Case 4 : mPixelFormat = PixelFormat.Format4bppIndexed
                    Case 8 : mPixelFormat = PixelFormat.Format8bppIndexed
                    Case 24 : mPixelFormat = PixelFormat.Format24bppRgb
                    Case 32 : mPixelFormat = PixelFormat.Format32bppArgb
                    Case Else : mPixelFormat = PixelFormat.Undefined
                End Select
            End If
        End Sub

        ''' <summary>
        ''' A 32bppArgb image of the given size drawn from image; its mask comes from the alpha.
        ''' </summary>
        Friend Sub New(image As Image, size As Size)
            mSize = size
            [Set](image, Nothing, Color.Transparent)
        End Sub

        Public ReadOnly Property Size As Size
            Get
                Return mSize
            End Get
        End Property

        Public ReadOnly Property PixelFormat As PixelFormat
            Get
                Return mPixelFormat
            End Get
        End Property

        ''' <summary>
        ''' The AND mask as a 1 bpp bitmap: white where the icon is transparent.
        ''' </summary>
        Public ReadOnly Property Mask As Bitmap
            Get
                Decode()
                Dim w As Integer = mSize.Width, h As Integer = mSize.Height
                Dim bmp As New Bitmap(w, h, PixelFormat.Format1bppIndexed)
                Dim bd As BitmapData = bmp.LockBits(New Rectangle(0, 0, w, h), ImageLockMode.WriteOnly, PixelFormat.Format1bppIndexed)
                Dim row(bd.Stride - 1) As Byte
                For y As Integer = 0 To h - 1
                    Array.Clear(row, 0, row.Length)
                    For x As Integer = 0 To w - 1
                        If mMask(y * w + x) Then row(x \ 8) = row(x \ 8) Or CByte(&H80 >> (x Mod 8))
                    Next
                    Marshal.Copy(row, 0, IntPtr.Add(bd.Scan0, y * bd.Stride), row.Length)
                Next
                bmp.UnlockBits(bd)
                Return bmp
            End Get
        End Property

        ''' <summary>
        ''' This image alone as a System.Drawing.Icon.
        ''' </summary>
        Public ReadOnly Property Icon As Icon
            Get
                Dim ms As New MemoryStream
                IconFile.Write(ms, {Me}, {Dib()})
                ms.Position = 0
                Try
                    Return New Icon(ms)
                Catch ex As ComponentModel.Win32Exception
                    ' Mono's Icon reads no entry of 256 px; it takes the bitmap itself instead.
                    Return Icon.FromHandle(mImage.GetHicon)
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Replaces the pixels with image, drawn at this entry's size, as 32bppArgb. The AND mask
        ''' is taken from mask (white is transparent) or, without one, from the pixels that are
        ''' fully transparent or of transparentColor.
        ''' </summary>
        Public Sub [Set](image As Image, mask As Bitmap, transparentColor As Color)
            Dim bmp As Bitmap = ToArgb(image, mSize)
            Dim px As Byte() = Pixels(bmp)
            Dim maskPx As Byte() = Nothing
            If mask IsNot Nothing Then
                Using m As Bitmap = ToArgb(mask, mSize)
                    maskPx = Pixels(m)
                End Using
            End If
            Dim n As Integer = mSize.Width * mSize.Height
            Dim bits(n - 1) As Boolean
            For i As Integer = 0 To n - 1
                If maskPx IsNot Nothing Then
                    bits(i) = maskPx(i * 4 + 2) > 127
                Else
                    bits(i) = px(i * 4 + 3) = 0 OrElse BitConverter.ToInt32(px, i * 4) = transparentColor.ToArgb
                End If
            Next
            If mImage IsNot Nothing Then mImage.Dispose()
            mImage = bmp
            mMask = bits
            mRaw = Nothing
            mPixelFormat = PixelFormat.Format32bppArgb
        End Sub

        ''' <summary>
        ''' The bytes of this entry in an .ico file: as read, else PNG for 256 px and larger, else a
        ''' 32-bit DIB.
        ''' </summary>
        Friend Function Data() As Byte()
            If mRaw IsNot Nothing Then Return mRaw
            If mSize.Width >= 256 Then
                Using ms As New MemoryStream
                    mImage.Save(ms, ImageFormat.Png)
                    Return ms.ToArray
                End Using
            End If
            Return Dib()
        End Function

        ''' <summary>
        ''' This image as a 32-bit DIB with its AND mask, rows from the bottom.
        ''' </summary>
        Private Function Dib() As Byte()
            Decode()
            Dim w As Integer = mSize.Width, h As Integer = mSize.Height
            Dim px As Byte() = Pixels(mImage)
            Dim andStride As Integer = ((w + 31) \ 32) * 4
            Dim xorStart As Integer = 40, andStart As Integer = 40 + w * 4 * h
            Dim bytes(andStart + andStride * h - 1) As Byte
            BitConverter.GetBytes(40).CopyTo(bytes, 0)
            BitConverter.GetBytes(w).CopyTo(bytes, 4)
            BitConverter.GetBytes(h * 2).CopyTo(bytes, 8)
            BitConverter.GetBytes(1S).CopyTo(bytes, 12)
            BitConverter.GetBytes(32S).CopyTo(bytes, 14)
            BitConverter.GetBytes(bytes.Length - 40).CopyTo(bytes, 20)
            For y As Integer = 0 To h - 1
                Array.Copy(px, y * w * 4, bytes, xorStart + (h - 1 - y) * w * 4, w * 4)
                Dim andRow As Integer = andStart + (h - 1 - y) * andStride
                For x As Integer = 0 To w - 1
                    If mMask(y * w + x) Then bytes(andRow + x \ 8) = bytes(andRow + x \ 8) Or CByte(&H80 >> (x Mod 8))
                Next
            Next
            Return bytes
        End Function

        ''' <summary>
        ''' Reads mImage and mMask from mRaw when not done yet.
        ''' </summary>
        Private Sub Decode()
            If mImage IsNot Nothing Then Return
            Dim w As Integer = mSize.Width, h As Integer = mSize.Height
            If IsPng(mRaw) Then
                Using ms As New MemoryStream(mRaw), png As Image = Image.FromStream(ms)
                    mImage = ToArgb(png, mSize)
                End Using
                Dim alpha As Byte() = Pixels(mImage)
                mMask = New Boolean(w * h - 1) {}
                For i As Integer = 0 To w * h - 1
                    mMask(i) = alpha(i * 4 + 3) = 0
                Next
                Return
            End If

            Dim bpp As Integer = BitConverter.ToInt16(mRaw, 14)
            Dim colors As Integer = BitConverter.ToInt32(mRaw, 32)
            If bpp <= 8 AndAlso colors = 0 Then colors = 1 << bpp
            Dim palette As Integer = BitConverter.ToInt32(mRaw, 0)
            Dim xorStart As Integer = palette + colors * 4
            Dim xorStride As Integer = ((w * bpp + 31) \ 32) * 4
            Dim andStart As Integer = xorStart + xorStride * h
            Dim andStride As Integer = ((w + 31) \ 32) * 4
            Dim px(w * h * 4 - 1) As Byte
            mMask = New Boolean(w * h - 1) {}
            Dim hasAlpha As Boolean = False
            For y As Integer = 0 To h - 1
                Dim row As Integer = xorStart + (h - 1 - y) * xorStride
                Dim andRow As Integer = andStart + (h - 1 - y) * andStride
                For x As Integer = 0 To w - 1
                    Dim o As Integer = (y * w + x) * 4
                    Select Case bpp
                        Case 32
                            Array.Copy(mRaw, row + x * 4, px, o, 4)
                            If px(o + 3) <> 0 Then hasAlpha = True
                        Case 24
                            Array.Copy(mRaw, row + x * 3, px, o, 3)
                        Case Else
                            ' An index into the palette, packed from the high bits of each byte.
                            Dim bit As Integer = x * bpp
                            Dim index As Integer = (mRaw(row + bit \ 8) >> (8 - bpp - bit Mod 8)) And ((1 << bpp) - 1)
                            Array.Copy(mRaw, palette + index * 4, px, o, 3)
                    End Select
                    Dim m As Integer = andRow + x \ 8
                    mMask(y * w + x) = m < mRaw.Length AndAlso (mRaw(m) And (&H80 >> (x Mod 8))) <> 0
                Next
            Next
            ' Without an alpha channel the AND mask decides which pixels show.
            If Not hasAlpha Then
                For i As Integer = 0 To w * h - 1
                    px(i * 4 + 3) = If(mMask(i), CByte(0), CByte(255))
                Next
            End If
            mImage = New Bitmap(w, h, PixelFormat.Format32bppArgb)
            Dim bd As BitmapData = mImage.LockBits(New Rectangle(0, 0, w, h), ImageLockMode.WriteOnly, PixelFormat.Format32bppArgb)
            For y As Integer = 0 To h - 1
                Marshal.Copy(px, y * w * 4, IntPtr.Add(bd.Scan0, y * bd.Stride), w * 4)
            Next
            mImage.UnlockBits(bd)
        End Sub

        ''' <summary>
        ''' The pixels of a 32bppArgb bitmap as B, G, R, A bytes, rows from the top.
        ''' </summary>
        Private Shared Function Pixels(bmp As Bitmap) As Byte()
            Dim w As Integer = bmp.Width, h As Integer = bmp.Height
            Dim px(w * h * 4 - 1) As Byte
            Dim bd As BitmapData = bmp.LockBits(New Rectangle(0, 0, w, h), ImageLockMode.ReadOnly, PixelFormat.Format32bppArgb)
            For y As Integer = 0 To h - 1
                Marshal.Copy(IntPtr.Add(bd.Scan0, y * bd.Stride), px, y * w * 4, w * 4)
            Next
            bmp.UnlockBits(bd)
            Return px
        End Function

        ''' <summary>
        ''' A new 32bppArgb bitmap of the given size with image drawn over all of it.
        ''' </summary>
        Private Shared Function ToArgb(image As Image, size As Size) As Bitmap
            Dim bmp As New Bitmap(size.Width, size.Height, PixelFormat.Format32bppArgb)
            Using g As Graphics = Graphics.FromImage(bmp), attr As New ImageAttributes
                g.CompositingMode = CompositingMode.SourceCopy
                g.InterpolationMode = InterpolationMode.HighQualityBicubic
                g.PixelOffsetMode = PixelOffsetMode.HighQuality
                ' Mirrored edges keep the border pixels from fading when scaled.
                attr.SetWrapMode(WrapMode.TileFlipXY)
                g.DrawImage(image, New Rectangle(0, 0, size.Width, size.Height), 0, 0, image.Width, image.Height, GraphicsUnit.Pixel, attr)
            End Using
            Return bmp
        End Function

        Friend Shared Function IsPng(raw As Byte()) As Boolean
            Return raw.Length > 24 AndAlso raw(0) = &H89 AndAlso raw(1) = &H50 AndAlso raw(2) = &H4E AndAlso raw(3) = &H47
        End Function

        Private Shared Function BigEndian(raw As Byte(), offset As Integer) As Integer
            Return (CInt(raw(offset)) << 24) Or (CInt(raw(offset + 1)) << 16) Or (CInt(raw(offset + 2)) << 8) Or raw(offset + 3)
        End Function

    End Class

End Namespace

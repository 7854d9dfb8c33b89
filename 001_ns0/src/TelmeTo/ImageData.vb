' ImageData splits a bitmap into four separate byte planes, one each for red, green, blue and
' alpha, so code can work on channels one at a time. FromBitmap fills the planes from a locked
' 32bpp ARGB copy of the pixels. ToBitmap does the reverse and builds a new bitmap from whichever
' planes are set. Clone deep-copies the planes, and Dispose drops them. The R, G, B and A
' properties expose the arrays directly, so callers can swap or change planes between those calls.
Imports System
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices.Marshal

Namespace TelmeTo
Public Class ImageData
    Implements IDisposable

#Region " Local Variables "

    ''' <summary>
    ''' Every plane is indexed (x, y): the first dimension is the column and the second is the row.
    ''' So GetLength(0) is the width and GetLength(1) is the height.
    ''' </summary>
    Private redChannel As Byte(,)
    Private greenChannel As Byte(,)
    Private blueChannel As Byte(,)
    Private alphaChannel As Byte(,)

    Private disposed As Boolean = False

#End Region

#Region " Properties "

    Public Property A As Byte(,)
        Get
            Return Me.alphaChannel
        End Get
        Set(ByVal value As Byte(,))
            Me.alphaChannel = value
        End Set
    End Property

    Public Property B As Byte(,)
        Get
            Return Me.blueChannel
        End Get
        Set(ByVal value As Byte(,))
            Me.blueChannel = value
        End Set
    End Property

    Public Property G As Byte(,)
        Get
            Return Me.greenChannel
        End Get
        Set(ByVal value As Byte(,))
            Me.greenChannel = value
        End Set
    End Property

    Public Property R As Byte(,)
        Get
            Return Me.redChannel
        End Get
        Set(ByVal value As Byte(,))
            Me.redChannel = value
        End Set
    End Property

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Each plane is copied with Array.Clone, so the result shares no arrays with this object. All
    ''' four planes must be set first, because a Nothing plane makes the Clone call throw.
    ''' </summary>
    Public Function Clone() As ImageData
        Dim result As New ImageData
        result.A = DirectCast(A.Clone, Byte(,))
        result.B = DirectCast(B.Clone, Byte(,))
        result.G = DirectCast(G.Clone, Byte(,))
        result.R = DirectCast(R.Clone, Byte(,))

        Return result
    End Function

#Region " Bitmap "

    ''' <summary>
    ''' LockBits with Format32bppArgb gives 4 bytes per pixel whatever the source format is. The
    ''' planes are sized to the bitmap and then fully overwritten. UnlockBits must run after the
    ''' copy, or the source bitmap stays locked.
    ''' </summary>
    Public Sub FromBitmap(ByVal srcBmp As Bitmap)
        Dim width As Integer = srcBmp.Width
        Dim height As Integer = srcBmp.Height
        Me.alphaChannel = New Byte((width - 1), (height - 1)) {}
        Me.blueChannel = New Byte((width - 1), (height - 1)) {}
        Me.greenChannel = New Byte((width - 1), (height - 1)) {}
        Me.redChannel = New Byte((width - 1), (height - 1)) {}
        Dim bmpData As BitmapData = srcBmp.LockBits(New Rectangle(0, 0, width, height), ImageLockMode.ReadWrite, PixelFormat.Format32bppArgb)
        Dim scan0 As IntPtr = bmpData.Scan0
        Dim byteCount As Integer = (bmpData.Stride * srcBmp.Height)
        Dim srcData As Byte() = New Byte(byteCount - 1) {}
        Copy(scan0, srcData, 0, byteCount)
        ' Padding is the number of bytes at the end of each row beyond the pixel data. For a
        ' 3-pixel-wide image, the pixels take 12 bytes. If Stride is 12, the padding is 0. Any
        ' larger Stride is skipped after each row.
        Dim padding As Integer = (bmpData.Stride - (width * 4))
        Dim index As Integer = 0
        Dim lastRow As Integer = (height - 1)
        For y As Integer = 0 To lastRow
            Dim lastColumn As Integer = (width - 1)
            For x As Integer = 0 To lastColumn
                ' In memory the bytes come in blue, green, red, alpha order, so each pixel's 4
                ' bytes are split in that order.
                Me.blueChannel(x, y) = srcData(index)
                Me.greenChannel(x, y) = srcData((index + 1))
                Me.redChannel(x, y) = srcData((index + 2))
                Me.alphaChannel(x, y) = srcData((index + 3))
                index += 4
            Next
            index += padding
        Next
        srcBmp.UnlockBits(bmpData)
    End Sub

    ''' <summary>
    ''' The output size is the largest width and height among the planes that are set, so planes of
    ''' different sizes can be combined. At least one plane must be set, or the Bitmap constructor
    ''' gets a size of 0.
    ''' </summary>
    Public Function ToBitmap() As Bitmap
        Dim width As Integer = 0
        Dim height As Integer = 0
        If (Not Me.alphaChannel Is Nothing) Then
            width = Math.Max(width, Me.alphaChannel.GetLength(0))
            height = Math.Max(height, Me.alphaChannel.GetLength(1))
        End If
        If (Not Me.blueChannel Is Nothing) Then
            width = Math.Max(width, Me.blueChannel.GetLength(0))
            height = Math.Max(height, Me.blueChannel.GetLength(1))
        End If
        If (Not Me.greenChannel Is Nothing) Then
            width = Math.Max(width, Me.greenChannel.GetLength(0))
            height = Math.Max(height, Me.greenChannel.GetLength(1))
        End If
        If (Not Me.redChannel Is Nothing) Then
            width = Math.Max(width, Me.redChannel.GetLength(0))
            height = Math.Max(height, Me.redChannel.GetLength(1))
        End If
        Dim result As New Bitmap(width, height, PixelFormat.Format32bppArgb)
        Dim bmpData As BitmapData = result.LockBits(New Rectangle(0, 0, width, height), ImageLockMode.ReadWrite, PixelFormat.Format32bppArgb)
        Dim scan0 As IntPtr = bmpData.Scan0
        Dim byteCount As Integer = (bmpData.Stride * result.Height)
        Dim destination As Byte() = New Byte(byteCount - 1) {}
        Dim padding As Integer = (bmpData.Stride - (width * 4))
        Dim index As Integer = 0
        Dim lastRow As Integer = (height - 1)
        For y As Integer = 0 To lastRow
            Dim lastColumn As Integer = (width - 1)
            For x As Integer = 0 To lastColumn
                destination(index) = If(ImageData.IsInside(Me.blueChannel, x, y), Me.blueChannel(x, y), 0)
                destination((index + 1)) = If(ImageData.IsInside(Me.greenChannel, x, y), Me.greenChannel(x, y), 0)
                destination((index + 2)) = If(ImageData.IsInside(Me.redChannel, x, y), Me.redChannel(x, y), 0)
                ' Where a plane is missing or too small, color bytes default to 0 and alpha
                ' defaults to 255. For example, with only an R plane set, you get an opaque image
                ' that shows only red.
                destination((index + 3)) = If(ImageData.IsInside(Me.alphaChannel, x, y), Me.alphaChannel(x, y), 255)
                index += 4
            Next
            index += padding
        Next
        Copy(destination, 0, scan0, byteCount)
        result.UnlockBits(bmpData)
        Return result
    End Function

    ''' <summary>
    ''' Only the upper bounds are checked, because x and y come from loops that start at 0 and can
    ''' never be negative.
    ''' </summary>
    Private Shared Function IsInside(ByVal byteArray As Byte(,), ByVal x As Integer, ByVal y As Integer) As Boolean
        If (byteArray Is Nothing) Then
            Return False
        End If
        If ((x >= byteArray.GetLength(0)) OrElse (y >= byteArray.GetLength(1))) Then
            Return False
        End If
        Return True
    End Function

#End Region

#Region "IDisposable Members"

    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        Me.Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' The planes are released only when disposing is True. The disposed flag makes a second
    ''' Dispose call do nothing.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposed Then
            If disposing Then
                ' Release managed resources
                Me.alphaChannel = Nothing
                Me.blueChannel = Nothing
                Me.greenChannel = Nothing
                Me.redChannel = Nothing
            End If
        End If
        Me.disposed = True
    End Sub

#End Region

#End Region

End Class
End Namespace

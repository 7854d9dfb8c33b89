Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Namespace TelvaLin.Paint
''' <summary>
''' The drawing surface of the icon tools: a background Image with layers (gAnnotates) over it,
''' in a 512 x 512 space shown scaled to fit the control. The first layer of the list is drawn
''' first, so it lies at the back. With the mouse the user picks an unlocked layer, drags it to
''' move it and drags a corner handle to resize it; the Delete key removes it (when AllowDelete).
''' </summary>
Public Class Canvas
    Inherits Control

    ''' <summary>The side of the square the layers are placed in, and of AnnotatedImage.</summary>
    Private Const ImageSide As Integer = 512
    ''' <summary>Half the side of a corner handle, in screen pixels.</summary>
    Private Const HandleRadius As Integer = 5
    ''' <summary>How opaque the cover is drawn when its transparency is on.</summary>
    Private Const CoverOpacity As Single = 0.6F

    ''' <summary>
    ''' Raised when the current layer changes, or is moved or resized by the user.
    ''' </summary>
    Public Event CheckProperties(_Annotater As Annotater)

    Private _Image As Image
    Private _AnnotatedImage As Image
    Private _gAnnotates As List(Of Annotater)
    Private _CurrgAnnotater As Annotater
    Private _CoverTransparent As Boolean
    Private _ZoomFactor As Double = 1.0R

    ' The drag under way: -1 none, 4 moving, 0 to 3 the corner held (top-left, top-right,
    ' bottom-right, bottom-left); where it started and the layer's bounds then.
    Private _Drag As Integer = -1
    Private _DragStart As PointF
    Private _DragBounds As RectangleF

    Public Sub New()
        SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or
                 ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
        BackColor = Color.White
    End Sub

    ''' <summary>The background, drawn over the whole 512 x 512 space under the layers.</summary>
    Public Property Image As Image
        Get
            Return _Image
        End Get
        Set(value As Image)
            _Image = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' The layers, back to front. Nothing until the first layer is added.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property gAnnotates As List(Of Annotater)
        Get
            Return _gAnnotates
        End Get
        Set(value As List(Of Annotater))
            _gAnnotates = value
            If _gAnnotates Is Nothing OrElse Not _gAnnotates.Contains(_CurrgAnnotater) Then _CurrgAnnotater = Nothing
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' The selected layer, which the mouse, the keys and the tools act on. Setting it raises
    ''' CheckProperties.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property CurrgAnnotater As Annotater
        Get
            Return _CurrgAnnotater
        End Get
        Set(value As Annotater)
            _CurrgAnnotater = value
            Invalidate()
            RaiseEvent CheckProperties(value)
        End Set
    End Property

    ''' <summary>
    ''' The background and all layers flattened into a 512 x 512 image with a transparent ground.
    ''' Reading it assembles the layers as they are now.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property AnnotatedImage As Image
        Get
            AssembleBitmap()
            Return _AnnotatedImage
        End Get
        Set(value As Image)
            _AnnotatedImage = value
        End Set
    End Property

    ''' <summary>
    ''' True when a layer is the template's cover.
    ''' </summary>
    Public ReadOnly Property HasCover As Boolean
        Get
            Return _gAnnotates IsNot Nothing AndAlso _gAnnotates.Exists(Function(a) a.IsCover)
        End Get
    End Property

    Public Property AllowAddElements As Boolean = True
    ''' <summary>Lets the Delete key and the Delete tool remove the current layer.</summary>
    Public Property AllowDelete As Boolean = True
    ''' <summary>Lets the tools bring a layer to the front or send it to the back.</summary>
    Public Property AllowOrder As Boolean = True
    ''' <summary>Lets a click on an empty place clear the selection.</summary>
    Public Property AllowClearSelection As Boolean = True

    ''' <summary>Scale on top of fitting the 512 x 512 space into the control.</summary>
    Public Property ZoomFactor As Double
        Get
            Return _ZoomFactor
        End Get
        Set(value As Double)
            _ZoomFactor = If(value > 0, value, 1.0R)
            Invalidate()
        End Set
    End Property

    Public Property ProjectMode As Enums.ProjectModes = Enums.ProjectModes.IconFactory

    ' The template the design was made on, saved with a project: its pack ID and colours.
    Public Property Template As String = ""
    Public Property BaseColor As String = ""
    Public Property CustomBackColor As String = ""
    Public Property CustomColor As Boolean

#Region "Layers"

    ''' <summary>
    ''' Adds a layer showing _Image on top of the others and makes it current. It is fitted into
    ''' 256 x 256 keeping its ratio and centred.
    ''' </summary>
    Public Sub AddAnotation(_Image As Image)
        If _gAnnotates Is Nothing Then _gAnnotates = New List(Of Annotater)

        Dim a As New Annotater With {.ID = _gAnnotates.Count & Now.ToString("yyyy_MM_dd_HH_mm_ss"), .BackgroundImage = _Image}
        If _Image IsNot Nothing Then
            Dim scale As Double = 256 / Math.Max(_Image.Width, _Image.Height)
            a.ObjectWidth = Math.Max(1, CInt(_Image.Width * scale))
            a.ObjectHeight = Math.Max(1, CInt(_Image.Height * scale))
        End If
        a.Object_X = (ImageSide - a.ObjectWidth) \ 2
        a.Object_Y = (ImageSide - a.ObjectHeight) \ 2

        _gAnnotates.Add(a)
        CurrgAnnotater = a
    End Sub

    ''' <summary>Moves the current layer to the back (the start of gAnnotates).</summary>
    Public Sub SendToBackAnnotation()
        If _gAnnotates Is Nothing OrElse Not _gAnnotates.Remove(_CurrgAnnotater) Then Return
        _gAnnotates.Insert(0, _CurrgAnnotater)
        Invalidate()
    End Sub

    ''' <summary>Moves the current layer to the front (the end of gAnnotates).</summary>
    Public Sub BringToFrontAnnotation()
        If _gAnnotates Is Nothing OrElse Not _gAnnotates.Remove(_CurrgAnnotater) Then Return
        _gAnnotates.Add(_CurrgAnnotater)
        Invalidate()
    End Sub

    ''' <summary>Removes the current layer unless it is locked.</summary>
    Public Sub DeleteAnnotation()
        If _gAnnotates Is Nothing OrElse _CurrgAnnotater Is Nothing OrElse _CurrgAnnotater.Locked Then Return
        _gAnnotates.Remove(_CurrgAnnotater)
        CurrgAnnotater = Nothing
    End Sub

    ''' <summary>
    ''' Shows the layers again after their settings were changed from outside.
    ''' </summary>
    Public Sub RebuildAll()
        AssembleBitmap()
    End Sub

    ''' <summary>
    ''' Flattens the background and the layers into AnnotatedImage and repaints.
    ''' </summary>
    Public Sub AssembleBitmap()
        Dim bmp As New Bitmap(ImageSide, ImageSide, Imaging.PixelFormat.Format32bppArgb)
        Using g As Graphics = Graphics.FromImage(bmp)
            DrawLayers(g)
        End Using
        _AnnotatedImage = bmp
        Invalidate()
    End Sub

    ''' <summary>
    ''' Draws the cover faded (True) so the layers under it show through, or opaque (False).
    ''' </summary>
    Public Sub ChangeCoverTransparency(_Transparent As Boolean)
        _CoverTransparent = _Transparent
        AssembleBitmap()
    End Sub

    Private Sub DrawLayers(g As Graphics)
        g.SmoothingMode = SmoothingMode.AntiAlias
        g.InterpolationMode = InterpolationMode.HighQualityBicubic
        g.PixelOffsetMode = PixelOffsetMode.HighQuality
        If _Image IsNot Nothing Then g.DrawImage(_Image, 0, 0, ImageSide, ImageSide)
        If _gAnnotates Is Nothing Then Return
        For Each a In _gAnnotates
            a.Draw(g, If(a.IsCover AndAlso _CoverTransparent, CoverOpacity, 1.0F))
        Next
    End Sub

#End Region

#Region "View and mouse"

    ''' <summary>Screen pixels per canvas pixel.</summary>
    Private ReadOnly Property ViewScale As Single
        Get
            Return CSng(Math.Min(ClientSize.Width, ClientSize.Height) / ImageSide * _ZoomFactor)
        End Get
    End Property

    ''' <summary>Where the 512 x 512 space starts on the control (it is centred).</summary>
    Private ReadOnly Property Origin As PointF
        Get
            Return New PointF((ClientSize.Width - ImageSide * ViewScale) / 2, (ClientSize.Height - ImageSide * ViewScale) / 2)
        End Get
    End Property

    Private Function ToCanvas(p As Point) As PointF
        Return New PointF((p.X - Origin.X) / ViewScale, (p.Y - Origin.Y) / ViewScale)
    End Function

    Private Function Corners(r As RectangleF) As PointF()
        Return {New PointF(r.Left, r.Top), New PointF(r.Right, r.Top), New PointF(r.Right, r.Bottom), New PointF(r.Left, r.Bottom)}
    End Function

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        If ViewScale <= 0 Then Return
        Dim g As Graphics = e.Graphics
        Dim state As GraphicsState = g.Save()
        g.TranslateTransform(Origin.X, Origin.Y)
        g.ScaleTransform(ViewScale, ViewScale)
        g.SetClip(New RectangleF(0, 0, ImageSide, ImageSide))
        DrawLayers(g)
        g.Restore(state)

        ' The selection frame and its corner handles, in screen pixels.
        If _CurrgAnnotater IsNot Nothing AndAlso Not _CurrgAnnotater.Locked Then
            Dim r As RectangleF = _CurrgAnnotater.Bounds
            Dim frame As New RectangleF(Origin.X + r.X * ViewScale, Origin.Y + r.Y * ViewScale, r.Width * ViewScale, r.Height * ViewScale)
            Using p As New Pen(Color.DodgerBlue) With {.DashStyle = DashStyle.Dash}
                g.DrawRectangle(p, frame.X, frame.Y, frame.Width, frame.Height)
            End Using
            For Each c In Corners(frame)
                g.FillRectangle(Brushes.White, c.X - HandleRadius, c.Y - HandleRadius, HandleRadius * 2, HandleRadius * 2)
                g.DrawRectangle(Pens.DodgerBlue, c.X - HandleRadius, c.Y - HandleRadius, HandleRadius * 2, HandleRadius * 2)
            Next
        End If
    End Sub

    ''' <summary>The corner of the current layer under p (0 to 3), or -1.</summary>
    Private Function HandleAt(p As PointF) As Integer
        If _CurrgAnnotater Is Nothing OrElse _CurrgAnnotater.Locked Then Return -1
        Dim reach As Single = (HandleRadius + 2) / ViewScale
        Dim cs = Corners(_CurrgAnnotater.Bounds)
        For i = 0 To 3
            If Math.Abs(cs(i).X - p.X) <= reach AndAlso Math.Abs(cs(i).Y - p.Y) <= reach Then Return i
        Next
        Return -1
    End Function

    ''' <summary>The front-most unlocked layer under p, or Nothing.</summary>
    Private Function LayerAt(p As PointF) As Annotater
        If _gAnnotates Is Nothing Then Return Nothing
        For i = _gAnnotates.Count - 1 To 0 Step -1
            If Not _gAnnotates(i).Locked AndAlso _gAnnotates(i).Bounds.Contains(p) Then Return _gAnnotates(i)
        Next
        Return Nothing
    End Function

    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        Focus()
        If e.Button <> MouseButtons.Left Then Return
        Dim p As PointF = ToCanvas(e.Location)

        _Drag = HandleAt(p)
        If _Drag < 0 Then
            Dim hit As Annotater = LayerAt(p)
            If hit IsNot Nothing Then
                _Drag = 4
            ElseIf Not AllowClearSelection Then
                Return
            End If
            If hit IsNot _CurrgAnnotater Then CurrgAnnotater = hit
        End If
        If _Drag >= 0 Then
            _DragStart = p
            _DragBounds = _CurrgAnnotater.Bounds
        End If
    End Sub

    Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        Dim p As PointF = ToCanvas(e.Location)
        If _Drag < 0 Then
            Dim corner As Integer = HandleAt(p)
            Cursor = If(corner = 0 OrElse corner = 2, Cursors.SizeNWSE, If(corner >= 0, Cursors.SizeNESW, If(LayerAt(p) IsNot Nothing, Cursors.SizeAll, Cursors.Default)))
            Return
        End If

        Dim a As Annotater = _CurrgAnnotater
        If _Drag = 4 Then
            a.Object_X = CSng(Math.Round(_DragBounds.X + p.X - _DragStart.X))
            a.Object_Y = CSng(Math.Round(_DragBounds.Y + p.Y - _DragStart.Y))
        Else
            ' The corner opposite the one held stays where it was.
            Dim fixedCorner As PointF = Corners(_DragBounds)((_Drag + 2) Mod 4)
            Dim w As Single = Math.Max(8, Math.Abs(p.X - fixedCorner.X))
            Dim h As Single = Math.Max(8, Math.Abs(p.Y - fixedCorner.Y))
            If a.KeepRatio AndAlso _DragBounds.Width > 0 Then h = Math.Max(8, w * _DragBounds.Height / _DragBounds.Width)
            a.ObjectWidth = CInt(w)
            a.ObjectHeight = CInt(h)
            a.Object_X = CSng(Math.Round(If(_Drag = 0 OrElse _Drag = 3, fixedCorner.X - w, fixedCorner.X)))
            a.Object_Y = CSng(Math.Round(If(_Drag = 0 OrElse _Drag = 1, fixedCorner.Y - h, fixedCorner.Y)))
        End If
        Invalidate()
        RaiseEvent CheckProperties(a)
    End Sub

    Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        If _Drag < 0 Then Return
        _Drag = -1
        AssembleBitmap()
        RaiseEvent CheckProperties(_CurrgAnnotater)
    End Sub

    Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
        MyBase.OnKeyDown(e)
        If e.KeyCode = Keys.Delete AndAlso AllowDelete Then DeleteAnnotation()
    End Sub

#End Region

End Class
End Namespace

' Lets the user drag a rectangle over an image in a picture box, crop the image to it, and return
' the result. Mouse handlers record the drag in box coordinates and keep normalized corners in
' _P_1/_P_2. Crop converts those corners to image pixels with TransformRect and replaces both the
' shown image and CroppedImaged. Restore brings back BaseImage and drops the crop. OK closes the
' dialog only once a crop exists.
Namespace TelvaLin.GridView.Win.UI
Public Class frmCrop
    'khai báo biến để lưu kích thươc vùng chọn
    Private _Base_Image As Image = Nothing
    ''' <summary>
    ''' Holds the current crop. Crop and Restore dispose the old bitmap before replacing it, so
    ''' callers should take it before those run again.
    ''' </summary>
    Private _Crop_Image As Image = Nothing
    Public Property BaseImage() As Image
        Get
            Return Me._Base_Image
        End Get
        Set(ByVal value As Image)
            Me._Base_Image = value
        End Set
    End Property
    ''' <summary>
    ''' Returns Nothing until a crop succeeds, and again after Restore.
    ''' </summary>
    Public Property CroppedImaged() As Image
        Get
            Return Me._Crop_Image
        End Get
        Set(ByVal value As Image)
            Me._Crop_Image = value
        End Set
    End Property
    ''' <summary>
    ''' BaseImage must be set before the form loads. A base larger than the box on either side is
    ''' zoomed to fit; a smaller one is shown unscaled in the center.
    ''' </summary>
    Private Sub frmCrop_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.Icon
        If _Base_Image.Width > pbImage.Width Or _Base_Image.Height > pbImage.Height Then
            pbImage.SizeMode = PictureBoxSizeMode.Zoom
        Else
            pbImage.SizeMode = PictureBoxSizeMode.CenterImage
        End If

        pbImage.Image = _Base_Image
    End Sub
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Without a crop, the dialog stays open and msgNoImage is shown instead of closing with
        ' OK.
        If Not Me._Crop_Image Is Nothing Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            msgNoImage.Show()
        End If
    End Sub

    ''' <summary>
    ''' _Point_1 is where the drag started and _Point_2 is the latest or final mouse position, both
    ''' in picture box coordinates. The handlers below treat a coordinate of 0 as unset.
    ''' </summary>
    Public _Point_1 As New Point, _Point_2 As New Point, _MouseDown As Boolean = False
    Private Sub pbImage_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbImage.MouseDown
        'Khi nhấn con chuột xuống
        'kiểm tra có phải là click chuột trái hay không
        If e.Button = MouseButtons.Left Then
            Me._MouseDown = True
            'ta lưu lại toạ độ con chuột trong _Point_1
            Me._Point_1 = e.Location
            'ta khởi tạo toạ độ vẽ trong _Point_2 = 0
            Me._Point_2 = New Point
        End If
    End Sub
    ''' <summary>
    ''' These are the normalized selection corners, with _P_1 at the top left and _P_2 at the bottom
    ''' right. On any axis where either drag point is 0, they keep their previous values.
    ''' </summary>
    Public _P_1 As New Point, _P_2 As New Point
    Private Sub pbImage_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbImage.MouseUp
        'khi nhả phím chuột
        'lưu trữ toạ độ xuống _Point_2
        Me._MouseDown = False
        ' _Point_2 here is still the last MouseMove position. For example, a drag from (100,100)
        ' that last moved to (130,300) has an X span of 30, which is under 50, so the selection is
        ' cleared and nothing is drawn.
        If (Math.Abs(Me._Point_1.X - Me._Point_2.X) < 50 Or Math.Abs(Me._Point_1.Y - Me._Point_2.Y) < 50) Then
            Me._Point_1 = New Point
            Me._Point_2 = New Point
            pbImage.Refresh()
            Exit Sub
        End If

        Me._Point_2 = e.Location
        'ta vẽ form chữ nhât
        Dim G As Graphics
        G = Me.pbImage.CreateGraphics
        pbImage.Refresh()
        ' Ordering each axis this way keeps the rectangle's width and height non-negative
        ' whichever way the user dragged.
        If Me._Point_1.X < Me._Point_2.X And Me._Point_1.X <> 0 And Me._Point_2.X <> 0 Then
            _P_1.X = Me._Point_1.X
            _P_2.X = Me._Point_2.X
        ElseIf Me._Point_1.X <> 0 And Me._Point_2.X <> 0 Then
            _P_1.X = Me._Point_2.X
            _P_2.X = Me._Point_1.X
        End If
        If Me._Point_1.Y < Me._Point_2.Y And Me._Point_1.Y <> 0 And Me._Point_2.Y <> 0 Then
            _P_1.Y = Me._Point_1.Y
            _P_2.Y = Me._Point_2.Y
        ElseIf Me._Point_1.Y <> 0 And Me._Point_2.Y <> 0 Then
            _P_1.Y = Me._Point_2.Y
            _P_2.Y = Me._Point_1.Y
        End If
        G.DrawRectangle(Pens.Red, New Rectangle(_P_1.X, _P_1.Y, _P_2.X - _P_1.X, _P_2.Y - _P_1.Y))
        G.Dispose()
    End Sub
    ''' <summary>
    ''' Refresh erases the previous rectangle before the new one is drawn. The outline is painted
    ''' through CreateGraphics, so any later repaint of the box removes it.
    ''' </summary>
    Private Sub pbImage_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbImage.MouseMove
        If Me._MouseDown Then
            pbImage.Refresh()
            'khi rê chuôt
            'kiểm tra nếu nhả chuột thì ta ngừng sự kiển di chuyển lại
            'lưu vào Point_2
            Me._Point_2 = e.Location
            'ta vẽ form chữ nhât
            Dim G As Graphics
            G = Me.pbImage.CreateGraphics
            If Me._Point_1.X < Me._Point_2.X And Me._Point_1.X <> 0 And Me._Point_2.X <> 0 Then
                _P_1.X = Me._Point_1.X
                _P_2.X = Me._Point_2.X
            ElseIf Me._Point_1.X <> 0 And Me._Point_2.X <> 0 Then
                _P_1.X = Me._Point_2.X
                _P_2.X = Me._Point_1.X
            End If
            If Me._Point_1.Y < Me._Point_2.Y And Me._Point_1.Y <> 0 And Me._Point_2.Y <> 0 Then
                _P_1.Y = Me._Point_1.Y
                _P_2.Y = Me._Point_2.Y
            ElseIf Me._Point_1.Y <> 0 And Me._Point_2.Y <> 0 Then
                _P_1.Y = Me._Point_2.Y
                _P_2.Y = Me._Point_1.Y
            End If
            G.DrawRectangle(Pens.Red, New Rectangle(_P_1.X, _P_1.Y, _P_2.X - _P_1.X, _P_2.Y - _P_1.Y))
            G.Dispose()
        End If
    End Sub
    Private Sub btnCrop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCrop.Click
        Try
            'chuyển đổi kích thước hiện tại khi ở ngoài với kích thước gốc
            TransformRect()
            ' A zero or negative width or height makes the Bitmap constructor throw. Control then
            ' reaches the catch, which shows msgCropArea.
            Dim bmp As New Bitmap(_P_2.X - _P_1.X, _P_2.Y - _P_1.Y)
            Using g As Graphics = Graphics.FromImage(bmp)
                ' The source rectangle is in pixels of pbImage.Image. After a first crop, that
                ' image is the previous crop, so crops can be chained.
                g.DrawImage(pbImage.Image, New Rectangle(0, 0, bmp.Width, bmp.Height), New Rectangle(_P_1.X, _P_1.Y, _P_2.X - _P_1.X, _P_2.Y - _P_1.Y), GraphicsUnit.Pixel)
            End Using

            If bmp.Width > pbImage.Width Or bmp.Height > pbImage.Height Then
                pbImage.SizeMode = PictureBoxSizeMode.Zoom
            Else
                pbImage.SizeMode = PictureBoxSizeMode.CenterImage
            End If

            pbImage.Image = bmp
            ' The old crop is disposed only after the picture box has switched to the new bitmap.
            If Me._Crop_Image IsNot Nothing Then Me._Crop_Image.Dispose()
            Me._Crop_Image = bmp
        Catch ex As Exception
            msgCropArea.Show()
        End Try
        ' The selection is now in image pixels, so a further crop needs a new selection.
        _P_1 = New Point
        _P_2 = New Point
    End Sub
    ''' <summary>
    ''' Converts _P_1/_P_2 in place from box coordinates to pixels of pbImage.Image. It treats the
    ''' display area as 810 by 535, with the image either centered unscaled or scaled to fit and
    ''' centered. It does not look at pbImage.SizeMode.
    ''' </summary>
    Public Sub TransformRect()
        Dim _W_Pic As Integer = pbImage.Image.Width, _H_Pic As Integer = pbImage.Image.Height
        Dim _P_1_Tmp As New Point, _P_2_Tmp As New Point
        _P_1_Tmp = Me._P_1 : _P_2_Tmp = Me._P_2
        If _W_Pic < 810 And _H_Pic < 535 Then
            'trong nay la chuoi hinh da duoc transform tu kich thuoc goc ve cho kich thuoc 810x535, va duoc can giua khung
            Dim _Trans_W As Integer = (810 - _W_Pic) / 2
            Dim _Trans_H As Integer = (535 - _H_Pic) / 2
            _P_1_Tmp.X = _P_1.X - _Trans_W
            _P_2_Tmp.X = _P_2.X - _Trans_W
            _P_1_Tmp.Y = _P_1.Y - _Trans_H
            _P_2_Tmp.Y = _P_2.Y - _Trans_H
        ElseIf _W_Pic / _H_Pic <= 810 / 535 Then
            'truong hop nay kieu dang dung /
            Dim _W_Pic_Transform As Integer = 535 / _H_Pic * _W_Pic
            Dim _Trans_W As Integer = (810 - _W_Pic_Transform) / 2
            _P_1_Tmp.X = (_P_1.X - _Trans_W) / (_W_Pic_Transform / _W_Pic)
            _P_2_Tmp.X = (_P_2.X - _Trans_W) / (_W_Pic_Transform / _W_Pic)
            _P_1_Tmp.Y = _P_1.Y / (535 / _H_Pic)
            _P_2_Tmp.Y = _P_2.Y / (535 / _H_Pic)
        Else
            'truong hop nay kieu dang ``
            Dim _H_Pic_Transform As Integer = 810 / _W_Pic * _H_Pic
            Dim _Trans_H As Integer = (535 - _H_Pic_Transform) / 2
            _P_1_Tmp.Y = (_P_1.Y - _Trans_H) / (_H_Pic_Transform / _H_Pic)
            _P_2_Tmp.Y = (_P_2.Y - _Trans_H) / (_H_Pic_Transform / _H_Pic)
            _P_1_Tmp.X = _P_1.X / (810 / _W_Pic)
            _P_2_Tmp.X = _P_2.X / (810 / _W_Pic)
        End If
        _P_1 = _P_1_Tmp
        _P_2 = _P_2_Tmp
        ' Clamping applies only to the top-left corner's lower bound and the bottom-right corner's
        ' upper bound. This keeps a selection that spills past the image inside it.
        If _P_1.X < 0 Then
            _P_1.X = 0
        End If
        If _P_2.X > _W_Pic Then
            _P_2.X = _W_Pic
        End If
        If _P_1.Y < 0 Then
            _P_1.Y = 0
        End If
        If _P_2.Y > _H_Pic Then
            _P_2.Y = _H_Pic
        End If
    End Sub
    Private Sub btnRestore_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRestore.Click
        ' Uses the same size-mode rule as Load. It disposes the crop after the box has gone back
        ' to the base image, which leaves OK blocked until the next crop.
        If _Base_Image.Width > pbImage.Width Or _Base_Image.Height > pbImage.Height Then
            pbImage.SizeMode = PictureBoxSizeMode.Zoom
        Else
            pbImage.SizeMode = PictureBoxSizeMode.CenterImage
        End If

        pbImage.Image = _Base_Image
        If Me._Crop_Image IsNot Nothing Then Me._Crop_Image.Dispose()
        Me._Crop_Image = Nothing
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Changes only how the image is displayed; TransformRect's coordinate mapping stays the same.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        pbImage.SizeMode = PictureBoxSizeMode.StretchImage
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        pbImage.SizeMode = PictureBoxSizeMode.Zoom
    End Sub

End Class
End Namespace

Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

Namespace TelmeTo
''' <summary>
''' Folder Texture: an SVG template pack (clmIsSvg and clmTemplate) painted with an image the user
''' opens instead of a flat colour. The template is painted white, so its own shading stays, and the
''' image is multiplied into it.
''' </summary>
Public Class ucTexture

    ''' <summary>
    ''' Show Close event
    ''' </summary>
    Public Event Close()
    ''' <summary>
    ''' Carries the textured icon as .ico bytes, the template pack's name, the template icon's ID and
    ''' the texture's file name.
    ''' </summary>
    Public Event ChangeIcon(_Icon As Byte(), _Pack As String, _Code_1 As String, _Code_2 As String)

    ''' <summary>
    ''' Get or Set the Paths of Folders
    ''' </summary>
    Public Property Paths As List(Of String) = New List(Of String)

    ''' <summary>
    ''' Get or Set visibility of Switch to....
    ''' </summary>
    Public Property ShowSwitch As DevExpress.XtraLayout.Utils.LayoutVisibility
        Get
            Return LayoutControlItem4.Visibility
        End Get
        Set(value As DevExpress.XtraLayout.Utils.LayoutVisibility)
            LayoutControlItem4.Visibility = value
        End Set
    End Property

    ''' <summary>The template last painted; Nothing when none is focused or it cannot be read.</summary>
    Private mTemplate As GetSvgDetails
    ''' <summary>The opened texture image; Nothing until one is opened.</summary>
    Private mTexture As Image

    Private Sub ucTexture_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        gc00.DataSource = DataAccess.GetData(DataAccess.dtPacks, "clmIsSvg=1 AND clmTemplate=1")
        dgv00.FocusedRowHandle = 0
        PaintFolder()
    End Sub

    Private Sub dgv00_ItemClick(sender As Object, e As DevExpress.XtraGrid.Views.WinExplorer.WinExplorerViewItemClickEventArgs) Handles dgv00.ItemClick
        PaintFolder()
    End Sub

    Private Sub txtTexture_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtTexture.ButtonClick
        ' Choosing a file sets Text, which loads it.
        If ofdTexture.ShowDialog() = Windows.Forms.DialogResult.OK Then txtTexture.Text = ofdTexture.FileName
    End Sub

    Private Sub txtTexture_EditValueChanged(sender As Object, e As EventArgs) Handles txtTexture.EditValueChanged
        ' A file that cannot be read as an image leaves no texture.
        Try
            mTexture = Utilities.ByteToImage(FileIO.FileSystem.ReadAllBytes(txtTexture.Text))
        Catch
            mTexture = Nothing
        End Try
        PaintFolder()
    End Sub

    ''' <summary>
    ''' Shows the focused template with the texture, or plain white before a texture is opened.
    ''' </summary>
    Private Sub PaintFolder()
        mTemplate = ucAnyColor.FocusedTemplate(dgv00)
        If mTemplate Is Nothing Then
            pbPreview.Image = Nothing
        ElseIf mTexture Is Nothing Then
            pbPreview.Image = mTemplate.Paint_NormalView_Image(Color.White)
        Else
            pbPreview.Image = PaintTexture(mTemplate, mTexture)
        End If
    End Sub

    ''' <summary>
    ''' The template painted white, each pixel multiplied by the texture: the texture covers the
    ''' whole picture (cut to its middle when the sides differ) and takes the template's shape,
    ''' shading and transparency.
    ''' </summary>
    Private Shared Function PaintTexture(_Template As GetSvgDetails, _Texture As Image) As Image
        Dim painted As Image = _Template.Paint_NormalView_Image(Color.White)
        If painted Is Nothing Then Return Nothing
        Dim shape As New Bitmap(painted)
        Dim w As Integer = shape.Width, h As Integer = shape.Height
        Dim result As New Bitmap(w, h, PixelFormat.Format32bppArgb)
        Using g As Graphics = Graphics.FromImage(result)
            Dim scale As Double = Math.Max(w / _Texture.Width, h / _Texture.Height)
            Dim tw As Single = CSng(_Texture.Width * scale), th As Single = CSng(_Texture.Height * scale)
            g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            g.DrawImage(_Texture, (w - tw) / 2, (h - th) / 2, tw, th)
        End Using

        Dim rect As New Rectangle(0, 0, w, h)
        Dim sd As BitmapData = shape.LockBits(rect, ImageLockMode.ReadOnly, PixelFormat.Format32bppArgb)
        Dim rd As BitmapData = result.LockBits(rect, ImageLockMode.ReadWrite, PixelFormat.Format32bppArgb)
        Dim sp(sd.Stride * h - 1) As Byte
        Dim rp(rd.Stride * h - 1) As Byte
        Marshal.Copy(sd.Scan0, sp, 0, sp.Length)
        Marshal.Copy(rd.Scan0, rp, 0, rp.Length)
        ' Bytes run B, G, R, A; each channel of the texture is scaled by the template's.
        For i As Integer = 0 To rp.Length - 1
            rp(i) = CByte(CInt(rp(i)) * sp(i) \ 255)
        Next
        Marshal.Copy(rp, 0, rd.Scan0, rp.Length)
        shape.UnlockBits(sd)
        result.UnlockBits(rd)
        shape.Dispose()
        Return result
    End Function

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        RaiseEvent Close()
    End Sub

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        If mTemplate Is Nothing OrElse mTexture Is Nothing OrElse pbPreview.Image Is Nothing Then
            DevExpress.XtraEditors.XtraMessageBox.Show("To continue, please select a folder template, open a texture image and then try again.")
            Return
        End If
        ' The folder list is stored before the event is raised, so the handler sees the target
        ' folders.
        AppSettings.SelectedFolders = Paths
        RaiseEvent ChangeIcon(Conversions.ConvertIconByte(Conversions.ConvertImgIcon(pbPreview.Image)(0)),
                              dgv00.GetFocusedDataRow()("clmPackName").ToString,
                              mTemplate.ID.ToString,
                              FileIO.FileSystem.GetName(txtTexture.Text))
    End Sub

    Private Sub btnSwitchTo_Click(sender As Object, e As EventArgs) Handles btnSwitchTo.Click
        Dim frmSwitch As New frmSwitchTo
        ' The paths are handed over before this panel asks to be closed.
        frmSwitch.Paths = Paths
        frmSwitch.Show()
        RaiseEvent Close()
    End Sub
End Class
End Namespace

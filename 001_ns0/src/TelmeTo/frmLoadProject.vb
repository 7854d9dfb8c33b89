' Lists saved projects, lets the user pick one and hands its data back to the caller through
' public properties. On OK, the focused row's template, colors and background bytes are copied
' out, and the bytes are also written to a temporary .prj file whose path goes into ProjectPath.
' The project's detail rows are then rebuilt as Annotater layers. Callers should read these
' properties only after DialogResult is OK. The helper functions turn stored strings into fonts,
' colors and mask regions.
Imports TelvaLin
Imports System.Linq
Imports System.Xml.Linq
Imports System.Xml.XPath
Imports TelvaLin.Paint
Imports System.Drawing.Drawing2D

Namespace TelmeTo
Public Class frmLoadProject
    Public Property Canvas As TelvaLin.Paint.Paint = Nothing
    Public Property TemplateCenter As ucBaseOptions = Nothing
    Public Property Theme As String = ""
    Public Property Themeback As String = ""
    Public Property ThemeColor As String = ""

    Public Property ProjectPath As String = ""
    Public Property Layers As New List(Of Annotater)()
    Public Property ImageByte As Byte() = Nothing
    ''' <summary>
    ''' The two Transactions calls run before dgv00 is bound to the project table.
    ''' </summary>
    Private Sub frmLoadProject_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.Icon
        Transactions.CreateProjectRequirements()
        Transactions.CreateProjectRequirementsPass()
        Me.dgv00.DataSource = DataAccess.GetData(DataAccess.dtProject)
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' A Cancel result tells the caller that none of the project properties were filled.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' A negative FocusedRowHandle means no project row is focused, so the user is asked to
        ' select one instead.
        If dgv01.FocusedRowHandle >= 0 Then

            Theme = dgv01.GetFocusedDataRow()("clmTemplate").ToString
            Themeback = dgv01.GetFocusedDataRow()("clmBackColor").ToString
            ThemeColor = dgv01.GetFocusedDataRow()("clmColor").ToString
            ImageByte = dgv01.GetFocusedDataRow()("clmBack")

            ' The name carries only a time of day, so two OKs in the same second share one path,
            ' for example Temp\prj_140509.prj at 14:05:09. WriteAllBytes with append False then
            ' overwrites that file.
            ProjectPath = My.Computer.FileSystem.SpecialDirectories.Temp & "\prj_" & Now.ToString("HHmmss") & ".prj"

            FileIO.FileSystem.WriteAllBytes(ProjectPath, dgv01.GetFocusedDataRow()("clmBack"), False)
            ' This must run before Close, because LoadLayers reads the ID of the focused row.
            Layers = LoadLayers()
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            Me.msgSelectProject.Show()
        End If
    End Sub
    ''' <summary>
    ''' Fetches the detail rows whose ProjectID matches the focused row's ID. Each row's first
    ''' column goes to SingleItem_ProjectDetails, and that item's fields are mapped onto a new
    ''' Annotater. The result is one layer per row, in row order, and an empty list when there are
    ''' none.
    ''' </summary>
    Function LoadLayers()
        Dim dTableLayers = DataAccess.GetData(DataAccess.dtProjectDetails, "ProjectID=" & Me.dgv01.GetFocusedDataRow()("ID"))
        Dim oLayers As List(Of Annotater) = New List(Of Annotater)()
        For index As Integer = 0 To dTableLayers.Rows.Count - 1
            Dim OLayer As New SingleItem_ProjectDetails(dTableLayers.Rows(index)(0))
            Dim layer As Annotater = New Annotater()

            With layer
                ' KeepRatio stays False while the width, height and other properties are copied,
                ' and gets its stored value only at the end of the block.
                .IsLoading = True
                .KeepRatio = False
                ' The running count keeps IDs distinct within one load: the third layer gets "2"
                ' followed by the yyyy_MM_dd_HH_mm_ss stamp.
                .ID = oLayers.Count & Now.ToString("yyyy_MM_dd_HH_mm_ss")
                .AnnotaterType = OLayer.AnnotaterType
                .BackColor = GetColor(OLayer.BackColor)
                ' The SVG is always rendered at 512, and the type set just above is replaced by
                ' one of the two branches below.
                .BackgroundImage = Conversions.ConvertSvgPng(OLayer.Svg, 512)
                .SvgImage = OLayer.Svg
                .SvgColor = New ColorsList()
                ' A stored bitmap switches the layer to bitmap mode and replaces the SVG render,
                ' which is disposed first. Otherwise the SVG render stays and the layer uses
                ' ModeReactDrawRotate.
                If Not IsDBNull(OLayer.BackgroundImage) And OLayer.BackgroundImage IsNot Nothing Then
                    .AnnotaterType = Annotater.ObjectModes.ModeBitmap
                    If .BackgroundImage IsNot Nothing Then .BackgroundImage.Dispose()
                    .BackgroundImage = Utilities.ByteToImage(OLayer.BackgroundImage)
                Else
                    .AnnotaterType = Annotater.ObjectModes.ModeReactDrawRotate

                End If
                .BackgroundImageFlip = OLayer.BackgroundImageFlip
                .BackOpacity = OLayer.BackOpacity
                .BorderColor = GetColor(OLayer.BorderColor)
                .BorderLine = OLayer.BorderLine
                .BorderType = OLayer.BorderType
                .BorderWidth = OLayer.BorderWidth
                .IsMaskActive = OLayer.ClipByCover
                .Font = GetFont(OLayer.Font)
                .HorizontalSkew = OLayer.HorizontalSkew
                .IsCover = OLayer.IsCover
                .IsMerge = OLayer.IsMerge
                .Locked = OLayer.Locked
                .Mask = GetPath(OLayer.Mask)
                .Object_X = OLayer.Object_X
                .Object_Y = OLayer.Object_Y
                .Radius = OLayer.Radius
                .RotateAngle = OLayer.RotateAngle
                .SkipBuild = OLayer.SkipBuild
                .Text = OLayer.Text
                .ObjectHeight = OLayer.Object_H
                .ObjectWidth = OLayer.Object_W
                .TextColor = GetColor(OLayer.TextColor)
                ' One stored number becomes the same margin on all four sides.
                .TextMargin = New Padding(CInt(OLayer.TextMargin))
                .TextOpacity = OLayer.TextOpacity
                .TextOutline = OLayer.TextOutline
                .TextOutlineColor = GetColor(OLayer.TextOutlineColor)
                .TextOutlineLineJoin = OLayer.TextOutlineLineJoin
                .TextOutlineOpacity = OLayer.TextOutlineOpacity
                .TextType = OLayer.TextType
                .Title = OLayer.Title
                .VerticalSkew = OLayer.VerticalSkew
                .KeepRatio = OLayer.KeepRatio


            End With
            oLayers.Add(layer)
        Next
        Return oLayers
    End Function
    ''' <summary>
    ''' A blank string gives no mask. Otherwise the SVG is rendered at 512 and traced into a Region,
    ''' and the bitmap is disposed once the Using block ends. pathData must not be Nothing, because
    ''' Trim is called on it.
    ''' </summary>
    Function GetPath(pathData As String) As Region
        If pathData.Trim = "" Then Return Nothing
        Using mask As Bitmap = Conversions.ConvertSvgPng(pathData, 512)
            Return CreateBitmapRegion(mask, Color.Transparent)
        End Using
    End Function
    ''' <summary>
    ''' Scans each row of pixels for runs whose ARGB is neither the given color nor 0. Each run
    ''' becomes a one-pixel-high rectangle, so opaque pixels at x=2..5 on row 3 add
    ''' Rectangle(2,3,4,1).
    ''' </summary>
    Private Function CreateBitmapRegion(bitmap As Bitmap, color As Color) As Region
        If bitmap Is Nothing Then
            Throw New ArgumentNullException("Bitmap", "Bitmap cannot be Nothing!")
        End If
        Dim h As Integer = bitmap.Height
        Dim w As Integer = bitmap.Width

        Dim gp As GraphicsPath = New GraphicsPath()
        For y As Integer = 0 To h - 1
            Dim startX As Integer
            For x As Integer = 0 To w - 1
                ' A visible pixel starts a solid run.
                If bitmap.GetPixel(x, y).ToArgb() <> color.ToArgb() And
                    bitmap.GetPixel(x, y).ToArgb() <> 0 Then
                    startX = x
                    While x < w AndAlso
                        bitmap.GetPixel(x, y).ToArgb() <> color.ToArgb() AndAlso bitmap.GetPixel(x, y).ToArgb() <> 0
                        ' Loop until it either reaches the edge Or finds transparency.
                        x += 1
                    End While
                    ' Make a rectangle for the run, And add it To the path.
                    gp.AddRectangle(New Rectangle(startX, y, x - startX, 1))
                End If
            Next
        Next
        ' The Region keeps the geometry, so the path can be disposed here, and the caller owns the
        ' returned Region.
        Dim visibleRegion As Region = New Region(gp)
        gp.Dispose()
        Return visibleRegion

    End Function
    ''' <summary>
    ''' Expects "name|size|style" with a numeric style. For example, "Arial|12|1" gives Arial 12pt
    ''' Bold. A blank string falls back to the form's own Font.
    ''' </summary>
    Function GetFont(fontText As String) As Font
        If fontText.Trim = "" Then
            Return Me.Font
        End If
        Dim parts = fontText.Split("|")
        Return New Font(parts(0).Trim(), CSng(parts(1).Trim()), CType(parts(2).Trim(), FontStyle))
    End Function
    ''' <summary>
    ''' Only an exact empty string maps to Transparent. Whitespace-only text still reaches
    ''' ConvertHexToColor, after trimming.
    ''' </summary>
    Function GetColor(colorText As String) As Color
        If colorText.ToString = "" Then
            Return Color.Transparent
        End If
        Return Conversions.ConvertHexToColor(colorText.Trim)
    End Function

    ''' <summary>
    ''' Deletes the focused project only after a Yes from msgDelete. dgv00 is then rebound so the
    ''' list reflects the deletion.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If dgv01.FocusedRowHandle >= 0 Then

            If msgDelete.Show = Windows.Forms.DialogResult.Yes Then

                Dim project As New SingleItem_Project(CInt(dgv01.GetFocusedDataRow()("ID")))
                project.Delete()
                Me.dgv00.DataSource = DataAccess.GetData(DataAccess.dtProject)
            End If

        Else
            Me.msgSelectProject.Show()
        End If
    End Sub
End Class
End Namespace

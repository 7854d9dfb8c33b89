Imports TelvaLin.Paint

Namespace TelvaLinFolderIcon_Pro
Public Class frmSaveProject
    Private _Canvas As Canvas = Nothing
    Public Property Canvas() As Canvas
        Get
            Return _Canvas
        End Get
        Set(value As Canvas)
            _Canvas = value
        End Set
    End Property

    Private _CanvasMode As Modes = Modes.Factory
    Public Property CanvasMode() As Modes
        Get
            Return _CanvasMode
        End Get
        Set(value As Modes)
            _CanvasMode = value
        End Set
    End Property

    Public Enum Modes As Integer

        Factory

        AnyColor
        Texture
    End Enum

    Private _Theme As String = ""
    Private _ThemeBackColor As String = ""
    Private _ThemeDefaultColor As String = ""
    Private _ProjectPath As String = ""

    Public Property Theme() As String
        Get
            Return _Theme
        End Get
        Set(value As String)
            _Theme = value
        End Set
    End Property

    Public Property ThemeBackColor() As String
        Get
            Return _ThemeBackColor
        End Get
        Set(value As String)
            _ThemeBackColor = value
        End Set
    End Property

    Public Property ThemeDefaultColor() As String
        Get
            Return _ThemeDefaultColor
        End Get
        Set(value As String)
            _ThemeDefaultColor = value
        End Set
    End Property

    Public Property ProjectPath() As String
        Get
            Return _ProjectPath
        End Get
        Set(value As String)
            _ProjectPath = value
        End Set
    End Property


    Private Sub frmSaveProject_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Icon = My.Resources.Icon
        ' The project tables must exist before tblProjects is read for the gallery.
        Transactions.CreateProjectRequirements()
        Transactions.CreateProjectRequirementsPass()
        dgv00.DataSource = DataAccess.GetData(DataAccess.dtProject)
        ' rbNew and rbUpdate share radio group 1, so checking rbNew raises CheckedChanged and sets
        ' which of the name box and the gallery is enabled.
        rbNew.Checked = True
    End Sub


    Private Sub rbNew_CheckedChanged(sender As Object, e As EventArgs) Handles rbNew.CheckedChanged
        txtProjectName.Enabled = rbNew.Checked
        dgv00.Enabled = rbUpdate.Checked
    End Sub
    Private Sub rbUpdate_CheckedChanged(sender As Object, e As EventArgs) Handles rbUpdate.CheckedChanged
        txtProjectName.Enabled = rbNew.Checked
        dgv00.Enabled = rbUpdate.Checked
    End Sub


    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        If rbNew.Checked Then
            ' A name of only spaces is rejected too; the title stored is the trimmed text.
            If txtProjectName.Text.Trim = "" Then
                msgProjectName.Show()
            Else

                Dim i As New SingleItem_Project
                ' ProjectPath must name a readable file; ReadAllBytes throws otherwise.
                i.clmBack = FileIO.FileSystem.ReadAllBytes(ProjectPath)
                i.clmPreview = _Canvas.AnnotatedImage.ToByte
                i.clmTitle = txtProjectName.Text.Trim
                i.clmTemplate = _Canvas.Template
                i.clmBackColor = _Canvas.CustomBackColor
                i.clmColor = _Canvas.BaseColor
                i.Save()
                ' The new project row has the highest ID.
                SaveLayers(CInt(DataAccess.GetData(DataAccess.dtProject, "ID>0", "Max(ID)").Rows(0)(0)))
                Me.DialogResult = DialogResult.OK
                Me.Close()
            End If
        Else

            If dgv01.RowCount = 0 Then
                msgNoProject.Show()
            Else

                ' A negative handle means no data row is focused.
                If dgv01.FocusedRowHandle < 0 Then
                    msgSelectProject.Show()
                Else
                    If msgUpdateProject.Show() = DialogResult.Yes Then

                        ' The project's detail rows are deleted before the project row is loaded
                        ' and rewritten with the new preview, background and theme.
                        Transactions.tblProjectDetails_DeleteByPoject(CInt(dgv01.GetFocusedDataRow()("ID")))

                        Dim i As New SingleItem_Project(CInt(dgv01.GetFocusedDataRow()("ID")))
                        i.clmPreview = Canvas.AnnotatedImage.ToByte
                        i.clmBack = FileIO.FileSystem.ReadAllBytes(ProjectPath)

                        ' The update path takes the template and colours from Theme,
                        ' ThemeBackColor and ThemeDefaultColor, not from the canvas, so the caller
                        ' must set these first.
                        i.clmTemplate = _Theme
                        i.clmBackColor = ThemeBackColor
                        i.clmColor = ThemeDefaultColor

                        i.Save()
                        SaveLayers(i.ID)
                        Me.DialogResult = DialogResult.OK
                        Me.Close()
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves every layer of the canvas as a detail row of the project, in the form frmLoadProject
    ''' reads back: colours through GetColor, the font as "name|size|style", a bitmap layer with
    ''' its image bytes and a drawn layer (SVG or text) with its SVG markup.
    ''' </summary>
    Private Sub SaveLayers(_ProjectID As Integer)
        If _Canvas.gAnnotates Is Nothing Then Return
        For Each a As Annotater In _Canvas.gAnnotates
            Dim layer As New SingleItem_ProjectDetails With {
                .ProjectID = _ProjectID, .AnnotaterType = a.AnnotaterType, .Title = a.Title,
                .BackColor = GetColor(a.BackColor), .BackOpacity = a.BackOpacity, .BackgroundImageFlip = a.BackgroundImageFlip,
                .BackgroundImage = If(a.SvgImage = "" AndAlso a.BackgroundImage IsNot Nothing, a.BackgroundImage.ToByte, Nothing),
                .Svg = a.SvgImage,
                .BorderColor = GetColor(a.BorderColor), .BorderLine = a.BorderLine, .BorderType = a.BorderType, .BorderWidth = a.BorderWidth,
                .ClipByCover = a.IsMaskActive, .HorizontalSkew = a.HorizontalSkew, .VerticalSkew = a.VerticalSkew,
                .IsCover = a.IsCover, .IsMerge = a.IsMerge, .KeepRatio = a.KeepRatio, .Locked = a.Locked,
                .Object_X = a.Object_X, .Object_Y = a.Object_Y, .Object_W = a.ObjectWidth, .Object_H = a.ObjectHeight,
                .Radius = a.Radius, .RotateAngle = a.RotateAngle, .SkipBuild = a.SkipBuild,
                .Text = a.Text, .Font = a.Font.Name & "|" & a.Font.Size & "|" & CInt(a.Font.Style),
                .TextColor = GetColor(a.TextColor), .TextOpacity = a.TextOpacity, .TextMargin = a.TextMargin.Left.ToString,
                .TextOutline = a.TextOutline, .TextOutlineColor = GetColor(a.TextOutlineColor),
                .TextOutlineLineJoin = a.TextOutlineLineJoin, .TextOutlineOpacity = a.TextOutlineOpacity, .TextType = a.TextType}
            layer.Save()
        Next
    End Sub

    Public Function GetColor(ByVal _Color As Color) As String
        ' Color equality also compares named-colour state, so only the named Transparent returns
        ' an empty string, not any colour with zero alpha.
        If _Color = Drawing.Color.Transparent Then
            Return ""
        Else
            Return Conversions.ConvertColorToHex(_Color)
        End If
    End Function

End Class
End Namespace

Namespace TelmeTo
''' <summary>
''' Holds one icon design loaded from the icon database: its layers, preview slots and colour
''' variables. It paints the design into 512x512 images, with layers 0 to 4 stacking from back to
''' front.
''' </summary>
<Serializable()>
Public Class GetSvgDetails
    ''' <summary> Icon ID in the database.</summary>
    Public Property ID As Integer
    ''' <summary> Check if the icon belongs to a pack</summary>
    Public Property IsPack As Boolean
    ''' <summary> Title of the icon.</summary>
    Public Property Title As String
    ''' <summary> PackID of the icon.</summary>
    Public Property PackID As Integer
    ''' <summary> Layer 0 is used for background art.</summary>
    Public Property Layer_0 As Image
    ''' <summary> Layer 1 is used for normal or back SVG.</summary>
    Public Property Layer_1 As String
    ''' <summary> Layer 2 is used for foreground art.</summary>
    Public Property Layer_2 As Image
    ''' <summary> Layer 3 is alson used for normal or front SVG.</summary>
    Public Property Layer_3 As String
    ''' <summary> Layer 4 is used for transparent images.</summary>
    Public Property Layer_4 As Image
    ''' <summary> Icon can be used for normal svg or part of a dual layer.</summary>
    Public Property NormalSvg As String
    ''' <summary> Icon can be used for double layer svg (inverted).</summary>
    Public Property DoubleSvg As String
    ''' <summary> The transparent layer can have a maximum of one thumbnail.</summary>
    Public Property Thumbnail_1 As List(Of PointF)
    ''' <summary> Background Layer contains a maximum of two thumbnails.</summary>
    Public Property Thumbnail_2 As List(Of PointF)
    ''' <summary> There is a maximum of three thumbnail on the foreground layer.</summary>
    Public Property Thumbnail_3 As List(Of PointF)
    ''' <summary> Cover article</summary>
    Public Property CoverTexture As String
    ''' <summary> Cover Transform</summary>
    Public Property CoverTransform As List(Of PointF)
    ''' <summary> Back article</summary>
    Public Property BackTexture As String
    ''' <summary> Back transform</summary>
    Public Property BackTransform As List(Of PointF)
    ''' <summary> Default color </summary>
    Public Property DefaultColor As Color
    ''' <summary> Default back color </summary>
    Public Property DefaultBackColor As Color
    ''' <summary> List of colors which are used in variables </summary>
    Property Colors As List(Of Color)
    ''' <summary> Normal variable list </summary>
    Property Variables As List(Of String)
    ''' <summary> Double variable list </summary>
    Property VariablesBack As List(Of String)

    'Define an empty constructor 
    Public Sub New()
        ' These defaults mark an unloaded icon: ID and PackID are -1, SVG strings are empty,
        ' raster layers are Nothing and lists are empty.
        BackTexture = ""
        BackTransform = New List(Of PointF)()
        Colors = New List(Of Color)()
        CoverTexture = ""
        CoverTransform = New List(Of PointF)()
        DefaultBackColor = Color.FromArgb(246, 220, 111)
        DefaultColor = Color.FromArgb(246, 220, 111)
        DoubleSvg = ""
        ID = -1
        Layer_0 = Nothing
        Layer_1 = ""
        Layer_2 = Nothing
        Layer_3 = ""
        Layer_4 = Nothing
        NormalSvg = ""
        PackID = -1
        Thumbnail_1 = New List(Of PointF)()
        Thumbnail_2 = New List(Of PointF)()
        Thumbnail_3 = New List(Of PointF)()
        Variables = New List(Of String)()
        VariablesBack = New List(Of String)()
        IsPack = False
        Title = ""
    End Sub

    ''' <summary>
    ''' Loads the first icon of the pack; the same as passing -1 as the icon ID.
    ''' </summary>
    Public Sub New(_PackID As Integer)
        Me.New(_PackID, -1)
    End Sub

    Public Sub New(_PackID As Integer, _IconID As Integer)
        Try
            Dim _IconDetails As SingleItem_IconDetails
            ' The pack row is read before the icon row because its serial decides whether the SVG
            ' columns need decrypting.
            Dim _IconPack As New SingleItem_Pack(_PackID)
            Me.PackID = _PackID
            ' An icon ID of -1 means no specific icon. The first row matching the pack is loaded,
            ' and IsPack is set only when the pack has more than one icon row.
            If _IconID = -1 Then
                Dim DT_Data = DataAccess.GetData(DataAccess.dtIconDetails, "clmPackID=" & _PackID, "ID")
                If DT_Data.Rows.Count > 1 Then
                    Me.IsPack = True
                End If
                _IconDetails = New SingleItem_IconDetails(DT_Data.Rows(0).Item(0))
                ' A non-blank pack serial marks an encrypted pack. The SVG columns (Normal,
                ' Double, Layer_1, Layer_3) are decrypted with GetSvg. Raster layers, masks,
                ' transforms, colours and variables are read as stored. With a blank serial every
                ' column is used as stored.
                If _IconPack.clmSerial.Trim() <> "" Then
                    Me.BackTexture = _IconDetails.clmBackMask
                    Me.BackTransform = BackString(_IconDetails.clmBackTransform)
                    Me.Colors = GetColors(_IconDetails.clmColors)
                    Me.CoverTexture = _IconDetails.clmFrontMask
                    Me.CoverTransform = BackString(_IconDetails.clmCoverTransform)
                    Me.DefaultBackColor = Conversions.ConvertRgbStringToColor(_IconDetails.clmDefaultBackColor)
                    Me.DefaultColor = Conversions.ConvertRgbStringToColor(_IconDetails.clmColor)
                    Me.DoubleSvg = IIf(Not IsDBNull(_IconDetails.clmDouble), GetSvg(_IconDetails.clmDouble, _IconPack.clmSerial), "")
                    Me.ID = _IconDetails.ID
                    Me.Layer_0 = IIf(Not IsDBNull(_IconDetails.clmLayer_0), Utilities.ByteToImage(_IconDetails.clmLayer_0), Nothing)
                    Me.Layer_1 = IIf(Not IsDBNull(_IconDetails.clmLayer_1), GetSvg(_IconDetails.clmLayer_1, _IconPack.clmSerial), "")
                    Me.Layer_2 = IIf(Not IsDBNull(_IconDetails.clmLayer_2), Utilities.ByteToImage(_IconDetails.clmLayer_2), Nothing)
                    Me.Layer_3 = IIf(Not IsDBNull(_IconDetails.clmLayer_3), GetSvg(_IconDetails.clmLayer_3, _IconPack.clmSerial), "")
                    Me.Layer_4 = IIf(Not IsDBNull(_IconDetails.clmLayer_4), Utilities.ByteToImage(_IconDetails.clmLayer_4), Nothing)
                    Me.NormalSvg = GetSvg(_IconDetails.clmNormal, _IconPack.clmSerial)
                    ' An empty thumbnail column gives Nothing rather than an empty list. The paint
                    ' methods test for Nothing to skip that preview slot.
                    Me.Thumbnail_1 = IIf(_IconDetails.clmThumb_0 <> "", BackString(_IconDetails.clmThumb_0), Nothing)
                    Me.Thumbnail_2 = IIf(_IconDetails.clmThumb_1 <> "", BackString(_IconDetails.clmThumb_1), Nothing)
                    Me.Thumbnail_3 = IIf(_IconDetails.clmThumb_2 <> "", BackString(_IconDetails.clmThumb_2), Nothing)
                    Me.Variables = GetVariables(_IconDetails.clmNormalVariables)
                    Me.VariablesBack = GetVariables(_IconDetails.clmDoubleVariables)
                    Me.Title = _IconDetails.clmTitle
                Else
                    Me.BackTexture = _IconDetails.clmBackMask
                    Me.BackTransform = BackString(_IconDetails.clmBackTransform)
                    Me.Colors = GetColors(_IconDetails.clmColors)
                    Me.CoverTexture = _IconDetails.clmFrontMask
                    Me.CoverTransform = BackString(_IconDetails.clmCoverTransform)
                    Me.DefaultBackColor = Conversions.ConvertRgbStringToColor(_IconDetails.clmDefaultBackColor)
                    Me.DefaultColor = Conversions.ConvertRgbStringToColor(_IconDetails.clmColor)
                    Me.DoubleSvg = IIf(Not IsDBNull(_IconDetails.clmDouble), _IconDetails.clmDouble, "")
                    Me.ID = _IconDetails.ID
                    Me.Layer_0 = IIf(Not IsDBNull(_IconDetails.clmLayer_0), Utilities.ByteToImage(_IconDetails.clmLayer_0), Nothing)
                    Me.Layer_1 = IIf(Not IsDBNull(_IconDetails.clmLayer_1), _IconDetails.clmLayer_1, "")
                    Me.Layer_2 = IIf(Not IsDBNull(_IconDetails.clmLayer_2), Utilities.ByteToImage(_IconDetails.clmLayer_2), Nothing)
                    Me.Layer_3 = IIf(Not IsDBNull(_IconDetails.clmLayer_3), _IconDetails.clmLayer_3, "")
                    Me.Layer_4 = IIf(Not IsDBNull(_IconDetails.clmLayer_4), Utilities.ByteToImage(_IconDetails.clmLayer_4), Nothing)
                    Me.NormalSvg = _IconDetails.clmNormal
                    Me.Thumbnail_1 = IIf(_IconDetails.clmThumb_0 <> "", BackString(_IconDetails.clmThumb_0), Nothing)
                    Me.Thumbnail_2 = IIf(_IconDetails.clmThumb_1 <> "", BackString(_IconDetails.clmThumb_1), Nothing)
                    Me.Thumbnail_3 = IIf(_IconDetails.clmThumb_2 <> "", BackString(_IconDetails.clmThumb_2), Nothing)
                    Me.Variables = GetVariables(_IconDetails.clmNormalVariables)
                    Me.VariablesBack = GetVariables(_IconDetails.clmDoubleVariables)
                    Me.Title = _IconDetails.clmTitle
                End If
            Else
                ' Loading by ID still takes the serial from _PackID, so the icon must belong to
                ' that pack for its encrypted columns to decrypt.
                Dim DT_Data = DataAccess.GetData(DataAccess.dtIconDetails, "ID=" & _IconID, "ID")
                _IconDetails = New SingleItem_IconDetails(DT_Data.Rows(0).Item(0))
                If _IconPack.clmSerial.Trim() <> "" Then
                    Me.BackTexture = _IconDetails.clmBackMask
                    Me.BackTransform = BackString(_IconDetails.clmBackTransform)
                    Me.Colors = GetColors(_IconDetails.clmColors)
                    Me.CoverTexture = _IconDetails.clmFrontMask
                    Me.CoverTransform = BackString(_IconDetails.clmCoverTransform)
                    Me.DefaultBackColor = Conversions.ConvertRgbStringToColor(_IconDetails.clmDefaultBackColor)
                    Me.DefaultColor = Conversions.ConvertRgbStringToColor(_IconDetails.clmColor)
                    Me.DoubleSvg = IIf(Not IsDBNull(_IconDetails.clmDouble), GetSvg(_IconDetails.clmDouble, _IconPack.clmSerial), "")
                    Me.ID = _IconDetails.ID
                    Me.Layer_0 = IIf(Not IsDBNull(_IconDetails.clmLayer_0), Utilities.ByteToImage(_IconDetails.clmLayer_0), Nothing)
                    Me.Layer_1 = IIf(Not IsDBNull(_IconDetails.clmLayer_1), GetSvg(_IconDetails.clmLayer_1, _IconPack.clmSerial), "")
                    Me.Layer_2 = IIf(Not IsDBNull(_IconDetails.clmLayer_2), Utilities.ByteToImage(_IconDetails.clmLayer_2), Nothing)
                    Me.Layer_3 = IIf(Not IsDBNull(_IconDetails.clmLayer_3), GetSvg(_IconDetails.clmLayer_3, _IconPack.clmSerial), "")
                    Me.Layer_4 = IIf(Not IsDBNull(_IconDetails.clmLayer_4), Utilities.ByteToImage(_IconDetails.clmLayer_4), Nothing)
                    Me.NormalSvg = IIf(Not IsDBNull(_IconDetails.clmNormal), GetSvg(_IconDetails.clmNormal, _IconPack.clmSerial), "")
                    Me.Thumbnail_1 = IIf(_IconDetails.clmThumb_0 <> "", BackString(_IconDetails.clmThumb_0), Nothing)
                    Me.Thumbnail_2 = IIf(_IconDetails.clmThumb_1 <> "", BackString(_IconDetails.clmThumb_1), Nothing)
                    Me.Thumbnail_3 = IIf(_IconDetails.clmThumb_2 <> "", BackString(_IconDetails.clmThumb_2), Nothing)
                    Me.Variables = GetVariables(_IconDetails.clmNormalVariables)
                    Me.VariablesBack = GetVariables(_IconDetails.clmDoubleVariables)
                    Me.Title = _IconDetails.clmTitle
                Else
                    Me.BackTexture = _IconDetails.clmBackMask
                    Me.BackTransform = BackString(_IconDetails.clmBackTransform)
                    Me.Colors = GetColors(_IconDetails.clmColors)
                    Me.CoverTexture = _IconDetails.clmFrontMask
                    Me.CoverTransform = BackString(_IconDetails.clmCoverTransform)
                    Me.DefaultBackColor = Conversions.ConvertRgbStringToColor(_IconDetails.clmDefaultBackColor)
                    Me.DefaultColor = Conversions.ConvertRgbStringToColor(_IconDetails.clmColor)
                    Me.DoubleSvg = IIf(Not IsDBNull(_IconDetails.clmDouble), _IconDetails.clmDouble, "")
                    Me.ID = _IconDetails.ID
                    Me.Layer_0 = IIf(Not IsDBNull(_IconDetails.clmLayer_0), Utilities.ByteToImage(_IconDetails.clmLayer_0), Nothing)
                    Me.Layer_1 = IIf(Not IsDBNull(_IconDetails.clmLayer_1), _IconDetails.clmLayer_1, "")
                    Me.Layer_2 = IIf(Not IsDBNull(_IconDetails.clmLayer_2), Utilities.ByteToImage(_IconDetails.clmLayer_2), Nothing)
                    Me.Layer_3 = IIf(Not IsDBNull(_IconDetails.clmLayer_3), _IconDetails.clmLayer_3, "")
                    Me.Layer_4 = IIf(Not IsDBNull(_IconDetails.clmLayer_4), Utilities.ByteToImage(_IconDetails.clmLayer_4), Nothing)
                    Me.NormalSvg = IIf(Not IsDBNull(_IconDetails.clmNormal), _IconDetails.clmNormal, "")
                    Me.Thumbnail_1 = IIf(_IconDetails.clmThumb_0 <> "", BackString(_IconDetails.clmThumb_0), Nothing)
                    Me.Thumbnail_2 = IIf(_IconDetails.clmThumb_1 <> "", BackString(_IconDetails.clmThumb_1), Nothing)
                    Me.Thumbnail_3 = IIf(_IconDetails.clmThumb_2 <> "", BackString(_IconDetails.clmThumb_2), Nothing)
                    Me.Variables = GetVariables(_IconDetails.clmNormalVariables)
                    Me.VariablesBack = GetVariables(_IconDetails.clmDoubleVariables)
                    Me.Title = _IconDetails.clmTitle
                End If
            End If
        Catch ex As Exception
            BackTexture = ""
            BackTransform = New List(Of PointF)()
            Colors = New List(Of Color)()
            CoverTexture = ""
            CoverTransform = New List(Of PointF)()
            DefaultBackColor = Color.FromArgb(246, 220, 111)
            DefaultColor = Color.FromArgb(246, 220, 111)
            DoubleSvg = ""
            ID = -1
            Layer_0 = Nothing
            Layer_1 = ""
            Layer_2 = Nothing
            Layer_3 = ""
            Layer_4 = Nothing
            NormalSvg = ""
            ' Here the thumbnail slots become empty lists, whereas a successful load with an empty
            ' column leaves them as Nothing.
            Thumbnail_1 = New List(Of PointF)()
            Thumbnail_2 = New List(Of PointF)()
            Thumbnail_3 = New List(Of PointF)()
            Variables = New List(Of String)()
            VariablesBack = New List(Of String)()
            Title = ""
        End Try
    End Sub

    ''' <summary>
    ''' Convert a string to List PointF
    ''' </summary>
    ''' <param name="_String">String to be converted</param>
    ''' <returns>List(of PointF)</returns>
    Private Function BackString(_String As String) As List(Of PointF)
        If _String.Trim() = "" Then
            Return New List(Of PointF)()
        End If

        ' Points are separated by "|" and coordinates by ",". For example "10,20|30,40" gives
        ' (10,20) and (30,40). Blank segments are skipped, so a trailing "|" is harmless.
        Dim Splited = _String.Split("|"c)
        Dim result As New List(Of PointF)()
        Dim SplitedPoint As String()
        For Each P In Splited
            If P.Trim <> "" Then
                SplitedPoint = P.Split(","c)
                ' CInt rounds each coordinate to a whole number with banker's rounding, so "12.5"
                ' becomes 12 and "13.5" becomes 14. A segment without a comma throws.
                result.Add(New PointF(CInt(SplitedPoint(0).Trim()), CInt(SplitedPoint(1).Trim())))
            End If
        Next
        Return result
    End Function

    Private Function GetColors(_String As String) As List(Of Color)
        ' Entries are separated by carriage returns and blank entries are skipped. The other
        ' entries are passed on exactly as split, without trimming.
        Dim Splited As String() = _String.Split(vbCr)
        Dim Result = New List(Of Color)()
        For Each item In Splited
            If item.Trim <> "" Then
                Result.Add(Conversions.ConvertRgbStringToColor(item))
            End If
        Next

        Return Result
    End Function

    Private Function GetSvg(_String As String, _Key As String) As String
        ' The decryption key is the machine's hardware ID and the pack serial joined by a hyphen.
        ' Both parts must match what the pack was encrypted with, or the SVG text will not come
        ' back.
        Return Security._O_Security.DecryptTextU(_String, AppSettings.MyHardWareID & "-" & _Key)
    End Function

    Private Function GetVariables(_String As String) As List(Of String)
        Dim res As New List(Of String)()
        ' Same carriage-return format as GetColors, but here each kept entry is trimmed before it
        ' is added.
        Dim Splited = _String.Split(vbCr)

        For Each item As String In Splited
            If item.Trim <> "" Then
                res.Add(item.Trim)
            End If
        Next

        Return res
    End Function

    ''' <summary>
    ''' Renders one preview onto a transparent 512x512 canvas. The file's thumbnail is warped by
    ''' FreeTransform to the stored corner points and drawn at the first corner. The point list goes
    ''' in unchanged as the corner array.
    ''' </summary>
    Private Function Get_Thumbnail(_Path As String, _Transform As List(Of PointF)) As Image
        Dim ResultRaster As New Bitmap(512, 512)
        Dim oGraphic = Graphics.FromImage(ResultRaster)
        Dim bmp As Image = Thumbnail_Function.GetThumbnailFromPath(_Path)
        Dim pt As PointF

        Dim oFT As New FreeTransform()
        oFT.Bitmap = CType(bmp, Bitmap)
        oFT.FourCorners = _Transform.ToArray()
        pt = oFT.FourCorners(0)
        ' bmp now refers to the warped bitmap, which is the one disposed below.
        Dim warped As Image = oFT.Bitmap
        bmp.Dispose()
        bmp = warped

        oGraphic.DrawImage(bmp, pt)

        oGraphic.Dispose()
        bmp.Dispose()

        Return ResultRaster
    End Function

    ''' <summary>
    ''' Same as the path overload, but the preview is made from an image already in memory.
    ''' </summary>
    Private Function Get_Thumbnail(_IconTrans As Image, _Transform As List(Of PointF)) As Image
        Dim ResultRaster As New Bitmap(512, 512)
        Dim oGraphic = Graphics.FromImage(ResultRaster)
        Dim bmp As Image = Thumbnail_Function.GetThumbnailFromImage(_IconTrans)
        Dim pt As PointF

        Dim oFT As New FreeTransform()
        oFT.Bitmap = CType(bmp, Bitmap)
        oFT.FourCorners = _Transform.ToArray()
        pt = oFT.FourCorners(0)
        Dim warped As Image = oFT.Bitmap
        bmp.Dispose()
        bmp = warped

        oGraphic.DrawImage(bmp, pt)

        oGraphic.Dispose()
        bmp.Dispose()

        Return ResultRaster
    End Function

    ''' <summary>
    ''' Returns True as soon as one visible subfolder exists. A folder with no subfolders, or only
    ''' hidden ones, gives False.
    ''' </summary>
    Private Function CheckDirectoryHasIcon(_Path As String) As Boolean
        For Each item In FileIO.FileSystem.GetDirectories(_Path)
            ' Attributes.ToString() lists the flags by name, for example "Hidden, Directory". The
            ' substring test therefore catches hidden folders whatever other flags they carry.
            If FileIO.FileSystem.GetDirectoryInfo(item).Attributes.ToString().Contains("Hidden") = False Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Returns True as soon as one visible file exists. A folder with only hidden files gives
    ''' False.
    ''' </summary>
    Private Function CheckDirectoryHasFiles(_Path As String) As Boolean
        For Each item In FileIO.FileSystem.GetFiles(_Path)
            If FileIO.FileSystem.GetFileInfo(item).Attributes.ToString().Contains("Hidden") = False Then
                Return True
            End If
        Next
        Return False
    End Function

    Private Function GetLastModifiedFiles(_Path As String) As List(Of String)
        ' Files are taken in the order GetFiles returns them; no sorting by date happens here.
        Dim Folders As ObjectModel.ReadOnlyCollection(Of String) = FileIO.FileSystem.GetFiles(_Path)
        Dim FilteredFiles As List(Of String) = New List(Of String)()
        For Each FileItem In Folders
            If Not FileIO.FileSystem.GetFileInfo(FileItem).Attributes.ToString().Contains("Hidden") Then
                FilteredFiles.Add(FileItem)
                ' The count is checked after adding, so the list stops at four visible files, not
                ' three.
                If FilteredFiles.Count > 3 Then
                    Exit For
                End If
            End If
        Next
        Return FilteredFiles
    End Function

    Public Function Paint_NormalView_Svg(_Color As Color) As String
        Return Conversions.ApplyColor(Me.NormalSvg, _Color, Me.Variables)
    End Function

    ''' <summary>
    ''' _size sets the rendered pixel size; the default of 512 matches the canvases used by the
    ''' paint methods.
    ''' </summary>
    Public Function Paint_NormalView_Image(_Color As Color, Optional _size As Integer = 512) As Image
        Return Conversions.ConvertSvgPng(Conversions.ApplyColor(Me.NormalSvg, _Color, Me.Variables), _size)
    End Function

    ''' <summary>
    ''' The double view is recoloured with the normal variable list, not VariablesBack.
    ''' </summary>
    Public Function Paint_DoubleView_Svg(_Color As Color) As String
        Return Conversions.ApplyColor(Me.DoubleSvg, _Color, Me.Variables)
    End Function

    Public Function Paint_DoubleView_Image(_Color As Color, Optional _size As Integer = 512) As Image
        Return Conversions.ConvertSvgPng(Conversions.ApplyColor(Me.DoubleSvg, _Color, Me.Variables), _size)
    End Function

    ''' <summary>
    ''' Paint single thumbnail (with one layer)
    ''' </summary>
    ''' <param name="_Path">Thumbnail path</param>
    ''' <param name="_Color">Svg color</param>
    ''' <returns>Image</returns>
    Public Function Paint_Thumbnail(_Path As String, _Color As Color) As Image
        Dim ResultRaster As New Bitmap(512, 512)

        Dim g = Graphics.FromImage(ResultRaster)
        If Layer_0 IsNot Nothing Then
            ' This overload scales Layer_0 from its own size to fill 512x512. Overloads that copy
            ' a fixed 512x512 source rectangle crop anything larger to its top-left corner.
            g.DrawImage(Layer_0, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, Layer_0.Width, Layer_0.Height), GraphicsUnit.Pixel)
        End If
        ' The SVG is rendered at 512 pixels to match the canvas and is drawn at the origin.
        g.DrawImage(Conversions.ConvertSvgPng(Conversions.ApplyColor(Layer_1, _Color, Variables), 512), 0, 0)
        If Thumbnail_1 IsNot Nothing Then
            Dim oImage = Get_Thumbnail(_Path, Thumbnail_1)
            If oImage IsNot Nothing Then
                g.DrawImage(oImage, 0, 0)
            End If
        End If
        If Layer_2 IsNot Nothing Then
            g.DrawImage(Layer_2, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, Layer_2.Width, Layer_2.Height), GraphicsUnit.Pixel)
        End If
        g.DrawImage(Conversions.ConvertSvgPng(Conversions.ApplyColor(Layer_3, _Color, Variables), 512), 0, 0)
        If Layer_4 IsNot Nothing Then
            g.DrawImage(Layer_4, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, Layer_4.Width, Layer_4.Height), GraphicsUnit.Pixel)
        End If
        g.Dispose()

        Return ResultRaster
    End Function

    ''' <summary>
    ''' Paint single thumbnail (with back and front layer)
    ''' </summary>
    ''' <param name="_Path">Thumbnail path</param>
    ''' <param name="_Color">Main color</param>
    ''' <param name="_ColorBack">Back color</param>
    ''' <returns>Image</returns>
    Public Function Paint_Thumbnail(_Path As String, _Color As Color, _ColorBack As Color) As Image
        Dim ResultRaster As New Bitmap(512, 512)

        Dim g = Graphics.FromImage(ResultRaster)
        If Layer_0 IsNot Nothing Then
            g.DrawImage(Layer_0, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        g.DrawImage(Conversions.ConvertSvgPng(Conversions.ApplyColor(Layer_1, _ColorBack, VariablesBack), 512), 0, 0)
        If Thumbnail_1 IsNot Nothing Then
            Dim oImage = Get_Thumbnail(_Path, Thumbnail_1)
            If oImage IsNot Nothing Then
                g.DrawImage(oImage, 0, 0)
            End If
        End If
        If Layer_2 IsNot Nothing Then
            g.DrawImage(Layer_2, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        g.DrawImage(Conversions.ConvertSvgPng(Conversions.ApplyColor(Layer_3, _Color, Variables), 512), 0, 0)
        If Layer_4 IsNot Nothing Then
            g.DrawImage(Layer_4, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        g.Dispose()

        Return ResultRaster
    End Function

    ''' <summary>
    ''' Paint double thumbnail (with one background and one foreground layer)
    ''' </summary>
    ''' <param name="_Path_1">First thumbnail layer path</param>
    ''' <param name="_Path_2">Second thumbnail layer path</param>
    ''' <param name="_Color">Main color</param>
    ''' <returns>Image</returns>
    Public Function Paint_Thumbnail(_Path_1 As String, _Path_2 As String, _Color As Color) As Image
        Dim ResultRaster As New Bitmap(512, 512)

        Dim g = Graphics.FromImage(ResultRaster)
        If Layer_0 IsNot Nothing Then
            g.DrawImage(Layer_0, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        g.DrawImage(Conversions.ConvertSvgPng(Conversions.ApplyColor(Layer_1, _Color, Variables), 512), 0, 0)
        If Thumbnail_1 IsNot Nothing Then
            Dim oImage = Get_Thumbnail(_Path_1, Thumbnail_1)
            If oImage IsNot Nothing Then
                g.DrawImage(oImage, 0, 0)
            End If
        End If
        If Thumbnail_2 IsNot Nothing Then
            Dim oImage = Get_Thumbnail(_Path_2, Thumbnail_2)
            If oImage IsNot Nothing Then
                g.DrawImage(oImage, 0, 0)
            End If
        End If
        If Layer_2 IsNot Nothing Then
            g.DrawImage(Layer_2, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        g.DrawImage(Conversions.ConvertSvgPng(Conversions.ApplyColor(Layer_3, _Color, Variables), 512), 0, 0)
        If Layer_4 IsNot Nothing Then
            g.DrawImage(Layer_4, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        g.Dispose()

        Return ResultRaster
    End Function

    ''' <summary>
    ''' Paint double thumbnail (with back layer and front layer)
    ''' </summary>
    ''' <param name="_Path_1">First thumbnail path</param>
    ''' <param name="_Path_2">Second thumbnail path</param>
    ''' <param name="_Color">Main color</param>
    ''' <param name="_ColorBack">Back color</param>
    ''' <returns>Image</returns>
    Public Function Paint_Thumbnail(_Path_1 As String, _Path_2 As String, _Color As Color, _ColorBack As Color) As Image
        Dim ResultRaster As New Bitmap(512, 512)

        Dim g = Graphics.FromImage(ResultRaster)
        If Layer_0 IsNot Nothing Then
            g.DrawImage(Layer_0, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        g.DrawImage(Conversions.ConvertSvgPng(Conversions.ApplyColor(Layer_1, _ColorBack, VariablesBack), 512), 0, 0)
        If Thumbnail_1 IsNot Nothing Then
            Dim oImage = Get_Thumbnail(_Path_1, Thumbnail_1)
            If oImage IsNot Nothing Then
                g.DrawImage(oImage, 0, 0)
            End If
        End If
        If Thumbnail_2 IsNot Nothing Then
            Dim oImage = Get_Thumbnail(_Path_2, Thumbnail_2)
            If oImage IsNot Nothing Then
                g.DrawImage(oImage, 0, 0)
            End If
        End If
        If Layer_2 IsNot Nothing Then
            g.DrawImage(Layer_2, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        g.DrawImage(Conversions.ConvertSvgPng(Conversions.ApplyColor(Layer_3, _Color, Variables), 512), 0, 0)
        If Layer_4 IsNot Nothing Then
            g.DrawImage(Layer_4, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        g.Dispose()

        Return ResultRaster
    End Function

    ''' <summary>
    ''' Paint triple thumbnail (with three layer)
    ''' </summary>
    ''' <param name="_Path_1">First thumbnail path</param>
    ''' <param name="_Path_2">Second thumbnail path</param>
    ''' <param name="_Path_3">Third thumbnail path</param>
    ''' <param name="_Color">Icon color</param>
    ''' <returns>Image</returns>
    Public Function Paint_Thumbnail(_Path_1 As String, _Path_2 As String, _Path_3 As String, _Color As Color) As Image
        Dim ResultRaster As New Bitmap(512, 512)

        Dim g = Graphics.FromImage(ResultRaster)
        If Layer_0 IsNot Nothing Then
            g.DrawImage(Layer_0, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        g.DrawImage(Conversions.ConvertSvgPng(Conversions.ApplyColor(Layer_1, _Color, Variables), 512), 0, 0)
        If Thumbnail_1 IsNot Nothing Then
            Dim oImage = Get_Thumbnail(_Path_1, Thumbnail_1)
            If oImage IsNot Nothing Then
                g.DrawImage(oImage, 0, 0)
            End If
        End If
        If Thumbnail_2 IsNot Nothing Then
            Dim oImage = Get_Thumbnail(_Path_2, Thumbnail_2)
            If oImage IsNot Nothing Then
                g.DrawImage(oImage, 0, 0)
            End If
        End If
        If Thumbnail_3 IsNot Nothing Then
            Dim oImage = Get_Thumbnail(_Path_3, Thumbnail_3)
            If oImage IsNot Nothing Then
                g.DrawImage(oImage, 0, 0)
            End If
        End If
        If Layer_2 IsNot Nothing Then
            g.DrawImage(Layer_2, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        g.DrawImage(Conversions.ConvertSvgPng(Conversions.ApplyColor(Layer_3, _Color, Variables), 512), 0, 0)
        If Layer_4 IsNot Nothing Then
            g.DrawImage(Layer_4, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        g.Dispose()

        Return ResultRaster
    End Function

    ''' <summary>
    ''' Paint triple thumbnail (with back layer and front layer)
    ''' </summary>
    ''' <param name="_Path_1">First thumbnail path</param>
    ''' <param name="_Path_2">Second thumbnail path</param>
    ''' <param name="_Path_3">Third thumbnail path</param>
    ''' <param name="_Color">Icon color</param>
    ''' <param name="_ColorBack">Back ground color</param>
    ''' <returns>Image</returns>
    Public Function Paint_Thumbnail(_Path_1 As String, _Path_2 As String, _Path_3 As String, _Color As Color, _ColorBack As Color) As Image
        Dim ResultRaster As New Bitmap(512, 512)

        Dim g = Graphics.FromImage(ResultRaster)
        If Layer_0 IsNot Nothing Then
            g.DrawImage(Layer_0, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        g.DrawImage(Conversions.ConvertSvgPng(Conversions.ApplyColor(Layer_1, _ColorBack, VariablesBack), 512), 0, 0)
        If Thumbnail_1 IsNot Nothing Then
            Dim oImage = Get_Thumbnail(_Path_1, Thumbnail_1)
            If oImage IsNot Nothing Then
                g.DrawImage(oImage, 0, 0)
            End If
        End If
        If Thumbnail_2 IsNot Nothing Then
            Dim oImage = Get_Thumbnail(_Path_2, Thumbnail_2)
            If oImage IsNot Nothing Then
                g.DrawImage(oImage, 0, 0)
            End If
        End If
        If Thumbnail_3 IsNot Nothing Then
            Dim oImage = Get_Thumbnail(_Path_3, Thumbnail_3)
            If oImage IsNot Nothing Then
                g.DrawImage(oImage, 0, 0)
            End If
        End If
        If Layer_2 IsNot Nothing Then
            g.DrawImage(Layer_2, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        g.DrawImage(Conversions.ConvertSvgPng(Conversions.ApplyColor(Layer_3, _Color, Variables), 512), 0, 0)
        If Layer_4 IsNot Nothing Then
            g.DrawImage(Layer_4, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        g.Dispose()

        Return ResultRaster
    End Function

    ''' <summary>
    ''' Paint single thumbnail (with one layer)
    ''' </summary>
    ''' <param name="_Path">Thumbnail image</param>
    ''' <param name="_Color">Svg color</param>
    ''' <returns>Image</returns>
    Public Function Paint_Thumbnail(_Path As Image, _Color As Color) As Image
        Dim ResultRaster As New Bitmap(512, 512)

        Dim g = Graphics.FromImage(ResultRaster)
        If Layer_0 IsNot Nothing Then
            g.DrawImage(Layer_0, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        g.DrawImage(Conversions.ConvertSvgPng(Conversions.ApplyColor(Layer_1, _Color, Variables), 512), 0, 0)
        If Thumbnail_1 IsNot Nothing Then
            Dim oImage = Get_Thumbnail(_Path, Thumbnail_1)
            If oImage IsNot Nothing Then
                g.DrawImage(oImage, 0, 0)
            End If
        End If
        If Layer_2 IsNot Nothing Then
            g.DrawImage(Layer_2, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        g.DrawImage(Conversions.ConvertSvgPng(Conversions.ApplyColor(Layer_3, _Color, Variables), 512), 0, 0)
        If Layer_4 IsNot Nothing Then
            g.DrawImage(Layer_4, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        g.Dispose()

        Return ResultRaster
    End Function

    ''' <summary>
    ''' Paint single thumbnail (with back and front layer)
    ''' </summary>
    ''' <param name="_Path">Thumbnail image</param>
    ''' <param name="_Color">Main color</param>
    ''' <param name="_ColorBack">Back color</param>
    ''' <returns>Image</returns>
    Public Function Paint_Thumbnail(_Path As Image, _Color As Color, _ColorBack As Color) As Image
        Dim ResultRaster As New Bitmap(512, 512)

        Dim g = Graphics.FromImage(ResultRaster)
        If Layer_0 IsNot Nothing Then
            g.DrawImage(Layer_0, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        g.DrawImage(Conversions.ConvertSvgPng(Conversions.ApplyColor(Layer_1, _ColorBack, VariablesBack), 512), 0, 0)
        If Thumbnail_1 IsNot Nothing Then
            Dim oImage = Get_Thumbnail(_Path, Thumbnail_1)
            If oImage IsNot Nothing Then
                g.DrawImage(oImage, 0, 0)
            End If
        End If
        If Layer_2 IsNot Nothing Then
            g.DrawImage(Layer_2, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        g.DrawImage(Conversions.ConvertSvgPng(Conversions.ApplyColor(Layer_3, _Color, Variables), 512), 0, 0)
        If Layer_4 IsNot Nothing Then
            g.DrawImage(Layer_4, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        g.Dispose()

        Return ResultRaster
    End Function

    ''' <summary>
    ''' Paint double thumbnail (with one background and one foreground layer)
    ''' </summary>
    ''' <param name="_Path_1">First thumbnail image</param>
    ''' <param name="_Path_2">Second thumbnail image</param>
    ''' <param name="_Color">Main color</param>
    ''' <returns>Image</returns>
    Public Function Paint_Thumbnail(_Path_1 As Image, _Path_2 As Image, _Color As Color) As Image
        Dim ResultRaster As New Bitmap(512, 512)

        Dim g = Graphics.FromImage(ResultRaster)
        If Layer_0 IsNot Nothing Then
            g.DrawImage(Layer_0, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        g.DrawImage(Conversions.ConvertSvgPng(Conversions.ApplyColor(Layer_1, _Color, Variables), 512), 0, 0)
        If Thumbnail_1 IsNot Nothing Then
            Dim oImage = Get_Thumbnail(_Path_1, Thumbnail_1)
            If oImage IsNot Nothing Then
                g.DrawImage(oImage, 0, 0)
            End If
        End If
        If Thumbnail_2 IsNot Nothing Then
            Dim oImage = Get_Thumbnail(_Path_2, Thumbnail_2)
            If oImage IsNot Nothing Then
                g.DrawImage(oImage, 0, 0)
            End If
        End If
        If Layer_2 IsNot Nothing Then
            g.DrawImage(Layer_2, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        g.DrawImage(Conversions.ConvertSvgPng(Conversions.ApplyColor(Layer_3, _Color, Variables), 512), 0, 0)
        If Layer_4 IsNot Nothing Then
            g.DrawImage(Layer_4, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        g.Dispose()

        Return ResultRaster
    End Function

    ''' <summary>
    ''' Paint double thumbnail (with back layer and front layer)
    ''' </summary>
    ''' <param name="_Path_1">First thumbnail image</param>
    ''' <param name="_Path_2">Second thumbnail image</param>
    ''' <param name="_Color">Main color</param>
    ''' <param name="_ColorBack">Back color</param>
    ''' <returns>Image</returns>
    Public Function Paint_Thumbnail(_Path_1 As Image, _Path_2 As Image, _Color As Color, _ColorBack As Color) As Image
        Dim ResultRaster As New Bitmap(512, 512)

        Dim g = Graphics.FromImage(ResultRaster)
        If Layer_0 IsNot Nothing Then
            g.DrawImage(Layer_0, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        g.DrawImage(Conversions.ConvertSvgPng(Conversions.ApplyColor(Layer_1, _ColorBack, VariablesBack), 512), 0, 0)
        If Thumbnail_1 IsNot Nothing Then
            Dim oImage = Get_Thumbnail(_Path_1, Thumbnail_1)
            If oImage IsNot Nothing Then
                g.DrawImage(oImage, 0, 0)
            End If
        End If
        If Thumbnail_2 IsNot Nothing Then
            Dim oImage = Get_Thumbnail(_Path_2, Thumbnail_2)
            If oImage IsNot Nothing Then
                g.DrawImage(oImage, 0, 0)
            End If
        End If
        If Layer_2 IsNot Nothing Then
            g.DrawImage(Layer_2, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        g.DrawImage(Conversions.ConvertSvgPng(Conversions.ApplyColor(Layer_3, _Color, Variables), 512), 0, 0)
        If Layer_4 IsNot Nothing Then
            g.DrawImage(Layer_4, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        g.Dispose()

        Return ResultRaster
    End Function

    ''' <summary>
    ''' Paint triple thumbnail (with tree layer)
    ''' </summary>
    ''' <param name="_Path_1">First thumbnail image</param>
    ''' <param name="_Path_2">Second thumbnail image</param>
    ''' <param name="_Path_3">Third thumbnail image</param>
    ''' <param name="_Color">Icon color</param>
    ''' <returns>Image</returns>
    Public Function Paint_Thumbnail(_Path_1 As Image, _Path_2 As Image, _Path_3 As Image, _Color As Color) As Image
        Dim ResultRaster As New Bitmap(512, 512)

        Dim g = Graphics.FromImage(ResultRaster)
        If Layer_0 IsNot Nothing Then
            g.DrawImage(Layer_0, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        g.DrawImage(Conversions.ConvertSvgPng(Conversions.ApplyColor(Layer_1, _Color, Variables), 512), 0, 0)
        If Thumbnail_1 IsNot Nothing Then
            Dim oImage = Get_Thumbnail(_Path_1, Thumbnail_1)
            If oImage IsNot Nothing Then
                g.DrawImage(oImage, 0, 0)
            End If
        End If
        If Thumbnail_2 IsNot Nothing Then
            Dim oImage = Get_Thumbnail(_Path_2, Thumbnail_2)
            If oImage IsNot Nothing Then
                g.DrawImage(oImage, 0, 0)
            End If
        End If
        If Thumbnail_3 IsNot Nothing Then
            Dim oImage = Get_Thumbnail(_Path_3, Thumbnail_3)
            If oImage IsNot Nothing Then
                g.DrawImage(oImage, 0, 0)
            End If
        End If
        If Layer_2 IsNot Nothing Then
            g.DrawImage(Layer_2, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        g.DrawImage(Conversions.ConvertSvgPng(Conversions.ApplyColor(Layer_3, _Color, Variables), 512), 0, 0)
        If Layer_4 IsNot Nothing Then
            g.DrawImage(Layer_4, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        g.Dispose()

        Return ResultRaster
    End Function

    ''' <summary>
    ''' Paint triple thumbnail (with back layer and front layer)
    ''' </summary>
    ''' <param name="_Path_1">First thumbnail image</param>
    ''' <param name="_Path_2">Second thumbnail image</param>
    ''' <param name="_Path_3">Third thumbnail image</param>
    ''' <param name="_Color">Icon color</param>
    ''' <param name="_ColorBack">Back ground color</param>
    ''' <returns>Image</returns>
    Public Function Paint_Thumbnail(_Path_1 As Image, _Path_2 As Image, _Path_3 As Image, _Color As Color, _ColorBack As Color) As Image
        Dim ResultRaster As New Bitmap(512, 512)

        Dim g = Graphics.FromImage(ResultRaster)
        If Layer_0 IsNot Nothing Then
            g.DrawImage(Layer_0, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        g.DrawImage(Conversions.ConvertSvgPng(Conversions.ApplyColor(Layer_1, _ColorBack, VariablesBack), 512), 0, 0)
        If Thumbnail_1 IsNot Nothing Then
            Dim oImage = Get_Thumbnail(_Path_1, Thumbnail_1)
            If oImage IsNot Nothing Then
                g.DrawImage(oImage, 0, 0)
            End If
        End If
        If Thumbnail_2 IsNot Nothing Then
            Dim oImage = Get_Thumbnail(_Path_2, Thumbnail_2)
            If oImage IsNot Nothing Then
                g.DrawImage(oImage, 0, 0)
            End If
        End If
        If Thumbnail_3 IsNot Nothing Then
            Dim oImage = Get_Thumbnail(_Path_3, Thumbnail_3)
            If oImage IsNot Nothing Then
                g.DrawImage(oImage, 0, 0)
            End If
        End If
        If Layer_2 IsNot Nothing Then
            g.DrawImage(Layer_2, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        g.DrawImage(Conversions.ConvertSvgPng(Conversions.ApplyColor(Layer_3, _Color, Variables), 512), 0, 0)
        If Layer_4 IsNot Nothing Then
            g.DrawImage(Layer_4, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        g.Dispose()

        Return ResultRaster
    End Function

    ''' <summary>
    ''' Picks the artwork for a folder. Any visible subfolder gives the plain icon: the double view
    ''' when DoubleSvg is set, otherwise the normal view. Visible files give one or two previews. An
    ''' empty folder gets the normal view. Any exception, such as a missing or unreadable folder,
    ''' also falls back to the normal view.
    ''' </summary>
    Public Function Paint_AutomaticThumbnail(_Path As String, _Color As Color) As Image
        Try
            If CheckDirectoryHasIcon(_Path) Then
                If DoubleSvg.Trim() <> "" Then
                    Return Paint_DoubleView_Image(_Color)
                Else
                    Return Paint_NormalView_Image(_Color)
                End If
            Else
                If CheckDirectoryHasFiles(_Path) Then
                    Dim result = LastModiledFiles.GetLastModifiedFiles(_Path)
                    If result.Count = 1 Then
                        Return Paint_Thumbnail(result.Item(0), _Color)
                    Else
                        Return Paint_Thumbnail(result.Item(0), result(1), _Color)
                    End If
                Else
                    Return Paint_NormalView_Image(_Color)
                End If
            End If
        Catch
            Return Paint_NormalView_Image(_Color)
        End Try
    End Function

    ''' <summary>
    ''' Makes the same choice as the single-colour overload. Every outcome without previews,
    ''' including errors, is drawn with Paint_DualLayer.
    ''' </summary>
    Public Function Paint_AutomaticThumbnail(_Path As String, _ColorF As Color, _ColorB As Color) As Image
        Try
            If CheckDirectoryHasIcon(_Path) Then
                Return Paint_DualLayer(_ColorF, _ColorB)
            Else
                If CheckDirectoryHasFiles(_Path) Then
                    Dim result = LastModiledFiles.GetLastModifiedFiles(_Path)
                    If result.Count = 1 Then
                        Return Paint_Thumbnail(result.Item(0), _ColorF, _ColorB)
                    Else
                        Return Paint_Thumbnail(result.Item(0), result(1), _ColorF, _ColorB)
                    End If
                Else
                    Return Paint_DualLayer(_ColorF, _ColorB)
                End If
            End If
        Catch
            Return Paint_DualLayer(_ColorF, _ColorB)
        End Try
    End Function

    ''' <summary>
    ''' Paints only the back half: Layer_0 and Layer_1. By default Layer_1 is recoloured through
    ''' VariablesBack. Pass True to use the normal list, as Paint_DualLayer does when both colours
    ''' are equal.
    ''' </summary>
    Public Function Paint_Back(_Color As Color, Optional UseNormalVariables As Boolean = False) As Image
        Dim ResultRaster As New Bitmap(512, 512)

        Dim g = Graphics.FromImage(ResultRaster)
        If Layer_0 IsNot Nothing Then
            g.DrawImage(Layer_0, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        If UseNormalVariables Then
            g.DrawImage(Conversions.ConvertSvgPng(Conversions.ApplyColor(Layer_1, _Color, Variables), 512), 0, 0)
        Else
            g.DrawImage(Conversions.ConvertSvgPng(Conversions.ApplyColor(Layer_1, _Color, VariablesBack), 512), 0, 0)
        End If
        g.Dispose()

        Return ResultRaster
    End Function

    ''' <summary>
    ''' Paints only the front half (Layer_2, Layer_3, Layer_4), always with the normal variable
    ''' list. Drawn over Paint_Back it follows the same stacking order as Paint_DualLayer.
    ''' </summary>
    Public Function Paint_Front(_Color As Color) As Image
        Dim ResultRaster As New Bitmap(512, 512)

        Dim g = Graphics.FromImage(ResultRaster)
        If Layer_2 IsNot Nothing Then
            g.DrawImage(Layer_2, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        g.DrawImage(Conversions.ConvertSvgPng(Conversions.ApplyColor(Layer_3, _Color, Variables), 512), 0, 0)
        If Layer_4 IsNot Nothing Then
            g.DrawImage(Layer_4, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        g.Dispose()

        Return ResultRaster
    End Function

    ''' <summary>
    ''' Paints the full icon without previews. Blank SVG layers are skipped here, unlike in the
    ''' Paint_Thumbnail methods.
    ''' </summary>
    Public Function Paint_DualLayer(_Color As Color, _ColorBack As Color) As Image
        Dim ResultRaster As New Bitmap(512, 512)

        Dim g = Graphics.FromImage(ResultRaster)
        If Layer_0 IsNot Nothing Then
            g.DrawImage(Layer_0, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        If Layer_1.Trim() <> "" Then
            ' When both colours match, Layer_1 is recoloured through Variables, so front and back
            ' go through the same variable set.
            If _Color = _ColorBack Then
                g.DrawImage(Conversions.ConvertSvgPng(Conversions.ApplyColor(Layer_1, _ColorBack, Variables), 512), 0, 0)
            Else
                g.DrawImage(Conversions.ConvertSvgPng(Conversions.ApplyColor(Layer_1, _ColorBack, VariablesBack), 512), 0, 0)
            End If
        End If
        If Layer_2 IsNot Nothing Then
            g.DrawImage(Layer_2, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        If Layer_3.Trim() <> "" Then
            g.DrawImage(Conversions.ConvertSvgPng(Conversions.ApplyColor(Layer_3, _Color, Variables), 512), 0, 0)
        End If
        If Layer_4 IsNot Nothing Then
            g.DrawImage(Layer_4, New Rectangle(0, 0, 512, 512), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
        End If
        g.Dispose()

        Return ResultRaster
    End Function

End Class

End Namespace

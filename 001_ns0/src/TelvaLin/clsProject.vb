' Maps rows of the project, layer, icon pack, icon, overlay, palette and background tables to
' plain objects, and supplies fixed column-name strings for several tables. Every SingleItem_
' class works the same way: the parameterless constructor sets defaults with ID = -1, the ID
' constructor reads one row through DataAccess.GetDataRowByID, and Save passes every stored
' property to a Transactions insert or update, choosing by whether ID is still -1.
' SingleItem_Project also builds its layers by querying DataAccess.dtProjectDetails for rows
' carrying its ID and loading one SingleItem_ProjectDetails per row.
Namespace TelvaLin
''' <summary>
''' Each read-only property returns a fixed column name, with a two-digit prefix that numbers the
''' names in the order listed. The properties are instance members, not Shared, so callers must
''' create an instance to read them.
''' </summary>
Public Class T_tblBackgrounds
Public ReadOnly Property C00_ID() As String
    Get
        Return "ID"
    End Get
End Property
Public ReadOnly Property C01_clmImage() As String
    Get
        Return "clmImage"
    End Get
End Property
Public ReadOnly Property C02_clmName() As String
    Get
        Return "clmName"
    End Get
End Property
End Class
''' <summary>
''' Column names for the history table, returned as fixed strings in the same prefixed style.
''' </summary>
Public Class T_tblHistory
Public ReadOnly Property C00_ID() As String
    Get
        Return "ID"
    End Get
End Property
Public ReadOnly Property C01_clmPath() As String
    Get
        Return "clmPath"
    End Get
End Property
Public ReadOnly Property C02_clmPack() As String
    Get
        Return "clmPack"
    End Get
End Property
Public ReadOnly Property C03_clmIcon() As String
    Get
        Return "clmIcon"
    End Get
End Property
Public ReadOnly Property C04_clmColor() As String
    Get
        Return "clmColor"
    End Get
End Property
Public ReadOnly Property C05_clmTime() As String
    Get
        Return "clmTime"
    End Get
End Property
End Class
''' <summary>
''' Column names for the icons table; C05 to C08 are the SVG-related names, and C10 to C12 are the
''' path and colour names.
''' </summary>
Public Class T_tblIcons
Public ReadOnly Property C00_ID() As String
    Get
        Return "ID"
    End Get
End Property
Public ReadOnly Property C01_clmPackID() As String
    Get
        Return "clmPackID"
    End Get
End Property
Public ReadOnly Property C02_clmImage() As String
    Get
        Return "clmImage"
    End Get
End Property
Public ReadOnly Property C03_clmShell() As String
    Get
        Return "clmShell"
    End Get
End Property
Public ReadOnly Property C04_clmIcon() As String
    Get
        Return "clmIcon"
    End Get
End Property
Public ReadOnly Property C05_clmSVG() As string
    Get
        Return "clmSVG"
    End Get
End Property
Public ReadOnly Property C06_clmSvgFrom() As string
    Get
        Return "clmSvgFrom"
    End Get
End Property
Public ReadOnly Property C07_clmSvgBack() As string
    Get
        Return "clmSvgBack"
    End Get
End Property
Public ReadOnly Property C08_clmSvgDblFldr() As string
    Get
        Return "clmSvgDblFldr"
    End Get
End Property
Public ReadOnly Property C09_clmTransform() As string
    Get
        Return "clmTransform"
    End Get
End Property
Public ReadOnly Property C10_clmPath() As String
    Get
        Return "clmPath"
    End Get
End Property
Public ReadOnly Property C11_clmColors() As String
    Get
        Return "clmColors"
    End Get
End Property
Public ReadOnly Property C12_clmColor() As string
    Get
        Return "clmColor"
    End Get
End Property
End Class
''' <summary>
''' Column names for the packs table, from ID through clmSerial.
''' </summary>
Public Class T_tblPacks
Public ReadOnly Property C00_ID() As String
    Get
        Return "ID"
    End Get
End Property
Public ReadOnly Property C01_clmPackName() As String
    Get
        Return "clmPackName"
    End Get
End Property
Public ReadOnly Property C02_clmLogo() As String
    Get
        Return "clmLogo"
    End Get
End Property
Public ReadOnly Property C03_clmShell() As String
    Get
        Return "clmShell"
    End Get
End Property
Public ReadOnly Property C04_clmIsSvg() As String
    Get
        Return "clmIsSvg"
    End Get
End Property
Public ReadOnly Property C05_clmSerial() As String
    Get
        Return "clmSerial"
    End Get
End Property
End Class
''' <summary>
''' Column names for the merge table: ID, pack, image and title.
''' </summary>
Public Class T_tblIconMerge
Public ReadOnly Property C00_ID() As String
    Get
        Return "ID"
    End Get
End Property
Public ReadOnly Property C01_clmPack() As String
    Get
        Return "clmPack"
    End Get
End Property
Public ReadOnly Property C02_clmImage() As String
    Get
        Return "clmImage"
    End Get
End Property
Public ReadOnly Property C03_clmTitle() As String
    Get
        Return "clmTitle"
    End Get
End Property
End Class
End Namespace
Namespace TelvaLin
''' <summary>
''' One project row together with its layers; ID = -1 marks a project that has not been saved, and
''' Save branches on that value.
''' </summary>
Public Class SingleItem_Project
    ''' <summary>
    ''' clmColor is the one property not set here, so it stays Nothing. It also stays Nothing when a
    ''' loaded row holds null in clmColor.
    ''' </summary>
    Public Sub New()
        ' Annotates is created before any lookup, so it is an empty list, never Nothing, even when
        ' no row matches.
        Annotates = New List(Of SingleItem_ProjectDetails)

        ID = -1
        clmTitle = ""
        clmPreview = Nothing
        clmBack = Nothing
        clmTemplate = ""
        clmBackColor = ""
        clmPassword = ""
    End Sub
    Public Sub New(ByVal _mID As Integer)
        Annotates = New List(Of SingleItem_ProjectDetails)

        ' A Nothing result means no row matched; the Else branch then restores the same defaults
        ' as the parameterless constructor.
        Dim dtr As DataRow = DataAccess.GetDataRowByID(DataAccess.dtProject.TableName, _mID)
        If dtr IsNot Nothing Then
            ' ID, clmTitle, clmTemplate, clmBackColor and clmPassword are assigned without a
            ' DBNull check. These columns must hold values, because converting DBNull to Integer
            ' or String throws InvalidCastException.
            ID = dtr("ID")
            clmTitle = dtr("clmTitle")
            ' IIf evaluates both branches, which does no harm here because reading the column has
            ' no side effects; a null blob becomes Nothing and any other value is converted to
            ' Byte().
            clmPreview = IIf(IsDBNull(dtr("clmPreview")), Nothing, dtr("clmPreview"))
            clmBack = IIf(IsDBNull(dtr("clmBack")), Nothing, dtr("clmBack"))

            ' The filter is built by concatenation: for _mID = 7 it reads "ProjectID=7". Each
            ' matching row's ID is then reloaded by the SingleItem_ProjectDetails constructor, so
            ' a project with n layers costs n more row lookups. Layers are added in the order
            ' GetData returns them.
            Dim dtPr As DataTable = DataAccess.GetData(DataAccess.dtProjectDetails, "ProjectID=" & _mID)
            For Each layer As DataRow In dtPr.Rows
                Annotates.Add(New SingleItem_ProjectDetails(layer("ID")))
            Next

            clmTemplate = dtr("clmTemplate")
            ' A null clmColor becomes Nothing, not "", unlike the other text columns of this row.
            clmColor = IIf(IsDBNull(dtr("clmColor")), Nothing, dtr("clmColor"))
            clmBackColor = dtr("clmBackColor")
            clmPassword = dtr("clmPassword")
        Else
            ID = -1
            clmTitle = ""
            clmPreview = Nothing
            clmBack = Nothing
            clmTemplate = ""
            clmBackColor = ""
            clmPassword = ""

        End If
    End Sub
    ''' <summary>
    ''' -1 means the project is not stored yet. Save tests this value, so do not give ID any other
    ''' value for a new project.
    ''' </summary>
    Public Property ID() As Integer
    Public Property clmTitle() As String
    Public Property clmPreview() As Byte()
    Public Property clmBack() As Byte()
    Public Property clmTemplate() As String
    Public Property clmColor() As String
    Public Property clmBackColor() As String
    Public Property clmPassword() As String

    ''' <summary>
    ''' Only the project's own columns are passed. Layers in Annotates are not written by this
    ''' method; each layer is saved through its own Save.
    ''' </summary>
    Public Sub Save()
        If ID = -1 Then
            Transactions.tblProject_Insert(ID, clmTitle, clmPreview, clmBack, clmTemplate, clmColor, clmBackColor, clmPassword)

        Else
            Transactions.tblProject_Update(ID, clmTitle, clmPreview, clmBack, clmTemplate, clmColor, clmBackColor, clmPassword)

        End If
    End Sub
    ''' <summary>
    ''' Passes only ID; the properties and Annotates of this object are left unchanged.
    ''' </summary>
    Public Sub Delete()
            Transactions.tblProject_Delete(ID)
    End Sub

    ''' <summary>
    ''' The project's layers, filled by the ID constructor from rows whose ProjectID equals this
    ''' project's ID.
    ''' </summary>
    Property Annotates() As List(Of SingleItem_ProjectDetails)
End Class

''' <summary>
''' One layer row of the project details table, linked to its project through ProjectID. ID = -1
''' marks a layer that has not been saved.
''' </summary>
Public Class SingleItem_ProjectDetails
    ''' <summary>
    ''' Defaults follow one rule: numbers -1, text "", flags False and blobs Nothing. The Else
    ''' branch of the ID constructor repeats them, so a missing row and a new layer look the same.
    ''' </summary>
    Public Sub New()
        ID = -1
        ProjectID = -1
        Preview = Nothing

        AnnotaterType = -1
        BackColor = ""
        BackgroundImage = Nothing
        BackgroundImageFlip = -1
        BackOpacity = -1
        BorderColor = ""
        BorderLine = -1
        BorderType = -1
        BorderWidth = -1
        ClipByCover = False
        Font = ""
        HorizontalSkew = -1
        IsCover = False
        IsMerge = False
        KeepRatio = False
        Locked = False
        Mask = ""
        Object_X = -1
        Object_Y = -1
        Object_H = -1
        Object_W = -1
        Radius = -1
        RotateAngle = -1
        SkipBuild = False
        Text = ""
        TextColor = ""
        TextMargin = ""
        TextOpacity = -1
        TextOutline = -1
        TextOutlineColor = ""
        TextOutlineLineJoin = -1
        TextOutlineOpacity = -1
        TextType = -1
        Title = ""
        VerticalSkew = -1
        Svg = ""
        SvgColor = ""

    End Sub
    Public Sub New(ByVal _mID As Integer)
        ' No row for _mID leads to the Else branch below instead of an exception.
        Dim dtr As DataRow = DataAccess.GetDataRowByID(DataAccess.dtProjectDetails.TableName, _mID)
        If dtr IsNot Nothing Then
            ' Only Preview and BackgroundImage are checked for DBNull. Every other column is
            ' assigned directly, so a null in any of them throws InvalidCastException during the
            ' implicit conversion.
            ID = dtr("ID")
            ProjectID = dtr("ProjectID")
            Preview = IIf(IsDBNull(dtr("Preview")), Nothing, dtr("Preview"))

            AnnotaterType = dtr("AnnotaterType")
            BackColor = dtr("BackColor")
            BackgroundImage = IIf(IsDBNull(dtr("BackgroundImage")), Nothing, dtr("BackgroundImage"))
            BackgroundImageFlip = dtr("BackgroundImageFlip")
            BackOpacity = dtr("BackOpacity")
            BorderColor = dtr("BorderColor")
            BorderLine = dtr("BorderLine")
            BorderType = dtr("BorderType")
            BorderWidth = dtr("BorderWidth")
            ClipByCover = dtr("ClipByCover")
            Font = dtr("Font")
            HorizontalSkew = dtr("HorizontalSkew")
            IsCover = dtr("IsCover")
            IsMerge = dtr("IsMerge")
            KeepRatio = dtr("KeepRatio")
            Locked = dtr("Locked")
            Mask = dtr("Mask")
            Object_X = dtr("Object_X")
            Object_Y = dtr("Object_Y")
            Object_H = dtr("Object_H")
            Object_W = dtr("Object_W")
            Radius = dtr("Radius")
            RotateAngle = dtr("RotateAngle")
            SkipBuild = dtr("SkipBuild")
            Text = dtr("Text")
            TextColor = dtr("TextColor")
            TextMargin = dtr("TextMargin")
            TextOpacity = dtr("TextOpacity")
            TextOutline = dtr("TextOutline")
            TextOutlineColor = dtr("TextOutlineColor")
            TextOutlineLineJoin = dtr("TextOutlineLineJoin")
            TextOutlineOpacity = dtr("TextOutlineOpacity")
            TextType = dtr("TextType")
            Title = dtr("Title")
            VerticalSkew = dtr("VerticalSkew")
            Svg = dtr("Svg")
            SvgColor = dtr("SvgColor")

        Else
            ' This block duplicates the parameterless constructor line for line. A changed default
            ' has to be made in both places, or new layers and missing rows will differ.
            ID = -1
            ProjectID = -1
            Preview = Nothing

            AnnotaterType = -1
            BackColor = ""
            BackgroundImage = Nothing
            BackgroundImageFlip = -1
            BackOpacity = -1
            BorderColor = ""
            BorderLine = -1
            BorderType = -1
            BorderWidth = -1
            ClipByCover = False
            Font = ""
            HorizontalSkew = -1
            IsCover = False
            IsMerge = False
            KeepRatio = False
            Locked = False
            Mask = ""
            Object_X = -1
            Object_Y = -1
            Object_H = -1
            Object_W = -1
            Radius = -1
            RotateAngle = -1
            SkipBuild = False
            Text = ""
            TextColor = ""
            TextMargin = ""
            TextOpacity = -1
            TextOutline = -1
            TextOutlineColor = ""
            TextOutlineLineJoin = -1
            TextOutlineOpacity = -1
            TextType = -1
            Title = ""
            VerticalSkew = -1
            Svg = ""
            SvgColor = ""

        End If
    End Sub
    Public Property ID() As Integer
    ''' <summary>
    ''' Save passes ProjectID unchanged, and SingleItem_Project finds layers by this value. A new
    ''' layer therefore needs the owning project's ID here before Save, or it stays at -1.
    ''' </summary>
    Public Property ProjectID() As Integer
    Public Property Preview() As Byte()

    Public Property AnnotaterType() As Integer
    Public Property BackColor() As String
    Public Property BackgroundImage() As Byte()
    Public Property BackgroundImageFlip() As Integer
    Public Property BackOpacity() As Integer
    Public Property BorderColor() As String
    Public Property BorderLine() As Integer
    Public Property BorderType() As Integer
    Public Property BorderWidth() As Integer
    Public Property ClipByCover() As Boolean
    Public Property Font() As String
    Public Property HorizontalSkew() As Integer
    Public Property IsCover() As Boolean
    Public Property IsMerge() As Boolean
    Public Property KeepRatio() As Boolean
    Public Property Locked() As Boolean
    Public Property Mask() As String
    Public Property Object_X() As Integer
    Public Property Object_Y() As Integer
    Public Property Object_H() As Integer
    Public Property Object_W() As Integer
    Public Property Radius() As Integer
    Public Property RotateAngle() As Integer
    Public Property SkipBuild() As Boolean
    Public Property Text() As String
    Public Property TextColor() As String
    Public Property TextMargin() As String
    Public Property TextOpacity() As Integer
    Public Property TextOutline() As Integer
    Public Property TextOutlineColor() As String
    Public Property TextOutlineLineJoin() As Integer
    Public Property TextOutlineOpacity() As Integer
    Public Property TextType() As Integer
    Public Property Title() As String
    Public Property VerticalSkew() As Integer
    Public Property Svg() As String
    Public Property SvgColor() As String

    ''' <summary>
    ''' All properties are passed by position, in the same order the ID constructor reads them.
    ''' Adding a column means editing the constructor, both Transactions calls and the defaults
    ''' together.
    ''' </summary>
    Public Sub Save()
        If ID = -1 Then
            Transactions.tblProjectDetails_Insert(ID, ProjectID, Preview, AnnotaterType, BackColor, BackgroundImage, BackgroundImageFlip, BackOpacity, BorderColor, BorderLine, BorderType, BorderWidth, ClipByCover, Font, HorizontalSkew, IsCover, IsMerge, KeepRatio, Locked, Mask, Object_X, Object_Y, Object_H, Object_W, Radius, RotateAngle, SkipBuild, Text, TextColor, TextMargin, TextOpacity, TextOutline, TextOutlineColor, TextOutlineLineJoin, TextOutlineOpacity, TextType, Title, VerticalSkew, Svg, SvgColor)
        Else
            Transactions.tblProjectDetails_Update(ID, ProjectID, Preview, AnnotaterType, BackColor, BackgroundImage, BackgroundImageFlip, BackOpacity, BorderColor, BorderLine, BorderType, BorderWidth, ClipByCover, Font, HorizontalSkew, IsCover, IsMerge, KeepRatio, Locked, Mask, Object_X, Object_Y, Object_H, Object_W, Radius, RotateAngle, SkipBuild, Text, TextColor, TextMargin, TextOpacity, TextOutline, TextOutlineColor, TextOutlineLineJoin, TextOutlineOpacity, TextType, Title, VerticalSkew, Svg, SvgColor)
        End If
    End Sub
    ''' <summary>
    ''' Passes only ID; a layer with ID = -1 is handed over as -1.
    ''' </summary>
    Public Sub Delete()
        Transactions.tblProjectDetails_Delete(ID)
    End Sub
End Class
End Namespace
Namespace TelvaLin
''' <summary>
''' One icon pack row of tblPacks. An ID of -1 marks a pack that has not been saved yet, and Save
''' checks that value to decide between insert and update.
''' </summary>
Public Class SingleItem_Pack
    ''' <summary>
    ''' Blobs start as Nothing, text as "" and both flags as False, matching what the ID constructor
    ''' yields for null columns.
    ''' </summary>
    Public Sub New()
        ID = -1
        clmPackName = ""
        clmLogo = Nothing
        clmShell = Nothing
        clmIsSvg = False
        clmSerial = ""
        clmTemplate = False
        clmColor = ""
    End Sub
    ''' <summary>
    ''' Loads the pack with the given ID. If no row matches, the object keeps the unsaved state of
    ''' the parameterless constructor, with ID = -1.
    ''' </summary>
    Public Sub New(ByVal _mID As Integer)
        ' Runs the parameterless constructor first, so any column the ID constructor does not
        ' overwrite keeps its default.
        Me.New()
        Dim dtr As DataRow = DataAccess.GetDataRowByID(DataAccess.dtPacks.TableName, _mID)
        If dtr IsNot Nothing Then
            ' Null blobs become Nothing and null text becomes "", so no column needs a value.
            ID = dtr("ID")
            clmPackName = dtr("clmPackName").ToString
            clmLogo = IIf(IsDBNull(dtr("clmLogo")), Nothing, dtr("clmLogo"))
            clmShell = IIf(IsDBNull(dtr("clmShell")), Nothing, dtr("clmShell"))
            ' Null flags read as False, the same value the parameterless constructor gives.
            clmIsSvg = IIf(IsDBNull(dtr("clmIsSvg")), False, dtr("clmIsSvg"))
            clmSerial = dtr("clmSerial").ToString
            clmTemplate = IIf(IsDBNull(dtr("clmTemplate")), False, dtr("clmTemplate"))
            clmColor = dtr("clmColor").ToString
        End If
    End Sub
    Public Property ID() As Integer
    Public Property clmPackName() As String
    Public Property clmLogo() As Byte()
    Public Property clmShell() As Byte()
    Public Property clmIsSvg() As Boolean
    Public Property clmSerial() As String
    Public Property clmTemplate() As Boolean
    Public Property clmColor() As String

    ''' <summary>
    ''' Inserts when ID is -1 and updates otherwise. An insert leaves ID at -1; read the new ID back
    ''' with Transactions.GetPackID.
    ''' </summary>
    Public Sub Save()
        If ID = -1 Then
            Transactions.tblPacks_Insert(ID, clmPackName, clmLogo, clmShell, clmIsSvg, clmSerial, clmTemplate, clmColor)
        Else
            Transactions.tblPacks_Update(ID, clmPackName, clmLogo, clmShell, clmIsSvg, clmSerial, clmTemplate, clmColor)
        End If
    End Sub
    ''' <summary>
    ''' Deletes the pack row only; its icons are removed with Transactions.tblIconDetails_DeleteBatch.
    ''' </summary>
    Public Sub Delete()
        Transactions.tblPacks_Delete(ID)
    End Sub
End Class

''' <summary>
''' One icon row of tblIconDetails, linked to its pack through clmPackID. An ID of -1 means the icon
''' has not been saved.
''' </summary>
Public Class SingleItem_IconDetails
    ''' <summary>
    ''' Numbers start at -1, blobs at Nothing and text at "". An icon with no pack therefore carries
    ''' clmPackID = -1.
    ''' </summary>
    Public Sub New()
        ID = -1
        clmPackID = -1
        clmImage = Nothing
        clmShell = Nothing
        clmIcon = Nothing
        clmLayer_0 = Nothing
        clmLayer_1 = ""
        clmLayer_2 = Nothing
        clmLayer_3 = ""
        clmLayer_4 = Nothing
        clmNormal = ""
        clmDouble = ""
        clmTitle = ""
        clmThumb_0 = ""
        clmThumb_1 = ""
        clmThumb_2 = ""
        clmBackMask = ""
        clmFrontMask = ""
        clmColor = ""
        clmColors = ""
        clmNormalVariables = ""
        clmDoubleVariables = ""
        clmDefaultBackColor = ""
        clmCoverTransform = ""
        clmBackTransform = ""
    End Sub
    ''' <summary>
    ''' Loads the icon with the given ID. Null blobs become Nothing and null text becomes "". If no
    ''' row matches, the object keeps the defaults of the parameterless constructor.
    ''' </summary>
    Public Sub New(ByVal _mID As Integer)
        Me.New()
        Dim dtr As DataRow = DataAccess.GetDataRowByID(DataAccess.dtIconDetails.TableName, _mID)
        If dtr IsNot Nothing Then
            ID = dtr("ID")
            ' A null clmPackID maps to -1, the same value an unsaved icon has, so -1 cannot tell
            ' "no pack" from "not loaded".
            clmPackID = IIf(IsDBNull(dtr("clmPackID")), -1, dtr("clmPackID"))
            clmImage = IIf(IsDBNull(dtr("clmImage")), Nothing, dtr("clmImage"))
            clmShell = IIf(IsDBNull(dtr("clmShell")), Nothing, dtr("clmShell"))
            clmIcon = IIf(IsDBNull(dtr("clmIcon")), Nothing, dtr("clmIcon"))
            ' The layer columns alternate in type: 0, 2 and 4 are blobs that stay Nothing when
            ' null, while 1 and 3 are text read with ToString.
            clmLayer_0 = IIf(IsDBNull(dtr("clmLayer_0")), Nothing, dtr("clmLayer_0"))
            clmLayer_1 = dtr("clmLayer_1").ToString
            clmLayer_2 = IIf(IsDBNull(dtr("clmLayer_2")), Nothing, dtr("clmLayer_2"))
            clmLayer_3 = dtr("clmLayer_3").ToString
            clmLayer_4 = IIf(IsDBNull(dtr("clmLayer_4")), Nothing, dtr("clmLayer_4"))
            clmNormal = dtr("clmNormal").ToString
            clmDouble = dtr("clmDouble").ToString
            clmTitle = dtr("clmTitle").ToString
            clmThumb_0 = dtr("clmThumb_0").ToString
            clmThumb_1 = dtr("clmThumb_1").ToString
            clmThumb_2 = dtr("clmThumb_2").ToString
            clmBackMask = dtr("clmBackMask").ToString
            clmFrontMask = dtr("clmFrontMask").ToString
            clmColor = dtr("clmColor").ToString
            clmColors = dtr("clmColors").ToString
            clmNormalVariables = dtr("clmNormalVariables").ToString
            clmDoubleVariables = dtr("clmDoubleVariables").ToString
            clmDefaultBackColor = dtr("clmDefaultBackColor").ToString
            clmCoverTransform = dtr("clmCoverTransform").ToString
            clmBackTransform = dtr("clmBackTransform").ToString
        End If
    End Sub
    Public Property ID() As Integer
    Public Property clmPackID() As Integer
    Public Property clmImage() As Byte()
    Public Property clmShell() As Byte()
    Public Property clmIcon() As Byte()
    Public Property clmLayer_0() As Byte()
    Public Property clmLayer_1() As String
    Public Property clmLayer_2() As Byte()
    Public Property clmLayer_3() As String
    Public Property clmLayer_4() As Byte()
    Public Property clmNormal() As String
    Public Property clmDouble() As String
    Public Property clmTitle() As String
    Public Property clmThumb_0() As String
    Public Property clmThumb_1() As String
    Public Property clmThumb_2() As String
    Public Property clmBackMask() As String
    Public Property clmFrontMask() As String
    Public Property clmColor() As String
    Public Property clmColors() As String
    Public Property clmNormalVariables() As String
    Public Property clmDoubleVariables() As String
    Public Property clmDefaultBackColor() As String
    Public Property clmCoverTransform() As String
    Public Property clmBackTransform() As String

    Public Sub Save()
        If ID = -1 Then
            ' Arguments follow the declaration order of the properties; both Transactions calls
            ' take the same list, so keep them in step.
            Transactions.tblIconDetails_Insert(ID, clmPackID, clmImage, clmShell, clmIcon, clmLayer_0, clmLayer_1, clmLayer_2, clmLayer_3, clmLayer_4, clmNormal, clmDouble, clmTitle, clmThumb_0, clmThumb_1, clmThumb_2, clmBackMask, clmFrontMask, clmColor, clmColors, clmNormalVariables, clmDoubleVariables, clmDefaultBackColor, clmCoverTransform, clmBackTransform)
        Else
            Transactions.tblIconDetails_Update(ID, clmPackID, clmImage, clmShell, clmIcon, clmLayer_0, clmLayer_1, clmLayer_2, clmLayer_3, clmLayer_4, clmNormal, clmDouble, clmTitle, clmThumb_0, clmThumb_1, clmThumb_2, clmBackMask, clmFrontMask, clmColor, clmColors, clmNormalVariables, clmDoubleVariables, clmDefaultBackColor, clmCoverTransform, clmBackTransform)
        End If
    End Sub
    Public Sub Delete()
        Transactions.tblIconDetails_Delete(ID)
    End Sub
End Class

''' <summary>
''' One overlay row of tblIconMerge. clmSvg holds a base64 image, SVG markup or ciphertext, and
''' clmData the encrypted key ("" when clmSvg is not encrypted).
''' </summary>
Public Class SingleItem_IconMerge
    ''' <summary>
    ''' clmAllowMerge starts False; because an update leaves it out, it only reaches the database
    ''' through an insert.
    ''' </summary>
    Public Sub New()
        ID = -1
        clmPack = ""
        clmImage = Nothing
        clmTitle = ""
        clmSvg = ""
        clmSerial = ""
        clmData = ""
        clmAllowMerge = False
    End Sub
    Public Sub New(ByVal _mID As Integer)
        Me.New()
        Dim dtr As DataRow = DataAccess.GetDataRowByID(DataAccess.dtIconMerge.TableName, _mID)
        If dtr IsNot Nothing Then
            ID = dtr("ID")
            clmPack = dtr("clmPack").ToString
            clmImage = IIf(IsDBNull(dtr("clmImage")), Nothing, dtr("clmImage"))
            clmTitle = dtr("clmTitle").ToString
            clmSvg = dtr("clmSvg").ToString
            clmSerial = dtr("clmSerial").ToString
            clmData = dtr("clmData").ToString
            ' A null clmAllowMerge reads as False.
            clmAllowMerge = IIf(IsDBNull(dtr("clmAllowMerge")), False, dtr("clmAllowMerge"))
        End If
    End Sub
    Public Property ID() As Integer
    Public Property clmPack() As String
    Public Property clmImage() As Byte()
    Public Property clmTitle() As String
    Public Property clmSvg() As String
    Public Property clmSerial() As String
    Public Property clmData() As String
    Public Property clmAllowMerge() As Boolean

    ''' <summary>
    ''' Inserts when ID is -1 and updates otherwise. An update keeps the stored clmAllowMerge.
    ''' </summary>
    Public Sub Save()
        If ID = -1 Then
            Transactions.tblIconMerge_Insert(ID, clmPack, clmImage, clmTitle, clmSvg, clmSerial, clmData, clmAllowMerge)
        Else
            Transactions.tblIconMerge_Update(ID, clmPack, clmImage, clmTitle, clmSvg, clmSerial, clmData)
        End If
    End Sub
End Class

''' <summary>
''' One colour palette row of tblColors: clmColors holds one "R;G;B" line per colour.
''' </summary>
Public Class SingleItem_Colors
    ''' <summary>
    ''' A new palette has empty text for title and colours and no image.
    ''' </summary>
    Public Sub New()
        ID = -1
        clmTitle = ""
        clmColors = ""
        clmImage = Nothing
    End Sub
    Public Sub New(ByVal _mID As Integer)
        Me.New()
        Dim dtr As DataRow = DataAccess.GetDataRowByID(DataAccess.dtColors.TableName, _mID)
        ' With no matching row, the defaults set by Me.New stay in place, including ID = -1.
        If dtr IsNot Nothing Then
            ID = dtr("ID")
            clmTitle = dtr("clmTitle").ToString
            clmColors = dtr("clmColors").ToString
            clmImage = IIf(IsDBNull(dtr("clmImage")), Nothing, dtr("clmImage"))
        End If
    End Sub
    Public Property ID() As Integer
    Public Property clmTitle() As String
    Public Property clmColors() As String
    Public Property clmImage() As Byte()

    Public Sub Save()
        If ID = -1 Then
            ' Insert and update send the same four values; only the choice of call depends on ID.
            Transactions.tblColors_Insert(ID, clmTitle, clmColors, clmImage)
        Else
            Transactions.tblColors_Update(ID, clmTitle, clmColors, clmImage)
        End If
    End Sub
    Public Sub Delete()
        Transactions.tblColors_Delete(ID)
    End Sub
End Class

''' <summary>
''' One folder background template row of tblBackgrounds.
''' </summary>
Public Class SingleItem_Background
    ''' <summary>
    ''' A new background has no image and empty name, SVG and serial text.
    ''' </summary>
    Public Sub New()
        ID = -1
        clmImage = Nothing
        clmName = ""
        clmSvg = ""
        clmSerial = ""
    End Sub
    Public Sub New(ByVal _mID As Integer)
        Me.New()
        Dim dtr As DataRow = DataAccess.GetDataRowByID(DataAccess.dtBackgrounds.TableName, _mID)
        If dtr IsNot Nothing Then
            ID = dtr("ID")
            ' A null image becomes Nothing; null text columns become "" through ToString.
            clmImage = IIf(IsDBNull(dtr("clmImage")), Nothing, dtr("clmImage"))
            clmName = dtr("clmName").ToString
            clmSvg = dtr("clmSvg").ToString
            clmSerial = dtr("clmSerial").ToString
        End If
    End Sub
    Public Property ID() As Integer
    Public Property clmImage() As Byte()
    Public Property clmName() As String
    Public Property clmSvg() As String
    Public Property clmSerial() As String

    Public Sub Save()
        If ID = -1 Then
            ' Inserts when ID is -1 and updates otherwise, sending image, name, SVG and serial in
            ' that order.
            Transactions.tblBackgrounds_Insert(ID, clmImage, clmName, clmSvg, clmSerial)
        Else
            Transactions.tblBackgrounds_Update(ID, clmImage, clmName, clmSvg, clmSerial)
        End If
    End Sub
    Public Sub Delete()
        Transactions.tblBackgrounds_Delete(ID)
    End Sub
End Class
End Namespace

Namespace TelmeTo
''' <summary>
''' Change Folder Icon From Icon Library: the installed packs on the left (tblPacks), the icons of the
''' focused pack on the right (tblIcons). A normal pack gives its stored icon files (clmIcon); an SVG
''' pack's icons are painted through GetSvgDetails in the pack's colour.
''' </summary>
Public Class ucLibrary

    ''' <summary>
    ''' Show Close event
    ''' </summary>
    Public Event Close()
    ''' <summary>
    ''' Carries the icon file bytes, the pack name, the icon's ID and, for an SVG pack, the colour it
    ''' was painted in (as #RRGGBB).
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

    Private Sub ucLibrary_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadPacks()
    End Sub

    ''' <summary>
    ''' Binds every installed pack and shows the icons of the first one.
    ''' </summary>
    Private Sub LoadPacks()
        gc00.DataSource = DataAccess.GetData(DataAccess.dtPacks)
        dgv00.FocusedRowHandle = 0
        LoadIcons()
    End Sub

    ''' <summary>
    ''' Fills tblIcons with the icons of the focused pack. A pack whose SVG cannot be read (a pack
    ''' registered to another machine) shows no icons.
    ''' </summary>
    Private Sub LoadIcons()
        tblIcons.Rows.Clear()
        Dim pack As DataRow = dgv00.GetFocusedDataRow()
        If pack Is Nothing Then Return
        Dim packID As Integer = CInt(pack("ID"))
        Dim icons As DataTable = DataAccess.GetData(DataAccess.dtIconDetails, "clmPackID=" & packID)

        If IsDBNull(pack("clmIsSvg")) OrElse CBool(pack("clmIsSvg")) = False Then
            ' The title falls back to the icon's ID when clmTitle is empty, as in ucManage.
            For i = 0 To icons.Rows.Count - 1
                tblIcons.Rows.Add(icons.Rows(i)("clmImage"),
                                  IIf(icons.Rows(i)("clmTitle").ToString <> "", icons.Rows(i)("clmTitle").ToString, icons.Rows(i)("ID").ToString),
                                  icons.Rows(i)("clmIcon"),
                                  icons.Rows(i)("ID"),
                                  "")
            Next
        ElseIf icons.Rows.Count = 1 Then
            ' A single-icon SVG pack (a folder template) comes in the colours its icon lists; with no
            ' list, in the pack's colour.
            Dim details As New GetSvgDetails(packID, CInt(icons.Rows(0)("ID")))
            If details.NormalSvg.Trim = "" Then Return
            Dim colours As New List(Of Color)(details.Colors)
            If colours.Count = 0 Then colours.Add(PackColour(pack, details))
            For i = 0 To colours.Count - 1
                tblIcons.Rows.Add(details.Paint_NormalView_Image(colours(i), 128),
                                  IIf(details.Title <> "", details.Title, "Icon Code") & " " & i,
                                  Nothing,
                                  details.ID,
                                  Conversions.ConvertColorToHex(colours(i)))
            Next
        Else
            For i = 0 To icons.Rows.Count - 1
                Dim details As New GetSvgDetails(packID, CInt(icons.Rows(i)("ID")))
                If details.NormalSvg.Trim = "" Then Continue For
                Dim colour As Color = PackColour(pack, details)
                tblIcons.Rows.Add(details.Paint_NormalView_Image(colour, 128),
                                  IIf(details.Title <> "", details.Title, details.ID.ToString),
                                  Nothing,
                                  details.ID,
                                  Conversions.ConvertColorToHex(colour))
            Next
        End If
        icons.Dispose()
        dgv01.FocusedRowHandle = 0
    End Sub

    ''' <summary>
    ''' The colour an SVG icon is painted in: the icon's own colour (ucManage sets it for the whole
    ''' pack when it recolours one), else the pack's clmColor, else the folder yellow.
    ''' </summary>
    Private Function PackColour(pack As DataRow, details As GetSvgDetails) As Color
        If details.DefaultColor <> Color.Transparent Then Return details.DefaultColor
        If pack("clmColor").ToString.Trim <> "" Then Return Conversions.ConvertRgbStringToColor(pack("clmColor").ToString)
        Return Color.FromArgb(246, 220, 111)
    End Function

    ''' <summary>
    ''' The .ico bytes of the focused icon: the stored icon file of a normal pack (or, without one,
    ''' its image made into an icon), or the SVG painted at full size in the row's colour. Nothing
    ''' when no icon is focused or it cannot be made.
    ''' </summary>
    Private Function GetIconBytes() As Byte()
        Dim row As DataRow = dgv01.GetFocusedDataRow()
        If row Is Nothing Then Return Nothing
        If row("clmColor").ToString = "" Then
            If Not IsDBNull(row("clmIcon")) Then Return CType(row("clmIcon"), Byte())
            If IsDBNull(row("clmImage")) Then Return Nothing
            Return Conversions.ConvertIconByte(Conversions.ConvertImgIcon(Utilities.ByteToImage(CType(row("clmImage"), Byte())))(0))
        End If
        Dim details As New GetSvgDetails(CInt(dgv00.GetFocusedDataRow()("ID")), CInt(row("ID")))
        Dim painted As Image = details.Paint_NormalView_Image(Conversions.ConvertHexToColor(row("clmColor").ToString))
        If painted Is Nothing Then Return Nothing
        Return Conversions.ConvertIconByte(Conversions.ConvertImgIcon(painted)(0))
    End Function

    Private Sub dgv00_ItemClick(sender As Object, e As DevExpress.XtraGrid.Views.WinExplorer.WinExplorerViewItemClickEventArgs) Handles dgv00.ItemClick
        LoadIcons()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        RaiseEvent Close()
    End Sub

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        Dim bytes As Byte() = GetIconBytes()
        If bytes Is Nothing Then
            DevExpress.XtraEditors.XtraMessageBox.Show("To continue, please select an icon and then try again.")
            Return
        End If
        ' The folder list is stored before the event is raised, so the handler sees the target
        ' folders.
        AppSettings.SelectedFolders = Paths
        RaiseEvent ChangeIcon(bytes, dgv00.GetFocusedDataRow()("clmPackName").ToString, dgv01.GetFocusedDataRow()("ID").ToString, dgv01.GetFocusedDataRow()("clmColor").ToString)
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

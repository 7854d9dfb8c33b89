' GetSVGs and OffsetDetails hold data only: SVG markup strings, path, pack, texture and color
' settings for one item, plus an X/Y offset pair. Neither class reads files or draws anything.
Imports DevExpress.Utils
Namespace TelmeTo
Public Class GetSVGs
    Property ID As Integer = -1
    Property MainSvg As String = ""
    Property BackSvg As String = ""
    Property FrontSvg As String = ""
    Property DoubleSvg As String = ""


    Property Path As String = ""
    Property IsPack As Boolean
    Property Pack As New SingleItem_Pack
    Property Variables As String = ""
    Property Title As String = ""
    Property BaseColor As String = ""
    Property BackTexture As String
    Property FrontTexture As String


    ''' <summary>
    ''' Each GetSVGs object gets its own pair of OffsetDetails objects, so changing one item's
    ''' offset never affects another item.
    ''' </summary>
    Property FrontOffset As New OffsetDetails
    Property BackOffset As New OffsetDetails
    Property BackColor As String

    Sub New()
    End Sub

    Sub New(_mID As Integer, _nID As Integer)
    End Sub
End Class

<Serializable>
Public Class OffsetDetails
    Sub New()
    End Sub
    Sub New(mx As Integer, my As Integer)
        X = mx
        Y = my
    End Sub

    Public Property X As Integer
    Public Property Y As Integer
End Class

End Namespace

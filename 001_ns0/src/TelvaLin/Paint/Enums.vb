Namespace TelvaLin.Paint
''' <summary>
''' The settings a Canvas is configured with.
''' </summary>
Public Class Enums

    ''' <summary>
    ''' The tool a canvas works for: the Icon Factory's free design, or Icon Merge's template with
    ''' one overlay.
    ''' </summary>
    Public Enum ProjectModes As Integer
        IconFactory
        IconMerge
    End Enum

End Class
End Namespace

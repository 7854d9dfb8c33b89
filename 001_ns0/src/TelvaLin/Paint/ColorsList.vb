Namespace TelvaLin.Paint
''' <summary>
''' The colours of an SVG layer, in the order they first appear in its markup.
''' </summary>
Public Class ColorsList
    Inherits List(Of Color)
End Class
End Namespace

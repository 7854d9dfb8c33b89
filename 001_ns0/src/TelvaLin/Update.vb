Namespace TelvaLin
''' <summary>
''' One entry of the update list (read as an XML serialized List(Of Update)): a version, where its
''' setup file is downloaded from and what it changes.
''' </summary>
Public Class Update
    Public Property Version As String = ""
    Public Property Link As String = ""
    Public Property FileName As String = ""
    Public Property Changes As String = ""
End Class
End Namespace

Namespace TelmeTo
''' <summary>
''' The small "please wait" form the pack manager shows while it reads a pack.
''' </summary>
Public Class WaitForm1
End Class
End Namespace

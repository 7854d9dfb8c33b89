Namespace TelmeTo
''' <summary>
''' The user's registration details the serial checks send with a licence request (also called
''' UserProfile.GetUserInfo and Mydata.RegistrationInfo). Nothing is registered on this machine,
''' so every field is empty.
''' </summary>
Public Class Registration

    Private Shared ReadOnly mInstance As New Registration

    ''' <summary>
    ''' Index 1 first name, 2 last name, 3 title, 6 mobile/country, 7 e-mail (0, 4 and 5 unused).
    ''' </summary>
    Private ReadOnly mInfo As New SortedList

    Private Sub New()
        For i As Integer = 0 To 7
            mInfo.Add(i, "")
        Next
    End Sub

    Public Shared Function GetInstance() As Registration
        Return mInstance
    End Function

    ''' <summary>
    ''' The fields in index order; GetByIndex(i) gives field i.
    ''' </summary>
    Public Function GetRegistrationInfo() As SortedList
        Return mInfo
    End Function
End Class
End Namespace

' Stands in for IntelliLock's LicenseMonitor (IntelliLock.Licensing), written from how the program uses it.
Namespace IntelliLock.Licensing

    ''' <summary>
    ''' The licence of this machine. The stand-in holds none: the status is never Licensed and
    ''' every activation is refused.
    ''' </summary>
    Public NotInheritable Class LicenseMonitor

        Private Shared ReadOnly mCurrent As New CurrentLicense

        Private Sub New()
        End Sub

        Public Shared Function GetCurrentLicense() As CurrentLicense
            Return mCurrent
        End Function

        ''' <summary>
        ''' Tries to activate the licence with the given key; always refused (False).
        ''' </summary>
        Public Shared Function ActivateLicense(key As String) As Boolean
            Return False
        End Function
    End Class

    ''' <summary>
    ''' The licence LicenseMonitor.GetCurrentLicense returns.
    ''' </summary>
    Public NotInheritable Class CurrentLicense

        Friend Sub New()
        End Sub

        Public Function GetLicenseStatus() As LicenseStatus
            Return LicenseStatus.NotLicensed
        End Function
    End Class

End Namespace

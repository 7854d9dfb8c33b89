' Stands in for IntelliLock's LicenseStatus (IntelliLock.Licensing), written from how the program uses it.
Namespace IntelliLock.Licensing

    ''' <summary>
    ''' The state of this machine's licence.
    ''' </summary>
    Public Enum LicenseStatus
        NotLicensed
        Licensed
    End Enum

End Namespace

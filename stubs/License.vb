' Stand-in for the ZALVINIA licence server: it always refuses a key, so the copy stays a trial.
Namespace ZALVINIA

    Public Module LicenseServer

        Public Function VerifyLicense(ByVal key As String, ByVal product As String, ByRef company As String, ByRef user As String,
                                      ByRef licenseType As String, ByRef pcs As String, ByRef expire As String) As String
            Return "ERR_KEY"
        End Function

    End Module

End Namespace

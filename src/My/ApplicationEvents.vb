Imports ZALVINIA

Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' Loads the language file, then checks the saved key in the background; verifiedKey tells
        ''' Main's tBg timer when that check is over.
        ''' </summary>
        Friend Sub MyApplication_Startup(ByVal sender As Object, ByVal e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            xd.Load(startPath & "\langs\" & My.Settings.lang & ".xml")
            xeL = xd.Item("LANG_TEXT")
            Dim t As New Threading.Thread(AddressOf CheckSavedKey)
            t.IsBackground = True
            t.Start()
        End Sub

        Private Sub CheckSavedKey()
            If My.Settings.key.Length > 0 Then
                VerifyLicense(My.Settings.key, "PTX", licCompany, licUser, licenseType, licensedPCs, licExpire)
            End If
            verifiedKey = True
        End Sub

    End Class

End Namespace

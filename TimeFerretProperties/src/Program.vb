Imports System.Threading

Module Program

    'Main:  Called when the user starts the app
    Private _currentMutex As Mutex

    <STAThread()> _
    Sub Main()
        ' Under Mono, web request callbacks would otherwise wait for the UI thread that waits for them.
        WindowsFormsSynchronizationContext.AutoInstall = False
        Try
            Dim aNewProgram As Boolean = True
            _currentMutex = New Mutex(False, AppDomain.CurrentDomain.FriendlyName _
                , aNewProgram)

            If (aNewProgram = False) Then Exit Sub
            Application.EnableVisualStyles()

            Application.SetCompatibleTextRenderingDefault(False)

            Dim exampleLicenseKey As New License(EncodedStringTable.ᡒ, _
                TimeFerret.Properties.Settings.Default.TrialKey, Application.CompanyName, Application.ProductName _
                , Application.ProductVersion)

            If (TimeFerret.Properties.Settings.Default.RunID = 0) Then
                Dim run_rnd As Random = New Random
                TimeFerret.Properties.Settings.Default.RunID = run_rnd.Next
                TimeFerret.Properties.Settings.Default.Save()
                LicenseManager.StartTrial(exampleLicenseKey)
            End If

            Dim licenseStatus As String = ""
            Dim myCurrentLicense As License
            If (LicenseManager.IsKeyValid(exampleLicenseKey) = True) Then
                myCurrentLicense = exampleLicenseKey
                licenseStatus = EncodedStringTable.ᡔ
            Else
                myCurrentLicense = _
                    LicenseManager.GenerateKey(Application.CompanyName, Application.ProductName, Application.ProductVersion)
                If (myCurrentLicense Is Nothing) Then
                    LicenseManager.StartTrial(exampleLicenseKey)
                    myCurrentLicense = _
                        LicenseManager.GenerateKey(Application.CompanyName, Application.ProductName, Application.ProductVersion)
                    licenseStatus = EncodedStringTable.ᡖ
                Else
                    licenseStatus = EncodedStringTable.ᡀ
                End If
            End If

            Dim licenseName As String = myCurrentLicense.Name

            ' Branching based on the license type
            If (licenseStatus = EncodedStringTable.ᡚ) Then
                LicenseManager.IsExpired(myCurrentLicense)
                LicenseManager.GetDaysRemaining(myCurrentLicense)
                Dim regResult As DialogResult = DialogResult.Cancel
                Dim regForm As New RegistrationForm(TimeFerret.Properties.Settings.Default.RunID, TimeFerret.Properties.Settings.Default.OrderURL, Application.CompanyName, Application.ProductName, Application.ProductVersion)

                regResult = regForm.ShowDialog
                If (regResult <> DialogResult.OK) Then
                    ' Exit if the user does not register
                    Application.Exit()
                    Environment.Exit(1)
                End If
            ElseIf (licenseStatus = "") Then 'No license found in user folder
                Throw New Exception("License type could not be found")
            End If


        Catch ex As Exception
            AppHelpers.ManageExceptions(ex.Message, ex.StackTrace, AppHelpers.LogLevel.ERROR)
            Exit Sub
        End Try

        ' Open the form only if all validation work succeeds
        Application.Run(New MainForm())

    End Sub

End Module

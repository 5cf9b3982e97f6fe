''' <summary>The start's licence check, the registration dialog and LicenseManager's rules.</summary>
Public Class LicenceTests
    Inherits UiTest

    Private Const Company As String = "TimeFerretTests"
    Private Const Product As String = "Licence"
    Private Const Version As String = "1.0.0"

    Public Sub New()
        ' Each test starts with no stored licence. The whole company key is removed, and False
        ' avoids an error when it is already absent.
        Registry.CurrentUser.DeleteSubKeyTree("Software\" & Company, False)
    End Sub

    Private Function OpenRegistration() As RegistrationForm
        ' The order page given here is opened with runid=42 added to its query, and for a new user
        ' with newuser=1 before it.
        Dim form As New RegistrationForm(42, "http://127.0.0.1:9/order", Company, Product, Version)
        form.Show()
        Pump()
        Return form
    End Function

    <Fact>
    Public Sub AStartWithThePlaceholderTrialKeyIsRefusedAndLogged()
        ' The trial key setting still holds its placeholder, so Main logs the refusal, opens no
        ' form, and no key can be generated for the application.
        Assert.Equal("YOUR_TRIAL_KEY", Settings.Default.TrialKey)

        Assert.Contains("Program.Main", LoggedDuring(AddressOf Program.Main))
        Assert.Empty(Application.OpenForms)
        Assert.Null(LicenseManager.GenerateKey(Application.CompanyName, Application.ProductName, Application.ProductVersion))
    End Sub

    <Fact>
    Public Sub WithoutAVerifiedLicenceTheDialogSaysSoAndBuyOnlineIsDisabled()
        Dim form As RegistrationForm = OpenRegistration()
        Assert.Equal(EncodedStringTable.NoLicenseText, Field(Of Control)(form, "labelHelp").Text)
        Assert.False(Field(Of Button)(form, "buttonOrderOnline").Enabled)
    End Sub

    <Fact>
    Public Sub RunAsksForTheUserThenTheKeyAndRefusesAKeyThatDoesNotVerify()
        Dim form As RegistrationForm = OpenRegistration()
        Dim run As Button = Field(Of Button)(form, "buttonRun")
        Dim closeBox As Action(Of Form) = Sub(box) box.Close()

        ' Each click answers with a message box whose title is returned. The boxes come in turn
        ' for a missing user, a missing key and then a key that fails verification.
        Assert.Equal(EncodedStringTable.NameRequiredTitle, AnswerModal(AddressOf run.PerformClick, closeBox))
        Field(Of TextBox)(form, "textBoxUser").Text = "Alice"
        Assert.Equal(EncodedStringTable.KeyRequiredTitle, AnswerModal(AddressOf run.PerformClick, closeBox))
        ' Thirty bytes exceed the twenty of a SHA-1 hash, so this key is split into hash and salt
        ' rather than rejected for its length.
        Field(Of TextBox)(form, "textBoxKey").Text = Convert.ToBase64String(New Byte(29) {})
        Assert.Equal(EncodedStringTable.InvalidKeyTitle, AnswerModal(AddressOf run.PerformClick, closeBox))
        Assert.Null(Registry.CurrentUser.OpenSubKey("Software\" & Company))
    End Sub

    <Fact>
    Public Sub OkReturnsCancelAndBuyOnlineReturnsOk()
        Dim result As DialogResult
        Dim form As New RegistrationForm(42, "http://127.0.0.1:9/order", Company, Product, Version)
        ' buttonValidate ends the dialog with Cancel, while the buy-online button, once enabled,
        ' ends it with OK.
        AnswerModal(Sub() result = form.ShowDialog(), Sub(shown) Field(Of Button)(shown, "buttonValidate").PerformClick())
        Assert.Equal(DialogResult.Cancel, result)

        form = New RegistrationForm(42, "http://127.0.0.1:9/order", Company, Product, Version)
        AnswerModal(Sub() result = form.ShowDialog(),
                    Sub(shown)
                        Dim buy As Button = Field(Of Button)(shown, "buttonOrderOnline")
                        buy.Enabled = True
                        buy.PerformClick()
                    End Sub)
        Assert.Equal(DialogResult.OK, result)
    End Sub

    <Fact>
    Public Sub NewUserAndTheOrderLinkOpenTheOrderPageWithTheRunId()
        Dim form As RegistrationForm = OpenRegistration()
        Field(Of Button)(form, "buttonAddUser").PerformClick()
        Click(Field(Of Control)(form, "buttonLink"))
        ' The two opened addresses are sorted by length, so the one without newuser comes first.
        Assert.Equal({"http://127.0.0.1:9/order?runid=42", "http://127.0.0.1:9/order?newuser=1&runid=42"}, Opened(2).OrderBy(Function(url) url.Length).ToArray())
    End Sub

    <Fact>
    Public Sub KeysThatDoNotVerifyAreRefusedAndLeaveTheLicenceInvalidAndExpired()
        Dim licence As New License("Alice", "not a key", Company, Product, Version)
        Assert.False(LicenseManager.VerifyKey("Alice", "not a key"))
        Assert.False(LicenseManager.VerifyKey("Alice", Convert.ToBase64String(New Byte(29) {})))
        Assert.False(LicenseManager.StartTrial(licence))
        Assert.Null(Registry.CurrentUser.OpenSubKey("Software\" & Company))

        ' Storing the unverifiable key directly makes ReadProductKey find it and refuse it. The
        ' licence then counts as invalid and expired even with thirty days left.
        ProductRegistry.StoreKey(New License("Alice", "not a key", Company, Product, Version, DateTime.Today.AddDays(30).ToShortDateString()))
        Assert.False(LicenseManager.IsKeyValid(licence))
        Assert.True(LicenseManager.IsExpired(licence))
        Assert.Null(LicenseManager.GenerateKey(Company, Product, Version))
    End Sub

    <Fact>
    Public Sub DaysRemainingCountToTheStoredExpiryDate()
        Dim licence As New License("Alice", "", Company, Product, Version, DateTime.Today.AddDays(10).ToShortDateString())
        ' With nothing stored, GetInstallDate gives MinValue, so the count is negative. After
        ' storing, a date ten days ahead is allowed to count as 9 or 10.
        Assert.True(LicenseManager.GetDaysRemaining(licence) < 0)
        ProductRegistry.StoreKey(licence)
        Assert.InRange(LicenseManager.GetDaysRemaining(licence), 9, 10)
    End Sub

End Class

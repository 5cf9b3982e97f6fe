''' <summary>
''' Form for program run once license start
''' </summary>
Partial Public Class RegistrationForm
#Region "constructor"
    ''' <summary>
    ''' The run number is appended after the query text in both web links.
    ''' </summary>
    Private _runID As Integer
    Private _orderURL As String = ""
    Private _companyName As String = ""
    Private _productName As String = ""
    Private _productVersion As String = ""
    ''' <summary>
    ''' Constructor
    ''' </summary>
    ''' <param name="orderURL">Web page address of place online order to obtain serial number</param>
    Public Sub New(runID As Integer, orderURL As String, companyName As String, productName As String, productVersion As String)
        InitializeComponent()
        _runID = runID
        _orderURL = orderURL
        _companyName = companyName
        _productName = productName
        _productVersion = productVersion
    End Sub
#End Region

#Region "licence check"

    Private Sub RegistrationForm_Load(sender As Object, e As EventArgs)
        DisplaySerialInfo()
    End Sub
    ''' <summary>
    ''' Fills the captions from the product name, then shows how long the generated license has
    ''' left. The count from LicenseManager.GetDaysRemaining selects the text and whether ordering
    ''' online is enabled. For example, 1 shows "1" with the singular wording, 5 shows "5" with the
    ''' plural wording, and 0 or a negative count shows the no-license text with ordering disabled.
    ''' </summary>
    Private Sub DisplaySerialInfo()
        labelProgramName.Text = EncodedStringTable.ProgramNamePrefix & _productName
        Me.Text = EncodedStringTable.FormTitlePrefix & _productName
        buttonLink.Text = _orderURL
        ToolTip1.SetToolTip(buttonLink, EncodedStringTable.LinkToolTipPrefix & _productName & EncodedStringTable.LinkToolTipSuffix)
        ToolTip1.SetToolTip(buttonAddUser, EncodedStringTable.AddUserToolTipPrefix & _productName & EncodedStringTable.AddUserToolTipSuffix)
        kryptonLabel5.Text = String.Format(EncodedStringTable.NoteFormat, _productName)
        kryptonLabel5.Text &= EncodedStringTable.NoteSecondLine
        kryptonLabel5.Text &= EncodedStringTable.NoteThirdLine
        ' The license is built from the company, product and version given to the constructor, not
        ' from anything the user typed. Its remaining days drive the help text below.
        Dim licenseInfo As License = LicenseManager.GenerateKey(_companyName, _productName, _productVersion)
        Dim registeredUser As Integer = 0
        registeredUser = LicenseManager.GetDaysRemaining(licenseInfo)
        If registeredUser > 0 Then
            If registeredUser = 1 Then
                labelHelp.Text = registeredUser.ToString + EncodedStringTable.OneDayLeftText
                buttonOrderOnline.Enabled = True
            ElseIf registeredUser > 1 Then
                labelHelp.Text = registeredUser.ToString + EncodedStringTable.DaysLeftText
                buttonOrderOnline.Enabled = True
            Else
                labelHelp.Text = EncodedStringTable.LicenseExpiredText
                buttonOrderOnline.Enabled = False
            End If
        Else
            labelHelp.Text = EncodedStringTable.NoLicenseText
            buttonOrderOnline.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Neither button closes the form itself. They only set DialogResult, so the caller decides
    ''' what Cancel and OK mean.
    ''' </summary>
    Private Sub buttonValidate_Click(sender As Object, e As EventArgs)
        DialogResult = DialogResult.Cancel
    End Sub

    Private Sub buttonOrderOnline_Click(sender As Object, e As EventArgs)
        DialogResult = DialogResult.OK
    End Sub

    Private Sub buttonAddUser_Click(sender As Object, e As EventArgs)
        ' The add-user link and the order link in buttonLink_Click differ only in the query text
        ' placed between the order address and the run number.
        OpenUrl(_orderURL & EncodedStringTable.AddUserUrlQuery & _runID)
    End Sub

    ' Use the entered serial number to verify license and login
    Private Sub buttonRun_Click(sender As Object, e As EventArgs)
        ' A blank or whitespace-only name or key stops here with a prompt, before any license call
        ' is made.
        Dim userName As String = textBoxUser.Text
        Dim userKey As String = textBoxKey.Text
        If userName.Trim.Length = 0 Then
            MessageBox.Show(EncodedStringTable.NameRequiredMessage, EncodedStringTable.NameRequiredTitle, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Return
        End If
        If userKey.Trim.Length = 0 Then
            MessageBox.Show(EncodedStringTable.KeyRequiredMessage, EncodedStringTable.KeyRequiredTitle, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Return
        End If
        Dim success As Boolean = UserLogin(userName, userKey)
        If success Then
            MessageBox.Show(EncodedStringTable.RegisteredMessage, EncodedStringTable.RegisteredTitle, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' After a successful registration the application is told to exit, and the process
            ' then ends at once with exit code 1, so nothing after this line runs.
            Application.[Exit]()
            Environment.[Exit](1)
        Else
            MessageBox.Show(EncodedStringTable.InvalidKeyMessage, EncodedStringTable.InvalidKeyTitle, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub buttonLink_Click(sender As Object, e As EventArgs)
        OpenUrl(_orderURL & EncodedStringTable.OrderUrlQuery & _runID)
    End Sub

    ''' <summary>
    ''' Returns True only when the name is not the reserved one, the key verifies for that name, and
    ''' the license built from them passes IsKeyValid after being handed to StartTrial. The
    ''' reserved-name test is an exact, case-sensitive match. The license carries this form's
    ''' MyBase.ProductVersion rather than the version passed to the constructor.
    ''' </summary>
    Private Function UserLogin(userName As String, userKey As String) As Boolean
        If userName = EncodedStringTable.ReservedUserName Then
            Return False
        End If
        Dim keyRegistered As Boolean = False
        keyRegistered = LicenseManager.VerifyKey(userName, userKey)
        Dim success As Boolean = False
        If keyRegistered Then
            Dim userLicense As New License(userName, userKey, _companyName, _productName, MyBase.ProductVersion)
            LicenseManager.StartTrial(userLicense)
            success = LicenseManager.IsKeyValid(userLicense)
        End If
        Return success
    End Function

    Private Sub RegistrationForm_FormClosing(sender As Object, e As FormClosingEventArgs)
        ' This only reacts when the close has already been cancelled, and it resets the result to
        ' Cancel.
        If e.Cancel Then
            DialogResult = DialogResult.Cancel
        End If
    End Sub

    ''' <summary>
    ''' Opens a web link by starting a browser
    ''' </summary>
    ''' <param name="url">Web address including the http:// prefix</param>
    ''' <returns>Empty string on success, otherwise an error message</returns>
    Public Shared Function OpenUrl(url As String) As String
        ' Never throws; every exception becomes a message. A Win32 error with the E_FAIL code
        ' passes its own message. Other Win32 errors report that no browser was found.
        Dim msg As String = ""
        ' The returned text is empty when the call completes, and the callers in this form discard
        ' it.
        Try
            AppHelpers.DisplayPrintPreviewDialog(url)
            msg = ""
        Catch ex As System.ComponentModel.Win32Exception
            ' ErrorCode holds the HRESULT, and -2147467259 is the signed form of 0x80004005.
            If ex.ErrorCode = -2147467259 Then
                msg = ex.Message
            Else
                msg = EncodedStringTable.BrowserNotFoundMessage
            End If
        Catch ex As Exception
            msg = ex.Message
        End Try
        Return msg
    End Function
#End Region
End Class

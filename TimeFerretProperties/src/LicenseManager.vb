Imports Activa.CoolStorage

Public Class LicenseManager
#Region "Constructor"
    Public Sub New()

    End Sub
#End Region

#Region "Public Members"
    ''' <summary>
    ''' Create a New License Key.
    ''' </summary>
    ''' <param name="companyName">Company Name.</param>
    ''' <param name="productName">Product Name.</param>
    ''' <param name="productVersion">Product Version.</param>
    ''' <returns></returns>
    Public Shared Function GenerateKey(ByVal companyName As String, ByVal productName As String, ByVal productVersion As String) As License
        Return ProductRegistry.ReadProductKey(companyName, productName, productVersion)
    End Function

    ''' <summary>
    ''' Check if the license key is valid.
    ''' </summary>
    ''' <param name="key">License</param>
    ''' <returns>Returns true if the key is valid, else false.</returns>
    Public Shared Function IsKeyValid(ByVal key As License) As Boolean
        Return ProductRegistry.ValidateKey(key)
    End Function

    ''' <summary>
    ''' Start a trial for the license key. The number of trial days is read from the key.
    ''' </summary>
    ''' <param name="key">License.</param>
    ''' <returns>Returns true if the create was successful, else false.</returns>
    Public Shared Function StartTrial(ByVal key As License) As Boolean
        ' Verify the key and read the number of trial days from it.
        If Not SaltedHash.VerifyHash(key.Name, SaltedHash.HashAlgorithm2.SHA1, key.Key) Then
            Return False
        End If

        Dim strExpire As String = SaltedHash.DecodedText

        Dim nDays As Integer
        ' Convert the string into number.
        If Integer.TryParse(strExpire, nDays) Then
            Dim days As Integer = -1

            ' Convert the text into number.
            days = Convert.ToInt32(nDays)

            ' Expire date is the given number of days from now.
            Dim expireDate As DateTime = DateTime.Now.AddDays(days)

            ' Set the date the license expires.
            key.ExpireDate = expireDate.ToShortDateString()
        End If

        Return ProductRegistry.StoreKey(key)
    End Function

    ''' <summary>
    ''' Check if a license key is registered.
    ''' </summary>
    ''' <param name="key">License</param>
    ''' <returns>Returns true if registered, else false.</returns>
    Public Shared Function IsKeyRegistered(ByVal key As License) As Boolean
        Return ProductRegistry.IsKeyRegistered(key)
    End Function

    ''' <summary>
    ''' Hash the keyName and compare it to the keyCode.
    ''' </summary>
    ''' <param name="keyName">KeyName to be hashed.</param>
    ''' <param name="keyCode">KeyCode to be compared with the hash.</param>
    ''' <returns>Returns true if values are matched, else false.</returns>
    Public Shared Function VerifyKey(ByVal keyName As String, ByVal keyCode As String) As Boolean
        ' Using SHA1 algorithm.
        Return SaltedHash.VerifyHash(keyName, SaltedHash.HashAlgorithm2.SHA1, keyCode)
    End Function

    Public Shared Function IsExpired(ByVal key As License) As Boolean
        Dim result As Boolean = True

        If IsKeyValid(key) Then
            Dim expiryDate As DateTime = ProductRegistry.GetInstallDate(key)

            If expiryDate > DateTime.Now Then
                result = False
            End If
        End If

        Return result
    End Function

    Public Shared Function GetDaysRemaining(ByVal key As License) As Integer
        Dim days As Integer = ProductRegistry.GetInstallDate(key).Subtract(DateTime.Now).Days

        Return days
    End Function
#End Region

#Region "Private Members"
    Private _isActivated As Boolean
#End Region

#Region "Public Properties"
    ''' <summary>
    ''' Gets the name of the license.
    ''' </summary>
    Public ReadOnly Property LicenseName() As String
        Get
            Return _licenseName
        End Get
    End Property

    ''' <summary>
    ''' Checks if the license is activated or not.
    ''' </summary>
    Public ReadOnly Property IsActivated() As Boolean
        Get
            Return _isActivated
        End Get
    End Property

    ''' <summary>
    ''' Gets the contact information for the license.
    ''' </summary>
    Public ReadOnly Property ContactInfo() As String
        Get
            Return _contactInfo
        End Get
    End Property
#End Region

#Region "Private Fields"
    Private _licenseName As String = ""
    Private _contactInfo As String = ""
#End Region
End Class

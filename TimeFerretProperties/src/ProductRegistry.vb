''' <summary>
''' Keeps one licence per company, product and version under HKEY_CURRENT_USER\Software.
''' </summary>
Public NotInheritable Class ProductRegistry

    ''' <summary>
    ''' Joins the parts under Software with backslashes, so company C, product P and version 1.0
    ''' give Software\C\P\1.0. A part that itself holds a backslash adds another key level.
    ''' </summary>
    Private Shared Function KeyPath(ByVal companyName As String, ByVal productName As String, ByVal version As String) As String
        Return String.Join("\", "Software", companyName, productName, version)
    End Function

    ''' <summary>
    ''' CreateSubKey opens the key, or creates it and any missing parents, so storing again for the
    ''' same company, product and version overwrites the three values in place. The result is True
    ''' whenever no exception is thrown.
    ''' </summary>
    Public Shared Function StoreKey(ByVal license As License) As Boolean
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(KeyPath(license.CompanyName, license.ProductName, license.Version))
            key.SetValue("Name", license.Name)
            key.SetValue("Key", license.Key)
            key.SetValue("ExpireDate", license.ExpireDate)
        End Using
        Return True
    End Function

    ''' <summary>The stored licence when its key verifies against its name, else Nothing.</summary>
    Public Shared Function ReadProductKey(ByVal companyName As String, ByVal productName As String, ByVal version As String) As License
        Using key As RegistryKey = Registry.CurrentUser.OpenSubKey(KeyPath(companyName, productName, version))
            If key Is Nothing Then Return Nothing
            Dim name As String = CStr(key.GetValue("Name", ""))
            Dim code As String = CStr(key.GetValue("Key", ""))
            ' A key that does not verify against the stored name makes the whole licence count as
            ' absent, the same as a missing registry key. The expiry value is read only after this
            ' check.
            If Not SaltedHash.VerifyHash(name, SaltedHash.HashAlgorithm2.SHA1, code) Then Return Nothing
            Return New License(name, code, companyName, productName, version, CStr(key.GetValue("ExpireDate", "")))
        End Using
    End Function

    ''' <summary>True when the stored licence verifies and has this licence's name and key.</summary>
    Public Shared Function ValidateKey(ByVal license As License) As Boolean
        Dim stored As License = ReadProductKey(license.CompanyName, license.ProductName, license.Version)
        Return stored IsNot Nothing AndAlso stored.Name = license.Name AndAlso stored.Key = license.Key
    End Function

    Public Shared Function IsKeyRegistered(ByVal license As License) As Boolean
        Dim stored As License = ReadProductKey(license.CompanyName, license.ProductName, license.Version)
        ' Unlike ValidateKey, only the name is compared, so a licence carrying a different key
        ' still counts as registered once the stored one verifies.
        Return stored IsNot Nothing AndAlso stored.Name = license.Name
    End Function

    ''' <summary>The stored expiry date, or DateTime.MinValue when there is none.</summary>
    Public Shared Function GetInstallDate(ByVal license As License) As DateTime
        If license Is Nothing Then Return DateTime.MinValue
        Using key As RegistryKey = Registry.CurrentUser.OpenSubKey(KeyPath(license.CompanyName, license.ProductName, license.Version))
            Dim expireDate As DateTime
            ' A missing registry key, a missing value and text that DateTime.TryParse rejects
            ' under the current culture all give MinValue. Any later date math therefore sees the
            ' earliest possible date.
            If key Is Nothing OrElse Not DateTime.TryParse(CStr(key.GetValue("ExpireDate", "")), expireDate) Then Return DateTime.MinValue
            Return expireDate
        End Using
    End Function
End Class

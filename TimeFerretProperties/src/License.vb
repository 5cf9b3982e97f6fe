''' <summary>
''' Holds the name, key, company, product, version and expiry text of one license. The constructor
''' checks the required values once. After that, company, product and version stay fixed. Name, key
''' and expiry can be reassigned through their setters without any check.
''' </summary>
Public Class License
    Public Sub New(name As String, key As String, companyName As String, productName As String, version As String)
        ' Passes an empty expiry string, so a license built through this overload never stores
        ' Nothing for the expiry.
        Me.New(name, key, companyName, productName, version, "")
    End Sub

    Private _Name As String = ""
    Private _Key As String = ""
    Private _CompanyName As String = ""
    Private _ProductName As String = ""
    Private _Version As String = ""
    Private _ExpireDate As String = ""
    ''' <summary>
    ''' Name and key may be empty or whitespace but not Nothing. Company, product and version must
    ''' contain non-whitespace text. All values are stored untrimmed, and expireDate is stored as
    ''' given, so it may be Nothing.
    ''' </summary>
    Public Sub New(name As String, key As String, companyName As String, productName As String, version As String, expireDate As String)
        If name Is Nothing Then
            Throw New ArgumentException(EncodedStringTable.NameNullMessage, EncodedStringTable.NameParamName)
        End If
        If key Is Nothing Then
            Throw New ArgumentException(EncodedStringTable.KeyNullMessage, EncodedStringTable.KeyParamName)
        End If
        If companyName Is Nothing OrElse companyName.Trim = "" Then
            Throw New ArgumentException(EncodedStringTable.CompanyNameEmptyMessage, EncodedStringTable.CompanyNameParamName)
        End If
        If productName Is Nothing OrElse productName.Trim = "" Then
            Throw New ArgumentException(EncodedStringTable.ProductNameEmptyMessage, EncodedStringTable.ProductNameParamName)
        End If
        If version Is Nothing OrElse version.Trim = "" Then
            Throw New ArgumentException(EncodedStringTable.VersionEmptyMessage, EncodedStringTable.VersionParamName)
        End If
        _Name = name
        _Key = key
        _CompanyName = companyName
        _ProductName = productName
        _Version = version
        _ExpireDate = expireDate
    End Sub

    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set
            ' The setter skips the constructor's checks, so Nothing can be stored here.
            _Name = value
        End Set
    End Property
    Public Property Key() As String
        Get
            Return _Key
        End Get
        Set
            _Key = value
        End Set
    End Property
    Public ReadOnly Property CompanyName() As String
        Get
            Return _CompanyName
        End Get
    End Property
    Public ReadOnly Property ProductName() As String
        Get
            Return _ProductName
        End Get
    End Property
    Public ReadOnly Property Version() As String
        Get
            Return _Version
        End Get
    End Property
    Public Property ExpireDate() As String
        Get
            Return _ExpireDate
        End Get
        Set
            _ExpireDate = value
        End Set
    End Property
End Class

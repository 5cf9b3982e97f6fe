''' <summary>
''' Checks a key against a text: the key is Base64 of the hash of text + salt, followed by the
''' salt. A verified key leaves its salt, as text, in DecodedText.
''' </summary>
Public NotInheritable Class SaltedHash
    Public Enum HashAlgorithm2
        SHA1
    End Enum

    Private Shared _decodedText As String = ""

    Public Shared ReadOnly Property DecodedText() As String
        Get
            Return _decodedText
        End Get
    End Property

    Public Shared Function VerifyHash(ByVal text As String, ByVal algorithm As HashAlgorithm2, ByVal key As String) As Boolean
        _decodedText = ""
        Dim keyBytes As Byte()
        Try
            keyBytes = Convert.FromBase64String(key)
        Catch ex As FormatException
            Return False
        End Try

        Using hasher As HashAlgorithm = SHA1.Create()
            Dim hashLength As Integer = hasher.HashSize \ 8
            If keyBytes.Length <= hashLength Then Return False
            Dim salt As Byte() = keyBytes.Skip(hashLength).ToArray()
            Dim hash As Byte() = hasher.ComputeHash(Encoding.UTF8.GetBytes(text).Concat(salt).ToArray())
            If Not hash.SequenceEqual(keyBytes.Take(hashLength)) Then Return False
            _decodedText = Encoding.UTF8.GetString(salt)
        End Using
        Return True
    End Function
End Class

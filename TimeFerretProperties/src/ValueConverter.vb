Imports System.Text.RegularExpressions


Public Class ValueConverter

#Region "String Manipulation"

    ' A method to clean string values
    Public Shared Function CleanString(ByVal valueToClean As Object) As String
        ' Returns a clean string value from DB, with no excess white space
        ' or new lines.  In addition, returns a string with no special
        ' characters used by regular expressions.
        ' Finally, checks for common SQL injection attacks, and returns a "safe" string.
        Dim cleanValue As String = Nothing


        If Not (valueToClean Is Nothing) Then
            cleanValue = ToText(valueToClean, "")
            cleanValue = cleanValue.Trim()

            ' Replace all inappropriate chars
            cleanValue = Regex.Replace(cleanValue, EncodedStringTable.cu, "", RegexOptions.IgnoreCase Or RegexOptions.Multiline)
            ' Replace all inappropriate strings
            cleanValue = Regex.Replace(cleanValue, EncodedStringTable.cw, "", RegexOptions.IgnoreCase Or RegexOptions.Multiline)
            ' Replace all common SQL injection strings
            cleanValue = Regex.Replace(cleanValue, EncodedStringTable.cy, "", RegexOptions.IgnoreCase Or RegexOptions.Multiline)
        End If
        Return cleanValue
    End Function
#End Region

#Region "DB conversions from object"

    'Begin Type Conversions

    Public Shared Function ToByte(ByVal Value As Object) As Byte
        Return ToByte(Value, CByte(0))
    End Function

    Public Shared Function ToByte(ByVal Value As Object, ByVal DefaultValue As Byte) As Byte

        Try
            If Value Is DBNull.Value OrElse Value Is Nothing Then Return DefaultValue
            Return Convert.ToByte(Value)
        Catch
            Return DefaultValue
        End Try

    End Function

    Public Shared Function ToInt16(ByVal Value As Object) As Short
        Return ToInt16(Value, CShort(-1))
    End Function

    Public Shared Function ToInt16(ByVal Value As Object, ByVal DefaultValue As Short) As Short

        Try
            If Value Is DBNull.Value OrElse Value Is Nothing Then Return DefaultValue
            Return Convert.ToInt16(Value)
        Catch
            Return DefaultValue
        End Try

    End Function
    Public Shared Function ToInt32(ByVal Value As Object) As Integer
        Return ToInt32(Value, -1)

    End Function
    Public Shared Function ToInt32(ByVal Value As Object, ByVal DefaultValue As Integer) As Integer
        Try
            If Value Is DBNull.Value OrElse Value Is Nothing Then Return DefaultValue
            Return Convert.ToInt32(Value)
        Catch
            Return DefaultValue
        End Try
    End Function
    Public Shared Function ToInt64(ByVal Value As Object) As Long
        Return ToInt64(Value, -1L)
    End Function

    Public Shared Function ToInt64(ByVal Value As Object, ByVal DefaultValue As Long) As Long
        Try
            If Value Is DBNull.Value OrElse Value Is Nothing Then Return DefaultValue
            Return Convert.ToInt64(Value)
        Catch
            Return DefaultValue
        End Try
    End Function

    Public Shared Function ToUInt16(ByVal Value As Object) As UShort
        Return ToUInt16(Value, CUShort(0))
    End Function

    Public Shared Function ToUInt16(ByVal Value As Object, ByVal DefaultValue As UShort) As UShort
        Try
            If Value Is DBNull.Value OrElse Value Is Nothing Then Return DefaultValue
            Return Convert.ToUInt16(Value)
        Catch
            Return DefaultValue
        End Try
    End Function
    Public Shared Function ToUInt32(ByVal Value As Object) As UInteger
        Return ToUInt32(Value, 0UI)
    End Function
    Public Shared Function ToUInt32(ByVal Value As Object, ByVal DefaultValue As UInteger) As UInteger
        Try
            If Value Is DBNull.Value OrElse Value Is Nothing Then Return DefaultValue
            Return Convert.ToUInt32(Value)
        Catch
            Return DefaultValue
        End Try
    End Function
    Public Shared Function ToUInt64(ByVal Value As Object) As ULong
        Return ToUInt64(Value, 0UL)
    End Function
    Public Shared Function ToUInt64(ByVal Value As Object, ByVal DefaultValue As ULong) As ULong
        Try
            If Value Is DBNull.Value OrElse Value Is Nothing Then Return DefaultValue
            Return Convert.ToUInt64(Value)
        Catch
            Return DefaultValue
        End Try
    End Function

    Public Shared Function ToDecimal(ByVal Value As Object) As Decimal
        Return ToDecimal(Value, CDec(0))
    End Function
    Public Shared Function ToDecimal(ByVal Value As Object, ByVal DefaultValue As Decimal) As Decimal
        Try
            If Value Is DBNull.Value OrElse Value Is Nothing Then Return DefaultValue
            Return Convert.ToDecimal(Value)
        Catch
            Return DefaultValue
        End Try
    End Function

    Public Shared Function ToDouble(ByVal Value As Object) As Double
        Return ToDouble(Value, CDbl(0))
    End Function
    Public Shared Function ToDouble(ByVal Value As Object, ByVal DefaultValue As Double) As Double
        Try
            If Value Is DBNull.Value OrElse Value Is Nothing Then Return DefaultValue
            Return Convert.ToDouble(Value)
        Catch
            Return DefaultValue
        End Try
    End Function

    Public Shared Function ToSingle(ByVal Value As Object) As Single
        Return ToSingle(Value, CSng(0))
    End Function
    Public Shared Function ToSingle(ByVal Value As Object, ByVal DefaultValue As Single) As Single
        Try
            If Value Is DBNull.Value OrElse Value Is Nothing Then Return DefaultValue
            Return Convert.ToSingle(Value)
        Catch
            Return DefaultValue
        End Try
    End Function

    Public Shared Function ToFloat(ByVal Value As Object) As Single
        Return ToSingle(Value)
    End Function
    Public Shared Function ToFloat(ByVal Value As Object, ByVal DefaultValue As Single) As Single
        Return ToSingle(Value, DefaultValue)
    End Function

    Public Shared Function ToBoolean(ByVal Value As Object) As Boolean

        Try
            If Value Is DBNull.Value OrElse Value Is Nothing Then Return False
            Return Boolean.Parse(Value.ToString())
        Catch
            Return (Value.ToString <> "0")
        End Try

    End Function

    Public Shared Function ToText(ByVal Value As Object) As String
        Return ToText(Value, "")
    End Function

    Public Shared Function ToText(ByVal Value As Object, ByVal DefaultValue As String) As String
        Try
            If Value Is DBNull.Value OrElse Value Is Nothing Then Return DefaultValue
            Return Value.ToString()
        Catch
            Return DefaultValue
        End Try
    End Function
    Public Shared Function ToDateTime(ByVal Value As Object) As Date
        Return ToDateTime(Value, Date.MinValue)
    End Function
    Public Shared Function ToDateTime(ByVal Value As Object, ByVal DefaultValue As Date) As Date
        Try
            If Value Is DBNull.Value OrElse Value Is Nothing Then Return DefaultValue
            Return Convert.ToDateTime(Value)
        Catch
            Return DefaultValue
        End Try
    End Function
    Public Shared Function FormatDate(date1 As Nullable(Of Date)) As String
        If (date1.HasValue = True) Then
            If (date1.Value.ToShortDateString.Length > 0) Then
                Return date1.Value.ToShortDateString
            End If
        End If

        Return ""
    End Function

    ' Converts from string to a nullable date
    Public Shared Function ParseDate(p As String) As Nullable(Of Date)
        Dim parsedDate As Date
        If (String.IsNullOrEmpty(p) = False) Then
            If (Date.TryParse(p, parsedDate) = True) Then
                Return parsedDate
            End If
        End If

        Return Nothing
    End Function

    'End Type Conversions

#End Region


End Class

' Stand-in for Activa.CoolStorage, which no package registry serves: runs SQL on one SQLite file
' through Mono.Data.Sqlite, with @parameters passed to SQLite as they are.

''' <summary>Named parameters for a query.</summary>
Public Class CSParameterCollection
    Friend ReadOnly Items As New List(Of KeyValuePair(Of String, Object))

    Public Sub Add(name As String, value As Object)
        Items.Add(New KeyValuePair(Of String, Object)(name, value))
    End Sub

    Friend Shared Function FromPairs(pairs() As Object) As CSParameterCollection
        Dim result As New CSParameterCollection
        For i As Integer = 0 To pairs.Length - 2 Step 2
            result.Add(CStr(pairs(i)), pairs(i + 1))
        Next
        Return result
    End Function
End Class

Public NotInheritable Class CSDatabase
    Private Shared _connection As SqliteConnection

    ''' <summary>Opens (creating when missing) the SQLite file that every later call uses.</summary>
    Public Shared Sub Open(fileName As String)
        If _connection IsNot Nothing Then _connection.Dispose()
        _connection = New SqliteConnection("Data Source=" & fileName)
        _connection.Open()
    End Sub

    Public Shared Function GetScalar(sql As String, ParamArray parameters() As Object) As Object
        Return GetScalar(sql, CSParameterCollection.FromPairs(parameters))
    End Function

    Friend Shared Function GetScalar(sql As String, parameters As CSParameterCollection) As Object
        Using command As SqliteCommand = CreateCommand(sql, parameters)
            Return command.ExecuteScalar()
        End Using
    End Function

    ''' <summary>The first column of every row.</summary>
    Public Shared Function GetScalarList(Of T)(sql As String, ParamArray parameters() As Object) As T()
        Dim result As New List(Of T)
        Query(sql, CSParameterCollection.FromPairs(parameters), Sub(reader) result.Add(CType(If(reader(0) Is DBNull.Value, Nothing, reader(0)), T)))
        Return result.ToArray()
    End Function

    Public Shared Function RunQuery(Of T)(sql As String, ParamArray parameters() As Object) As T()
        Return RunQuery(Of T)(sql, CSParameterCollection.FromPairs(parameters))
    End Function

    ''' <summary>Each row becomes a T whose fields or properties take the columns of the same name.</summary>
    Public Shared Function RunQuery(Of T)(sql As String, parameters As CSParameterCollection) As T()
        Dim result As New List(Of T)
        Query(sql, parameters,
            Sub(reader)
                Dim item As Object = Activator.CreateInstance(GetType(T))
                For i As Integer = 0 To reader.FieldCount - 1
                    If reader(i) Is DBNull.Value Then Continue For
                    Dim flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.IgnoreCase
                    Dim field As FieldInfo = GetType(T).GetField(reader.GetName(i), flags)
                    Dim prop As PropertyInfo = GetType(T).GetProperty(reader.GetName(i), flags)
                    If field IsNot Nothing Then
                        field.SetValue(item, Convert.ChangeType(reader(i), field.FieldType, Globalization.CultureInfo.InvariantCulture))
                    ElseIf prop IsNot Nothing Then
                        prop.SetValue(item, Convert.ChangeType(reader(i), prop.PropertyType, Globalization.CultureInfo.InvariantCulture))
                    End If
                Next
                result.Add(CType(item, T))
            End Sub)
        Return result.ToArray()
    End Function

    Friend Shared Sub Query(sql As String, parameters As CSParameterCollection, readRow As Action(Of IDataRecord))
        Using command As SqliteCommand = CreateCommand(sql, parameters)
            Using reader As SqliteDataReader = command.ExecuteReader()
                While reader.Read()
                    readRow(reader)
                End While
            End Using
        End Using
    End Sub

    Private Shared Function CreateCommand(sql As String, parameters As CSParameterCollection) As SqliteCommand
        If _connection Is Nothing Then Throw New InvalidOperationException("No database is open.")
        Dim command As SqliteCommand = _connection.CreateCommand()
        command.CommandText = sql
        For Each parameter As KeyValuePair(Of String, Object) In parameters.Items
            command.Parameters.AddWithValue(parameter.Key, If(parameter.Value, DBNull.Value))
        Next
        Return command
    End Function
End Class

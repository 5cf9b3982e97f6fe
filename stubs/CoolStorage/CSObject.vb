' Stand-in for Activa.CoolStorage, which no package registry serves. Mapped classes are MustInherit
' with MustOverride properties; their concrete subclasses are emitted at run time, and every row
' is read and written through SQLite (Mono.Data.Sqlite).

''' <summary>On a class, the table; on a property, the column (else the property's name).</summary>
<AttributeUsage(AttributeTargets.Class Or AttributeTargets.Property)>
Public NotInheritable Class MapToAttribute
    Inherits Attribute
    Public ReadOnly Name As String

    Public Sub New(name As String)
        Me.Name = name
    End Sub
End Class

''' <summary>Holds the column values of one row; the emitted properties read and write them.</summary>
Public MustInherit Class CSObject
    Private ReadOnly _values As New Dictionary(Of String, Object)

    Protected Function GetFieldValue(Of TValue)(column As String) As TValue
        Dim value As Object = Nothing
        If _values.TryGetValue(column, value) AndAlso value IsNot Nothing Then Return CType(value, TValue)
        Return Nothing
    End Function

    Protected Sub SetFieldValue(Of TValue)(column As String, value As TValue)
        _values(column) = value
    End Sub

    Friend Function GetColumn(column As String) As Object
        Dim value As Object = Nothing
        _values.TryGetValue(column, value)
        Return value
    End Function

    Friend Sub SetColumn(column As String, value As Object)
        _values(column) = value
    End Sub
End Class

Public MustInherit Class CSObject(Of T As CSObject(Of T))
    Inherits CSObject

    Public Shared Function [New]() As T
        Return CType(Activator.CreateInstance(Mapping.Of(GetType(T)).Concrete), T)
    End Function

    ''' <summary>The first row matching a SQL WHERE fragment, with name/value pairs for its parameters.</summary>
    Public Shared Function ReadFirst(filter As String, ParamArray parameters() As Object) As T
        Dim map As Mapping = Mapping.Of(GetType(T))
        Dim rows As List(Of T) = Load("SELECT * FROM " & map.Table & " WHERE " & filter & " LIMIT 1", CSParameterCollection.FromPairs(parameters))
        If rows.Count = 0 Then Return Nothing
        Return rows(0)
    End Function

    Public Shared Function List() As CSList(Of T)
        Dim result As New CSList(Of T)
        For Each item As T In Load("SELECT * FROM " & Mapping.Of(GetType(T)).Table, New CSParameterCollection)
            result.Add(item)
        Next
        Return result
    End Function

    Friend Shared Function Load(sql As String, parameters As CSParameterCollection) As List(Of T)
        Dim map As Mapping = Mapping.Of(GetType(T))
        Dim result As New List(Of T)
        CSDatabase.Query(sql, parameters,
            Sub(reader)
                Dim item As T = [New]()
                For Each column As KeyValuePair(Of String, PropertyInfo) In map.Columns
                    Dim value As Object = reader(column.Key)
                    If value IsNot DBNull.Value Then item.SetColumn(column.Key, Convert.ChangeType(value, column.Value.PropertyType, Globalization.CultureInfo.InvariantCulture))
                Next
                result.Add(item)
            End Sub)
        Return result
    End Function

    ''' <summary>Inserts the row while its key is unset (then the key is readable), else updates it by key.</summary>
    Public Function Save() As Boolean
        Dim map As Mapping = Mapping.Of(GetType(T))
        Dim parameters As New CSParameterCollection
        Dim names As New List(Of String)
        For Each column As String In map.Columns.Keys
            If column <> map.Key Then
                names.Add(column)
                parameters.Add("@" & column, GetColumn(column))
            End If
        Next
        Dim key As Object = GetColumn(map.Key)
        If key Is Nothing Then
            CSDatabase.GetScalar("INSERT INTO " & map.Table & " (" & String.Join(", ", names) & ") VALUES (@" & String.Join(", @", names) & ")", parameters)
            SetColumn(map.Key, Convert.ChangeType(CSDatabase.GetScalar("SELECT last_insert_rowid()"), map.Columns(map.Key).PropertyType))
        Else
            parameters.Add("@" & map.Key, key)
            CSDatabase.GetScalar("UPDATE " & map.Table & " SET " & String.Join(", ", names.ConvertAll(Function(n) n & " = @" & n)) & " WHERE " & map.Key & " = @" & map.Key, parameters)
        End If
        Return True
    End Function

    Public Function Delete() As Boolean
        Dim map As Mapping = Mapping.Of(GetType(T))
        CSDatabase.GetScalar("DELETE FROM " & map.Table & " WHERE " & map.Key & " = @Key", "@Key", GetColumn(map.Key))
        Return True
    End Function

    ''' <summary>Equal when both are Nothing, or both are rows of the same table with the same key.</summary>
    Public Shared Operator =(left As CSObject(Of T), right As CSObject(Of T)) As Boolean
        If left Is Nothing OrElse right Is Nothing Then Return left Is right
        Dim key As String = Mapping.Of(GetType(T)).Key
        Return left Is right OrElse (left.GetColumn(key) IsNot Nothing AndAlso left.GetColumn(key).Equals(right.GetColumn(key)))
    End Operator

    Public Shared Operator <>(left As CSObject(Of T), right As CSObject(Of T)) As Boolean
        Return Not left = right
    End Operator
End Class

Public MustInherit Class CSObject(Of T As CSObject(Of T), TKey)
    Inherits CSObject(Of T)

    Public Shared Function Read(key As TKey) As T
        Dim map As Mapping = Mapping.Of(GetType(T))
        Dim rows As List(Of T) = Load("SELECT * FROM " & map.Table & " WHERE " & map.Key & " = @Key", CSParameterCollection.FromPairs({"@Key", key}))
        If rows.Count = 0 Then Return Nothing
        Return rows(0)
    End Function
End Class

''' <summary>A bindable list of mapped objects.</summary>
Public Class CSList(Of T)
    Inherits System.ComponentModel.BindingList(Of T)
End Class

''' <summary>The table, columns and key of a mapped class, and its emitted concrete subclass.</summary>
Friend Class Mapping
    Private Shared ReadOnly _maps As New Dictionary(Of Type, Mapping)
    Private Shared _module As ModuleBuilder

    Public Table As String
    Public Key As String
    Public ReadOnly Columns As New Dictionary(Of String, PropertyInfo)(StringComparer.OrdinalIgnoreCase)
    Public Concrete As Type

    Public Shared Function [Of](mapped As Type) As Mapping
        SyncLock _maps
            Dim map As Mapping = Nothing
            If Not _maps.TryGetValue(mapped, map) Then
                map = New Mapping(mapped)
                _maps(mapped) = map
            End If
            Return map
        End SyncLock
    End Function

    Private Sub New(mapped As Type)
        Table = If(mapped.GetCustomAttribute(Of MapToAttribute)()?.Name, mapped.Name)
        If _module Is Nothing Then
            _module = AssemblyBuilder.DefineDynamicAssembly(New AssemblyName("CoolStorageMapped"), AssemblyBuilderAccess.Run).DefineDynamicModule("CoolStorageMapped")
        End If
        Dim builder As TypeBuilder = _module.DefineType(mapped.FullName & "_Mapped", TypeAttributes.Public, mapped)
        builder.DefineDefaultConstructor(MethodAttributes.Public)
        For Each prop As PropertyInfo In mapped.GetProperties()
            Dim getter As MethodInfo = prop.GetGetMethod()
            If getter Is Nothing OrElse Not getter.IsAbstract Then Continue For
            Dim column As String = If(prop.GetCustomAttribute(Of MapToAttribute)()?.Name, prop.Name)
            Columns(column) = prop
            If Not prop.CanWrite AndAlso Key Is Nothing Then Key = column
            Override(builder, getter, column, "GetFieldValue", prop.PropertyType)
            If prop.CanWrite Then Override(builder, prop.GetSetMethod(), column, "SetFieldValue", prop.PropertyType)
        Next
        If Key Is Nothing Then Key = "ID"
        Concrete = builder.CreateType()
    End Sub

    Private Shared Sub Override(builder As TypeBuilder, method As MethodInfo, column As String, accessor As String, valueType As Type)
        Dim parameterTypes As Type() = Array.ConvertAll(method.GetParameters(), Function(p) p.ParameterType)
        Dim body As MethodBuilder = builder.DefineMethod(method.Name, MethodAttributes.Public Or MethodAttributes.Virtual Or MethodAttributes.HideBySig Or MethodAttributes.SpecialName, method.ReturnType, parameterTypes)
        Dim il As ILGenerator = body.GetILGenerator()
        il.Emit(OpCodes.Ldarg_0)
        il.Emit(OpCodes.Ldstr, column)
        If parameterTypes.Length = 1 Then il.Emit(OpCodes.Ldarg_1)
        il.Emit(OpCodes.Call, GetType(CSObject).GetMethod(accessor, BindingFlags.Instance Or BindingFlags.NonPublic).MakeGenericMethod(valueType))
        il.Emit(OpCodes.Ret)
        builder.DefineMethodOverride(body, method)
    End Sub
End Class

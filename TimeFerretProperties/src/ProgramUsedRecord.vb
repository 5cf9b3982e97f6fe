Imports Activa.CoolStorage

<MapToAttribute("tblProgramUsed")> _
Public MustInherit Class ProgramUsedRecord
    Inherits CSObject(Of ProgramUsedRecord, Integer)
    Public MustOverride ReadOnly Property ID() As Integer
    Public MustOverride Property ParentID() As Integer
    Public MustOverride Property Name() As String
    Public MustOverride Property Location() As String
    Public MustOverride Property AppTitle() As String

    Public Sub DeleteProgram(programID As Integer)
        Dim usageCount As Integer = ValueConverter.ToInt32(CSDatabase.GetScalar _
            (EncodedStringTable.cl, EncodedStringTable.cm, programID), 0)
        If usageCount = 0 Then
            Dim theUsedProgram As ProgramUsedRecord = CSObject(Of ProgramUsedRecord, Integer).Read(programID)
            theUsedProgram.Delete()
        End If
    End Sub

    ' Check if the program name exists, if not then create the program
    Public Function FindOrCreate(appName As String, appTitle As String, processLocation As String) As Integer
        Dim theUsedProgram As ProgramUsedRecord = CSObject(Of ProgramUsedRecord).ReadFirst(EncodedStringTable.co, _
            EncodedStringTable.cq, appName, EncodedStringTable.cs, appTitle)

        If theUsedProgram Is Nothing Then
            theUsedProgram = CSObject(Of ProgramUsedRecord).[New]()
            theUsedProgram.Name = appName
            theUsedProgram.AppTitle = appTitle
            theUsedProgram.Location = processLocation
            theUsedProgram.ParentID = -1
            theUsedProgram.Save()

            ' return the ProgramID
            Return theUsedProgram.ID
        Else
            Return theUsedProgram.ID
        End If
    End Function

End Class

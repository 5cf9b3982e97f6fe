Imports System.Reflection
Imports System.Threading
Imports Activa.CoolStorage

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Shared steps of the tests: a fresh database, the form's controls, and dialogs.</summary>
Public Module TestSupport

    ''' <summary>Opens a new database the way the main window does, at the path App.config names.</summary>
    Public Function FreshDatabase() As String
        Dim fileName As String = Path.Combine(AppHelpers.DataFolder(), Configuration.ConfigurationManager.AppSettings("DatabaseFile"))
        CSDatabase.Open(Path.GetTempFileName())
        File.Delete(fileName)
        MainForm.OpenDatabase(fileName)
        Return fileName
    End Function

    ''' <summary>A private field of a form, such as one of its controls.</summary>
    Public Function Field(Of T)(owner As Object, name As String) As T
        Return CType(owner.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(owner), T)
    End Function

    ''' <summary>Lets the forms handle their pending messages for a while.</summary>
    Public Sub Pump(Optional milliseconds As Integer = 200)
        Dim until As DateTime = DateTime.Now.AddMilliseconds(milliseconds)
        Do
            Application.DoEvents()
            Thread.Sleep(10)
        Loop While DateTime.Now < until
    End Sub

    ''' <summary>
    ''' Runs the action, which opens a modal window, and answers that window with respond once
    ''' it shows. Returns the window's caption.
    ''' </summary>
    Public Function AnswerModal(action As Action, respond As Action(Of Form), Optional maxSeconds As Integer = 30) As String
        Dim before As Form() = Application.OpenForms.Cast(Of Form)().ToArray()
        Dim caption As String = Nothing
        Dim started As DateTime = DateTime.Now
        Dim timer As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                Dim shown As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) Not before.Contains(f) AndAlso f.Visible)
                If shown IsNot Nothing Then
                    timer.Stop()
                    caption = shown.Text
                    respond(shown)
                ElseIf (DateTime.Now - started).TotalSeconds > maxSeconds Then
                    timer.Stop()
                End If
            End Sub
        timer.Start()
        action()
        timer.Stop()
        timer.Dispose()
        Return caption
    End Function
End Module

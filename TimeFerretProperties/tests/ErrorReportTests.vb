''' <summary>The error report dialog, shown by ManageExceptions and sending to the tracker stand-in.</summary>
Public Class ErrorReportTests
    Inherits UiTest

    ''' <summary>
    ''' A temp file that the tracker script records submitted cases into. It starts empty, which the
    ''' no-tracker test checks.
    ''' </summary>
    Private ReadOnly Cases As String = Path.GetTempFileName()

    Private Function OpenReport() As ErrorReportForm
        ' The description gets an ampersand and a hash so that the submit test can check they
        ' arrive intact.
        Dim form As New ErrorReportForm(42, "TimeFerret", "1.2.3", "Unix 6.1", "Disk full", " at Save()")
        form.Show()
        Pump()
        Field(Of TextBox)(form, "descTB").Text = "while saving & closing #2"
        Return form
    End Function

    <Fact>
    Public Sub AnErrorIsLoggedAndShownWithItsFullReportAndNotNowClosesIt()
        Settings.Default.IsBugReportingEnabled = True
        Dim shown As ErrorReportForm = Nothing
        Dim summary As String = "", full As String = ""

        ' At ERROR level, ManageExceptions logs the message and opens the report modally. The
        ' callback opens the full text, then cancels with the full-report box ticked.
        Dim logged As String = LoggedDuring(Sub() AnswerModal(Sub() AppHelpers.ManageExceptions("Disk full", " at Save()", AppHelpers.LogLevel.ERROR),
                    Sub(form)
                        shown = CType(form, ErrorReportForm)
                        summary = Field(Of Control)(form, "bugReportLbl").Text
                        Field(Of TextBox)(form, "descTB").Text = "while saving"
                        Click(Field(Of Control)(form, "textReportLnk"))
                        full = Field(Of Control)(form, "bugReportTB").Text
                        Field(Of CheckBox)(form, "fullReportBtn").Checked = True
                        Field(Of Button)(form, "cancelBtn").PerformClick()
                    End Sub))

        Assert.Equal("Disk full", summary)
        ' The full report joins the message and trace as given. It adds the configured run id and
        ' the application's own product, version and OS, not the ones passed in.
        For Each part As String In {"Disk full  at Save()", TheConst.CASE_IDENTIFIER & Settings.Default.RunID, TheConst.PRODUCT_NAME & "TimeFerret",
                                    TheConst.VERSION & "1.0.0", TheConst.OS_NAME & Environment.OSVersion.ToString(), TheConst.USERNAME & "while saving"}
            Assert.Contains(part, full)
        Next
        Assert.False(shown.Visible)
        Assert.False(shown.SkipSubmit)
        Assert.Contains("ERROR Disk full", logged)
    End Sub

    <Fact>
    Public Sub SendGetsACaseFromTheTrackerAndSubmitsTheReport()
        ' Runs the tracker script with python3 on its own port, recording into Cases, and adds the
        ' process to Helpers.
        Helpers.Add(StartServer(18025, "python3", String.Format("""{0}"" --port 18025 --record ""{1}""", RepositoryPath("stubs", "bugtracker", "bugtracker.py"), Cases)))
        Dim form As ErrorReportForm = OpenReport()

        ' The tracker's answers arrive on pool threads; the form must not touch its label from there.
        Control.CheckForIllegalCrossThreadCalls = True
        Try
            Field(Of Button)(form, "sendReportBtn").PerformClick()
            Pump()
        Finally
            Control.CheckForIllegalCrossThreadCalls = False
        End Try

        Dim submitted As String = File.ReadAllText(Cases)
        ' The first case number is 1. RunID carries the run id and product on separate lines, User
        ' carries the description and Description carries the error message.
        For Each part As String In {"""case"": ""1""", """RunID"": ""42\nTimeFerret\n""", """Version"": ""1.2.3""", """OS"": ""Unix 6.1""",
                                    """User"": ""while saving & closing #2""", """Description"": ""Disk full"""}
            Assert.Contains(part, submitted)
        Next
        Assert.Equal(TheConst.REQUEST_SENT, Field(Of Control)(form, "runningLbl").Text)
        Assert.False(Field(Of Button)(form, "sendReportBtn").Enabled)
    End Sub

    <Fact>
    Public Sub WithNoTrackerListeningSendSaysNoCaseWasGiven()
        Dim form As ErrorReportForm = OpenReport()
        Field(Of Button)(form, "sendReportBtn").PerformClick()
        ' With nothing listening no case number comes back, the send button stays disabled and no
        ' case is recorded.
        Assert.Equal(TheConst.COULD_NOT_CASE, Field(Of Control)(form, "runningLbl").Text)
        Assert.False(Field(Of Button)(form, "sendReportBtn").Enabled)
        Assert.Equal("", File.ReadAllText(Cases))
    End Sub

End Class

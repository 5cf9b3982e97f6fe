''' <summary>
''' ErrorReportForm's bug-tracker addresses and report texts. The tracker's base address is the
''' App.config setting BugTrackerURL.
''' </summary>
Public NotInheritable Class TheConst
    ''' <summary>
    ''' Read once, when the class is first used. Each address below is this value with text appended
    ''' directly, so the setting has to carry its own trailing separator.
    ''' </summary>
    Private Shared ReadOnly TrackerURL As String = ConfigurationManager.AppSettings("BugTrackerURL")

    ' Asks the tracker for a new case; its answer holds the number after CASE_NUMBER_TAG.
    Public Shared ReadOnly FOGBUGZ_API_XML As String = TrackerURL & "newcase"
    Public Shared ReadOnly CASE_NUMBER_TAG As String = "CaseNumber="
    ' The submit address: CASE_TAG takes the case number, the form appends the identifiers.
    Public Shared ReadOnly CASE_TAG As String = "{CASE}"
    ''' <summary>
    ''' With base B and the case tag replaced by 7, this gives Bsubmit?case=7&amp;, ready for
    ''' CASE_IDENTIFIER and then the &amp;-prefixed identifiers as query pairs.
    ''' </summary>
    Public Shared ReadOnly XML_SUBMITESTIMATE_RESULT As String = TrackerURL & "submit?case=" & CASE_TAG & "&"
    Public Shared ReadOnly CASE_IDENTIFIER As String = "RunID="
    Public Shared ReadOnly VERSION_IDENTIFIER As String = "&Version="
    Public Shared ReadOnly OS_NAME_IDENTIFIER As String = "&OS="
    Public Shared ReadOnly USER_NAME_IDENTIFIER As String = "&User="
    ''' <summary>
    ''' The day is formatted once, when the shared fields are initialized, so every report from one
    ''' process carries the day the class was first used.
    ''' </summary>
    Public Shared ReadOnly END_DATE_IDENTIFIER As String = "&Sent=" & DateTime.Now.ToString("yyyy-MM-dd")
    Public Shared ReadOnly DESCRIPTION_IDENTIFIER As String = "&Description="
    Public Shared ReadOnly NEW_LINE As String = Environment.NewLine

    Public Shared ReadOnly BUG_SUBMIT_TITLE_PREFIX As String = "Report a problem in "
    Public Shared ReadOnly BUG_SUBMIT_TITLE_POSFIX As String = ""
    Public Shared ReadOnly GET_CASE_NUM As String = "Asking the bug tracker for a case number..."
    Public Shared ReadOnly API_CONTACTED As String = "The bug tracker answered."
    Public Shared ReadOnly REQUEST_SENT As String = "The report was sent. Thank you!"
    Public Shared ReadOnly CONFIRMATION_RECEIVED As String = "The bug tracker confirmed the report."
    Public Shared ReadOnly PROCESS_COMPLETE As String = "Done."
    Public Shared ReadOnly SUBMISSION_ERROR As String = "The report could not be sent."
    Public Shared ReadOnly COULD_NOT_CASE As String = "Could not get a case number from the bug tracker."

    Public Shared ReadOnly BUG_REPORT As String = "Bug report" & Environment.NewLine
    Public Shared ReadOnly SPLIT_LINE As String = Environment.NewLine & "----------------------------------------" & Environment.NewLine
    ''' <summary>
    ''' These prefixes, with BUG_REPORT and SPLIT_LINE, label the plain-text report. As the tests
    ''' show, USERNAME labels the description the user typed.
    ''' </summary>
    Public Shared ReadOnly PRODUCT_NAME As String = "Product: "
    Public Shared ReadOnly VERSION As String = "Version: "
    Public Shared ReadOnly OS_NAME As String = "OS: "
    Public Shared ReadOnly USERNAME As String = "Description: "
End Class

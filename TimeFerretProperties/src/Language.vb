''' <summary>
''' The texts of the program-usage report: its time frames (the same four names that
''' PopulateComboBox puts in both report forms), titles, messages and App.config keys.
''' </summary>
Public NotInheritable Class Language
    Public Shared ReadOnly From_LanguageFile_In_Views_Process_Usage_for_TimeFrame_Day As String = EncodedStringTable.TimeFrames(0)
    Public Shared ReadOnly From_LanguageFile_In_Views_Process_Usage_for_TimeFrame_Week As String = EncodedStringTable.TimeFrames(1)
    Public Shared ReadOnly From_LanguageFile_In_Views_Process_Usage_for_TimeFrame_Month As String = EncodedStringTable.TimeFrames(2)
    Public Shared ReadOnly From_LanguageFile_In_Views_Process_Usage_for_TimeFrame_BetweenSpecifiedDates As String = EncodedStringTable.TimeFrames(3)
    Public Shared ReadOnly From_LanguageFile_In_Views_Process_Usage_for_TodaysProcessUsage As String = "Program usage today"
    Public Shared ReadOnly From_LanguageFile_In_Views_Process_Usage_for_WeeklyProcessUsage As String = "Program usage since yesterday"
    Public Shared ReadOnly From_LanguageFile_In_Views_Process_Usage_for_MonthlyProcessUsage As String = "Program usage over the last 7 days"
    Public Shared ReadOnly From_LanguageFile_In_Views_Process_Usage_for_BetweenBeginAndEndDatesProcessUsage As String = "Program usage from {0} to {1}"
    Public Shared ReadOnly From_LanguageFile_In_Views_Process_Usage_for_GraphProcessUsage As String = "Program usage"
    Public Shared ReadOnly From_LanguageFile_In_Views_Process_Usage_for_ProcessName As String = "Date"
    Public Shared ReadOnly From_LanguageFile_In_Views_Process_Usage_for_Count As String = "Hours"
    Public Shared ReadOnly From_LanguageFile_In_Views_Process_Usage_for_DoublePlacesFormat As String = "0.00"
    Public Shared ReadOnly From_LanguageFile_In_Views_Process_Usage_for_InvalidDateRange As String = "Invalid date range"
    Public Shared ReadOnly From_LanguageFile_In_Views_Process_Usage_for_FromDateAfterToDate As String = "The From date is after the To date."
    Public Shared ReadOnly From_LanguageFile_In_Views_Process_Usage_for_ToDateBeforeFromDate As String = "The To date is before the From date."
    Public Shared ReadOnly From_LanguageFile_In_Middleware_ProcessList_for_Errors_and_Messages_ArgumentNullException As String = "programIDList"
    Public Shared ReadOnly From_LanguageFile_In_Middleware_ProcessList_for_Errors_and_Messages_ProgramIDsCannotBeNull As String = "The list of program ids must not be Nothing."
    Public Shared ReadOnly From_Resources_In_UI_StartsWith_Resource_Key_images_Folder_for_Print_Usage_In_Pie_Graph As String = "ReportTemplate"
    Public Shared ReadOnly From_Resources_In_UI_StartsWith_Resource_Key_images_Folder_for_Print_Usage_In_Bar_Graph As String = "ReportTemplate"
End Class

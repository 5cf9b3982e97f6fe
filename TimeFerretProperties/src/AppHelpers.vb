''' <summary>
''' Helpers shared by the forms: error handling, the date bounds the usage rows are compared with,
''' time texts, grid reads, the report folder and chart sizing.
''' </summary>
Public Module AppHelpers

    Public Enum LogLevel
        [ERROR]
    End Enum

    Public Enum ProgramScope
        [Default]
        Selected_Programs
    End Enum

    ''' <summary>The program's folder in the user's data folder, created when missing.</summary>
    Public Function DataFolder() As String
        Return Directory.CreateDirectory(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData),
            Application.CompanyName, Application.ProductName)).FullName
    End Function

    ''' <summary>
    ''' Appends the error to the log file in the user's data folder and, while bug reporting is
    ''' enabled, shows it in the error report dialog.
    ''' </summary>
    Public Sub ManageExceptions(ByVal message As String, ByVal stackTrace As String, ByVal level As LogLevel)
        File.AppendAllText(Path.Combine(DataFolder(), "error.log"),
            String.Format("{0:yyyy-MM-dd HH:mm:ss} {1} {2}{3}{4}{3}", DateTime.Now, level, message, Environment.NewLine, stackTrace))
        If Settings.Default.IsBugReportingEnabled Then
            Using report As New ErrorReportForm(Settings.Default.RunID, Application.ProductName, Application.ProductVersion,
                                                Environment.OSVersion.ToString(), message, stackTrace)
                report.ShowDialog()
            End Using
        End If
    End Sub

    ''' <summary>The first moment of the day, as the usage rows store times.</summary>
    Public Function FormatStartDate(ByVal day As Date) As String
        Return day.ToString("yyyy-MM-dd 00:00:00", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>The last moment of the day, as the usage rows store times.</summary>
    Public Function FormatEndDate(ByVal day As Date) As String
        Return day.ToString("yyyy-MM-dd 23:59:59", CultureInfo.InvariantCulture)
    End Function

    Public Function GetHoursFromSeconds(ByVal seconds As Double) As Double
        Return Math.Round(seconds / 3600, 2)
    End Function

    ''' <summary>Days, hours, minutes and seconds, e.g. 93784 gives "1d 2h 3m 4s".</summary>
    Public Function ConvertToDHMS(ByVal seconds As Integer) As String
        Dim span As TimeSpan = TimeSpan.FromSeconds(seconds)
        Return String.Format("{0}d {1}h {2}m {3}s", span.Days, span.Hours, span.Minutes, span.Seconds)
    End Function

    ''' <summary>The ids joined with the separator; empty for Nothing or no ids.</summary>
    Public Function JoinIDs(ByVal ids As Integer(), ByVal separator As String) As String
        If ids Is Nothing Then Return ""
        Return String.Join(separator, ids)
    End Function

    Public Sub ShowTooltip(ByVal control As Control, ByVal title As String, ByVal text As String, ByVal x As Integer, ByVal y As Integer, ByVal duration As Integer)
        Dim tip As New ToolTip With {.IsBalloon = True, .ToolTipTitle = title}
        tip.Show(text, control, x, y, duration)
    End Sub

    ''' <summary>Fills a report form's combo box with the four time frames.</summary>
    Public Sub PopulateComboBox(ByVal combo As ComboBox)
        combo.Items.Clear()
        combo.Items.AddRange(EncodedStringTable.TimeFrames)
    End Sub

    ''' <summary>Fits the chart to the panel below the grid.</summary>
    Public Sub ChartResize(ByVal graph As ZedGraphControl, ByVal height As Integer, ByVal width As Integer)
        graph.Size = New Size(width, height - graph.Top)
        ' A pane set after the control last changed size keeps its default rectangle until laid out.
        Using g As Graphics = graph.CreateGraphics()
            graph.MasterPane.ReSize(g, graph.ClientRectangle)
        End Using
    End Sub

    ''' <summary>Creates (when missing) and returns the folder the reports are written to.</summary>
    Public Function CreateReportFolder() As String
        Return Directory.CreateDirectory(Path.Combine(DataFolder(), "Reports")).FullName
    End Function

    ''' <summary>A path from App.config, made absolute beside the program.</summary>
    Public Function GetResourceLocation(ByVal relativePath As String) As String
        Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, relativePath)
    End Function

    ''' <summary>The ProgID column of every row.</summary>
    Public Function GetIDsFromGrid(ByVal grid As DataGridView) As Integer()
        Return grid.Rows.Cast(Of DataGridViewRow)().Select(Function(row) ValueConverter.ToInt32(row.Cells("ProgID").Value)).ToArray()
    End Function

    ''' <summary>The given column's values in the selected rows.</summary>
    Public Function GetSelectedValueUsage(ByVal grid As DataGridView, ByVal columnName As String) As Integer()
        Return grid.SelectedRows.Cast(Of DataGridViewRow)().Select(Function(row) ValueConverter.ToInt32(row.Cells(columnName).Value)).ToArray()
    End Function

    ''' <summary>Opens the report file or URL with the system's default program (xdg-open on Unix).</summary>
    Public Sub DisplayPrintPreviewDialog(ByVal fileName As String)
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            Process.Start("xdg-open", """" & fileName & """")
        Else
            Process.Start(fileName)
        End If
    End Sub

End Module

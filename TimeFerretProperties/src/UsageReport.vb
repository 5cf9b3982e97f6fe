Imports System.Text
Imports System.Drawing.Imaging
Imports System.IO
Imports ZedGraph


Public Class UsageReport

    ' Properties
    Public GraphBitmap As Bitmap
    Public DailyUsage As UsageQueries.QueryResultUsage()
    Public ErrorFlag As Boolean
    Public TitleText As String = ""
    Public TemplatePath As String = ""
    Public OutputFolder As String = ""
    Public ReportFile As String = ""
    Public ErrorText As String = ""

    Sub New(pane As GraphPane, usageTable As UsageQueries.QueryResultUsage(), reportTitle As String,
            reportPath As String, reportTemplatePath As String)

        ' Make a deep copy of the pane object so that we don't disturb the original
        ' plot structures
        Dim myLocalPane As GraphPane = pane.Clone()

        ' Make some changes for the printing area only
        myLocalPane.Fill.IsVisible = False
        myLocalPane.Chart.Fill.IsVisible = False

        myLocalPane.Legend.FontSpec.FontColor = Color.Black
        myLocalPane.XAxis.Title.FontSpec.FontColor = Color.Black
        myLocalPane.YAxis.Title.FontSpec.FontColor = Color.Black
        myLocalPane.Title.FontSpec.FontColor = Color.Black
        myLocalPane.Border.IsVisible = True

        ' Create the bitmap
        Me.GraphBitmap = myLocalPane.GetImage(550, 300, 1.5F, True)
        Me.DailyUsage = usageTable
        Me.TitleText = reportTitle
        If (System.IO.Directory.Exists(reportPath) = True) Then
            Me.OutputFolder = reportPath
        Else
            Me.OutputFolder = System.IO.Directory.CreateDirectory(reportPath).FullName
        End If

        ' Hopefully the template path will exist as well
        Me.TemplatePath = reportTemplatePath
    End Sub

    Public Function GenerateReport() As String
        ' zero out the results file
        ReportFile = ""

        ' remove all old files in the report folder
        DeleteOldFiles(Me.OutputFolder)

        ' draw the graph to the report path, then get its location
        Dim bitmapName As String = SaveGraphImage(Me.GraphBitmap, Me.OutputFolder)

        ' read the report template
        Dim reportContents As String = ReadTemplate(Me.TemplatePath)

        'now perform the substitution of tags
        reportContents = BuildReportContents(reportContents, TitleText, bitmapName, DailyUsage)

        ' finally save the file
        ReportFile = System.IO.Path.Combine(Me.OutputFolder, _
            EncodedStringTable.da & System.DateTime.Now.Ticks & EncodedStringTable.ᠾ)
        System.IO.File.WriteAllText(ReportFile, reportContents)


        ' return the location of the file
        If (System.IO.File.Exists(ReportFile) = True) Then
            Return ReportFile
        Else
            Return ""
        End If
    End Function

    Private Function BuildReportContents(contents As String, title As String,
            graphPath As String, usageRows As UsageQueries.QueryResultUsage()) As String
        Dim reportContents As String = contents

        ' Fill in the title and the graph
        reportContents = reportContents.Replace(EncodedStringTable.dd, _
            title)

        reportContents = reportContents.Replace(EncodedStringTable.df, graphPath)

        ' build the usage table
        Dim resultBuilder As New System.Text.StringBuilder

        ' beginning of main table
        resultBuilder.Append(EncodedStringTable.dh)
        resultBuilder.Append(EncodedStringTable.di)

        ' beginning of top row
        resultBuilder.Append(EncodedStringTable.dk)

        ' top row
        resultBuilder.Append(EncodedStringTable.dm)
        resultBuilder.Append(EncodedStringTable.dp)

        resultBuilder.Append(EncodedStringTable.ᠠ)
        resultBuilder.Append(EncodedStringTable.ᠢ)
        resultBuilder.Append(EncodedStringTable.ᠤ)
        resultBuilder.Append(EncodedStringTable.ᠦ)
        resultBuilder.Append(EncodedStringTable.ᠨ)

        For Each item As UsageQueries.QueryResultUsage In usageRows
            resultBuilder.Append(EncodedStringTable.ᠪ)
            resultBuilder.Append(EncodedStringTable.ᠬ)
            resultBuilder.Append(item.Name)
            resultBuilder.Append(EncodedStringTable.ᠮ)

            resultBuilder.Append(EncodedStringTable.ᠰ)
            resultBuilder.Append(item.TimeLastUsed)
            resultBuilder.Append(EncodedStringTable.ᠲ)

            resultBuilder.Append(EncodedStringTable.ᡂ)
            resultBuilder.Append(String.Format(EncodedStringTable.ᡄ, AppHelpers.GetHoursFromSeconds(item.TimeInSeconds)))
            resultBuilder.Append(EncodedStringTable.ᡆ)

            resultBuilder.Append(EncodedStringTable.ᡈ)
        Next

        ' Add the final tags to the table
        resultBuilder.Append(EncodedStringTable.ᡊ)
        resultBuilder.Append(EncodedStringTable.ᡘ)

        reportContents = reportContents.Replace(EncodedStringTable.ᡎ,
            resultBuilder.ToString)

        Return reportContents
    End Function

    ' read the report template
    Private Function ReadTemplate(templateFile As String) As String
        ' get all the text from the file
        Return System.IO.File.ReadAllText(templateFile)
    End Function

    ' Delete old files in the report folder
    Private Sub DeleteOldFiles(folder As String)
        ' remove all old files in the HTML report folder
        Dim results As String() = System.IO.Directory.GetFiles(folder)

        For Each fileName As String In results
            System.IO.File.Delete(fileName)
        Next
    End Sub

    ' Draw the graph to the report path, and return the path to the graph file
    Private Function SaveGraphImage(image As Bitmap, folder As String) As String
        Dim newFileName As String = System.DateTime.Now.Ticks _
            & EncodedStringTable.dq
        Dim fileDestination As String = Path.Combine(folder, newFileName)
        image.Save(fileDestination, _
            ImageFormat.Png)
        Return fileDestination
    End Function

    Public Property GraphImage() As Bitmap
        Get
            Return GraphBitmap
        End Get
        Set(ByVal value As Bitmap)
            GraphBitmap = value
        End Set
    End Property


    Public Property DailyUsageTable() As UsageQueries.QueryResultUsage()
        Get
            Return DailyUsage
        End Get
        Set(ByVal value As UsageQueries.QueryResultUsage())
            DailyUsage = value
        End Set
    End Property

    Public Property ReportTitle() As String
        Get
            Return TitleText
        End Get
        Set(ByVal value As String)
            TitleText = value
        End Set
    End Property

    Public Property ReportPath() As String
        Get
            Return OutputFolder
        End Get
        Set(ByVal value As String)
            OutputFolder = value
        End Set
    End Property

    Public Property FinalReportLocation() As String
        Get
            Return ReportFile
        End Get
        Set(ByVal value As String)
            ReportFile = value
        End Set
    End Property

    Public Property IsErrored() As Boolean
        Get
            Return ErrorFlag
        End Get
        Set(ByVal value As Boolean)
            ErrorFlag = value
        End Set
    End Property

    Public Property LastErrorMessage() As String
        Get
            Return ErrorText
        End Get
        Set(ByVal value As String)
            ErrorText = value
        End Set
    End Property

End Class

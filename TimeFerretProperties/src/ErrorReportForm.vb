Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Threading
Imports System.Text.RegularExpressions
Imports System.ComponentModel


Public Class ErrorReportForm
    ''' <summary>
    ''' Each request is aborted if no response arrives within this many milliseconds (60000 ms = 60
    ''' s).
    ''' </summary>
    Private Const TIMEOUT_MS As Integer = 60000
    ''' <summary>
    ''' Every BeginRead asks for this many bytes into RequestState.BufferRead, so that buffer must
    ''' be at least this long.
    ''' </summary>
    Private Const BUFFER_SIZE As Integer = 1024
    Private Const FOGBUGZ_LOGON_URL As String = "http://tracker.example/api.asp?cmd=logon&email=support@example.com&password=PASSWORD_PLACEHOLDER"
    Dim errMessage As String = ""
    Dim errSubMessage As String = ""
    Dim productName As String = ""
    Dim productVersion As String = ""
    Dim osVersion As String = ""
    Dim runID As Integer
    Dim m_SkipSubmit As Boolean

#Region "Properties"
    Public Property SkipSubmit() As Boolean
        Get
            ' The value is overwritten in form_Closing, so anything set here before the form
            ' closes is replaced.
            Return m_SkipSubmit
        End Get
        Set(ByVal value As Boolean)
            m_SkipSubmit = value
        End Set
    End Property

    Public ReadOnly Property ErrorMessage() As String
        Get
            Return errMessage
        End Get
    End Property

    Public ReadOnly Property ErrorSubMessage() As String
        Get
            Return errSubMessage
        End Get
    End Property
#End Region

#Region "Constructors"
    ''' <summary>
    ''' Constructor for new form. Initializes information window displaying running status.
    ''' </summary>
    ''' <param name="errorMessage">Error message</param>
    ''' <param name="errorSubMessage">Additional Error Details</param>
    Public Sub New(ByVal runID As Integer, ByVal productName As String, ByVal productVersion As String, ByVal osVersion As String, ByVal errorMessage As String, ByVal errorSubMessage As String)

        Me.runID = runID
        Me.productName = productName
        Me.productVersion = productVersion
        Me.osVersion = osVersion

        Me.errMessage = errorMessage
        Me.errSubMessage = errorSubMessage


        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub
#End Region

#Region "Event Handlers"
    Private Sub ErrorReportForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        initDialog()
    End Sub
#End Region

#Region "Methods"
    Private Sub initDialog()
        ' The short view shows only the main message, while bugReportTB holds the message plus
        ' sub-message for the full view.
        bugReportLbl.Text = errMessage   'When First Show
        bugReportLbl.Show()
        bugReportTB.Text = errMessage & errSubMessage   'When Full Report Is Showed
        detailsPanel.Hide()
        Me.Text = TheConst.BUG_SUBMIT_TITLE_PREFIX & productName & TheConst.BUG_SUBMIT_TITLE_POSFIX

    End Sub

    Private Shared Sub TimeoutCallback(ByVal asynchresult As IAsyncResult)
    End Sub

    Private Function getCaseAssigned() As String
        Dim caseAssigned As String = ""
        Try
            ' allDone is shared by every instance and replaced on each request, so only one
            ' request may be in flight at a time.
            allDone = New ManualResetEvent(False)
            Dim request As HttpWebRequest = DirectCast(WebRequest.Create(TheConst.FOGBUGZ_API_XML), HttpWebRequest)

            ' Create the state object.
            Dim result As RequestState = New RequestState()
            result.Request = request

            ' Start the asynchronous request.
            Dim asyncResult As IAsyncResult = request.BeginGetResponse(AddressOf GetResponseCallback, result)

            ' this line implements the timeout, if there is a timeout, the callback fires and the request becomes aborted
            ThreadPool.RegisterWaitForSingleObject(asyncResult.AsyncWaitHandle, New WaitOrTimerCallback(AddressOf AbortOnTimeout), request, TIMEOUT_MS, True)

            ' The response came in the allowed time. The work processing will happen in the 
            ' callback function.
            allDone.WaitOne()

            ' Release the HttpWebResponse resource.
            result.Response.Close()

            ' RequestData is complete only after ReadCallBack has set allDone, and the wait above
            ' blocks the calling thread.
            Dim resp As String = result.RequestData.ToString()

            ' A response of "x" + tag + "42" splits into ("x", "42"), so the case number is
            ' whatever follows the first tag.
            Dim splitString() As String = Regex.Split(resp, TheConst.CASE_NUMBER_TAG, System.Text.RegularExpressions.RegexOptions.IgnoreCase)

            If splitString.Length > 0 Then
                ' Split always returns at least one element, so when the tag is absent this index
                ' throws and the Catch leaves caseAssigned empty.
                caseAssigned = splitString(1)
            End If

        Catch ex As Exception
        End Try

        ' An empty string means no case was obtained, and the caller skips submission.
        Return caseAssigned

    End Function

    Private Sub submitCase(ByVal caseAssigned As String)


        Try


            ' The template's case tag is replaced with the number from getCaseAssigned before the
            ' report fields are appended.
            Dim xmlResult As String = TheConst.XML_SUBMITESTIMATE_RESULT

            ' Replace the existing Case number 
            xmlResult = xmlResult.Replace(TheConst.CASE_TAG, caseAssigned)

            Dim xml As StringBuilder = New StringBuilder()

            'Log onto Fogbugz, send xml result
            xml.Append(xmlResult)
            xml.Append(TheConst.CASE_IDENTIFIER & runID)
            xml.Append(TheConst.NEW_LINE & productName)
            xml.Append(TheConst.NEW_LINE)
            xml.Append(TheConst.VERSION_IDENTIFIER & productVersion)
            xml.Append(TheConst.OS_NAME_IDENTIFIER & osVersion)
            ' The description text is sent under the user name identifier.
            xml.Append(TheConst.USER_NAME_IDENTIFIER & Uri.EscapeDataString(descTB.Text)) 'Not Get Windows Account
            xml.Append(TheConst.END_DATE_IDENTIFIER)
            xml.Append(TheConst.DESCRIPTION_IDENTIFIER & Uri.EscapeDataString(errMessage))

            allDone = New ManualResetEvent(False)
            ' The whole assembled text is the request URI; the description and the error message
            ' are escaped so that their text stays one query value each.
            Dim request As HttpWebRequest = DirectCast(WebRequest.Create(xml.ToString()), HttpWebRequest)

            ' Create the state object.
            Dim result As RequestState = New RequestState()
            result.Request = request

            ' Start the asynchronous request.
            Dim asyncResult As IAsyncResult = request.BeginGetResponse(AddressOf SubmitEstimateRequestCallback, result)

            ' this line implements the timeout, if there is a timeout, the callback fires and the request becomes aborted
            ThreadPool.RegisterWaitForSingleObject(asyncResult.AsyncWaitHandle, New WaitOrTimerCallback(AddressOf AbortOnTimeout), request, TIMEOUT_MS, True)

            ' The response came in the allowed time. The work processing will happen in the 
            ' callback function.
            allDone.WaitOne()

            ' Release the HttpWebResponse resource.
            result.Response.Close()

        Catch ex As Exception
            ' Queued behind the status texts that the request callbacks posted.
            BeginInvoke(New MethodInvoker(AddressOf errorHandler))
        End Try

    End Sub

    ''' <summary>
    ''' The thread pool calls this when the response handle is not signaled within TIMEOUT_MS;
    ''' aborting makes the pending EndGetResponse throw a WebException.
    ''' </summary>
    Private Sub AbortOnTimeout(ByVal state As Object, ByVal timedOut As Boolean)
        If timedOut Then
            Dim request As HttpWebRequest = DirectCast(state, HttpWebRequest)
            If request IsNot Nothing Then
                request.Abort()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Completes the case-number request and starts the chained reads; allDone is set by
    ''' ReadCallBack, or here when the request fails.
    ''' </summary>
    Private Sub GetResponseCallback(ByVal asynchronousResult As IAsyncResult)

        Try
            Dim streamItems As RequestState = CType(asynchronousResult.AsyncState, RequestState)

            ' State of request is asynchronous.
            Dim myHttpWebRequest As HttpWebRequest = streamItems.Request
            ' Get the Response.
            streamItems.Response = DirectCast(myHttpWebRequest.EndGetResponse(asynchronousResult), HttpWebResponse)
            Dim streamResponse As Stream = streamItems.Response.GetResponseStream()
            streamItems.ResponseStream = streamResponse
            ' Begin reading the contents of the response.
            streamResponse.BeginRead(streamItems.BufferRead, 0, BUFFER_SIZE, AddressOf ReadCallBack, streamItems)
            runningLbl.BeginInvoke(New MethodInvoker(Sub() runningLbl.Text = TheConst.API_CONTACTED))
            Return
        Catch e As WebException
            allDone.Set()
        End Try

    End Sub

    Private Sub SubmitEstimateRequestCallback(ByVal asynchronousResult As IAsyncResult)
        Try
            Dim streamItems As RequestState = CType(asynchronousResult.AsyncState, RequestState)

            ' State of request is asynchronous.
            Dim myHttpWebRequest As HttpWebRequest = streamItems.Request
            ' Get the Response.
            streamItems.Response = DirectCast(myHttpWebRequest.EndGetResponse(asynchronousResult), HttpWebResponse)
            Dim streamResponse As Stream = streamItems.Response.GetResponseStream()
            streamItems.ResponseStream = streamResponse
            ' Begin reading the contents of the response.
            streamResponse.BeginRead(streamItems.BufferRead, 0, BUFFER_SIZE, AddressOf ReadCallBack, streamItems)
            runningLbl.BeginInvoke(New MethodInvoker(Sub() runningLbl.Text = TheConst.REQUEST_SENT))
            Return
        Catch e As WebException
            allDone.Set()
        End Try
    End Sub


    Private Shared allDone As System.Threading.ManualResetEvent

    ''' <summary>
    ''' Reads chain in BUFFER_SIZE chunks until a zero-length read, e.g. 2500 bytes arrive as 1024,
    ''' 1024 and 452 bytes, then 0.
    ''' </summary>
    Private Sub ReadCallBack(ByVal asyncResult As IAsyncResult)
        Try
            Dim streamItems As RequestState = CType(asyncResult.AsyncState, RequestState)
            Dim responseStream As Stream = streamItems.ResponseStream
            Dim read As Integer = responseStream.EndRead(asyncResult)
            ' Read the response until its end.
            If read > 0 Then
                ' Each chunk is decoded as ASCII, so any byte above 127 becomes '?'.
                streamItems.RequestData.Append(Encoding.ASCII.GetString(streamItems.BufferRead, 0, read))
                responseStream.BeginRead(streamItems.BufferRead, 0, BUFFER_SIZE, AddressOf ReadCallBack, streamItems)
                Return

            Else
                responseStream.Close()
            End If
        Catch e As WebException
        End Try
        ' This is reached after the final zero-length read, since the non-empty branch returns
        ' early, or after a failed read.
        allDone.Set()
    End Sub

    Private Sub Callback(ByVal asyncResult As IAsyncResult)
        runningLbl.Text = TheConst.CONFIRMATION_RECEIVED
    End Sub

    Private Sub handlerD(ByVal sender As Object, ByVal e As AsyncCompletedEventArgs)
        runningLbl.Text = TheConst.PROCESS_COMPLETE
    End Sub

    Private Sub errorHandler()


        runningLbl.Text = TheConst.SUBMISSION_ERROR
        sendReportBtn.Enabled = False

    End Sub

#End Region


    Private Sub sendReportBtn_Click(sender As Object, e As EventArgs)
        runningLbl.Visible = True
        runningLbl.Text = TheConst.GET_CASE_NUM
        Dim caseAssigned As String = getCaseAssigned()
        If caseAssigned.Length > 0 Then
            submitCase(caseAssigned)
        Else

            runningLbl.Text = TheConst.COULD_NOT_CASE
        End If

        ' Send is disabled after any attempt, so each dialog submits at most once.
        sendReportBtn.Enabled = False
    End Sub

    Private Sub cancelBtn_Click(sender As Object, e As EventArgs)
        ' Close raises FormClosing, which sets SkipSubmit from the checkbox.
        Me.Hide()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns to the short view and does not clear the full report text.
    ''' </summary>
    Private Sub moreDetailsLnk_LinkClicked(sender As Object, e As EventArgs)
        detailsPanel.Hide()
        bugReportLbl.Show()
    End Sub

    Private Sub textReportLnk_LinkClicked(sender As Object, e As EventArgs)
        ' Assigning rather than appending rebuilds the report on every click, so repeated clicks
        ' do not duplicate it.
        bugReportTB.Text = TheConst.BUG_REPORT
        bugReportTB.Text = bugReportTB.Text & errMessage & " " & errSubMessage & TheConst.SPLIT_LINE
        bugReportTB.Text = bugReportTB.Text & TheConst.CASE_IDENTIFIER & runID & TheConst.NEW_LINE
        bugReportTB.Text = bugReportTB.Text & TheConst.PRODUCT_NAME & productName & TheConst.NEW_LINE
        bugReportTB.Text = bugReportTB.Text & TheConst.VERSION & productVersion & TheConst.NEW_LINE
        bugReportTB.Text = bugReportTB.Text & TheConst.OS_NAME & osVersion & TheConst.NEW_LINE
        bugReportTB.Text = bugReportTB.Text & TheConst.USERNAME & descTB.Text & TheConst.NEW_LINE
        detailsPanel.Show()
        bugReportLbl.Hide()


    End Sub

    Private Sub form_Closing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs)
        ' After closing, SkipSubmit is always the inverse of the checkbox state.
        m_SkipSubmit = Not fullReportBtn.Checked
    End Sub
End Class

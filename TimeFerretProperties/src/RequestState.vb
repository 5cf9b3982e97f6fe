''' <summary>The state of one asynchronous request of ErrorReportForm, read in 1024-byte chunks.</summary>
Public Class RequestState
    Public Request As HttpWebRequest
    Public Response As HttpWebResponse
    Public ResponseStream As Stream
    Public BufferRead(1023) As Byte
    Public RequestData As New StringBuilder
End Class

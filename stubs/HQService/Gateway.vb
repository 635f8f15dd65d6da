' Stand-in for the HQ web service: the object that lives in the ASP.NET application domain and
' runs one request through HttpRuntime for the listener in Program.vb.

Public Class Gateway
    Inherits MarshalByRefObject

    ''' <summary>Runs one request; returns the response body, its status and content type.</summary>
    Public Function Process(ByVal verb As String, ByVal path As String, ByVal query As String, ByVal headers() As String, ByVal body() As Byte, ByRef status As Integer, ByRef contentType As String) As Byte()
        Dim request As New WorkerRequest(verb, path, query, headers, body)
        HttpRuntime.ProcessRequest(request)
        request.Finished.WaitOne()
        status = request.Status
        contentType = request.ContentType
        Return request.Output.ToArray()
    End Function

    ''' <summary>Lives as long as the process, so that the listener can keep calling it.</summary>
    Public Overrides Function InitializeLifetimeService() As Object
        Return Nothing
    End Function

    ''' <summary>A request whose verb, headers and body come from the listener.</summary>
    Private Class WorkerRequest
        Inherits SimpleWorkerRequest

        Private ReadOnly verb As String
        Private ReadOnly headers As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Private ReadOnly body() As Byte
        Public ReadOnly Output As New MemoryStream()
        Public ReadOnly Finished As New ManualResetEvent(False)
        Public Status As Integer = 200
        Public ContentType As String

        Public Sub New(ByVal verb As String, ByVal path As String, ByVal query As String, ByVal headers() As String, ByVal body() As Byte)
            MyBase.New(path.TrimStart("/"c), query, TextWriter.Null)
            Me.verb = verb
            Me.body = body
            For i As Integer = 0 To headers.Length - 2 Step 2
                Me.headers(headers(i)) = headers(i + 1)
            Next
        End Sub

        Public Overrides Function GetHttpVerbName() As String
            Return verb
        End Function

        Public Overrides Function GetKnownRequestHeader(ByVal index As Integer) As String
            Return GetUnknownRequestHeader(GetKnownRequestHeaderName(index))
        End Function

        Public Overrides Function GetUnknownRequestHeader(ByVal name As String) As String
            Dim value As String = Nothing
            headers.TryGetValue(name, value)
            Return value
        End Function

        Public Overrides Function GetUnknownRequestHeaders() As String()()
            Return headers.Where(Function(h) GetKnownRequestHeaderIndex(h.Key) < 0).Select(Function(h) New String() {h.Key, h.Value}).ToArray()
        End Function

        Public Overrides Function GetPreloadedEntityBody() As Byte()
            Return body
        End Function

        Public Overrides Function IsEntireEntityBodyIsPreloaded() As Boolean
            Return True
        End Function

        Public Overrides Sub SendStatus(ByVal statusCode As Integer, ByVal statusDescription As String)
            Status = statusCode
        End Sub

        Public Overrides Sub SendKnownResponseHeader(ByVal index As Integer, ByVal value As String)
            If index = HeaderContentType Then ContentType = value
        End Sub

        Public Overrides Sub SendResponseFromMemory(ByVal data() As Byte, ByVal length As Integer)
            Output.Write(data, 0, length)
        End Sub

        Public Overrides Sub EndOfRequest()
            Finished.Set()
        End Sub
    End Class
End Class

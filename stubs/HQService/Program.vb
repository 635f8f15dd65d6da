' Stand-in for the HQ web service: hosts Mono's ASP.NET in this process and feeds it the requests
' that an HttpListener receives, so that Service.asmx answers SOAP calls.

Module Program

    ''' <summary>
    ''' HQService.exe [siteRoot] [prefix]: serves siteRoot (default: the folder above bin/) at the
    ''' prefix (default http://localhost:8080/) until the process is ended.
    ''' </summary>
    Function Main(ByVal args() As String) As Integer
        Dim exeFolder As String = Path.GetDirectoryName(GetType(Gateway).Assembly.Location)
        Dim siteRoot As String = Path.GetFullPath(If(args.Length > 0, args(0), Path.Combine(exeFolder, "..")))
        Dim prefix As String = If(args.Length > 1, args(1), "http://localhost:8080/")
        Dim host As Gateway = CType(ApplicationHost.CreateApplicationHost(GetType(Gateway), "/", siteRoot), Gateway)
        Dim listener As New HttpListener()
        listener.Prefixes.Add(prefix)
        listener.Start()
        Console.WriteLine("HQ stand-in serving " & siteRoot & " at " & prefix & "Service.asmx")
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            ThreadPool.QueueUserWorkItem(Sub() Answer(host, context))
        Loop
    End Function

    ''' <summary>Hands one request to ASP.NET and sends back what it wrote.</summary>
    Private Sub Answer(ByVal host As Gateway, ByVal context As HttpListenerContext)
        Try
            Dim request As HttpListenerRequest = context.Request
            Dim body As New MemoryStream()
            request.InputStream.CopyTo(body)
            Dim headers As New List(Of String)
            For Each name As String In request.Headers.AllKeys
                headers.Add(name)
                headers.Add(request.Headers(name))
            Next
            Dim status As Integer
            Dim contentType As String = Nothing
            Dim query As String = request.Url.Query.TrimStart("?"c)
            Dim output() As Byte = host.Process(request.HttpMethod, request.Url.AbsolutePath, query, headers.ToArray(), body.ToArray(), status, contentType)
            context.Response.StatusCode = status
            If contentType IsNot Nothing Then context.Response.ContentType = contentType
            context.Response.ContentLength64 = output.Length
            context.Response.OutputStream.Write(output, 0, output.Length)
        Catch ex As IOException
            ' The caller hung up while its answer was being read or sent: there is no one to tell.
            Console.Error.WriteLine(ex.Message)
        Catch ex As Exception
            Console.Error.WriteLine(ex)
            context.Response.StatusCode = 500
        Finally
            context.Response.Close()
        End Try
    End Sub
End Module

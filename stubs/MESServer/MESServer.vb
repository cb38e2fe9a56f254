' MESServer stands in for the MES application server's web services (wsUSR, wsSYS, wsUpdateResource)
' and the ClickOnce deployment site: SOAP 1.1 posts to /.../{service}/{service}.asmx and GETs under /MESSC/.
' Usage: mono MESServer.exe [port (8090)] [data file (MESServer.xml beside the exe)]
Module MESServer

    ''' <summary>
    ''' Unlike ASP.NET's ASMX handler, the web method is picked from the SOAP body element and the
    ''' path's file name rather than the SOAPAction header, and requests are served one at a time.
    ''' </summary>
    Public ReadOnly AppDir As String = AppDomain.CurrentDomain.BaseDirectory
    Public DataFile As String
    Private Const SoapNs As String = "http://schemas.xmlsoap.org/soap/envelope/"
    Public Const TempuriNs As String = "http://tempuri.org/"

    Sub Main(args As String())
        Dim port As String = If(args.Length > 0, args(0), "8090")
        DataFile = Path.GetFullPath(If(args.Length > 1, args(1), Path.Combine(AppDir, "MESServer.xml")))
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://localhost:" & port & "/")
        listener.Start()
        Console.WriteLine("MESServer listening on http://localhost:" & port & "/ with data " & DataFile)
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Try
                HandleRequest(context)
            Catch ex As Exception
                ' Every exception becomes a soap:Client fault, where ASMX reports exceptions
                ' thrown by a web method as soap:Server faults.
                Send(context, 500, "text/xml; charset=utf-8",
                     Envelope("<soap:Fault><faultcode>soap:Client</faultcode><faultstring>" & Escape(ex.Message) & "</faultstring></soap:Fault>"))
            End Try
        Loop
    End Sub

    Private Sub HandleRequest(context As HttpListenerContext)
        Dim urlPath As String = Uri.UnescapeDataString(context.Request.Url.AbsolutePath)
        If context.Request.HttpMethod = "GET" AndAlso urlPath.StartsWith("/MESSC/", StringComparison.OrdinalIgnoreCase) Then
            Dim file As String = FileUnder(Path.Combine(AppDir, "MESSC"), urlPath.Substring("/MESSC/".Length))
            If file IsNot Nothing AndAlso IO.File.Exists(file) Then
                Send(context, 200, If(file.EndsWith(".config", StringComparison.OrdinalIgnoreCase), "text/xml", "application/octet-stream"), IO.File.ReadAllBytes(file))
                Return
            End If
        ElseIf context.Request.HttpMethod = "POST" AndAlso urlPath.EndsWith(".asmx", StringComparison.OrdinalIgnoreCase) Then
            Dim request As New XmlDocument
            request.Load(context.Request.InputStream)
            Dim webMethod As XmlElement = request.GetElementsByTagName("Body", SoapNs)(0).SelectSingleNode("*")
            Dim result As String = WebMethods.Invoke(Path.GetFileNameWithoutExtension(urlPath), webMethod)
            Send(context, 200, "text/xml; charset=utf-8",
                 Envelope("<" & webMethod.LocalName & "Response xmlns=""" & TempuriNs & """><" & webMethod.LocalName & "Result>" & Escape(result) &
                          "</" & webMethod.LocalName & "Result></" & webMethod.LocalName & "Response>"))
            Return
        End If
        ' A GET of an .asmx path gets 404, where ASMX serves a help page.
        Send(context, 404, "text/plain", Encoding.UTF8.GetBytes("Not found: " & urlPath))
    End Sub

    ' The full path of relativePath (backslashes or slashes) under folder, or Nothing when it leads outside.
    Public Function FileUnder(folder As String, relativePath As String) As String
        Dim root As String = Path.GetFullPath(folder).TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar
        Dim full As String = Path.GetFullPath(Path.Combine(root, relativePath.Replace("\"c, Path.DirectorySeparatorChar).TrimStart(Path.DirectorySeparatorChar)))
        Return If(full.StartsWith(root, StringComparison.Ordinal), full, Nothing)
    End Function

    Public Function Escape(text As String) As String
        Return text.Replace("&", "&amp;").Replace("<", "&lt;").Replace(">", "&gt;")
    End Function

    Private Function Envelope(body As String) As Byte()
        Return Encoding.UTF8.GetBytes("<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""" & SoapNs &
                                      """ xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema""><soap:Body>" &
                                      body & "</soap:Body></soap:Envelope>")
    End Function

    Private Sub Send(context As HttpListenerContext, status As Integer, contentType As String, content As Byte())
        context.Response.StatusCode = status
        context.Response.ContentType = contentType
        context.Response.ContentLength64 = content.Length
        context.Response.OutputStream.Write(content, 0, content.Length)
        context.Response.Close()
    End Sub

End Module

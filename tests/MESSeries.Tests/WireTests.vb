Imports System.Net
Imports System.Net.Sockets
Imports System.Security
Imports System.Text
Imports MESSeries.Tests.Program

' The tests share COM_Kit's global state, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class WireTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test has its own listener, which Dispose
    ''' closes.
    ''' </summary>
    Private ReadOnly listener As New HttpListener
    ''' <summary>
    ''' Set by the listener callback on its own thread and read by the test after the call has
    ''' returned.
    ''' </summary>
    Private path, soapAction, body As String

    ' Answers one call on localhost with the given status, type and body, keeps what was sent and gives the host.
    Private Function Serve(status As Integer, contentType As String, reply As String) As String
        ' Binding to port 0 lets the system choose a free port; the probe is stopped so that
        ' HttpListener can take that port.
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        listener.Prefixes.Add("http://localhost:" & port & "/")
        listener.Start()
        ' BeginGetContext is called once, so only the first request gets an answer.
        listener.BeginGetContext(
            Sub(ar)
                Dim ctx As HttpListenerContext = listener.EndGetContext(ar)
                path = ctx.Request.Url.AbsolutePath
                soapAction = ctx.Request.Headers("SOAPAction")
                ' The body is read in full before the reply, so the test can later parse the SOAP
                ' envelope the client sent.
                body = New StreamReader(ctx.Request.InputStream).ReadToEnd()
                Dim bytes As Byte() = Encoding.UTF8.GetBytes(reply)
                ctx.Response.StatusCode = status
                ctx.Response.ContentType = contentType
                ' ContentLength64 counts UTF-8 bytes, not characters, so a reply with non-ASCII
                ' text is sent complete.
                ctx.Response.ContentLength64 = bytes.Length
                ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
                ctx.Response.Close()
            End Sub, Nothing)
        Return "localhost:" & port
    End Function

    <Fact>
    Public Sub RequestIsSentAsSoapAndTheReplyIsReadBack()
        ' The service's XML travels escaped, as the text of ChkUserSecurityResult, so
        ' invokeSrv_Session has to unwrap and unescape it before LoadXml can parse it.
        gMESWebServiceHost = Serve(200, "text/xml; charset=utf-8", "<soap:Envelope xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/""><soap:Body>" &
              "<ChkUserSecurityResponse xmlns=""http://tempuri.org/""><ChkUserSecurityResult>" & SecurityElement.Escape(
              "<response><result>success</result><returnvalue><chkusersecurity><name>username</name>" &
              "<value>Administrator</value></chkusersecurity></returnvalue></response>") &
              "</ChkUserSecurityResult></ChkUserSecurityResponse></soap:Body></soap:Envelope>")
        ' "A&B" shows that an ampersand is escaped on the way out and read back intact; the fixed
        ' time makes the sendtime check exact.
        Dim inXml As String = CombineXMLRequest(CombineXMLIdentity("PC/127.0.0.1:1", "A&B", #2026-12-15 10:00:00#),
                                                CombineXMLParameter("userno", "UserNo", "String", "A&B") &
                                                CombineXMLParameter("password", "Password", "String", PasswordEncoding("abc")))

        Dim reply As New XmlDocument
        reply.LoadXml(invokeSrv_Session("wsUSR.ChkUserSecurity", inXml))

        Assert.Equal("/wsUSR/wsUSR.asmx", path)
        Assert.Equal("""http://tempuri.org/ChkUserSecurity""", soapAction)
        Dim sent As New XmlDocument
        ' InXml holds the request as text, so its Value is parsed again as XML.
        sent.LoadXml(XDocument.Parse(body).Descendants("{http://tempuri.org/}InXml").Single().Value)
        ' The send time goes out as yyyy/MM/dd HH:mm:ss.
        Assert.Equal("2026/12/15 10:00:00", sent.SelectSingleNode("/request/identity/sendtime").InnerText)
        Assert.Equal("A&B", sent.SelectSingleNode("/request/parameter/userno/value").InnerText)
        ' The password is sent encoded; this expected value pins what PasswordEncoding gives for
        ' "abc", so any change to that encoding fails here.
        Assert.Equal("ungWv48Bz+pBQUDeXa4iI7ADYaOWF3qctBD/YfIAFa0=",
                     sent.SelectSingleNode("/request/parameter/password/value").InnerText)
        Assert.True(ChkExecutionSuccess(reply))
        Assert.Equal("Administrator", reply.SelectSingleNode("//chkusersecurity/value").InnerText)
        ' A successful reply has no exception element, and its code reads as an empty string.
        Assert.Equal("", GetExceptionCode(reply))
    End Sub

    <Fact>
    Public Sub ErrorPageAtLoginShowsItsTitleAndNotItsDetail()
        ' Answers with status 500 and an HTML page whose body holds text that must not reach the
        ' user.
        Dim host As String = Serve(500, "text/html", "<html><head><title>Runtime Error</title></head><body>SELECT * FROM pk_user</body></html>")
        Using p As New Program
            p.Run(Sub() gConfigFile.SelectSingleNode("//add[@key='Production.MesWebServiceHost']").Attributes("value").Value = host)
            LoginTests.LogInAs(p, "ADMIN", "admin")
            Dim seen As String = p.CloseMessage()
            ' The login shows the client's code 0000-202414 together with the page title, but not
            ' the page body.
            Assert.Contains("0000-202414", seen)
            Assert.Contains("Runtime Error", seen)
            Assert.DoesNotContain("pk_user", seen)
        End Using
    End Sub

    <Fact>
    Public Sub FailedReplyGivesItsCodeAndMessages()
        Dim reply As New XmlDocument
        reply.LoadXml("<response><result>fail</result><exception><code>0000-202402</code><sysmsg>Wrong password</sysmsg>" &
                      "<mesmsg>Try again</mesmsg><stack>at X</stack></exception></response>")
        ' A result other than success counts as a failure, and each getter reads its own element
        ' under exception.
        Assert.False(ChkExecutionSuccess(reply))
        Assert.Equal("0000-202402", GetExceptionCode(reply))
        Assert.Equal("Wrong password", GetExceptionSysMsg(reply))
        Assert.Equal("Try again", GetExceptionMesMsg(reply))
        Assert.Equal("at X", GetExceptionStack(reply))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closing the listener releases the port that Serve bound.
        listener.Close()
    End Sub
End Class

Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports COM_Kit

''' <summary>The login info shared with the client's other processes (LoginInfo.xml in AppRes), and auto logout.</summary>
Public Class clsClientHandler
    ''' <summary>
    ''' WriteLoginInfo, RemoveLoginInfo and ClearLoginInfo all find the file at Path.Combine(AppRes,
    ''' this name), so AppRes must be set before the file is written.
    ''' </summary>
    Private Const LoginInfoFile As String = "LoginInfo.xml"
    ''' <summary>
    ''' WithEvents makes tmrLogout_Tick follow whatever timer is assigned here, so each new timer
    ''' from StartAutoLogout gets the handler without AddHandler.
    ''' </summary>
    Private WithEvents tmrLogout As System.Windows.Forms.Timer

    Public Property AppBase As String = ""
    Public Property AppRes As String = ""
    Public Property ComputerName As String = ""
    Public Property UserNo As String = ""
    Public Property SessionID As String = ""
    Public Property MESWebServiceHost As String = ""
    Public Property CUSWebServiceHost As String = ""
    Public Property SFCWebServiceHost As String = ""
    Public Property SettingMode As String = ""
    Public Property ERPWebServiceHost As String = ""
    Public Property EnableSSL As Boolean

    Public Sub WriteLoginInfo()
        ' Each property becomes a child element with its value as text, and EnableSSL is written
        ' as true or false.
        Dim info As New XElement("LoginInfo",
                                 New XElement("AppBase", AppBase),
                                 New XElement("AppRes", AppRes),
                                 New XElement("ComputerName", ComputerName),
                                 New XElement("UserNo", UserNo),
                                 New XElement("SessionID", SessionID),
                                 New XElement("MESWebServiceHost", MESWebServiceHost),
                                 New XElement("CUSWebServiceHost", CUSWebServiceHost),
                                 New XElement("SFCWebServiceHost", SFCWebServiceHost),
                                 New XElement("SettingMode", SettingMode),
                                 New XElement("ERPWebServiceHost", ERPWebServiceHost),
                                 New XElement("EnableSSL", EnableSSL))
        ' Save overwrites any earlier file; when AppRes is empty the path is just the file name,
        ' so the file goes to the working directory.
        info.Save(Path.Combine(AppRes, LoginInfoFile))
    End Sub

    Public Sub RemoveLoginInfo()
        Dim file As String = Path.Combine(AppRes, LoginInfoFile)
        ' Because the file is deleted only when it exists, a second call, or a call before any
        ' login, does nothing.
        If IO.File.Exists(file) Then IO.File.Delete(file)
    End Sub

    ''' <summary>Deletes the login info file and empties the properties.</summary>
    Public Sub ClearLoginInfo()
        ' This has to run before AppRes is emptied, because the file's path is built from AppRes.
        RemoveLoginInfo()
        AppBase = ""
        AppRes = ""
        ComputerName = ""
        UserNo = ""
        SessionID = ""
        MESWebServiceHost = ""
        CUSWebServiceHost = ""
        SFCWebServiceHost = ""
        SettingMode = ""
        ERPWebServiceHost = ""
        EnableSSL = False
    End Sub

    ''' <summary>Clears the login info after the setting AutoLogoutMinutes (missing or 0: never).</summary>
    Public Sub StartAutoLogout()
        ' Because the timer is stopped first, each call restarts the countdown, and a setting of 0
        ' or less also cancels a countdown that is already running.
        tmrLogout?.Stop()
        ' Val reads the leading number and gives 0 for an empty value or plain text, so a missing
        ' setting turns auto logout off; a setting of 1.5 gives 90000 ms.
        Dim minutes As Double = Val(clsKit.GetAppSettings("AutoLogoutMinutes"))
        If minutes <= 0 Then Exit Sub
        ' The interval is in milliseconds, so 30 minutes gives 1,800,000; values above 35,791
        ' minutes overflow CInt and throw.
        tmrLogout = New System.Windows.Forms.Timer With {.Interval = CInt(minutes * 60000)}
        tmrLogout.Start()
    End Sub

    Private Sub tmrLogout_Tick(sender As Object, e As EventArgs) Handles tmrLogout.Tick
        ' The timer is stopped first so that the clear runs only once for each StartAutoLogout.
        tmrLogout.Stop()
        ClearLoginInfo()
    End Sub

    ''' <summary>This machine's first IPv4 address, 127.0.0.1 when it has none.</summary>
    Public Function getIpAddress() As String
        Try
            ' Addresses are checked in the order DNS returns them, and IPv6 addresses are skipped.
            For Each address As IPAddress In Dns.GetHostAddresses(Dns.GetHostName())
                If address.AddressFamily = AddressFamily.InterNetwork Then Return address.ToString()
            Next
        Catch ex As SocketException
        End Try
        ' This is reached when no IPv4 address is found or when the lookup throws a
        ' SocketException; any other exception still reaches the caller.
        Return "127.0.0.1"
    End Function

    Public Function GetProcessSessionID() As Integer
        ' This is the Windows session number of the process and has nothing to do with the
        ' SessionID property, which holds the MES session.
        Return Process.GetCurrentProcess().SessionId
    End Function
End Class

' MESServer stands in for the MES application server's web services (wsUSR, wsSYS, wsUpdateResource)
' and the ClickOnce deployment site. This file holds the web methods; they read the data file on every
' call and write it back when they change it. Replies are the MES reply XML (or base64 / xsd:dateTime text).
Module WebMethods

    ' Runs service.method with the method element of the SOAP body; returns the text of {Method}Result.
    Public Function Invoke(service As String, webMethod As XmlElement) As String
        ' Unlike ASMX, which binds each SOAP parameter to a typed argument, every argument is read
        ' as the inner text of its tempuri element, and a missing one gives an empty string
        ' instead of null.
        Select Case service & "." & webMethod.LocalName
            Case "wsUSR.ChkUserSecurity"
                Return ChkUserSecurity(ReadParameters(Argument(webMethod, "InXml")))
            Case "wsUSR.ChangePassword"
                Return ChangePassword(ReadParameters(Argument(webMethod, "InXml")))
            Case "wsUSR.GetLicenseInfo"
                Return FailReply("0000-220001", "No licence key")
            Case "wsSYS.LoadParameter"
                Return LoadParameter(ReadParameters(Argument(webMethod, "InXml")))
            Case "wsUpdateResource.GetDownLoadFileList"
                Return GetDownLoadFileList()
            Case "wsUpdateResource.GetFile"
                Return Convert.ToBase64String(File.ReadAllBytes(ResourceFile(Argument(webMethod, "FilePath"), Argument(webMethod, "FileName"))))
            Case "wsUpdateResource.GetFileLastWriteTime"
                Return XmlConvert.ToString(File.GetLastWriteTime(ResourceFile(Argument(webMethod, "FilePath"), Argument(webMethod, "FileName"))), XmlDateTimeSerializationMode.Local)
            Case "wsUpdateResource.SaveUpdateLog"
                Dim p As Dictionary(Of String, String) = ReadParameters(Argument(webMethod, "InXml"))
                File.AppendAllText(Path.Combine(AppDir, "UpdateLog.txt"),
                                   String.Format("Message: {0}, Memo: {1}, ServerName: {2}, StartTime: {3}",
                                                 Value(p, "Message"), Value(p, "Memo"), Value(p, "ServerName"), Value(p, "StartTime")) & Environment.NewLine)
                Return SuccessReply("")
        End Select
        Throw New Exception("Unknown web method " & service & "." & webMethod.LocalName)
    End Function

    Private Function ChkUserSecurity(p As Dictionary(Of String, String)) As String
        Dim data As XmlDocument = LoadData()
        Dim user As XmlElement = FindUser(data, Value(p, "UserNo"))
        Dim refused As String = CheckPassword(user, Value(p, "UserNo"), Value(p, "Password"))
        If refused IsNot Nothing Then Return refused

        Dim values As New StringBuilder
        values.Append(Pair("username", user("UserName").InnerText))
        values.Append(Pair("userlevel", user("UserLevel").InnerText))
        values.Append(Pair("sessionid", Guid.NewGuid().ToString()))
        values.Append(Pair("resetpassword", CBool(user("ResetPassword").InnerText).ToString()))
        values.Append(Pair("guard_server_check_day", (Date.Today.Subtract(DateOf(data.DocumentElement("GuardServerSyncDate").InnerText)).Days > 3).ToString()))
        Dim daysLeft As Integer = DateOf(user("PasswordChangeDate").InnerText).AddDays(CInt(Parameter(data, "ValidDays"))).Subtract(Date.Today).Days
        If daysLeft >= 0 AndAlso daysLeft <= CInt(Parameter(data, "WarningDays")) Then
            values.Append(Pair("remainchangedate", daysLeft.ToString()))
        End If
        Return SuccessReply(values.ToString())
    End Function

    Private Function ChangePassword(p As Dictionary(Of String, String)) As String
        Dim data As XmlDocument = LoadData()
        Dim user As XmlElement = FindUser(data, Value(p, "UserNo"))
        Dim refused As String = CheckPassword(user, Value(p, "UserNo"), Value(p, "OldPassword"))
        If refused IsNot Nothing Then Return refused
        user("Password").InnerText = Value(p, "NewPassword")
        user("ResetPassword").InnerText = "False"
        user("PasswordChangeDate").InnerText = Date.Today.ToString("yyyy-MM-dd")
        data.Save(DataFile)
        Return SuccessReply("")
    End Function

    Private Function LoadParameter(p As Dictionary(Of String, String)) As String
        Dim table As New DataTable("Parameter")
        table.Columns.Add("ParameterType", GetType(String))
        table.Columns.Add("ParameterNo", GetType(String))
        table.Columns.Add("ParameterValue", GetType(String))
        For Each parameter As XmlElement In LoadData().DocumentElement.SelectNodes("Parameter")
            If Matches(p, "ParameterType", parameter) AndAlso Matches(p, "ParameterNo", parameter) Then
                table.Rows.Add(parameter("ParameterType").InnerText, parameter("ParameterNo").InnerText, parameter("ParameterValue").InnerText)
            End If
        Next
        Return TableReply("loadparameter", table)
    End Function

    ' True when the request does not filter by column, or the row's column equals the filter.
    Private Function Matches(p As Dictionary(Of String, String), column As String, parameter As XmlElement) As Boolean
        Return Value(p, column) = "" OrElse String.Equals(Value(p, column), parameter(column).InnerText, StringComparison.OrdinalIgnoreCase)
    End Function

    Private Function GetDownLoadFileList() As String
        Dim table As New DataTable("FileList")
        table.Columns.Add("FileType", GetType(Integer))
        table.Columns.Add("FilePath", GetType(String))
        table.Columns.Add("FileName", GetType(String))
        table.Columns.Add("MD5Hash", GetType(String))
        table.Columns.Add("ModifyDate", GetType(Date))
        ListFolder(table, Path.Combine(AppDir, "Resource"), "")
        Return TableReply("getdownloadfilelist", table)
    End Function

    Private Sub ListFolder(table As DataTable, folder As String, filePath As String)
        For Each subFolder As String In Directory.GetDirectories(folder)
            Dim name As String = Path.GetFileName(subFolder)
            table.Rows.Add(0, filePath, name, "", Directory.GetLastWriteTime(subFolder))
            ListFolder(table, subFolder, If(filePath = "", name, filePath & "\" & name))
        Next
        For Each file As String In Directory.GetFiles(folder)
            Using md5 As MD5 = MD5.Create(), stream As FileStream = IO.File.OpenRead(file)
                table.Rows.Add(1, filePath, Path.GetFileName(file), BitConverter.ToString(md5.ComputeHash(stream)).Replace("-", "").ToLower(), IO.File.GetLastWriteTime(file))
            End Using
        Next
    End Sub

    Private Function ResourceFile(filePath As String, fileName As String) As String
        Dim file As String = FileUnder(Path.Combine(AppDir, "Resource"), filePath & "\" & fileName)
        If file Is Nothing Then Throw New Exception("Outside the resource folder: " & filePath & "\" & fileName)
        Return file
    End Function

    ' The InnerText of the web method's parameter element ("" when missing).
    Private Function Argument(webMethod As XmlElement, name As String) As String
        Dim element As XmlElement = webMethod(name, TempuriNs)
        Return If(element Is Nothing, "", element.InnerText)
    End Function

    ' The request's parameters: name (case-insensitive) -> value.
    Private Function ReadParameters(inXml As String) As Dictionary(Of String, String)
        Dim request As New XmlDocument
        request.LoadXml(inXml)
        Dim parameters As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each parameter As XmlElement In request.SelectNodes("/request/parameter/*")
            parameters(parameter("name").InnerText) = parameter("value").InnerText
        Next
        Return parameters
    End Function

    Private Function Value(p As Dictionary(Of String, String), name As String) As String
        Return If(p.ContainsKey(name), p(name), "")
    End Function

    Private Function LoadData() As XmlDocument
        Dim data As New XmlDocument
        data.Load(DataFile)
        Return data
    End Function

    Private Function FindUser(data As XmlDocument, userNo As String) As XmlElement
        For Each user As XmlElement In data.DocumentElement.SelectNodes("User")
            If String.Equals(user("UserNo").InnerText, userNo, StringComparison.OrdinalIgnoreCase) Then Return user
        Next
        Return Nothing
    End Function

    ' The fail reply for an unknown user or a wrong (encoded) password; Nothing when both are right.
    Private Function CheckPassword(user As XmlElement, userNo As String, password As String) As String
        If user Is Nothing Then Return FailReply("0000-202401", "Unknown user " & userNo)
        If user("Password").InnerText <> password Then Return FailReply("0000-202402", "Wrong password")
        Return Nothing
    End Function

    Private Function Parameter(data As XmlDocument, parameterNo As String) As String
        Return data.DocumentElement.SelectSingleNode("Parameter[ParameterType='PasswordRule' and ParameterNo='" & parameterNo & "']/ParameterValue").InnerText
    End Function

    ' A date of the data file: yyyy-MM-dd, or today-N for N days before today.
    Private Function DateOf(text As String) As Date
        If text.StartsWith("today-") Then Return Date.Today.AddDays(-CInt(text.Substring("today-".Length)))
        Return Date.ParseExact(text, "yyyy-MM-dd", CultureInfo.InvariantCulture)
    End Function

    Private Function Pair(name As String, text As String) As String
        Return "<chkusersecurity><name>" & name & "</name><value>" & Escape(text) & "</value></chkusersecurity>"
    End Function

    Private Function SuccessReply(values As String) As String
        Return "<response><result>success</result><returnvalue>" & values & "</returnvalue></response>"
    End Function

    Private Function TableReply(element As String, table As DataTable) As String
        Dim data As New DataSet
        data.Tables.Add(table)
        Dim schema As String = data.GetXmlSchema()
        If schema.StartsWith("<?xml") Then schema = schema.Substring(schema.IndexOf("?>") + 2)
        Return SuccessReply("<" & element & "><name>" & table.TableName & "</name><schema>" & schema.Trim() &
                                     "</schema><value>" & data.GetXml() & "</value></" & element & ">")
    End Function

    Private Function FailReply(code As String, message As String) As String
        Return "<response><result>fail</result><exception><code>" & code & "</code><sysmsg>" & Escape(message) &
               "</sysmsg></exception><returnvalue /></response>"
    End Function

End Module

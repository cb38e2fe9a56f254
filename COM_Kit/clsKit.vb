Imports System.Globalization
Imports System.Security
Imports System.Security.Cryptography
Imports System.Text.RegularExpressions

''' <summary>Requests, SOAP calls, replies, settings and translation for the MES client.</summary>
Public Class clsKit
#Region "Request XML"
    Public Shared Function CombineXMLIdentity(computerName As String, userNo As String, sendTime As Date) As String
        Return "<identity><computername>" & SecurityElement.Escape(computerName) & "</computername>" &
               "<userno>" & SecurityElement.Escape(userNo) & "</userno>" &
               "<sendtime>" & sendTime.ToString("yyyy/MM/dd HH:mm:ss", CultureInfo.InvariantCulture) & "</sendtime></identity>"
    End Function

    Public Shared Function CombineXMLParameter(tag As String, name As String, type As String, value As String,
                                               Optional description As String = "") As String
        Dim xml As String = "<" & tag & "><name>" & SecurityElement.Escape(name) & "</name>" &
                            "<type>" & SecurityElement.Escape(type) & "</type>" &
                            "<value>" & SecurityElement.Escape(value) & "</value>"
        If Not String.IsNullOrEmpty(description) Then
            xml &= "<description>" & SecurityElement.Escape(description) & "</description>"
        End If
        Return xml & "</" & tag & ">"
    End Function

    Public Shared Function CombineXMLRequest(identity As String, parameters As String) As String
        Return "<request>" & identity & "<parameter>" & parameters & "</parameter></request>"
    End Function

    ''' <summary>A value made ready for a request: Nothing becomes "", the rest is trimmed.</summary>
    Public Shared Function CInput(value As String) As String
        If value Is Nothing Then Return ""
        Return value.Trim()
    End Function
#End Region

#Region "Web service call"
    ''' <summary>Calls "service.Method" on the MES host through clsWebService and returns the reply XML.
    ''' What the call throws reaches the caller as it is. The flag is the callers' third argument and is not used.</summary>
    Public Shared Function InvokeSrv(functionName As String, InXml As String, flag As Boolean) As String
        Dim parts() As String = functionName.Split("."c)
        Dim service As String = parts(0)
        Using client As New clsWebService
            client.Url = If(clsGlobalVariables.gEnableSSL, "https://", "http://") &
                         clsGlobalVariables.gMESWebServiceHost & "/" & service & "/" & service & ".asmx"
            Select Case parts(1)
                Case "ChkUserSecurity" : Return client.ChkUserSecurity(InXml)
                Case "GetLicenseInfo" : Return client.GetLicenseInfo(InXml)
                Case "ChangePassword" : Return client.ChangePassword(InXml)
                Case "LoadParameter" : Return client.LoadParameter(InXml)
            End Select
        End Using
        Return Nothing
    End Function

    Public Shared Function invokeSrv_Session(functionName As String, InXml As String) As String
        Return InvokeSrv(functionName, InXml, False)
    End Function
#End Region

#Region "Reply XML"
    Public Shared Function ChkExecutionSuccess(doc As XmlDocument) As Boolean
        Return ReadNode(doc, "/response/result") = "success"
    End Function

    Public Shared Function GetExceptionCode(doc As XmlDocument) As String
        Return ReadNode(doc, "/response/exception/code")
    End Function

    Public Shared Function GetExceptionSysMsg(doc As XmlDocument) As String
        Return ReadNode(doc, "/response/exception/sysmsg")
    End Function

    Public Shared Function GetExceptionMesMsg(doc As XmlDocument) As String
        Return ReadNode(doc, "/response/exception/mesmsg")
    End Function

    Public Shared Function GetExceptionStack(doc As XmlDocument) As String
        Return ReadNode(doc, "/response/exception/stack")
    End Function

    Private Shared Function ReadNode(doc As XmlDocument, xpath As String) As String
        Dim node As XmlNode = doc.SelectSingleNode(xpath)
        Return If(node Is Nothing, "", node.InnerText)
    End Function
#End Region

#Region "Misc"
    ''' <summary>Base64 of the SHA-256 of the password's UTF-8 bytes.</summary>
    Public Shared Function PasswordEncoding(password As String) As String
        Using sha As SHA256 = SHA256.Create()
            Return Convert.ToBase64String(sha.ComputeHash(Encoding.UTF8.GetBytes(password)))
        End Using
    End Function

    ''' <summary>The appSettings value of "{gSettingMode}.{key}" in gConfigFile, "" where there is none.</summary>
    Public Shared Function GetAppSettings(key As String) As String
        Dim fullKey As String = clsGlobalVariables.gSettingMode & "." & key
        For Each node As XmlNode In clsGlobalVariables.gConfigFile.SelectNodes("/configuration/appSettings/add")
            If node.Attributes("key") IsNot Nothing AndAlso node.Attributes("key").Value = fullKey Then
                Return If(node.Attributes("value") Is Nothing, "", node.Attributes("value").Value)
            End If
        Next
        Return ""
    End Function

    Public Shared Function GetNow() As Date
        Return Now
    End Function
#End Region

#Region "Translation"
    ''' <summary>The key's translation in that language, the key itself where there is none.</summary>
    Public Shared Function ChgTranslateName(key As String, language As String) As String
        Dim translation As String = Nothing
        If ResourceFileHandler.GetDictionary(language).TryGetValue(key, translation) Then Return translation
        Return key
    End Function

    ''' <summary>Each [%key%] replaced by its translation in the language (the current one where none is given).</summary>
    Public Shared Function ChgTranslateName_Content(text As String, Optional language As String = Nothing) As String
        Dim translateInto As String = If(language, clsGlobalVariables.gLanguageMode)
        Return Regex.Replace(text, "\[%(.*?)%\]", Function(m) ChgTranslateName(m.Groups(1).Value, translateInto))
    End Function

    ''' <summary>The code's message template with the translated text at {0}; the translated text where the code has none.</summary>
    Public Shared Function ChgTranslateName_Msg(code As String, text As String, Optional language As String = Nothing) As String
        Dim translateInto As String = If(language, clsGlobalVariables.gLanguageMode)
        Dim content As String = ChgTranslateName_Content(text, translateInto)
        Dim template As String = ChgTranslateName(code, translateInto)
        If template = code Then Return content
        Return String.Format(template, content)
    End Function

    ''' <summary>Sets the captions of the form ("{FormName}") and its controls ("{FormName}.{ControlName}") that the language has.</summary>
    Public Shared Sub ExeChangeResource(form As Form, language As String)
        Dim dict As Dictionary(Of String, String) = ResourceFileHandler.GetDictionary(language)
        If dict.ContainsKey(form.Name) Then form.Text = dict(form.Name)
        ChangeControls(form.Name, form.Controls, dict)
    End Sub

    Private Shared Sub ChangeControls(formName As String, controls As Control.ControlCollection, dict As Dictionary(Of String, String))
        For Each ctl As Control In controls
            Dim key As String = formName & "." & ctl.Name
            If dict.ContainsKey(key) Then ctl.Text = dict(key)
            ChangeControls(formName, ctl.Controls, dict)
        Next
    End Sub
#End Region
End Class

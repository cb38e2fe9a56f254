''' <summary>The session's shared state, set by the login window and read by every part.</summary>
Public Class clsGlobalVariables
    ''' <summary>
    ''' Folder that ResourceFileHandler reads the language files {language}.txt from.
    ''' </summary>
    Public Shared gAppPath As String = ""
    Public Shared gConfigFileFullName As String = ""
    Public Shared gConfigFile As New XmlDocument
    ''' <summary>
    ''' Language that ChgTranslateName_Content and ChgTranslateName_Msg use when the caller passes
    ''' none.
    ''' </summary>
    Public Shared gLanguageMode As String = ""
    ''' <summary>
    ''' Prefix of every key that GetAppSettings looks up in gConfigFile: with mode PRD,
    ''' AutoLogoutMinutes is read from the entry PRD.AutoLogoutMinutes.
    ''' </summary>
    Public Shared gSettingMode As String = ""
    ''' <summary>
    ''' InvokeSrv builds every call's address as http(s)://{host}/{service}/{service}.asmx from this
    ''' host, and gEnableSSL chooses https.
    ''' </summary>
    Public Shared gMESWebServiceHost As String = ""
    Public Shared gCUSWebServiceHost As String = ""
    Public Shared gSFCWebServiceHost As String = ""
    Public Shared gERPWebServiceHost As String = ""
    Public Shared gRTDWebServiceHost As String = ""
    Public Shared gEnableSSL As Boolean = False
    Public Shared gComputerName As String = ""
    Public Shared gUserNo As String = ""
    Public Shared gPassword As String = ""
    Public Shared gUserName As String = ""
    Public Shared gUserLevel As String = ""
    Public Shared gSessionID As String = ""
    Public Shared gEnterpriseNo As String = ""
    Public Shared gReturnKeyValue As String = ""
    Public Shared gEnableStyle As Boolean = False
End Class

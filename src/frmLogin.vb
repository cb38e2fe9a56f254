Imports System
Imports System.Data
Imports System.IO
Imports System.Xml
Imports System.Threading
Imports System.Windows.Forms
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Globalization
Imports System.Security.Cryptography
Imports System.Net
Imports COM_Kit
Imports COM_Kit.clsKit
Imports COM_Kit.clsGlobalVariables
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Web
Imports System.Collections.Concurrent
Imports iMESClientHandler.clsClientHandler
Imports iMESExceptionManager
Imports System.ComponentModel
Imports VB = Microsoft.VisualBasic
''' <summary>
''' Login form that also serves as the application's main form. On load it works out where
''' configuration and resources live: a local install, or a ClickOnce web base. It then syncs
''' resource files from the update service, fills the language and environment lists from the
''' config, and installs any missing fonts. On login it authenticates through the user web service
''' and publishes the session data to globals and the client handler. It then opens the main form
''' and stays alive but hidden.
''' </summary>
Public Class frmLogin
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Client-side session holder. The load handler gives it the resource folder and calls
    ''' RemoveLoginInfo. A successful login fills hosts, user and session and then calls
    ''' WriteLoginInfo. A failed login calls ClearLoginInfo.
    ''' </summary>
    Public ClientHandler As New iMESClientHandler.clsClientHandler

#Region "Variables Declare"
    ''' <summary>
    ''' Request and response buffers reused by every web-service call in this form. Each call
    ''' overwrites them, so their contents only mean something right after the call that set them.
    ''' </summary>
    Dim InXml As String
    Dim OutXml As String
    Dim strIdentity As String
    Dim strParameter As String
    Dim tmpStringReader As StringReader
    Dim XmlData, XmlSchema As String
    ''' <summary>
    ''' Holds the parameter tables returned by wsSYS.LoadParameter. Callers remove a table by its
    ''' returned name before reading again, so a second load does not clash with the schema added by
    ''' the first.
    ''' </summary>
    Dim dsTemp As New DataSet

    Dim strPara As String
    Dim drSel() As DataRow
    ''' <summary>
    ''' Filled by funLoadPasswordRule from the WrongNum password-rule row. It is left unchanged when
    ''' no such row comes back.
    ''' </summary>
    Dim strWrongNum As String
    Dim bChangeDate As Boolean = False
    ''' <summary>
    ''' Set from the "resetpassword" value of the login response. When True, the change-password
    ''' dialog runs before the main form opens.
    ''' </summary>
    Dim blnResetPassword As Boolean = False
    ''' <summary>
    ''' Set from the "guard_server_check_day" value of the login response. When True, a warning is
    ''' shown after a successful login.
    ''' </summary>
    Dim blnguard_server_check_day As Boolean = False
    Private xmlList As XmlNodeList
    ''' <summary>
    ''' Starts as the local base directory. Under ClickOnce it becomes the web base, which is the
    ''' deployment URI with "/ClickOnce/MESSeries.application" removed. ClientHandler.AppBase is
    ''' given this value at login.
    ''' </summary>
    Dim strAppBase As String = System.AppDomain.CurrentDomain.BaseDirectory
    ''' <summary>
    ''' Folder searched for the LoginTitle image and handed to ClientHandler.AppRes. Under ClickOnce
    ''' it is replaced by the APPDATA resource folder, without a trailing backslash.
    ''' </summary>
    Dim strAppRes As String = Application.StartupPath
    ''' <summary>
    ''' The same APPDATA resource folder but with a trailing backslash. File names such as the
    ''' update log can therefore be appended directly.
    ''' </summary>
    Dim strAppResFolder As String = System.Environment.GetEnvironmentVariable("APPDATA") & "\zalriLor\MESSeries\"

    '2017/03/06 add auto update
    Private autoUpdateResource As Boolean = False
    ''' <summary>
    ''' Update-service proxy. Under ClickOnce its Url is replaced from the config setting during
    ''' load, before the first file-list or download call.
    ''' </summary>
    Private wsUpdateResource As New Global.MESSeries.wsUpdateResource.wsUpdateResource
    ''' <summary>
    ''' Name of the parameter table last loaded by funLoadSYSParameter. It is kept so the next call
    ''' can drop that table from dsTemp first.
    ''' </summary>
    Dim tblSYSPara As String = String.Empty
    ''' <summary>
    ''' Full ClickOnce activation or update URI. ClearCacheAndDownLoadFiles passes it on to locate
    ''' the local assembly cache.
    ''' </summary>
    Dim strClickOnceUri As String = ""
    ''' <summary>
    ''' Running text log for resource sync and assembly cleanup. It is not cleared anywhere in this
    ''' form, so every WriteTextLog call writes everything gathered so far.
    ''' </summary>
    Private sbResourceFileCheck As New System.Text.StringBuilder
    ''' <summary>
    ''' File name of the daily update log, created under strAppResFolder.
    ''' </summary>
    Dim strUpdResLogFileName As String = "MESUpdRESFile.log"
    Private strUpdResMsg As String = ""

    ''' <summary>
    ''' Set by GetQueryString when the activation query carries both id and password. The Shown
    ''' handler then logs in without user input.
    ''' </summary>
    Private bOutsideLogin As Boolean = False
#End Region

    ''' <summary>
    ''' Font table described in InitFont. Each row names a font, its file relative to gAppPath, the
    ''' language it serves and the style resource for that language.
    ''' </summary>
    Dim dtFont As New DataTable
    ''' <summary>
    ''' The constructor order matters: the designer controls exist first, then dtFont gets its
    ''' columns, then the default embedded style is loaded. ChangeIsl later replaces that style per
    ''' language.
    ''' </summary>
    Public Sub New()

        InitializeComponent()

        ' Must run before Load, which reads dtFont rows and columns by name.
        InitFont()
        'Infragistics 樣式
        Using fs As New MemoryStream(My.Resources.iMES)
            ' The style is read from an in-memory copy of the embedded resource bytes, and the
            ' stream is disposed once StyleManager has loaded it.
            Infragistics.Win.AppStyling.StyleManager.Load(fs)
        End Using

    End Sub
    ''' <summary>
    ''' STAThread is required for Windows Forms, which needs a single-threaded apartment for OLE
    ''' features such as the clipboard and drag and drop.
    ''' </summary>
    <STAThread()>
    Public Shared Sub Main()

        ' Runs the default login form instance as the application's main form. Closing it ends the
        ' program, which is why a successful login hides this form instead of closing it.
        Application.Run(My.Forms.frmLogin)

    End Sub
#Region "Form Event"

    ''' <summary>
    ''' Returns focus to the user-number box each time the form is activated, including when it
    ''' comes back from a dialog.
    ''' </summary>
    Private Sub frmLogin_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated

        txtUserNo.Focus()

    End Sub

    ''' <summary>
    ''' Startup sequence: culture, app path, config (remote or local), resource sync, login image,
    ''' language and environment lists, font installation, client-handler reset, then the title. Any
    ''' exception thrown by these steps is shown once by the outer handler, and the form stays open.
    ''' </summary>
    Private Sub frmLogin_Load(ByVal sender As Object,
                              ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim QueryParam As System.Collections.Specialized.NameValueCollection = Nothing
            btnClearCache.Visible = False

            ' The culture is fixed to en-US on the UI thread. Format strings such as "yyyy/MM/dd"
            ' then produce slashes, and the CDate calls in CheckLicenseInfo parse those strings
            ' back the same way.
            Dim oCurrentThread As Thread = Thread.CurrentThread
            'Setting the Current Culture to US
            oCurrentThread.CurrentCulture = System.Globalization.CultureInfo.CreateSpecificCulture("en-US")

            ' ClickOnce installs keep fonts and resources under APPDATA\zalriLor\MESSeries. A
            ' local install uses the executable's folder.
            If System.Deployment.Application.ApplicationDeployment.IsNetworkDeployed Then
                COM_Kit.clsGlobalVariables.gAppPath = System.Environment.GetEnvironmentVariable("APPDATA") & "\zalriLor\MESSeries"
            Else
                COM_Kit.clsGlobalVariables.gAppPath = Application.StartupPath
            End If
            'Set windows icon.
            Me.Icon = My.Resources.App
            'Load parameter about login form from configure file.
            If System.Deployment.Application.ApplicationDeployment.IsNetworkDeployed Then
                ' IIf evaluates both branches and returns Object, which is converted to Uri here.
                ' ActivationUri is used when present, otherwise UpdateLocation.
                Dim ad As System.Uri = IIf(System.Deployment.Application.ApplicationDeployment.CurrentDeployment.ActivationUri Is Nothing, System.Deployment.Application.ApplicationDeployment.CurrentDeployment.UpdateLocation, System.Deployment.Application.ApplicationDeployment.CurrentDeployment.ActivationUri)
                strClickOnceUri = ad.ToString
                ' For example, "<base>/ClickOnce/MESSeries.application" becomes "<base>", so the
                ' config below is read from "<base>/MESSeries.exe.config" on the web server.
                strAppBase = ad.ToString.Replace("/ClickOnce/MESSeries.application", "")
                COM_Kit.clsGlobalVariables.gConfigFileFullName = strAppBase & "/MESSeries.exe.config"
                ' First entry of the resource-sync log. It records the resolved web base, the
                ' local resource folder and the deployment URI.
                strUpdResMsg = Now.ToString("yyyy/MM/dd HH:mm:ss") &
                               ", Application initial" & vbCrLf &
                               "AppBase Directory: " & strAppBase & vbCrLf &
                               "AppRes Directory: " & strAppResFolder & vbCrLf &
                               "ClickOnce Uri: " & strClickOnceUri
                sbResourceFileCheck.AppendLine(strUpdResMsg)

                Try
                    ' Loading from an HTTP path can raise WebException when the server refuses to
                    ' serve .config files. That case gets an extra hint about IIS permissions.
                    COM_Kit.clsGlobalVariables.gConfigFile.Load(COM_Kit.clsGlobalVariables.gConfigFileFullName)
                Catch WebEx As WebException
                    MessageBox.Show(WebEx.Message & vbCrLf & "如是使用Windows Server 2008之後版本，請檢查IIS中附檔名.config的存取權限是否開啟！")
                    Me.Close()
                Catch ex As Exception
                    Throw ex
                End Try

                ' Looks through the application settings of the remote config for the
                ' update-service URL. Only the first matching setting is applied.
                xmlList = COM_Kit.clsGlobalVariables.gConfigFile.SelectNodes("//applicationSettings/MESSeries.My.MySettings/setting")
                For intPos As Integer = 0 To xmlList.Count - 1
                    ' Attributes.Item takes an integer index, so the string "0" is converted to 0
                    ' and the setting's first attribute is compared with the setting name.
                    If xmlList.Item(intPos).Attributes.Item("0").Value = "MESSeries_wsUpdateResource_wsUpdateResource" Then
                        Me.wsUpdateResource.Url = Me.xmlList.Item(intPos).InnerText
                        ' Lets the proxy accept compressed responses from the update service.
                        Me.wsUpdateResource.EnableDecompression = True
                        Exit For
                    End If
                Next
                ' Marks this sync as automatic. SaveUpdateLog receives "automatic" instead of
                ' "manual" as its memo.
                autoUpdateResource = True

                strAppRes = System.Environment.GetEnvironmentVariable("APPDATA") & "\zalriLor\MESSeries"
                ' Runs before the LoginTitle image is loaded and before the language setup. A
                ' freshly downloaded image and resource files are therefore the ones used below.
                funAutoUpdateResource_Md5()

            Else
                ' For a local install the config sits next to the executable, with ".config"
                ' appended to the full executable path.
                COM_Kit.clsGlobalVariables.gConfigFileFullName = Application.ExecutablePath & ".config"
                '2016/6/6 增加結構化例外處理
                Try
                    COM_Kit.clsGlobalVariables.gConfigFile.Load(COM_Kit.clsGlobalVariables.gConfigFileFullName)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Me.Close()
                    Exit Sub
                End Try
            End If

            Try
                ' Only the first LoginTitle file found (jpg, png or bmp) is shown. Errors such as
                ' a missing folder are ignored, leaving the designer image.
                For Each myFile As String In My.Computer.FileSystem.GetFiles(strAppRes, FileIO.SearchOption.SearchTopLevelOnly, "LoginTitle.jpg", "LoginTitle.png", "LoginTitle.bmp")
                    PictureBox1.Load(myFile)
                    Exit For
                Next
            Catch ex As Exception

            End Try

            'Load item into combobox of language mode.
            funGetLoginSetting()
            ' Falls back to English when neither the language list nor appSettings gave a
            ' language.
            If gLanguageMode = "" Then
                gLanguageMode = "en"
            End If
            '2015/10/02 增加錯誤訊息檔案多語系
            ExceptionManager.LanguageMode = gLanguageMode

            '安裝字型
            Dim needRestartApp As Boolean = False

            Dim fontNameListTemp As New List(Of String)
            Dim returnValue As String = 0
            Dim strArguments As String = ""
            Dim errorMsg As String = ""

            ' Collects every font in dtFont that is not installed. The example below uses two
            ' missing fonts A and B, with files a.ttf and b.ttf.
            For Each dr As DataRow In dtFont.Rows
                If Not ChkFontExists(dr("FontName").ToString) Then
                    If Not String.IsNullOrEmpty(strArguments) Then
                        strArguments &= " "
                    End If
                    ' For A and B the arguments become "<gAppPath>\a.ttf" "<gAppPath>\b.ttf".
                    ' fontNameListTemp holds A and B at the same positions.
                    strArguments &= String.Format("""{0}""", Path.Combine(COM_Kit.clsGlobalVariables.gAppPath, dr("FileName").ToString))
                    fontNameListTemp.Add(dr("FontName").ToString)
                End If
            Next

            If Not String.IsNullOrEmpty(strArguments) Then
                ' The installer's exit code comes back as text. "-2" also covers the case where
                ' the process could not be started at all.
                returnValue = InstallFont_UseProcess(strArguments)
                If returnValue = "-1" OrElse returnValue = "-2" Then
                    ExceptionManager.iMESMsgBoxShowDialog(COM_Kit.clsKit.ChgTranslateName_Content(String.Format("{0},{1}", "[%font install failed%]", returnValue)), MsgBoxStyle.Exclamation)
                Else
                    ' Assumes a restart is needed. A failure reported for any individual font
                    ' below turns this back off.
                    needRestartApp = True
                    Try
                        Dim returnValueList As New List(Of String)
                        ' Each digit of the exit code is matched to the font at the same index.
                        ' For "10", A succeeded and B failed, so only B is named in errorMsg.
                        For i = 0 To returnValue.Length - 1
                            returnValueList.Add(returnValue(i))
                        Next

                        For index = 0 To returnValueList.Count - 1
                            If returnValueList(index) <> "1" Then
                                errorMsg &= COM_Kit.clsKit.ChgTranslateName_Content(String.Format("{0} {1},{2}", fontNameListTemp(index), "[%font install failed%]", returnValueList(index)))
                                If index <> returnValueList.Count - 1 Then
                                    errorMsg &= vbCrLf
                                End If
                            End If
                        Next
                    Catch ex As Exception
                        ExceptionManager.iMESShowDialog("0000-899999", ex.Message, ex.StackTrace, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End Try
                    ' Any per-font failure is reported instead of the restart prompt, and the form
                    ' stays open.
                    If Not String.IsNullOrEmpty(errorMsg) Then
                        needRestartApp = False
                        ExceptionManager.iMESMsgBoxShowDialog(errorMsg, MsgBoxStyle.Exclamation)
                    End If
                End If

            End If

            ' Newly installed fonts only take effect after a restart, so the user is told and the
            ' login form is closed.
            If needRestartApp Then
                ExceptionManager.iMESMsgBoxShowDialog(COM_Kit.clsKit.ChgTranslateName_Content("[%Font installation is complete%] [%please restart the application%]"), MsgBoxStyle.Information)
                [Close]()
            End If
            ClientHandler.AppRes = strAppRes
            ' Clears any login information left from an earlier session before anyone logs in.
            ClientHandler.RemoveLoginInfo()
            ShowVersion()

        Catch ex As Exception
            ExceptionManager.iMESShowDialog("0000-899999",
                                       ex.Message,
                                       ex.StackTrace,
                                       MessageBoxButtons.OK,
                                       MessageBoxIcon.Exclamation)
            Exit Sub
        End Try



    End Sub

    ''' <summary>
    ''' Shown fires once, after Load has finished, so an automatic login only starts once
    ''' configuration and lists are ready. btnLogin_Click does not use its sender or e, so Nothing
    ''' is passed.
    ''' </summary>
    Private Sub frmLogin_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        If bOutsideLogin Then
            btnLogin_Click(Nothing, Nothing)
        End If

    End Sub
#End Region

#Region "Button Event"
    ''' <summary>
    ''' Validates input and resolves the environment's service hosts. It then authenticates through
    ''' wsUSR.ChkUserSecurity, reads the session values, publishes them to ClientHandler and opens
    ''' the main form. Any exception clears the login info and shows a dialog.
    ''' </summary>
    Private Sub btnLogin_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLogin.Click
        '2007/12/4 增加驗證密碼機制
        Dim returnXml As XmlDocument


        'Check user no and password entered by user.
        If txtUserNo.Text = "" Then
            ExceptionManager.iMESMsgBoxShowDialog(ChgTranslateName_Msg("0000-200001", "[%UserNo%]"), MsgBoxStyle.Exclamation, Me.Text)
            txtUserNo.Focus()
            Exit Sub
        Else
            ' User numbers are compared in upper case with surrounding spaces removed. For
            ' example, " abc " becomes "ABC" before it is sent.
            txtUserNo.Text = Trim(txtUserNo.Text.ToUpper)
        End If

        If txtPassword.Text = "" Then
            ExceptionManager.iMESMsgBoxShowDialog(ChgTranslateName_Msg("0000-200001", "[%Password%]"), MsgBoxStyle.Exclamation, Me.Text)
            txtPassword.Focus()
            Exit Sub
        End If

        'Check setting mode has been chosen by user or not.
        If cboEnvironment.Value = "" Then
            ExceptionManager.iMESMsgBoxShowDialog(ChgTranslateName_Msg("0000-200001", "[%Please choose the run environment%]"), MsgBoxStyle.Exclamation, Me.Text)
            cboEnvironment.Focus()
            Exit Sub
        Else
            ' The environment is resolved again at login time, so the hosts match the environment
            ' chosen even if no ValueChanged event fired.
            gSettingMode = cboEnvironment.Value
            gMESWebServiceHost = GetAppSettings("MesWebServiceHost")
            gCUSWebServiceHost = GetAppSettings("CusWebServiceHost")
            gSFCWebServiceHost = GetAppSettings("SFCWebServiceHost")
            gERPWebServiceHost = GetAppSettings("ERPWebServiceHost")
            gRTDWebServiceHost = GetAppSettings("RtdWebServiceHost")
            ' This handler only ever sets gEnableSSL to True; it never sets it back to False.
            If GetAppSettings("EnableSSL").ToUpper = "TRUE" Then
                gEnableSSL = True
            End If

        End If

        ' The chosen language is applied before the call, so any server messages are translated
        ' into it.
        gLanguageMode = cboLanguageMode.Value

        Cursor.Current = Cursors.WaitCursor

        returnXml = New XmlDocument
        Try
            '2008/9/19 Add gComputerName
            gComputerName = SystemInformation.ComputerName & "/" & ClientHandler.getIpAddress() & ":" & ClientHandler.GetProcessSessionID.ToString()
            strIdentity = CombineXMLIdentity(gComputerName, txtUserNo.Text, Now)

            '增加 txtUserNo.Text.ToUpper 以排除帳號不可區分大小寫的問題
            strParameter = CombineXMLParameter("userno", "UserNo", "String", txtUserNo.Text.ToUpper)
            ' The password is passed through PasswordEncoding before it is put into the request.
            strParameter &= CombineXMLParameter("password", "Password", "String", PasswordEncoding(txtPassword.Text))
            InXml = CombineXMLRequest(strIdentity, strParameter)

            ' Uses the session-aware invoke for this call. Every later call in this form goes
            ' through InvokeSrv.
            OutXml = invokeSrv_Session("wsUSR.ChkUserSecurity", InXml)

            returnXml.LoadXml(OutXml)
            'Load initial password setting.
            funLoadPasswordRule()
            'Check if user account information is valid or not
            If ChkExecutionSuccess(returnXml) Then

                '2009/06/24 新增當第一次登入時，要求使用者必須變更密碼
                gUserNo = txtUserNo.Text
                ' Keeps the unencoded password as entered in a global, for code outside this form.
                gPassword = txtPassword.Text

                ' The response holds name/value pairs under returnvalue/chkusersecurity. Unknown
                ' names are ignored, and each known name simply overwrites its global.
                Dim NodeList As XmlNodeList = returnXml.GetElementsByTagName("returnvalue").Item(0).SelectNodes("chkusersecurity")
                For nRow As Integer = 0 To NodeList.Count - 1
                    Select Case NodeList(nRow).SelectNodes("name").Item(0).InnerXml
                        Case "username"
                            gUserName = NodeList(nRow).SelectNodes("value").Item(0).InnerXml

                        Case "userlevel"
                            gUserLevel = NodeList(nRow).SelectNodes("value").Item(0).InnerXml

                        Case "sessionid"
                            gSessionID = NodeList(nRow).SelectNodes("value").Item(0).InnerXml

                        Case "resetpassword"
                            ' The string value is converted to Boolean by VB, so it must be a form
                            ' such as "True", "False" or a number. Any other text throws and ends
                            ' up in the catch below.
                            blnResetPassword = NodeList(nRow).SelectNodes("value").Item(0).InnerXml
                        Case "guard_server_check_day"
                            blnguard_server_check_day = NodeList(nRow).SelectNodes("value").Item(0).InnerXml
                        Case "remainchangedate"
                            ' Shown once for each remainchangedate entry, with the server's day
                            ' count placed inside the translated text.
                            ExceptionManager.iMESMsgBoxShowDialog(ChgTranslateName_Msg("0000-202423", "[%PASSWORD%] [%besides%]" & NodeList(nRow).SelectNodes("value").Item(0).InnerXml & " [%Days%] [%expire%],[%Please change your password immediately. Expired accounts will no longer be usable.%]"), MsgBoxStyle.Exclamation, Me.Text)
                    End Select

                Next

                '2020/11 增加GuardServer 無作用時天數，並提醒語系檔 Begin
                If blnguard_server_check_day Then
                    ExceptionManager.iMESMsgBoxShowDialog(COM_Kit.clsKit.ChgTranslateName_Msg("0000-130002", "[%GuardServer has not been synchronized for more than 3 days%] "), MsgBoxStyle.Exclamation, Nothing)
                End If
                '2020/11 增加GuardServer 無作用時天數，並提醒語系檔 End

                gEnterpriseNo = funGetEnterpriseNo()
                ' The change-password dialog reads this. An empty value after that dialog is
                ' treated below as a password change that did not happen.
                gReturnKeyValue = gUserNo

                'Call EnableStyleSheet in order to load theme.
                gEnableStyle = True
                'Call WriteLoginInfo to enable all of process (wpf browser)  to refresh login info before startup wpf main page.
                ClientHandler.AppBase = strAppBase
                ClientHandler.AppRes = strAppRes
                ClientHandler.ComputerName = gComputerName
                ClientHandler.UserNo = gUserNo
                ClientHandler.SessionID = gSessionID
                ClientHandler.MESWebServiceHost = gMESWebServiceHost
                ClientHandler.CUSWebServiceHost = gCUSWebServiceHost
                '2013/02/18 for SFC WS
                ClientHandler.SFCWebServiceHost = gSFCWebServiceHost
                ClientHandler.SettingMode = gSettingMode
                '2015/03/02 for ERP
                ClientHandler.ERPWebServiceHost = gERPWebServiceHost
                ClientHandler.EnableSSL = gEnableSSL
                ' Called only after every property above is set, so the written login info is
                ' complete for other processes.
                ClientHandler.WriteLoginInfo()
                'set logout minutes
                ClientHandler.StartAutoLogout()
                '2016/12/9 增加License Info判斷/顯示
                CheckLicenseInfo()

                '2007/9/11 配合新的密碼認證機制
                '判定是否第一次登入後，要求輸入新密碼

                '2009/06/24 新增當第一次登入時，要求使用者必須變更密碼
                Dim bolIsChangePwd As Boolean = True

                ' A server-forced reset shows the change-password form modally. The main form only
                ' opens if that form leaves gReturnKeyValue non-empty.
                If blnResetPassword = True Then
                    ExceptionManager.iMESMsgBoxShowDialog(ChgTranslateName_Msg("0000-003000", "[%CHANGEPASSWORDFIRSTTIMELOGIN%]"), MsgBoxStyle.Exclamation, Me.Text)
                    Try

                        Dim _dll As System.Reflection.Assembly
                        Dim _f As System.Windows.Forms.Form
                        ' This local shadows the field of the same name, so resolving the base
                        ' here does not change strAppBase.
                        Dim strAppBase As String = System.AppDomain.CurrentDomain.BaseDirectory
                        If System.Deployment.Application.ApplicationDeployment.IsNetworkDeployed Then
                            Dim ad As System.Uri = IIf(System.Deployment.Application.ApplicationDeployment.CurrentDeployment.ActivationUri Is Nothing, System.Deployment.Application.ApplicationDeployment.CurrentDeployment.UpdateLocation, System.Deployment.Application.ApplicationDeployment.CurrentDeployment.ActivationUri)
                            strAppBase = ad.ToString.Replace("/ClickOnce/MESSeries.application", "")
                        End If
                        _dll = System.Reflection.Assembly.LoadFrom(strAppBase & "/UR_ChangePassword.dll")
                        ' The form type is looked up as "<assembly name>.frmChangePassword". If
                        ' CreateInstance returns Nothing, the dialog is skipped.
                        _f = CType(_dll.CreateInstance(_dll.GetName().Name + ".frmChangePassword"), System.Windows.Forms.Form)
                        If _f Is Nothing Then
                            ExceptionManager.iMESMsgBoxShowDialog(COM_Kit.clsKit.ChgTranslateName_Msg("0000-200003", "[%Form%]: frmChangePassword [%is not exist%]"), MsgBoxStyle.Exclamation, Me.Text)
                            GoTo ERROR_CHPWD
                        End If
                        _f.WindowState = FormWindowState.Normal
                        _f.StartPosition = FormStartPosition.CenterScreen
                        _f.Icon = My.Resources.App
                        _f.ShowDialog()
                        _f.Dispose()

                        ' The change-password form signals a cancelled or failed change by
                        ' clearing gReturnKeyValue. The user then stays on the login form.
                        If gReturnKeyValue = "" Then
                            bolIsChangePwd = False
                        End If

ERROR_CHPWD:


                    Catch exc As Exception

                        bolIsChangePwd = False
                        ExceptionManager.iMESMsgBoxShowDialog(exc.Message, MsgBoxStyle.Information)

                    End Try
                End If

                If bolIsChangePwd Then

                    '2020/03/14 背景刪除多執行緒動作，以便優化功能 Begin
                    ThreadPool.QueueUserWorkItem(AddressOf funDeleteAssembly, Nothing)
                    '2020/03/14 背景刪除多執行緒動作，以便優化功能 End

                    Dim m_Main As New frmMain
                    m_Main.Icon = My.Resources.App
                    ' Status-bar panels 0, 1 and 4 show the user, the environment and the login
                    ' time. Panel 4's Tag keeps the raw time without the translated label.
                    m_Main.UltraStatusBar1.Panels(0).Text = COM_Kit.clsKit.ChgTranslateName_Content("[%UserNo%] : ") & COM_Kit.clsGlobalVariables.gUserNo
                    m_Main.UltraStatusBar1.Panels(1).Text = COM_Kit.clsKit.ChgTranslateName_Content("[%Environment%] : ") & COM_Kit.clsGlobalVariables.gSettingMode
                    m_Main.UltraStatusBar1.Panels(4).Text = COM_Kit.clsKit.ChgTranslateName_Content("[%LoginTime%] : ") & Now.ToString("yyyy/MM/dd HH:mm")
                    m_Main.UltraStatusBar1.Panels(4).Tag = Now.ToString("yyyy/MM/dd HH:mm")
                    '2017/01/06 增加顯示主機名稱
                    m_Main.Logo2 = Me.cboEnvironment.Text

                    ' The login form is hidden, not closed, because it is the form passed to
                    ' Application.Run. Closing it would end the application.
                    m_Main.Show()
                    Me.Hide()

                End If
            Else
                ' A rejected login shows the server's exception code, message and stack, then
                ' returns focus to the user number.
                ExceptionManager.iMESShowDialog(GetExceptionCode(returnXml),
                                   GetExceptionSysMsg(returnXml),
                                   GetExceptionStack(returnXml),
                                   MessageBoxButtons.OK,
                                   MessageBoxIcon.Exclamation)
                txtUserNo.Focus()
            End If

            'Begin 2007/7/2 for 帳密錯誤時，清空 pk_user_transaction Table中的紀錄
        Catch ex As Exception
            ' Any exception clears the login info, so a half-finished login leaves no session data
            ' behind.
            ClientHandler.ClearLoginInfo()
            '2018/05/08 登入時避免過度暴露各SQL資訊，因此只顯示代號Error Message 
            If ex.Source = "System.Web.Services" Then
                ' 宣告Regex物件，並設定搜尋字串之正規表示式
                Dim myRegex As New Regex("<title.*?>(.*?)</title>", RegexOptions.IgnoreCase)
                ' 將搜尋結果存放於MatchCollection物件中
                Dim myMC As MatchCollection = myRegex.Matches(ex.Message)
                ' 判斷是否有符合搜尋結果，並傳回第一個符合搜尋結果的值
                If myMC.Count > 0 Then
                    ' For example, a message containing "<title>Service Unavailable</title>" shows
                    ' only "Service Unavailable". Only the first title match is used.
                    ExceptionManager.iMESShowDialog("0000-202414",
                                  Regex.Replace(myMC(0).Value, "(<title>|</title>)", String.Empty),
                                  ex.StackTrace,
                                  MessageBoxButtons.OK,
                                  MessageBoxIcon.Exclamation)
                Else
                    ' A web-service error without a title tag is shown with the full exception
                    ' message.
                    ExceptionManager.iMESShowDialog("0000-202414",
                                   ex.Message,
                                   ex.StackTrace,
                                   MessageBoxButtons.OK,
                                   MessageBoxIcon.Exclamation)
                End If

            Else
                ExceptionManager.iMESShowDialog("0000-899999",
                                   ex.Message,
                                   ex.StackTrace,
                                   MessageBoxButtons.OK,
                                   MessageBoxIcon.Exclamation)
            End If
        Finally
            ' Always restores the default cursor, whatever path the login took.
            returnXml = Nothing
            Cursor.Current = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' This is the Application.Run form, so closing it exits the program.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExit.Click
        Me.Close()

    End Sub
#End Region

#Region "TextBox Event"
    Private Sub txtUserNo_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles txtUserNo.Enter

        txtUserNo.SelectAll()

    End Sub

    Private Sub txtPassword_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles txtPassword.Enter
        txtPassword.SelectAll()
    End Sub

    ''' <summary>
    ''' Enter in the user number moves focus to the next control, the same as pressing Tab.
    ''' </summary>
    Private Sub txtUserNo_KeyPress(ByVal sender As Object, _
                        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUserNo.KeyPress
        If (e.KeyChar = ControlChars.Cr) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub txtPassword_KeyPress(ByVal sender As Object,
                                     ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPassword.KeyPress
        If (e.KeyChar = ControlChars.Cr) Then
            ' Enter in the password box starts the login. The handler ignores the key arguments
            ' passed to it.
            btnLogin_Click(sender, e)
        End If

    End Sub
#End Region

#Region "ComboBox Event"
    ''' <summary>
    ''' Switches the UI language: it loads the resource dictionary, re-translates the form and
    ''' refreshes the title. If an environment was already chosen, it also re-reads the service
    ''' hosts. It finally loads the style for the language.
    ''' </summary>
    Private Sub cboLanguageMode_ValueChanged(ByVal sender As Object,
                                             ByVal e As EventArgs) Handles cboLanguageMode.ValueChanged
        'Switch resource file.

        If cboLanguageMode.Value = "" Then
            ' An empty value can occur while the list is being filled, and there is nothing to
            ' switch to then.
            Exit Sub
        Else
            gLanguageMode = cboLanguageMode.Value
            ExceptionManager.LanguageMode = gLanguageMode

            ' The dictionary has to be loaded before ExeChangeResource, which translates the
            ' form's controls using it.
            ResourceFileHandler.GetGlobalResourceDictionary(gLanguageMode)
            ExeChangeResource(Me, gLanguageMode)
            ShowVersion()
            If cboEnvironment.SelectedIndex <> -1 Then
                txtUserNo.Focus()
            End If
            ' The welcome label is translated separately by key.
            lblTitle1.Text = ChgTranslateName("WECOME USE", gLanguageMode)


            ' Hosts are only re-read once an environment has been chosen, since gSettingMode is
            ' still empty before that.
            If gSettingMode <> String.Empty Then
                gMESWebServiceHost = GetAppSettings("MesWebServiceHost")
                gCUSWebServiceHost = GetAppSettings("CusWebServiceHost")
                gSFCWebServiceHost = GetAppSettings("SFCWebServiceHost")
                gERPWebServiceHost = GetAppSettings("ERPWebServiceHost")
                gRTDWebServiceHost = GetAppSettings("RtdWebServiceHost")
            End If
            ' Must come after gLanguageMode is updated, because GetIslName picks the style by the
            ' current language.
            ChangeIsl()
        End If

    End Sub

    ''' <summary>
    ''' Stores the chosen environment as gSettingMode and re-reads all five service hosts.
    ''' </summary>
    Private Sub cboEnvironment_ValueChanged(ByVal sender As Object,
                                            ByVal e As EventArgs) Handles cboEnvironment.ValueChanged
        'Retrieve setting mode chosen by user.
        If cboEnvironment.SelectedIndex <> -1 Then
            txtUserNo.Focus()
        End If
        gSettingMode = cboEnvironment.Value
        gMESWebServiceHost = GetAppSettings("MesWebServiceHost")
        gCUSWebServiceHost = GetAppSettings("CusWebServiceHost")
        '2013/02/18 for SFC WS
        gSFCWebServiceHost = GetAppSettings("SFCWebServiceHost")
        '2015/03/02 for ERP
        gERPWebServiceHost = GetAppSettings("ERPWebServiceHost")
        gRTDWebServiceHost = GetAppSettings("RtdWebServiceHost")

    End Sub
#End Region


#Region "Function Collection"

    ''' <summary>
    ''' Loads the system parameters into dsTemp and returns the ParameterValue of the UPDMESVersion
    ''' row. An empty string is returned when the row is missing, the value is empty, or any call
    ''' fails after its dialog.
    ''' </summary>
    Private Function funLoadSYSParameter() As String
        Dim rMac As String
        rMac = String.Empty
        'call by Manual Resource Update Action 
        If Not IsNothing(dsTemp.Tables(tblSYSPara)) Then
            ' Drops the previous copy of the table so the schema and data read below do not add to
            ' an existing table of the same name.
            dsTemp.Tables.Remove(tblSYSPara)
        End If

        Dim returnXML As New XmlDocument
        strIdentity = CombineXMLIdentity(gComputerName, gUserNo, GetNow)
        strParameter = CombineXMLParameter("parametertype", "parametertype", "String", "SysInfo")
        InXml = CombineXMLRequest(strIdentity, "")

        Try
            OutXml = InvokeSrv("wsSYS.LoadParameter", InXml, False)
            returnXML.LoadXml(OutXml)
            If ChkExecutionSuccess(returnXML) Then
                ' The response names its table. The same name is used to find the data afterwards
                ' and to remove it on the next call.
                tblSYSPara = returnXML.GetElementsByTagName("returnvalue").Item(0).SelectNodes("loadparameter").Item(0).SelectNodes("name").Item(0).InnerXml
                XmlSchema = returnXML.DocumentElement.GetElementsByTagName("loadparameter").Item(0).SelectNodes("schema").Item(0).InnerXml

                If XmlSchema <> "" Then
                    tmpStringReader = New StringReader(XmlSchema)
                    ' The schema is read before the data so that columns get the types the server
                    ' declared.
                    dsTemp.ReadXmlSchema(tmpStringReader)
                    tmpStringReader.Close()
                End If

                XmlData = returnXML.DocumentElement.GetElementsByTagName("loadparameter").Item(0).SelectNodes("value").Item(0).InnerXml
                If XmlData <> "" Then
                    tmpStringReader = New StringReader(XmlData)
                    dsTemp.ReadXml(tmpStringReader)
                    tmpStringReader.Close()
                End If

                Dim drSel() As DataRow
                Dim strGuardServer, strServerName As String
                strGuardServer = String.Empty
                strServerName = String.Empty
                ' Only the first matching row is used.
                drSel = dsTemp.Tables(tblSYSPara).Select("ParameterNo = 'UPDMESVersion'")
                If drSel.Length > 0 Then
                    strGuardServer = drSel(0).Item("ParameterValue").ToString
                End If
                If strGuardServer <> String.Empty Then
                    rMac = strGuardServer
                End If

            Else
                ExceptionManager.iMESShowDialog(GetExceptionCode(returnXML),
                                            GetExceptionSysMsg(returnXML),
                                            GetExceptionStack(returnXML),
                                            MessageBoxButtons.OK,
                                            MessageBoxIcon.Exclamation)
                Return rMac
            End If

        Catch WSEx As iMESException.MESException
            'Show exception throwed from web service in a dialog.
            ExceptionManager.iMESShowDialog(WSEx.ErrorCode,
                                        WSEx.Message,
                                        WSEx.StackTrace,
                                        MessageBoxButtons.OK,
                                        MessageBoxIcon.Exclamation)
            Return rMac

        Catch Ex As Exception
            ExceptionManager.iMESShowDialog("0000-899999",
                                        Ex.Message,
                                        Ex.StackTrace,
                                        MessageBoxButtons.OK,
                                        MessageBoxIcon.Exclamation)
            Return rMac

        Finally
            returnXML = Nothing

        End Try

        Return rMac
    End Function

    ''' <summary>
    ''' Loads the system parameters and keeps the PasswordRule row named WrongNum in strWrongNum. A
    ''' service failure shows a dialog, and an exception shows a dialog and returns, so the login
    ''' flow carries on.
    ''' </summary>
    Private Sub funLoadPasswordRule()

        strIdentity = CombineXMLIdentity(gComputerName, gUserNo, Now)
        InXml = CombineXMLRequest(strIdentity, "")

        Try
            'Load relative parameter into dataset.
            Dim returnXML As New XmlDocument
            OutXml = InvokeSrv("wsSYS.LoadParameter", InXml, False)
            returnXML.LoadXml(OutXml)

            If ChkExecutionSuccess(returnXML) Then
                'Retrieve XML text message of schema and data from output of web service.
                strPara = returnXML.GetElementsByTagName("returnvalue").Item(0).SelectNodes("loadparameter").Item(0).SelectNodes("name").Item(0).InnerXml
                If Not IsNothing(dsTemp.Tables(strPara)) Then
                    ' Removes the previous copy of the table so repeated logins do not read the
                    ' schema into an existing table.
                    dsTemp.Tables.Remove(strPara)
                End If
                XmlSchema = returnXML.DocumentElement.GetElementsByTagName("loadparameter").Item(0).SelectNodes("schema").Item(0).InnerXml

                If XmlSchema <> "" Then
                    tmpStringReader = New StringReader(XmlSchema)
                    dsTemp.ReadXmlSchema(tmpStringReader)
                    tmpStringReader.Close()
                End If

                XmlData = returnXML.DocumentElement.GetElementsByTagName("loadparameter").Item(0).SelectNodes("value").Item(0).InnerXml
                If XmlData <> "" Then
                    tmpStringReader = New StringReader(XmlData)
                    ' InferSchema adds any columns found in the data but missing from the server
                    ' schema.
                    dsTemp.ReadXml(tmpStringReader, XmlReadMode.InferSchema)
                    tmpStringReader.Close()
                End If

                If dsTemp.Tables(strPara).Rows.Count > 0 Then
                    ' Only PasswordRule rows are examined. Rule names other than WrongNum are
                    ' skipped.
                    drSel = dsTemp.Tables(strPara).Select("ParameterType = 'PasswordRule'")

                    For intPos As Integer = 0 To drSel.Length - 1
                        Select Case drSel(intPos).Item("ParameterNo")
                            Case "WrongNum"
                                strWrongNum = drSel(intPos).Item("ParameterValue")
                        End Select
                    Next
                End If

                returnXML = Nothing

            Else
                ExceptionManager.iMESShowDialog(GetExceptionCode(returnXML),
                                            GetExceptionSysMsg(returnXML),
                                            GetExceptionStack(returnXML),
                                            MessageBoxButtons.OK,
                                            MessageBoxIcon.Exclamation)
            End If


        Catch ex As Exception
            ExceptionManager.iMESShowDialog("0000-899999",
                                        ex.Message,
                                        ex.StackTrace,
                                        MessageBoxButtons.OK,
                                        MessageBoxIcon.Exclamation)
            Exit Sub

        End Try
    End Sub

    ''' <summary>
    ''' Fills the language list through System.Configuration, opened with gConfigFileFullName,
    ''' instead of the XML document. Each section in the LanguageMode group adds its name and
    ''' DisplayName.
    ''' </summary>
    Private Sub funGetLanguageMode()
        Try
            Dim oConfiguration As System.Configuration.Configuration = _
                                System.Configuration.ConfigurationManager.OpenExeConfiguration(gConfigFileFullName)
            If oConfiguration.HasFile = False Then
                ' A missing config file is raised as a WebException so that it reaches the handler
                ' that adds the IIS hint.
                Throw New WebException
            End If

            Dim oSectionGroup As System.Configuration.ConfigurationSectionGroup = _
                                      oConfiguration.GetSectionGroup("LanguageMode")

            For Each oConfigurationSection As System.Configuration.DefaultSection In oSectionGroup.Sections()
                Dim myHashTable As Hashtable = _
                            System.Configuration.ConfigurationManager.GetSection(oConfigurationSection.SectionInformation.SectionName)
                'Show language mode in a check condition on Login Form.
                cboLanguageMode.Items.Add(oConfigurationSection.SectionInformation.Name, myHashTable("DisplayName"))
            Next

            If cboLanguageMode.Items.Count > 0 Then
                ' Items(1) is the second entry, so the list needs at least two languages when this
                ' line runs.
                cboLanguageMode.Text = cboLanguageMode.Items(1).DisplayText
            End If

        Catch ex1 As WebException
            Throw New Exception(ex1.Message & vbCrLf & "如是使用Windows Server 2008之後版本，請檢查IIS中附檔名.config的存取權限是否開啟！",
                                ex1.InnerException)
        Catch ex2 As Exception
            Throw ex2

        End Try
    End Sub

    ''' <summary>
    ''' Reads the LanguageMode and Environment sections of the loaded config into the two combo
    ''' boxes, then applies the chosen language to the form. A missing section throws with the
    ''' section name, and the load handler shows that message.
    ''' </summary>
    Private Sub funGetLoginSetting()


        Try

            Dim sectionName As String
            sectionName = "LanguageMode"
            Dim oSection As XmlNode = COM_Kit.clsGlobalVariables.gConfigFile.
                                SelectSingleNode("//configuration/" & sectionName)
            If oSection Is Nothing Then
                Throw New Exception(String.Format("Config Section not found ({0})", sectionName))
            End If

            ' Each child element's name becomes the item value and its DisplayName attribute the
            ' text. A child without DisplayName throws.
            For Each custmenuNode As XmlNode In oSection.ChildNodes
                cboLanguageMode.Items.Add(custmenuNode.Name, custmenuNode.Attributes("DisplayName").Value)
            Next
            If cboLanguageMode.Items.Count > 0 Then
                cboLanguageMode.Text = cboLanguageMode.Items(0).DisplayText
            End If
            '由AppSetting指定預設語系
            Dim xmlList As XmlNodeList = COM_Kit.clsGlobalVariables.gConfigFile.SelectNodes("//configuration/appSettings/add")
            For Each xmlNode As XmlNode In xmlList
                ' An appSettings key LanguageMode with a non-empty value overrides the first list
                ' entry as the default language.
                If xmlNode.Attributes("key").Value = "LanguageMode" Then
                    If xmlNode.Attributes("value").Value <> "" Then
                        COM_Kit.clsGlobalVariables.gLanguageMode = xmlNode.Attributes("value").Value
                        cboLanguageMode.Value = COM_Kit.clsGlobalVariables.gLanguageMode
                        Exit For
                    End If
                End If
            Next


            ' Translates the form now, so the environment list and labels appear in the chosen
            ' language before the user does anything.
            COM_Kit.ResourceFileHandler.GetGlobalResourceDictionary(COM_Kit.clsGlobalVariables.gLanguageMode)
            COM_Kit.clsKit.ExeChangeResource(Me, COM_Kit.clsGlobalVariables.gLanguageMode)


            sectionName = "Environment"

            oSection = COM_Kit.clsGlobalVariables.gConfigFile.
                                SelectSingleNode("//configuration/" & sectionName)
            If oSection Is Nothing Then
                Throw New Exception(String.Format("Config Section not found ({0})", sectionName))
            End If

            ' Each child of Environment becomes a selectable setting mode. The first one is
            ' preselected.
            For Each custmenuNode As XmlNode In oSection.ChildNodes

                cboEnvironment.Items.Add(custmenuNode.Name, custmenuNode.Attributes("DisplayName").Value)
            Next
            If cboEnvironment.Items.Count > 0 Then
                cboEnvironment.Text = cboEnvironment.Items(0).DisplayText
            End If


        Catch ex As Exception
            Throw ex
        End Try


    End Sub

#End Region

#Region "License"
    ''' <summary>
    ''' Asks the license service for the license row. It warns about trial versions and about
    ''' licenses within 30 days of expiry. Errors are shown but do not stop the login.
    ''' </summary>
    Private Sub CheckLicenseInfo()

        Dim tmpStringReader As StringReader
        Dim returnXML As New XmlDocument
        Dim ds As New DataSet
        Dim xmlSchema As String
        Dim xmlData As String

        strIdentity = CombineXMLIdentity(gComputerName, gUserNo, Now)
        InXml = CombineXMLRequest(strIdentity, strParameter)

        Try
            OutXml = InvokeSrv("wsUSR.GetLicenseInfo", InXml, False)
            returnXML.LoadXml(OutXml)

            If ChkExecutionSuccess(returnXML) Then

                xmlSchema = returnXML.DocumentElement.GetElementsByTagName("loadlicenseinfo").Item(0).SelectNodes("schema").Item(0).InnerXml

                If xmlSchema <> "" Then
                    tmpStringReader = New StringReader(xmlSchema)
                    ds.ReadXmlSchema(tmpStringReader)
                    tmpStringReader.Close()
                End If

                xmlData = returnXML.DocumentElement.GetElementsByTagName("loadlicenseinfo").Item(0).SelectNodes("value").Item(0).InnerXml

                If xmlData <> "" Then
                    tmpStringReader = New StringReader(xmlData)
                    ds.ReadXml(tmpStringReader)
                    tmpStringReader.Close()

                    ' Only the first row of the first returned table is examined.
                    If ds.Tables(0).Rows(0).Item("DBID") = "TrialVersion" Then
                        ExceptionManager.iMESMsgBoxShowDialog(ChgTranslateName_Msg("0000-220033", "[%Trial Expired Date%] " _
                                                & VB.Format(CDate(ds.Tables(0).Rows(0).Item("EXPIREDDATE")), "yyyy/MM/dd") _
                                                & "(" & DateDiff(DateInterval.Day, _
                                                                                CDate(VB.Format(Now, "yyyy/MM/dd")), _
                                                                                CDate(ds.Tables(0).Rows(0).Item("EXPIREDDATE"))) _
                                                & " [%Day1%])" & vbCrLf & "DataBase ID:" & ds.Tables(0).Rows(0).Item("SERVERDBID") _
                                                & vbCrLf & "User ID:" & ds.Tables(0).Rows(0).Item("SERVERUSERID")), MsgBoxStyle.Exclamation, "Trial Version")
                        ' Marks the login form's title so a trial installation stays visible.
                        Me.Text = Me.Text + " Trial Version"
                    ElseIf DateDiff(DateInterval.Day, _
                                                CDate(VB.Format(Now, "yyyy/MM/dd")), _
                                                CDate(ds.Tables(0).Rows(0).Item("EXPIREDDATE"))) <= 30 Then
                        ' Licenses with 30 or fewer days left get a warning. Expiry dates already
                        ' passed give zero or negative counts, which also trigger it.
                        ExceptionManager.iMESMsgBoxShowDialog(ChgTranslateName_Msg("0000-220024", "[%License Expired Date%] " _
                                                & VB.Format(CDate(ds.Tables(0).Rows(0).Item("EXPIREDDATE")), "yyyy/MM/dd") _
                                                & "(" & DateDiff(DateInterval.Day, _
                                                                                CDate(VB.Format(Now, "yyyy/MM/dd")), _
                                                                                CDate(ds.Tables(0).Rows(0).Item("EXPIREDDATE"))) _
                                                & " [%Day1%])" & vbCrLf & "DataBase ID:" & ds.Tables(0).Rows(0).Item("SERVERDBID") _
                                                & vbCrLf & "User ID:" & ds.Tables(0).Rows(0).Item("SERVERUSERID")), MsgBoxStyle.Exclamation)

                    End If

                Else
                    ExceptionManager.iMESShowDialog(GetExceptionCode(returnXML),
                                                GetExceptionSysMsg(returnXML),
                                                GetExceptionStack(returnXML),
                                                MessageBoxButtons.OK,
                                                MessageBoxIcon.Exclamation)

                End If

            End If

        Catch ex As Exception
            ExceptionManager.iMESShowDialog("0000-899999",
                               ex.Message,
                               ex.StackTrace,
                               MessageBoxButtons.OK,
                               MessageBoxIcon.Exclamation)
        Finally
            returnXML = Nothing
            ds.Dispose()
        End Try
    End Sub
#End Region

#Region "Get Enterprise No"
    ''' <summary>
    ''' Loads the EnterpriseNo parameter and returns its value in upper case, or "" when no row
    ''' comes back. Service failures are turned into exceptions for the caller.
    ''' </summary>
    Private Function funGetEnterpriseNo() As String
        Dim strEnterpriseNo As String = ""

        Dim returnXML As New XmlDocument
        Dim ds As New DataSet

        strIdentity = CombineXMLIdentity(gComputerName, gUserNo, Now)
        strParameter = CombineXMLParameter("parameterno", "ParameterNo", "String", "EnterpriseNo")
        InXml = CombineXMLRequest(strIdentity, strParameter)

        Try
            OutXml = InvokeSrv("wsSYS.LoadParameter", InXml, False)
            returnXML.LoadXml(OutXml)
            If ChkExecutionSuccess(returnXML) Then
                XmlSchema = returnXML.DocumentElement.GetElementsByTagName("loadparameter").Item(0).SelectNodes("schema").Item(0).InnerXml

                If XmlSchema <> "" Then
                    tmpStringReader = New StringReader(XmlSchema)
                    ds.ReadXmlSchema(tmpStringReader)
                    tmpStringReader.Close()
                End If

                XmlData = returnXML.DocumentElement.GetElementsByTagName("loadparameter").Item(0).SelectNodes("value").Item(0).InnerXml
                If XmlData <> "" Then
                    tmpStringReader = New StringReader(XmlData)
                    ds.ReadXml(tmpStringReader, XmlReadMode.InferSchema)
                    tmpStringReader.Close()

                End If

                ' The first row of the first table is used without checking its ParameterNo.
                If ds.Tables(0).Rows.Count > 0 Then
                    strEnterpriseNo = ds.Tables(0).Rows.Item(0).Item("ParameterValue").ToString.ToUpper
                End If


            Else
                ' The system and MES messages are joined into one exception, which btnLogin_Click
                ' reports as a failed login.
                Throw New Exception(GetExceptionSysMsg(returnXML) & vbCr & GetExceptionMesMsg(returnXML))
            End If

        Catch ex As Exception
            Throw ex
        Finally
            returnXML = Nothing
            ds = Nothing
            tmpStringReader = Nothing
        End Try

        Return strEnterpriseNo
    End Function

#End Region

#Region "Auto Update Resource with Web Service"

#Region "MD5"
    ''' <summary>
    ''' Brings the APPDATA resource folder in line with the server's file list. It creates the
    ''' listed directories and downloads files that are missing or whose MD5 differs. It then
    ''' re-checks every downloaded file. Every step is written to the text log, and the result is
    ''' True only when the whole pass completes.
    ''' </summary>
    Private Function funAutoUpdateResource_Md5() As Boolean
        Dim ResultBoolean As Boolean = False

        Dim sw As New Stopwatch()
        sw.Start()
        Try


            'Clear Temporary Internet Files under IE's Folder
            Try
                ' Clears cached DLL copies from the browser cache and the assembly download cache
                ' through hidden command prompts. It waits for each one, and any failure is
                ' ignored.
                Shell("cmd.exe /c del %userprofile%\AppData\Local\Microsoft\Windows\INetCache\IE\*.dll/s/f/q", AppWinStyle.Hide, True)
                Shell("cmd.exe /c del %userprofile%\AppData\Local\Microsoft\Windows\Temporary Internet Files\*.dll.. /s/f/q", AppWinStyle.Hide, True)
                'XP
                Shell("cmd.exe /c del %userprofile%\Local Settings\Temporary\Internet Files\*.dll.. /s/f/q", AppWinStyle.Hide, True)
                Shell("cmd.exe /c del %userprofile%\AppData\Local\assembly\dl3 /s/f/q", AppWinStyle.Hide, True)
                Shell("cmd.exe /c rd %userprofile%\AppData\Local\assembly\dl3 /s/q", AppWinStyle.Hide, True)
                'XP
                Shell("cmd.exe /c del %userprofile%\Local Settings\Application Data\assembly\dl3 /s/q", AppWinStyle.Hide, True)
                Shell("cmd.exe /c rd %userprofile%\Local Settings\Application Data\assembly\dl3 /s/q", AppWinStyle.Hide, True)
            Catch ex As Exception

            End Try

            'First, ge file list.
            Dim dsGetFileListResult As DataSet = GetFileList()
            ' A missing or empty file list stops the sync after a message, and the function
            ' returns False.
            If dsGetFileListResult Is Nothing OrElse IsDBNull(dsGetFileListResult) OrElse dsGetFileListResult.Tables.Count = 0 Then
                ExceptionManager.iMESMsgBoxShowDialog(COM_Kit.clsKit.ChgTranslateName_Msg("0000-200002",
                                                                              "[%Can not find the files to update%]."),
                                          MsgBoxStyle.Exclamation,
                                          Me.Text)
                Exit Function
            End If
            strUpdResMsg = Now.ToString("yyyy/MM/dd HH:mm:ss_fff") & ", Load Sever DownLoad File List, Total " & dsGetFileListResult.Tables(0).Rows.Count & " File(s)."
            sbResourceFileCheck.AppendLine(strUpdResMsg)

            ' CopyFlag marks the rows downloaded in this pass so the verification loop below only
            ' re-checks those files.
            dsGetFileListResult.Tables(0).Columns.Add("CopyFlag", Type.GetType("System.String"))

            Try
                For Each myFile As String In My.Computer.FileSystem.GetFiles(strAppRes,
                                                                         FileIO.SearchOption.SearchTopLevelOnly,
                                                                         "LoginTitle.jpg", "LoginTitle.png", "LoginTitle.bmp")

                    ' LoginTitle images are removed first, so the server's copy, if listed, is the
                    ' only one left for the form to load.
                    My.Computer.FileSystem.DeleteFile(myFile)
                Next
            Catch ex As Exception

            End Try

            'First, sort file list.
            dsGetFileListResult.Tables(0).DefaultView.Sort = "FileType, FilePath, FileName"

            'Second, process directory information.
            For Each rdv As DataRowView In dsGetFileListResult.Tables(0).DefaultView
                ' The view is sorted by FileType, so directory rows (0) are handled before file
                ' rows (1). Rows with any other FileType are ignored.
                If rdv.Item("FileType") = 0 Then
                    Dim thisDirectoryPath As String
                    ' An empty or missing FilePath places the entry directly in the resource
                    ' folder. Otherwise FilePath is used as a subfolder.
                    If rdv.Item("FilePath") Is Nothing OrElse IsDBNull(rdv.Item("FilePath")) OrElse rdv.Item("FilePath").ToString.Trim = "" Then
                        thisDirectoryPath = System.Environment.GetEnvironmentVariable("APPDATA") & "\zalriLor\MESSeries\" & rdv.Item("FileName")
                    Else
                        thisDirectoryPath = System.Environment.GetEnvironmentVariable("APPDATA") & "\zalriLor\MESSeries\" & rdv.Item("FilePath") & "\" & rdv.Item("FileName")
                    End If

                    ' Paths that resolve outside the resource folder, for example through "..",
                    ' are skipped rather than created.
                    If Not IsUnderResourceFolder(thisDirectoryPath) Then
                        Continue For
                    End If
                    Dim myDirectory As DirectoryInfo = New DirectoryInfo(thisDirectoryPath)
                    If myDirectory.Exists = False Then
                        myDirectory.Create()
                        System.Windows.Forms.Application.DoEvents()
                    End If
                ElseIf rdv.Item("FileType") = 1 Then
                    Dim thisFilePath As String

                    If rdv.Item("FilePath") Is Nothing OrElse IsDBNull(rdv.Item("FilePath")) OrElse rdv.Item("FilePath").ToString.Trim = "" Then
                        thisFilePath = System.Environment.GetEnvironmentVariable("APPDATA") & "\zalriLor\MESSeries\" & rdv.Item("FileName")
                        If Not IsUnderResourceFolder(thisFilePath) Then
                            Continue For
                        End If

                        Dim myDirectory As DirectoryInfo = New DirectoryInfo(System.Environment.GetEnvironmentVariable("APPDATA") & "\zalriLor\MESSeries")
                        If myDirectory.Exists = False Then
                            myDirectory.Create()
                            System.Windows.Forms.Application.DoEvents()
                        End If

                    Else
                        thisFilePath = System.Environment.GetEnvironmentVariable("APPDATA") & "\zalriLor\MESSeries\" & rdv.Item("FilePath") & "\" & rdv.Item("FileName")
                        ' Both the file and its parent folder must resolve inside the resource
                        ' folder before anything is created or written.
                        If Not IsUnderResourceFolder(thisFilePath) OrElse
                           Not IsUnderResourceFolder(System.Environment.GetEnvironmentVariable("APPDATA") & "\zalriLor\MESSeries\" & rdv.Item("FilePath")) Then
                            Continue For
                        End If

                        Dim myDirectory As DirectoryInfo = New DirectoryInfo(System.Environment.GetEnvironmentVariable("APPDATA") & "\zalriLor\MESSeries\" & rdv.Item("FilePath"))
                        If myDirectory.Exists = False Then
                            myDirectory.Create()
                            System.Windows.Forms.Application.DoEvents()
                        End If
                    End If


                    Dim bolFileExists As Boolean = System.IO.File.Exists(thisFilePath)
                    Dim sngMySingleFileMd5Hash As String = ""
                    Dim Md5FileContent() As Byte = Nothing

                    If bolFileExists Then
                        ' Produces 32 lower-case hex characters without dashes. The server's
                        ' MD5Hash column is compared with this as a plain, case-sensitive string.
                        sngMySingleFileMd5Hash = ComputeFileMd5Hash(thisFilePath, False, True, True)
                        strUpdResMsg = Now.ToString("yyyy/MM/dd HH:mm:ss_fff") & ", Check FileName: " & rdv.Item("FileName").ToString & ", FileCheckSum:" & rdv.Item("MD5Hash") & ", Local FileCheckSum:" & sngMySingleFileMd5Hash
                        sbResourceFileCheck.AppendLine(strUpdResMsg)
                    Else
                        strUpdResMsg = Now.ToString("yyyy/MM/dd HH:mm:ss_fff") & ", Check FileName: " & rdv.Item("FileName").ToString & ", FileCheckSum:" & rdv.Item("MD5Hash") & ", Local File not exists."
                        sbResourceFileCheck.AppendLine(strUpdResMsg)
                    End If

                    ' Downloads when the file is missing or its hash differs. A matching file is
                    ' only logged.
                    If Not bolFileExists OrElse sngMySingleFileMd5Hash <> rdv.Item("MD5Hash") Then

                        Md5FileContent = wsUpdateResource.GetFile(rdv.Item("FilePath"), rdv.Item("FileName"))

                        If Not bolFileExists Then

                            rdv.Item("CopyFlag") = "Y"
                            strUpdResMsg = Now.ToString("yyyy/MM/dd HH:mm:ss_fff") & ", FileName:" & rdv.Item("FileName").ToString & " not exists, download from Web Server, LastWriteTime:" & Convert.ToDateTime(rdv.Item("ModifyDate")).ToString("yyyy/MM/dd HH:mm:ss") & "."

                        ElseIf bolFileExists OrElse sngMySingleFileMd5Hash <> rdv.Item("MD5Hash") Then

                            rdv.Item("CopyFlag") = "Y"
                            System.IO.File.Delete(thisFilePath)
                            strUpdResMsg = Now.ToString("yyyy/MM/dd HH:mm:ss_fff") & ", FileName:" & rdv.Item("FileName").ToString & " not matched, download from Web Server, LastWriteTime:" & Convert.ToDateTime(rdv.Item("ModifyDate")).ToString("yyyy/MM/dd HH:mm:ss") & "."

                        End If

                        ' Writes the downloaded bytes, replacing the file. A write failure throws
                        ' to the outer catch, which logs it and ends the pass.
                        WriteArrayToFile(thisFilePath, Md5FileContent)
                    Else
                        strUpdResMsg = Now.ToString("yyyy/MM/dd HH:mm:ss_fff") & ", FileName:" & rdv.Item("FileName").ToString & " matched, , LastWriteTime:" & Convert.ToDateTime(rdv.Item("ModifyDate")).ToString("yyyy/MM/dd HH:mm:ss") & "."

                    End If
                    sbResourceFileCheck.AppendLine(strUpdResMsg)


                End If
            Next

            Dim strUpdResLogMsg As String = ""
            ' Only runs when something was downloaded. Files are read back from disk and checked
            ' again against the server's hash.
            If Not dsGetFileListResult.Tables(0).Select("CopyFlag='Y'").Length.Equals(0) Then
                strUpdResLogMsg = "Auto update resource download completed, Local DateTime:" & Now.ToString("yyyy/MM/dd HH:mm:ss") & ", Process " & dsGetFileListResult.Tables(0).Compute("Count(FileName)", "CopyFlag='Y'") & " File(s)" & ", Cost " & (sw.ElapsedMilliseconds / 1000).ToString("0.00") & "sec."
                SaveUpdateLog(strUpdResLogMsg, IIf(autoUpdateResource, "automatic", "manual"))
                sbResourceFileCheck.AppendLine(strUpdResLogMsg)
                Dim blnLostEssentialFiles_NotExists As Boolean = False
                Dim blnLostEssentialFiles_NotMatched As Boolean = False
                For Each rdr As DataRow In dsGetFileListResult.Tables(0).Select("CopyFlag='Y'")
                    ' Rebuilds the same path as above from strAppResFolder, which already ends in
                    ' a backslash.
                    Dim thisFilePath As String = strAppResFolder & If(rdr.Item("FilePath").ToString.Trim = "", "", rdr.Item("FilePath").ToString & "\") & rdr.Item("FileName").ToString
                    If Not System.IO.File.Exists(thisFilePath) Then
                        blnLostEssentialFiles_NotExists = True
                        Exit For
                    Else
                        Dim sngMySingleFileMd5Hash As String = ""
                        sngMySingleFileMd5Hash = ComputeFileMd5Hash(thisFilePath, False, True, True)
                        If sngMySingleFileMd5Hash <> rdr.Item("MD5Hash") Then
                            blnLostEssentialFiles_NotMatched = True
                            Exit For
                        End If
                    End If
                Next

                ' A file that is still missing or different after the download produces one
                ' message suggesting a cache clear and restart.
                If blnLostEssentialFiles_NotExists OrElse blnLostEssentialFiles_NotMatched Then
                    System.Windows.Forms.MessageBox.Show("Cann't Write All Essential Files, Please Execute ClearCache then Restart System", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If

            Else
                strUpdResLogMsg = "Auto update resource checked completed, no file need to download, Local DateTime:" & Now.ToString("yyyy/MM/dd HH:mm:ss") & ", Cost " & (sw.ElapsedMilliseconds / 1000).ToString("0.00") & "sec."
                sbResourceFileCheck.AppendLine(strUpdResLogMsg)
            End If

            ' Reached only when the whole pass finished without an exception.
            ResultBoolean = True

        Catch ex As Exception
            strUpdResMsg = System.Reflection.MethodBase.GetCurrentMethod().Name & " has error. " & ex.Message
            sbResourceFileCheck.AppendLine(strUpdResMsg)
            SaveUpdateLog(ex.Message, IIf(autoUpdateResource, "automatic", "manual"))
        Finally
            ' Runs on success and on failure, so the log always gets this pass's entries.
            WriteTextLog(sbResourceFileCheck.ToString)

        End Try

        Return ResultBoolean

    End Function
#End Region

    ''' <summary>
    ''' Deletes the files in TargetFolder that match ExtensionFilter, but not files in subfolders. A
    ''' missing folder is a no-op. With IgnoreError True a file that cannot be deleted is skipped;
    ''' otherwise the first failure is rethrown.
    ''' </summary>
    Public Sub DeleteFiles(ByVal TargetFolder As String, Optional ByVal ExtensionFilter As String = "*.*", Optional ByVal IgnoreError As Boolean = False)
        Try
            Dim oDir As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(TargetFolder)
            If oDir.Exists = False Then Exit Sub

            Dim FileCollection As System.IO.FileInfo() = oDir.GetFiles(ExtensionFilter)
            For Each MyFile As System.IO.FileInfo In FileCollection
                Try
                    MyFile.Delete()
                Catch ex As Exception
                    If IgnoreError = False Then Throw
                End Try
            Next
        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the folder that contains FilePath. For example, "C:\a\b\file.txt" removes "C:\a\b".
    ''' The result is False only when the path has no backslash, and True otherwise even if the
    ''' folder did not exist.
    ''' </summary>
    Public Shared Function RemoveFolder(ByVal FilePath As String, Optional ByVal Recursive As Boolean = False) As Boolean
        Dim funcReturn As Boolean = False

        Try

            Dim StrFolder As String = String.Empty
            If Not FilePath.IndexOf("\").Equals(-1) Then
                StrFolder = FilePath.Substring(0, FilePath.LastIndexOf("\"))
                Dim oDir As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(StrFolder)
                If oDir.Exists = True Then
                    oDir.Delete(Recursive)
                End If
                funcReturn = True
            End If

        Catch ex As Exception
            Throw
        End Try

        Return funcReturn
    End Function
    ''' <summary>
    ''' Used by the Clear Cache button, and only when network deployed. It resets the ClickOnce
    ''' online cache, removes the top-level files of the APPDATA resource folder and deletes cached
    ''' assemblies. It then always closes the form so the next start downloads everything again.
    ''' </summary>
    Private Sub ClearCacheAndDownLoadFiles()
        If Not System.Deployment.Application.ApplicationDeployment.IsNetworkDeployed Then
            Exit Sub
        End If

        Dim ConfigFolder As String =
            System.Environment.GetEnvironmentVariable("APPDATA") & "\zalriLor\MESSeries\"

        Dim CurrentUri = IIf(System.Deployment.Application.ApplicationDeployment.CurrentDeployment.ActivationUri Is Nothing, System.Deployment.Application.ApplicationDeployment.CurrentDeployment.UpdateLocation,
                                         System.Deployment.Application.ApplicationDeployment.CurrentDeployment.ActivationUri).ToString
        Try

            ' Started without waiting, so the file deletions below run while the cache reset is
            ' still going on.
            Shell("rundll32 dfshim CleanOnlineAppCache", AppWinStyle.Hide, False)
            DeleteFiles(ConfigFolder, "*.*", True)
            funDeleteAssembly(strClickOnceUri)

        Catch ex As Exception

        Finally
            ' Closing the Application.Run form exits the program even when a step above failed.
            [Close]()
        End Try

    End Sub
    ''' <summary>
    ''' Hashes the file with MD5 and formats the result. BitConverter gives "AB-CD-..." (47
    ''' characters); removing dashes leaves 32. FormatDashSymbol then re-groups every four
    ''' characters, giving 8 groups and 7 dashes. Any error is rethrown with the method name added.
    ''' </summary>
    Private Function ComputeFileMd5Hash(FilePath As String,
                                        Optional FormatDashSymbol As Boolean = True,
                                        Optional RemoveDashSymbol As Boolean = True,
                                        Optional CharacterCasingToLower As Boolean = True) As String
        Dim funcReturn As String = ""
        Try
            Dim md5Hash As MD5CryptoServiceProvider = New Security.Cryptography.MD5CryptoServiceProvider
            Dim md5FileHashResult() As Byte = Nothing
            Using oFS As IO.FileStream = New IO.FileStream(FilePath, IO.FileMode.Open, IO.FileAccess.Read)
                md5FileHashResult = md5Hash.ComputeHash(oFS)
            End Using

            Dim md5HashText As String = ""
            md5HashText = BitConverter.ToString(md5FileHashResult)
            If RemoveDashSymbol = True Then
                md5HashText = md5HashText.Replace("-", "")
            End If
            If FormatDashSymbol = True Then
                ' For example, "0123456789ab..." becomes "0123-4567-89ab-...", because a dash is
                ' added before each index that is a non-zero multiple of 4.
                For myIndex As Integer = 0 To md5HashText.Length - 1
                    If myIndex > 0 AndAlso
                        (myIndex Mod 4) = 0 AndAlso
                        myIndex < md5HashText.Length Then
                        funcReturn &= "-"
                    End If
                    funcReturn &= md5HashText.Substring(myIndex, 1)
                Next
            Else
                funcReturn = md5HashText
            End If

            If CharacterCasingToLower Then
                funcReturn = funcReturn.ToLower
            End If

        Catch ex As Exception
            Throw New Exception(System.Reflection.MethodBase.GetCurrentMethod().Name & " has error. " & ex.Message)
        End Try
        Return funcReturn
    End Function

    ''' <summary>
    ''' True when targetPath resolves to the APPDATA\zalriLor\MESSeries folder itself or to
    ''' something inside it. GetFullPath resolves ".." first, so "MESSeries\..\x" is rejected.
    ''' Invalid paths return False.
    ''' </summary>
    Private Function IsUnderResourceFolder(targetPath As String) As Boolean
        Try
            Dim baseFolder As String = Path.GetFullPath(System.Environment.GetEnvironmentVariable("APPDATA") & "\zalriLor\MESSeries\")
            Dim fullTarget As String = Path.GetFullPath(targetPath)
            ' The base always ends with a separator, so a sibling such as "MESSeriesX" does not
            ' pass the prefix test. The second test accepts the folder itself without its trailing
            ' separator.
            Return fullTarget.StartsWith(baseFolder, StringComparison.OrdinalIgnoreCase) OrElse
                   String.Equals(fullTarget.TrimEnd(Path.DirectorySeparatorChar), baseFolder.TrimEnd(Path.DirectorySeparatorChar), StringComparison.OrdinalIgnoreCase)
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Appends the text to the update log in the resource folder, using the system's default
    ''' encoding. Write errors are ignored.
    ''' </summary>
    Private Sub WriteTextLog(FileContent As String)
        Try
            Dim myLogFile As IO.FileInfo = New IO.FileInfo(strAppResFolder & strUpdResLogFileName)
            If myLogFile.Exists Then
                ' A log last written on another day is deleted first, so the file only holds
                ' entries from the current day.
                If myLogFile.LastWriteTime.ToString("yyyyMMdd") <> Now.ToString("yyyyMMdd") Then
                    myLogFile.Delete()
                End If
            End If

            Using LogStreamWriter As StreamWriter = New StreamWriter(strAppResFolder & strUpdResLogFileName, True, System.Text.Encoding.Default)
                LogStreamWriter.WriteLine(FileContent)
            End Using

        Catch ex As Exception

        End Try

    End Sub

    '2020/03/18 修正異常時，檔案未真正關閉，以致於無法寫入本機檔案的情況 Begin
    Private Sub WriteArrayToFile(FilePath As String, ByRef FileContent() As Byte)
        Try
            ' FileMode.Create truncates an existing file. BinaryWriter writes the raw bytes with
            ' no length prefix, and closing it also closes the stream. Errors are rethrown to the
            ' caller.
            Using destFileStream As FileStream = New FileStream(FilePath, FileMode.Create)
                Dim wrtr = New BinaryWriter(destFileStream)
                wrtr.Write(FileContent)
                wrtr.Close()
            End Using
        Catch ex As Exception
            Throw
        End Try

    End Sub
    '2020/03/18 修正異常時，檔案未真正關閉，以致於無法寫入本機檔案的情況 End

    Private Function funAutoUpdateResource() As Integer
        ' Older size-and-date based sync. Every listed file is downloaded, then written when the
        ' local copy is missing, differs in size or is older than the server's copy.
        Dim rValue As Integer = -1
        Dim fi As FileInfo
        Dim dsGetFileListResult As New DataSet

        Try
            dsGetFileListResult = GetFileList()
            If dsGetFileListResult Is Nothing OrElse IsDBNull(dsGetFileListResult) OrElse dsGetFileListResult.Tables.Count = 0 Then
                ExceptionManager.iMESMsgBoxShowDialog(COM_Kit.clsKit.ChgTranslateName_Msg("0000-200002",
                                                                              "[%Can not find the files to update%]."),
                                          MsgBoxStyle.Exclamation,
                                          Me.Text)
                Return rValue
            End If

            Cursor.Current = Cursors.WaitCursor

            Try
                For Each myFile As String In My.Computer.FileSystem.GetFiles(strAppRes,
                                                                         FileIO.SearchOption.SearchTopLevelOnly,
                                                                         "LoginTitle.jpg", "LoginTitle.png", "LoginTitle.bmp")

                    My.Computer.FileSystem.DeleteFile(myFile)
                Next
            Catch ex As Exception

            End Try

            System.Windows.Forms.Application.DoEvents()

            For myIndex As Integer = 0 To dsGetFileListResult.Tables(0).Rows.Count - 1
                If dsGetFileListResult.Tables(0).Rows(myIndex).Item("FileType") = 0 Then
                    Dim DirectoryPath As String
                    If dsGetFileListResult.Tables(0).Rows(myIndex).Item("FilePath") Is Nothing OrElse IsDBNull(dsGetFileListResult.Tables(0).Rows(myIndex).Item("FilePath")) OrElse dsGetFileListResult.Tables(0).Rows(myIndex).Item("FilePath").ToString.Trim = "" Then
                        DirectoryPath = System.Environment.GetEnvironmentVariable("APPDATA") & "\zalriLor\MESSeries\" & dsGetFileListResult.Tables(0).Rows(myIndex).Item("FileName")
                    Else
                        DirectoryPath = System.Environment.GetEnvironmentVariable("APPDATA") & "\zalriLor\MESSeries\" & dsGetFileListResult.Tables(0).Rows(myIndex).Item("FilePath") & "\" & dsGetFileListResult.Tables(0).Rows(myIndex).Item("FileName")
                    End If
                    If Not IsUnderResourceFolder(DirectoryPath) Then
                        Continue For
                    End If
                    Dim myDirectory As DirectoryInfo = New DirectoryInfo(DirectoryPath)
                    If myDirectory.Exists = False Then
                        myDirectory.Create()
                        System.Windows.Forms.Application.DoEvents()
                    End If
                Else
                    Dim FilePath As String
                    If dsGetFileListResult.Tables(0).Rows(myIndex).Item("FilePath") Is Nothing OrElse IsDBNull(dsGetFileListResult.Tables(0).Rows(myIndex).Item("FilePath")) OrElse dsGetFileListResult.Tables(0).Rows(myIndex).Item("FilePath").ToString.Trim = "" Then
                        FilePath = System.Environment.GetEnvironmentVariable("APPDATA") & "\zalriLor\MESSeries\" & dsGetFileListResult.Tables(0).Rows(myIndex).Item("FileName")
                        If Not IsUnderResourceFolder(FilePath) Then
                            Continue For
                        End If

                        Dim myDirectory As DirectoryInfo = New DirectoryInfo(System.Environment.GetEnvironmentVariable("APPDATA") & "\zalriLor\MESSeries")
                        If myDirectory.Exists = False Then
                            myDirectory.Create()
                            System.Windows.Forms.Application.DoEvents()
                        End If

                    Else
                        FilePath = System.Environment.GetEnvironmentVariable("APPDATA") & "\zalriLor\MESSeries\" & dsGetFileListResult.Tables(0).Rows(myIndex).Item("FilePath") & "\" & dsGetFileListResult.Tables(0).Rows(myIndex).Item("FileName")
                        If Not IsUnderResourceFolder(FilePath) OrElse
                           Not IsUnderResourceFolder(System.Environment.GetEnvironmentVariable("APPDATA") & "\zalriLor\MESSeries\" & dsGetFileListResult.Tables(0).Rows(myIndex).Item("FilePath")) Then
                            Continue For
                        End If

                        Dim myDirectory As DirectoryInfo = New DirectoryInfo(System.Environment.GetEnvironmentVariable("APPDATA") & "\zalriLor\MESSeries\" & dsGetFileListResult.Tables(0).Rows(myIndex).Item("FilePath"))
                        If myDirectory.Exists = False Then
                            myDirectory.Create()
                            System.Windows.Forms.Application.DoEvents()
                        End If
                    End If

                    System.Windows.Forms.Application.DoEvents()

                    Dim FileSize As Long
                    If System.IO.File.Exists(FilePath) Then
                        fi = New FileInfo(FilePath)
                        FileSize = fi.Length
                    Else
                        FileSize = -1
                    End If
                    ' The content and the server timestamp are fetched before the comparison, so
                    ' each file costs a download even when it is unchanged.
                    Dim myFileContent() As Byte = wsUpdateResource.GetFile(dsGetFileListResult.Tables(0).Rows(myIndex).Item("FilePath"), dsGetFileListResult.Tables(0).Rows(myIndex).Item("FileName"))
                    Dim webLastWriteTime As Date = wsUpdateResource.GetFileLastWriteTime(dsGetFileListResult.Tables(0).Rows(myIndex).Item("FilePath"), dsGetFileListResult.Tables(0).Rows(myIndex).Item("FileName"))

                    ' For example, a local file of 100 bytes against a 120-byte download is
                    ' rewritten. A same-size file with an older timestamp is also rewritten, but a
                    ' newer local file of the same size is left alone.
                    If FileSize = -1 Or
                       (FileSize <> -1 AndAlso
                           FileSize <> myFileContent.Length) Or
                       (FileSize <> -1 AndAlso
                           Date.Compare(fi.LastWriteTime, webLastWriteTime) < 0) Then
                        ' The existing file is deleted before it is recreated when its size
                        ' differs or its timestamp differs in either direction.
                        If (FileSize <> -1 AndAlso FileSize <> myFileContent.Length) Or
                           (FileSize <> -1 AndAlso Date.Compare(fi.LastWriteTime, webLastWriteTime) <> 0) Then
                            System.IO.File.Delete(FilePath)
                        End If
                        '2020/03/18 修正異常時，檔案未真正關閉，以致於無法寫入本機檔案的情況。改用同步而非非同步的方式。
                        Dim destFileStream As FileStream = New FileStream(FilePath, FileMode.Create)
                        Dim wrtr = New BinaryWriter(destFileStream)
                        wrtr.Write(myFileContent)
                        ' Closing the BinaryWriter also closes the FileStream beneath it.
                        wrtr.Close()

                        System.Windows.Forms.Application.DoEvents()
                    End If

                End If
            Next
            System.Windows.Forms.Application.DoEvents()
            SaveUpdateLog("Auto update resource completed.", IIf(autoUpdateResource, "automatic", "manual"))


        Catch ex As Exception
            SaveUpdateLog(ex.Message, IIf(autoUpdateResource, "automatic", "manual"))
        Finally
            Cursor.Current = Cursors.Default

            If dsGetFileListResult IsNot Nothing Then
                dsGetFileListResult.Dispose()
                dsGetFileListResult = Nothing
            End If
        End Try

        Return rValue
    End Function
    ''' <summary>
    ''' Fetches the downloadable file list from the update service and reads its schema and rows
    ''' into a new DataSet. It returns Nothing after showing a dialog on any failure.
    ''' </summary>
    Private Function GetFileList() As DataSet
        Dim dsReturnValue As New DataSet
        Dim funcName As String
        Dim returnXML As New XmlDocument

        Cursor.Current = Cursors.WaitCursor

        strIdentity = CombineXMLIdentity(gComputerName, gUserNo, Now)
        InXml = CombineXMLRequest(strIdentity, "")

        Try
            OutXml = wsUpdateResource.GetDownLoadFileList(InXml)
            returnXML.LoadXml(OutXml)
            If ChkExecutionSuccess(returnXML) Then
                funcName = returnXML.GetElementsByTagName("returnvalue").Item(0).SelectNodes("getdownloadfilelist").Item(0).SelectNodes("name").Item(0).InnerXml

                XmlSchema = returnXML.DocumentElement.GetElementsByTagName("getdownloadfilelist").Item(0).SelectNodes("schema").Item(0).InnerXml
                If XmlSchema <> "" Then
                    tmpStringReader = New StringReader(XmlSchema)
                    dsReturnValue.ReadXmlSchema(tmpStringReader)
                    tmpStringReader.Close()
                End If

                XmlData = returnXML.DocumentElement.GetElementsByTagName("getdownloadfilelist").Item(0).SelectNodes("value").Item(0).InnerXml
                If XmlData <> "" Then
                    tmpStringReader = New StringReader(XmlData)
                    dsReturnValue.ReadXml(tmpStringReader, XmlReadMode.InferSchema)
                    tmpStringReader.Close()
                End If

                ' The return value is captured before Finally runs, so setting the local to
                ' Nothing there does not change what the caller receives.
                Return dsReturnValue
            Else
                ExceptionManager.iMESShowDialog(GetExceptionCode(returnXML),
                                        GetExceptionSysMsg(returnXML),
                                        GetExceptionStack(returnXML),
                                        MessageBoxButtons.OK,
                                        MessageBoxIcon.Exclamation)
            End If

        Catch ex As Exception
            ExceptionManager.iMESShowDialog("0000-899999",
                                ex.Message,
                                ex.StackTrace,
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Exclamation)

        Finally
            returnXML = Nothing
            If dsReturnValue IsNot Nothing Then
                dsReturnValue.Dispose()
                dsReturnValue = Nothing
            End If
            Cursor.Current = Cursors.Default
        End Try

        Return Nothing
    End Function


    ''' <summary>
    ''' Sends a sync log entry to the update service with the current time, machine name, message
    ''' and memo ("automatic" or "manual"). Failures only show a dialog.
    ''' </summary>
    Private Function SaveUpdateLog(Message As String,
                                   Memo As String)
        Dim returnXML As New XmlDocument
        Try
            strIdentity = CombineXMLIdentity(gComputerName, gUserNo, Now)
            strParameter = CombineXMLParameter("starttime", "startTime", "DateTime", Format(Now, "yyyy/MM/dd HH:mm:ss"), "")
            ' The machine name goes through CInput before it is placed in the request.
            strParameter &= CombineXMLParameter("servername", "ServerName", "String", CInput(System.Environment.MachineName), "")
            strParameter &= CombineXMLParameter("message", "Message", "String", Message)
            strParameter &= CombineXMLParameter("memo", "Memo", "String", Memo, "")
            InXml = CombineXMLRequest(strIdentity, strParameter)
            OutXml = wsUpdateResource.SaveUpdateLog(InXml)
            returnXML.LoadXml(OutXml)

            If Not ChkExecutionSuccess(returnXML) Then
                ExceptionManager.iMESShowDialog(GetExceptionCode(returnXML),
                                    GetExceptionSysMsg(returnXML),
                                    GetExceptionStack(returnXML),
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Exclamation)
            End If

        Catch ex As iMESException.MESException
            ExceptionManager.iMESShowDialog(ex.ErrorCode,
                            ex.Message,
                            ex.StackTrace,
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Exclamation)

        Catch ex As Exception
            ExceptionManager.iMESShowDialog("0000-899999",
                            ex.Message,
                            ex.StackTrace,
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Exclamation)

        Finally
            returnXML = Nothing
            Cursor.Current = Cursors.Default
        End Try


    End Function

#End Region
    ''' <summary>
    ''' GDI+ substitutes a fallback family when the requested font is not installed. A name that
    ''' differs after construction therefore means the font is missing.
    ''' </summary>
    Private Function ChkFontExists(ByVal name As String) As Boolean

        Dim ft As New Font(name, 12)
        Return ft.Name = name
    End Function

    ''' <summary>
    ''' Copies the font into the Windows fonts folder, loads it with AddFontResource and registers
    ''' it in the profile "fonts" section under "&lt;name&gt;(TrueType)". Each failing step is
    ''' raised and shown as a dialog, not rethrown.
    ''' </summary>
    Private Sub InstallFont(ByVal filePath As String)
        Dim Result As Integer = 0
        Try

            Dim DestFont As String = System.IO.Path.Combine(System.Environment.GetEnvironmentVariable("WINDIR"), "fonts", System.IO.Path.GetFileName(filePath))
            System.IO.File.Copy(filePath, DestFont, True)
            ' AddFontResource returns the number of fonts added, so 0 means the file could not be
            ' loaded.
            Result = AddFontResource(DestFont)
            If Result = 0 Then
                Throw New iMESException.MESException("0000-200091", "AddFontResource Fail!! [%CODE%]:" & Result)
            End If

            ' WriteProfileString returns 0 on failure, which is turned into an exception here.
            Result = WriteProfileString("fonts", Path.GetFileNameWithoutExtension(DestFont) & "(TrueType)", Path.GetFileName(DestFont))
            If Result = 0 Then
                Throw New iMESException.MESException("0000-200091", "WriteProfileString Fail!! [%CODE%]:" & Result)
            End If

        Catch ex As iMESException.MESException
            ExceptionManager.iMESShowDialog(ex.ErrorCode,
                                   ex.Message,
                                   ex.ToString, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Catch ex2 As Exception
            ExceptionManager.iMESShowDialog("0000-200091",
                                   ex2.Message,
                                   ex2.ToString, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Copies an embedded manifest resource to path p in 1024-byte chunks. Any failure, such as a
    ''' missing resource, is swallowed.
    ''' </summary>
    Private Sub ExtractFile(res As String, p As String)
        Try
            Dim assm = [Assembly].GetExecutingAssembly()
            Using m = New BufferedStream(assm.GetManifestResourceStream(res))

                Using o = New FileStream(p, FileMode.Create)

                    Dim buffer = New Byte(1024 - 1) {}
                    Dim count = 0
                    Do
                        count = m.Read(buffer, 0, buffer.Length)
                        If count > 0 Then
                            o.Write(buffer, 0, count)
                        End If
                    Loop While count > 0
                End Using
            End Using
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Extracts the embedded font installer next to the app and runs it elevated with the quoted
    ''' font paths. It waits for the installer and returns the exit code as text. Any exception,
    ''' including a declined elevation prompt, returns "-2".
    ''' </summary>
    Private Function InstallFont_UseProcess(args As String) As String
        Dim proc As Process = New Process()
        Dim exitCode = "-2"
        Dim psi = New ProcessStartInfo(Path.Combine(gAppPath, "InstallFont.exe"))
        Try
            ExtractFile("MESSeries.InstallFont.exe", psi.FileName)
            psi.Arguments = args
            psi.WindowStyle = ProcessWindowStyle.Hidden
            ' The "runas" verb only works through the shell, so UseShellExecute must be True for
            ' the elevation request.
            psi.UseShellExecute = True
            psi.Verb = "runas"
            proc.StartInfo = psi
            proc.Start()
            proc.WaitForExit()
            exitCode = proc.ExitCode.ToString()
        Catch ex As Exception
            ExceptionManager.iMESShowDialog("0000-200091",
                                   "[%Font install failed%] " & ex.Message,
                                   ex.ToString, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

        Return exitCode
    End Function

    ''' <summary>
    ''' Posts a message asynchronously without waiting for it to be handled. The result is discarded
    ''' and any exception is ignored.
    ''' </summary>
    Private Sub NoticeFontChange()
        Dim Result As Integer = 0
        Try
            Result = PostMessageA(65535, &H1D, 0, 0)
        Catch ex As Exception

        End Try
    End Sub

#Region "Win32 api"
    ''' <summary>
    ''' Without an explicit CharSet, DllImport marshals strings as ANSI and binds to the ANSI export
    ''' of this function.
    ''' </summary>
    <DllImport("kernel32.dll", SetLastError:=True)>
    Private Shared Function WriteProfileString(lpszSection As String, lpszKeyName As String, lpszString As String) As Integer

    End Function

    ''' <summary>
    ''' Returns the number of fonts added from the file, or 0 on failure. It binds to the ANSI
    ''' export like the declaration above.
    ''' </summary>
    <DllImport("gdi32")>
    Public Shared Function AddFontResource(ByVal lpFileName As String) As Integer

    End Function

    ''' <summary>
    ''' The ANSI name is given explicitly. PostMessage queues the message and returns at once.
    ''' </summary>
    <DllImport("user32.dll")>
    Public Shared Function PostMessageA(ByVal hWnd As Integer, ByVal Msg As UInt32, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    End Function
#End Region
#Region "flowlayout panel 改變語系字型"
    ''' <summary>
    ''' Defines the font table's columns. Rows are read by Load (font install) and GetIslName (style
    ''' choice).
    ''' </summary>
    Private Sub InitFont()
        dtFont.Columns.Add("FontName")
        dtFont.Columns.Add("FileName")
        dtFont.Columns.Add("LanguageMode")
        dtFont.Columns.Add("isl")
    End Sub

    ''' <summary>
    ''' Returns the isl style name of the first dtFont row for the current language. A default style
    ''' name is used when no row matches or the filter fails.
    ''' </summary>
    Private Function GetIslName() As String
        Dim islName As String = "iMES"
        Try
            Dim drs As DataRow() = dtFont.Select(String.Format("LanguageMode='{0}'", gLanguageMode))
            If drs.Length > 0 Then
                islName = drs(0)("isl").ToString
            End If
        Catch ex As Exception

        End Try
        Return islName
    End Function


    ''' <summary>
    ''' Replaces the application style with the resource named by GetIslName. If no byte resource
    ''' has that name, the current style stays.
    ''' </summary>
    Public Sub ChangeIsl()
        Try
            Dim islName = GetIslName()
            Dim rm As New System.Resources.ResourceManager("MESSeries.Resources", GetType(My.Resources.Resources).Assembly)
            Dim b As Byte() = TryCast(rm.GetObject(islName), Byte())
            If b IsNot Nothing Then
                Using fs As New MemoryStream(b)
                    ' Reset clears the previous style so properties it set do not remain under the
                    ' new one.
                    Infragistics.Win.AppStyling.StyleManager.Reset()
                    Infragistics.Win.AppStyling.StyleManager.Load(fs)
                End Using
            End If
        Catch ex As Exception

            ExceptionManager.iMESShowDialog("0000-899999",
                                  ex.Message,
                                  ex.StackTrace,
                                  MessageBoxButtons.OK,
                                  MessageBoxIcon.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Deletes locally cached copies of the application's own assemblies so fresh ones are
    ''' downloaded. It locates the cache by loading COM_AboutMe.dll from the web base, then walks up
    ''' from that copy's location to the first folder named "assembly". The result is written to the
    ''' text log even on failure.
    ''' </summary>
    Private Sub funDeleteAssembly(Uri As String)
        Dim _dll As System.Reflection.Assembly = Nothing
        Dim strAssemblyFullName As String

        Try
            Dim strAppBase As String = Uri.Replace("/ClickOnce/MESSeries.application", "")
            ' LoadFrom with a web path gives a local cached copy, and Location is that copy's path
            ' on disk.
            _dll = System.Reflection.Assembly.LoadFrom(strAppBase & "/COM_AboutMe.dll")
            strAssemblyFullName = _dll.Location
            _dll = Nothing

            Dim strAssemblyPath As String = My.Computer.FileSystem.GetParentPath(strAssemblyFullName)
            Dim strAssemblyName As String = My.Computer.FileSystem.GetName(strAssemblyFullName)
            ' Climbs parent folders one level at a time until a folder named "assembly" (any case)
            ' is reached.
            While strAssemblyName.ToLower <> "assembly"
                strAssemblyPath = My.Computer.FileSystem.GetParentPath(strAssemblyPath)
                strAssemblyName = My.Computer.FileSystem.GetName(strAssemblyPath)
            End While

            strUpdResMsg = Now.ToString("yyyy/MM/dd HH:mm:ss_fff") & ", Start Process delete previous Assembly file(s)" & vbCrLf & Space(80).Replace(" ", "=")
            sbResourceFileCheck.AppendLine(strUpdResMsg)
            ' Name patterns of the assemblies to remove. Each pattern is searched through every
            ' subfolder of the assembly cache.
            Dim ArrayOfMESExeFileName = {"COM_*.dll", "IU_*.dll", "UR_*.dll", "SS_*.dll", "WP_*.dll", "BR_*.dll", "ET_*.dll", "ML_*.dll", "EP_*.dll", "OP_*.dll", "PS_*.dll", "PD_*.dll", "QC_*.dll", "SC_*.dll", "SD_*.dll", "ES_*.dll", "IV_*.dll", "OE_*.dll", "PM_*.dll", "RT_*.dll", "AT_*.dll", "DT_*.dll", "MA_*.dll", "IW_*.dll", "iMES*.dll"}
            Dim intExeFile As Integer = 0
            While intExeFile < ArrayOfMESExeFileName.Length
                Dim strMESExeFileName As String = ArrayOfMESExeFileName(intExeFile)
                For Each myFile As String In My.Computer.FileSystem.GetFiles(
                            strAssemblyPath,
                            FileIO.SearchOption.SearchAllSubDirectories,
                            strMESExeFileName)
                    ' COM_AboutMe.dll is kept because it was just loaded into this process.
                    If myFile.IndexOf("COM_AboutMe.dll") > 0 Then

                    Else
                        strUpdResMsg = "delete FileName:" & myFile.Substring(myFile.LastIndexOf("\") + 1)
                        sbResourceFileCheck.AppendLine(strUpdResMsg)
                        My.Computer.FileSystem.DeleteFile(myFile)

                    End If


                Next
                intExeFile += 1
            End While
            strUpdResMsg = Space(80).Replace(" ", "=") & vbCrLf & Now.ToString("yyyy/MM/dd HH:mm:ss_fff") & ", End Process delete previous Assembly file(s)"
            sbResourceFileCheck.AppendLine(strUpdResMsg)
        Catch ex As Exception
            strUpdResMsg = System.Reflection.MethodBase.GetCurrentMethod().Name & " has error. " & ex.Message
            sbResourceFileCheck.AppendLine(strUpdResMsg)
        Finally
            WriteTextLog(sbResourceFileCheck.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Thread-pool version of the cleanup above. It finds the web base itself from the deployment
    ''' and does nothing when not network deployed. The state argument is not used.
    ''' </summary>
    Private Sub funDeleteAssembly(State As Object)
        Dim _dll As System.Reflection.Assembly = Nothing
        Dim strAppBase As String = System.AppDomain.CurrentDomain.BaseDirectory
        Dim strAssemblyFullName As String

        Try

            If System.Deployment.Application.ApplicationDeployment.IsNetworkDeployed Then

                Dim ad As System.Uri = IIf(System.Deployment.Application.ApplicationDeployment.CurrentDeployment.ActivationUri Is Nothing, System.Deployment.Application.ApplicationDeployment.CurrentDeployment.UpdateLocation, System.Deployment.Application.ApplicationDeployment.CurrentDeployment.ActivationUri)

                strAppBase = ad.ToString.Replace("/ClickOnce/MESSeries.application", "")

            Else
                Exit Sub
            End If

            '2020/06/10  加強抓取 exe embedded resource 中的 entry-Assembly時，非強制依照 ASSEMBLY 資料夾（一般安裝時）才抓檔。
            _dll = System.Reflection.Assembly.LoadFrom(strAppBase & "/COM_AboutMe.dll")
            strAssemblyFullName = _dll.Location
            _dll = Nothing

            Dim strAssemblyPath As String = My.Computer.FileSystem.GetParentPath(strAssemblyFullName)
            Dim strAssemblyName As String = My.Computer.FileSystem.GetName(strAssemblyFullName)
            While strAssemblyName.ToLower <> "assembly"
                strAssemblyPath = My.Computer.FileSystem.GetParentPath(strAssemblyPath)
                strAssemblyName = My.Computer.FileSystem.GetName(strAssemblyPath)
            End While

            strUpdResMsg = Now.ToString("yyyy/MM/dd HH:mm:ss_fff") & ", Start Process delete previous Assembly file(s)" & vbCrLf & Space(80).Replace(" ", "=")
            sbResourceFileCheck.AppendLine(strUpdResMsg)
            Dim ArrayOfMESExeFileName = {"COM_*.dll", "IU_*.dll", "UR_*.dll", "SS_*.dll", "WP_*.dll", "BR_*.dll", "ET_*.dll", "ML_*.dll", "EP_*.dll", "OP_*.dll", "PS_*.dll", "PD_*.dll", "QC_*.dll", "SC_*.dll", "SD_*.dll", "ES_*.dll", "IV_*.dll", "OE_*.dll", "PM_*.dll", "RT_*.dll", "AT_*.dll", "DT_*.dll", "MA_*.dll", "IW_*.dll", "iMES*.dll"}
            Dim intExeFile As Integer = 0
            While intExeFile < ArrayOfMESExeFileName.Length
                Dim strMESExeFileName As String = ArrayOfMESExeFileName(intExeFile)
                For Each myFile As String In My.Computer.FileSystem.GetFiles(
                            strAssemblyPath,
                            FileIO.SearchOption.SearchAllSubDirectories,
                            strMESExeFileName)
                    If myFile.IndexOf("COM_AboutMe.dll") > 0 Then

                    Else
                        strUpdResMsg = "delete FileName:" & myFile.Substring(myFile.LastIndexOf("\") + 1)
                        sbResourceFileCheck.AppendLine(strUpdResMsg)
                        My.Computer.FileSystem.DeleteFile(myFile)

                    End If


                Next
                intExeFile += 1
            End While
            strUpdResMsg = Space(80).Replace(" ", "=") & vbCrLf & Now.ToString("yyyy/MM/dd HH:mm:ss_fff") & ", End Process delete previous Assembly file(s)"
            sbResourceFileCheck.AppendLine(strUpdResMsg)
        Catch ex As Exception
            strUpdResMsg = System.Reflection.MethodBase.GetCurrentMethod().Name & " has error. " & ex.Message
            sbResourceFileCheck.AppendLine(strUpdResMsg)
        Finally
            WriteTextLog(sbResourceFileCheck.ToString)
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Shows the wait cursor during the cleanup. The form closes before the cursor is restored.
    ''' </summary>
    Private Sub btnClearCache_Click(sender As Object, e As EventArgs) Handles btnClearCache.Click
        Cursor.Current = Cursors.WaitCursor
        ClearCacheAndDownLoadFiles()
        Cursor.Current = Cursors.Default

    End Sub

    Public Sub ShowVersion()
        Dim strTitle = ChgTranslateName_Content("[%IMES%] ")
        '2020/03 Label Version is same to exe version 

        Try
            Dim version As System.Version = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version
            strTitle += String.Format("{0}.{1}.{2}.{3}", version.Major, version.Minor, version.Build, version.Revision)
            version = Nothing
            If System.Deployment.Application.ApplicationDeployment.IsNetworkDeployed Then
                strTitle += " (ClickOnce)"
            Else
                strTitle += " (Local)"
            End If
            Me.Text = strTitle

        Catch ex As Exception
            Throw
        End Try
    End Sub

#Region "ClickOnce Uri Query String"
    ''' <summary>
    ''' Derives settings from the ClickOnce activation URI. It sets the update-service URL and the
    ''' MES host, picks Test or Production mode, and prefills credentials when both id and password
    ''' are in the query. It returns the parsed query.
    ''' </summary>
    Private Function GetQueryString() As System.Collections.Specialized.NameValueCollection
        Dim deployment As System.Deployment.Application.ApplicationDeployment = System.Deployment.Application.ApplicationDeployment.CurrentDeployment
        Dim QueryString As String = deployment.ActivationUri.Query
        Dim Param As System.Collections.Specialized.NameValueCollection = HttpUtility.ParseQueryString(QueryString)
        Dim CurrentUri As System.Uri = IIf(System.Deployment.Application.ApplicationDeployment.CurrentDeployment.ActivationUri Is Nothing, System.Deployment.Application.ApplicationDeployment.CurrentDeployment.UpdateLocation,
                             System.Deployment.Application.ApplicationDeployment.CurrentDeployment.ActivationUri)
        strAppBase = CurrentUri.ToString
        ' The query is cut off the URI before the deployment suffix is removed.
        If strAppBase.IndexOf("?") <> -1 Then
            strAppBase = strAppBase.Substring(0, strAppBase.IndexOf("?"))
        End If
        ' Removes the client-source suffix, so the remainder is the site prefix shared by the
        ' client and service paths.
        strAppBase = Regex.Replace(strAppBase, "_MESSC/SClientSource/ClickOnce/MESSeries.application", "", RegexOptions.IgnoreCase)
        'Load parameter about login form from configure file.
        Me.xmlList = COM_Kit.clsGlobalVariables.gConfigFile.SelectNodes("//applicationSettings/MESSeries.My.MySettings/setting")
        For intPos As Integer = 0 To Me.xmlList.Count - 1
            If Me.xmlList.Item(intPos).Attributes.Item("0").Value = "MESSeries_wsUpdateResource_wsUpdateResource" Then
                ' Only the in-memory config document is changed; the config file itself is not
                ' rewritten.
                Me.xmlList.Item(intPos).InnerText = strAppBase & "_MESws_STD/wsUpdateResource/wsUpdateResource.asmx"
                Exit For
            End If
        Next
        ' The scheme is dropped because the host globals hold host and path only.
        strAppBase = Regex.Replace(strAppBase, "http://", "", RegexOptions.IgnoreCase)
        strAppBase = Regex.Replace(strAppBase, "https://", "", RegexOptions.IgnoreCase)
        gMESWebServiceHost = strAppBase & "_MESws_STD"
        ' For example, a prefix containing "_Test" (any case) selects Test mode, and any other
        ' prefix selects Production.
        If strAppBase.IndexOf("_Test", StringComparison.CurrentCultureIgnoreCase) <> -1 Then
            gSettingMode = "Test"
        Else
            gSettingMode = "Production"
        End If

        ' Both values must be present. bOutsideLogin then makes the Shown handler log in straight
        ' away.
        If Not IsNothing(Param.Get("id")) And Not IsNothing(Param.Get("password")) Then
            txtUserNo.Text = Param.Get("id")
            txtPassword.Text = Param.Get("password")
            bOutsideLogin = True
        End If
        Return Param
    End Function

    ''' <summary>
    ''' Points the update-service setting and the MES host at a fixed server, instead of values
    ''' derived from the deployment URI.
    ''' </summary>
    Private Function GetStartString() As System.Collections.Specialized.NameValueCollection
        Dim StartParam As System.Collections.Specialized.NameValueCollection = Nothing
        Me.xmlList = COM_Kit.clsGlobalVariables.gConfigFile.SelectNodes("//applicationSettings/MESSeries.My.MySettings/setting")
        For intPos As Integer = 0 To Me.xmlList.Count - 1
            If Me.xmlList.Item(intPos).Attributes.Item("0").Value = "MESSeries_wsUpdateResource_wsUpdateResource" Then
                Me.xmlList.Item(intPos).InnerText = "http://203.0.113.10/Site_Production_MESws_STD/wsUpdateResource/wsUpdateResource.asmx"
                Exit For
            End If
        Next
        gMESWebServiceHost = "203.0.113.10/Site_Production_MESws_STD"


        ' StartParam is never assigned, so the result is Nothing.
        Return StartParam
    End Function
#End Region

End Class

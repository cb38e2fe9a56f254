Imports System.Reflection
Imports MESSeries.Tests.Program

''' <summary>Logging in against the server stand-in, and the main window it opens.</summary>
<Collection("Program")>
Public Class LoginTests
    ''' <summary>
    ''' The program writes the logged-in user to LoginInfo.xml in the test output folder.
    ''' </summary>
    Private Shared ReadOnly LoginInfo As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "LoginInfo.xml")

    Public Sub New()
        ' Each test starts from unchanged server data, for example without the sync date that the
        ' reminder test edits.
        Server.Reset()
    End Sub

    Public Shared Sub LogInAs(p As Program, userNo As String, password As String)
        ' The fields are filled with Run, which waits; the click goes through Act, which does not
        ' wait, because a modal message may follow. FirstLoginTests and WireTests use this method
        ' too.
        p.Run(Sub()
                  Ctl(p.Login, "txtUserNo").Text = userNo
                  Ctl(p.Login, "txtPassword").Text = password
              End Sub)
        p.Act(Sub() Ctl(p.Login, "btnLogin").PerformClick())
    End Sub

    Private Shared Function NoMainWindow(p As Program) As Boolean
        ' OpenForms by name gives Nothing when no form named frmMain is open.
        Return p.Read(Function() Application.OpenForms("frmMain") Is Nothing)
    End Function

    <Fact>
    Public Sub GoodLoginOpensTheMainWindowAndClosingItEndsTheProgram()
        Using p As New Program
            LogInAs(p, "admin", "admin")
            Dim main As Form = WaitForm("frmMain")
            Dim seen As Object() = p.Read(Function() New Object() {p.Login.Visible,
                Ctl(main, "UltraStatusBar1").Panels.Item(0).Text, Ctl(main, "UltraStatusBar1").Panels.Item(1).Text,
                Ctl(main, "lblLogo2").Text, Ctl(main, "lblUser").Text, Ctl(main, "lblEnvironment").Text})
            ' Once the main window shows, the login window is hidden; status panel 0 shows the
            ' user, panel 1 the environment, and lblUser the name the server returns for ADMIN.
            Assert.Equal(New Object() {False, "User No : ADMIN", "Environment : Production", "Production", "Administrator", "Production"}, seen)
            ' Only the date part is checked, because the time of the login cannot be known in
            ' advance.
            Assert.StartsWith("Login time : " & Now.ToString("yyyy/MM/dd"), p.Read(Function() Ctl(main, "UltraStatusBar1").Panels.Item(4).Text))
            Assert.Contains("<UserNo>ADMIN</UserNo>", File.ReadAllText(LoginInfo))
            main.Invoke(Sub() main.Close())
            ' Closing the main window ends the UI thread, which means the whole program.
            Assert.True(p.Ended())
        End Using
    End Sub

    <Fact>
    Public Sub EmptyUserNoOrPasswordGivesItsMessage()
        Using p As New Program
            LogInAs(p, "", "admin")
            ' After each message the login window stays, so the second attempt runs in the same
            ' program.
            Assert.Contains("Input required: User No", p.CloseMessage())
            LogInAs(p, "ADMIN", "")
            Assert.Contains("Input required: Password", p.CloseMessage())
            Assert.True(NoMainWindow(p))
        End Using
    End Sub

    <Fact>
    Public Sub WrongPasswordOrUnknownUserShowsTheServersCode()
        Using p As New Program
            LogInAs(p, "ADMIN", "wrong")
            ' The server uses one code for a wrong password (0000-202402) and another for an
            ' unknown user (0000-202401).
            Assert.Contains("0000-202402", p.CloseMessage())
            LogInAs(p, "NOBODY", "admin")
            Assert.Contains("0000-202401", p.CloseMessage())
            Assert.True(NoMainWindow(p))
        End Using
    End Sub

    <Fact>
    Public Sub UnreachableServerShowsTheErrorAndClearsTheLoginInfo()
        Using p As New Program
            p.Run(Sub()
                      ' Points the production host at port 1 so that the call fails; login info
                      ' written beforehand lets the test show that the failure deletes the file
                      ' and empties UserNo.
                      gConfigFile.SelectSingleNode("//add[@key='Production.MesWebServiceHost']").Attributes("value").Value = "localhost:1"
                      p.Login.ClientHandler.UserNo = "ADMIN"
                      p.Login.ClientHandler.WriteLoginInfo()
                  End Sub)
            LogInAs(p, "ADMIN", "admin")
            Assert.Contains("0000-899999", p.CloseMessage())
            Assert.False(File.Exists(LoginInfo))
            Assert.Equal("", p.Login.ClientHandler.UserNo)
        End Using
    End Sub

    <Fact>
    Public Sub ExpiringPasswordAndUnsyncedGuardServerAreReminded()
        ' Moves the guard server's last sync from one day back to five days back, beyond the three
        ' days in the reminder; the next test's Reset restores it.
        File.WriteAllText(Server.Data, File.ReadAllText(Server.Data).Replace(">today-1</GuardServerSyncDate>", ">today-5</GuardServerSyncDate>"))
        Using p As New Program
            LogInAs(p, "OLDPWD", "oldpwd")
            ' The two reminders come in this order, and the main window still opens after both are
            ' closed.
            Assert.Contains("Password expires in 4 days", p.CloseMessage())
            Assert.Contains("GuardServer has not been synchronized for more than 3 days", p.CloseMessage())
            WaitForm("frmMain")
        End Using
    End Sub

    <Fact>
    Public Sub EnterInThePasswordLogsInAndInTheMainWindowMovesOn()
        Using p As New Program
            p.Run(Sub()
                      Ctl(p.Login, "txtUserNo").Text = "ADMIN"
                      Ctl(p.Login, "txtPassword").Text = "admin"
                      p.Login.Activate()
                      Ctl(p.Login, "txtPassword").Focus()
                  End Sub)
            ' SendKeys goes to the focused control, which is why the login window was activated
            ' and the password field focused first.
            p.Act(Sub() SendKeys.Send("{ENTER}"))
            Dim main As Form = WaitForm("frmMain")
            ' The pause lets focus settle before ActiveControl is read; the main window starts in
            ' txtHotKey, and Enter there moves focus elsewhere.
            Threading.Thread.Sleep(1000)
            Assert.Equal("txtHotKey", p.Read(Function() main.ActiveControl.Name))
            p.Act(Sub() SendKeys.Send("{ENTER}"))
            Threading.Thread.Sleep(1000)
            Assert.NotEqual("txtHotKey", p.Read(Function() main.ActiveControl.Name))
        End Using
    End Sub

    <Fact>
    Public Sub MainWindowNotesKeyAndMousePressesAndSwallowsNoMessage()
        ' _LastActive is private, so it is reset and read through reflection.
        Dim lastActive As FieldInfo = GetType(MESSeries.frmMain).GetField("_LastActive", BindingFlags.NonPublic Or BindingFlags.Instance)
        Using main As New MESSeries.frmMain
            ' 512 is none of the three named constants, and it is the case that must leave
            ' _LastActive untouched.
            For Each msg As Integer In {MESSeries.frmMain.WM_KEYDOWN, MESSeries.frmMain.WM_LBUTTONDOWN, MESSeries.frmMain.WM_RBUTTONDOWN, 512}
                lastActive.SetValue(main, Date.MinValue)
                Assert.False(main.PreFilterMessage(Message.Create(IntPtr.Zero, msg, IntPtr.Zero, IntPtr.Zero)))
                ' _LastActive is expected to be set for the three named messages and not for 512,
                ' while PreFilterMessage returns False for each, so no message is filtered out.
                Assert.Equal(msg <> 512, CDate(lastActive.GetValue(main)) > Date.MinValue)
            Next
        End Using
    End Sub
End Class

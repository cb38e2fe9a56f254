Imports MESSeries.Tests.Program

''' <summary>The login window as the program starts it: its lists, languages and environments.</summary>
<Collection("Program")>
Public Class LoginWindowTests

    Private Shared Function Captions(p As Program) As Object()
        ' Reads the title, the user-number label and the welcome line together on the UI thread.
        Return p.Read(Function() New Object() {p.Login.Text, Ctl(p.Login, "lblUserNo").Text, Ctl(p.Login, "lblTitle1").Text})
    End Function

    <Fact>
    Public Sub StartListsTheConfigAndTranslatesIntoTheDefaultLanguage()
        Using p As New Program
            Dim seen As Object() = p.Read(Function() New Object() {
                Ctl(p.Login, "cboLanguageMode").Items.Item(1).DisplayText, Ctl(p.Login, "cboLanguageMode").Value,
                Ctl(p.Login, "cboEnvironment").Items.Item(1).DisplayText, Ctl(p.Login, "cboEnvironment").Value})
            ' The second item of each list shows the displayed name, and the defaults are "en" and
            ' Production.
            Assert.Equal(New Object() {"繁體中文", "en", "Test", "Production"}, seen)
            ' The title is the product name, the version and "(Local)" for a start without the
            ' ClickOnce variable.
            Assert.Equal(New Object() {"IMES 1.0.0.0 (Local)", "User No", "Welcome"}, Captions(p))
        End Using
    End Sub

    <Fact>
    Public Sub LanguageChangesCaptionsTitleAndWelcomeAndBack()
        Using p As New Program
            p.Run(Sub() Ctl(p.Login, "cboLanguageMode").Value = "zh-TW")
            ' In zh-TW the title also gains a translated product name.
            Assert.Equal(New Object() {"IMES 智慧製造 1.0.0.0 (Local)", "帳號", "歡迎使用"}, Captions(p))
            p.Run(Sub() Ctl(p.Login, "cboLanguageMode").Value = "en")
            Assert.Equal(New Object() {"IMES 1.0.0.0 (Local)", "User No", "Welcome"}, Captions(p))
        End Using
    End Sub

    <Fact>
    Public Sub EnvironmentTakesItsServiceHostsFromTheConfig()
        Using p As New Program
            p.Run(Sub() Ctl(p.Login, "cboEnvironment").Value = "Test")
            ' The Test environment gives the same host with a per-service path, /MES_Test and
            ' /SFC_Test, not a host of its own.
            Assert.Equal({"localhost:8090/MES_Test", "localhost:8090/SFC_Test"}, {gMESWebServiceHost, gSFCWebServiceHost})
            p.Run(Sub() Ctl(p.Login, "cboEnvironment").Value = "Production")
            Assert.Equal({"localhost:8090", "localhost:8090"}, {gMESWebServiceHost, gSFCWebServiceHost})
        End Using
    End Sub

    <Fact>
    Public Sub EnterInTheUserNoMovesOnAndExitEndsTheProgram()
        Using p As New Program
            p.Run(Sub() p.Login.Activate())
            p.Run(Sub() Ctl(p.Login, "txtUserNo").Focus())
            ' Enter in the user number should move focus to the password field; the pause lets the
            ' key be handled first.
            p.Act(Sub() SendKeys.Send("{ENTER}"))
            Threading.Thread.Sleep(1000)
            Assert.Equal("txtPassword", p.Read(Function() p.Login.ActiveControl.Name))
            p.Act(Sub() Ctl(p.Login, "btnExit").PerformClick())
            ' Clicking Exit must end the UI thread within 20 s.
            Assert.True(p.Ended())
        End Using
    End Sub
End Class

Imports MESSeries.Tests.LoginTests
Imports MESSeries.Tests.Program

''' <summary>A first login whose password must be changed through UR_ChangePassword.</summary>
<Collection("Program")>
Public Class FirstLoginTests

    Public Sub New()
        ' Copies the server data afresh, so a password that NEWUSER changed in one test does not
        ' carry over into the next.
        Server.Reset()
    End Sub

    Private Shared Function ChangePasswordWindow(p As Program) As Form
        ' NEWUSER/newuser must change its password at first login; that message has to be closed
        ' before the change window is shown.
        LogInAs(p, "NEWUSER", "newuser")
        Assert.Contains("Password change required", p.CloseMessage())
        Return WaitForm("frmChangePassword")
    End Function

    Private Shared Sub Change(window As Form, oldPassword As String, newPassword As String, confirmation As String)
        window.Invoke(Sub()
                          Ctl(window, "txtOldPassword").Text = oldPassword
                          Ctl(window, "txtNewPassword").Text = newPassword
                          Ctl(window, "txtConfirmPassword").Text = confirmation
                      End Sub)
        ' BeginInvoke rather than Invoke, because the OK click may open a modal message that would
        ' keep an Invoke call from returning.
        window.BeginInvoke(Sub() Ctl(window, "btnOK").PerformClick())
    End Sub

    <Fact>
    Public Sub ChangedPasswordOpensTheMainWindowAndIsTheNextLoginsPassword()
        Using p As New Program
            Change(ChangePasswordWindow(p), "newuser", "secret", "secret")
            WaitForm("frmMain")
        End Using
        Using p As New Program
            LogInAs(p, "NEWUSER", "secret")
            WaitForm("frmMain")
            ' The two open forms are the login window, which stays open while hidden, and frmMain.
            Assert.Equal(2, p.Read(Function() Application.OpenForms.Count))
        End Using
    End Sub

    <Fact>
    Public Sub CancelledChangeOpensNoMainWindow()
        Using p As New Program
            Dim window As Form = ChangePasswordWindow(p)
            window.BeginInvoke(Sub() Ctl(window, "btnCancel").PerformClick())
            WaitForm("frmLogin")
            ' The pause gives any window that might still open the time to appear before the check
            ' that only the login window remains.
            Threading.Thread.Sleep(1000)
            Assert.Equal({"frmLogin"}, p.Read(Function() Application.OpenForms.Cast(Of Form).Select(Function(f) f.Name).ToArray()))
        End Using
    End Sub

    <Fact>
    Public Sub ChangeRefusesAnEmptyFieldADifferentConfirmationAndAWrongPassword()
        Using p As New Program
            Dim window As Form = ChangePasswordWindow(p)
            Change(window, "newuser", "", "")
            Assert.Contains("Please enter New Password", p.CloseMessage())
            Change(window, "newuser", "a", "b")
            Assert.Contains("The new password and its confirmation differ", p.CloseMessage())
            Change(window, "wrong", "a", "a")
            ' A wrong old password brings the server's code 0000-202402, the same one a wrong
            ' login password gives; after each of the three refusals the window is still shown.
            Assert.Contains("0000-202402", p.CloseMessage())
            Assert.True(p.Read(Function() window.Visible))
        End Using
    End Sub
End Class

' UR_ChangePassword stands in for the suite's change-password module: the form that changes the
' logged-in user's (gUserNo) password on the server through wsUSR.ChangePassword.
' On success gPassword holds the new password and gReturnKeyValue stays as the caller set it;
' closed without a change, gReturnKeyValue is "".
Public Class frmChangePassword
    Inherits Form

    Private ReadOnly lblOldPassword As New Label
    Private ReadOnly lblNewPassword As New Label
    Private ReadOnly lblConfirmPassword As New Label
    Private ReadOnly txtOldPassword As New TextBox
    Private ReadOnly txtNewPassword As New TextBox
    Private ReadOnly txtConfirmPassword As New TextBox
    Private WithEvents btnOK As New Button
    Private ReadOnly btnCancel As New Button
    Private bChanged As Boolean = False

    Public Sub New()
        Name = "frmChangePassword"
        Text = clsKit.ChgTranslateName_Content("[%Change Password%]")
        ClientSize = New Size(330, 150)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        AddField(lblOldPassword, "lblOldPassword", "[%Old Password%]", txtOldPassword, "txtOldPassword", 12)
        AddField(lblNewPassword, "lblNewPassword", "[%New Password%]", txtNewPassword, "txtNewPassword", 42)
        AddField(lblConfirmPassword, "lblConfirmPassword", "[%Confirm Password%]", txtConfirmPassword, "txtConfirmPassword", 72)
        btnOK.Name = "btnOK"
        btnOK.Text = clsKit.ChgTranslateName_Content("[%OK%]")
        btnOK.SetBounds(162, 112, 75, 26)
        btnCancel.Name = "btnCancel"
        btnCancel.Text = clsKit.ChgTranslateName_Content("[%Cancel%]")
        btnCancel.DialogResult = DialogResult.Cancel
        btnCancel.SetBounds(243, 112, 75, 26)
        Controls.AddRange(New Control() {btnOK, btnCancel})
        AcceptButton = btnOK
        CancelButton = btnCancel
    End Sub

    Private Sub AddField(label As Label, labelName As String, caption As String, textBox As TextBox, textBoxName As String, top As Integer)
        label.Name = labelName
        label.Text = clsKit.ChgTranslateName_Content(caption)
        label.SetBounds(12, top + 3, 130, 20)
        textBox.Name = textBoxName
        textBox.PasswordChar = "*"c
        textBox.SetBounds(148, top, 170, 22)
        Controls.AddRange(New Control() {label, textBox})
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If IsEmpty(txtOldPassword, "[%Old Password%]") OrElse IsEmpty(txtNewPassword, "[%New Password%]") OrElse
           IsEmpty(txtConfirmPassword, "[%Confirm Password%]") Then Return
        If txtNewPassword.Text <> txtConfirmPassword.Text Then
            ExceptionManager.iMESMsgBoxShowDialog(clsKit.ChgTranslateName_Content("[%The new password and its confirmation differ%]"), MsgBoxStyle.Exclamation, Text)
            txtConfirmPassword.Focus()
            Return
        End If

        Try
            Dim parameters As String = clsKit.CombineXMLParameter("userno", "UserNo", "String", clsGlobalVariables.gUserNo) &
                                       clsKit.CombineXMLParameter("oldpassword", "OldPassword", "String", clsKit.PasswordEncoding(txtOldPassword.Text)) &
                                       clsKit.CombineXMLParameter("newpassword", "NewPassword", "String", clsKit.PasswordEncoding(txtNewPassword.Text))
            Dim inXml As String = clsKit.CombineXMLRequest(clsKit.CombineXMLIdentity(clsGlobalVariables.gComputerName, clsGlobalVariables.gUserNo, Now), parameters)
            Dim reply As New XmlDocument
            reply.LoadXml(clsKit.InvokeSrv("wsUSR.ChangePassword", inXml, False))
            If clsKit.ChkExecutionSuccess(reply) Then
                clsGlobalVariables.gPassword = txtNewPassword.Text
                bChanged = True
                DialogResult = DialogResult.OK
            Else
                ExceptionManager.iMESShowDialog(clsKit.GetExceptionCode(reply), clsKit.GetExceptionSysMsg(reply), clsKit.GetExceptionStack(reply),
                                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Catch ex As Exception
            ExceptionManager.iMESShowDialog("0000-899999", ex.Message, ex.StackTrace, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ' True (after the message) when the field is empty.
    Private Function IsEmpty(field As TextBox, caption As String) As Boolean
        If field.Text <> "" Then Return False
        ExceptionManager.iMESMsgBoxShowDialog(clsKit.ChgTranslateName_Content("[%Please enter%] " & caption), MsgBoxStyle.Exclamation, Text)
        field.Focus()
        Return True
    End Function

    Private Sub frmChangePassword_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If Not bChanged Then clsGlobalVariables.gReturnKeyValue = ""
    End Sub

End Class

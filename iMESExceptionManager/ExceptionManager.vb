Imports COM_Kit

Namespace iMESExceptionManager
    ''' <summary>Shows errors and messages to the user in the language of LanguageMode.</summary>
    Public Class ExceptionManager
        Public Shared LanguageMode As String

        ''' <summary>A modal dialog titled with the code: the code's message (the given message where the
        ''' language file has none) and, as details, the given message and stack.</summary>
        Public Shared Sub iMESShowDialog(code As String, message As String, stack As String,
                                         buttons As MessageBoxButtons, icon As MessageBoxIcon)
            Dim text As String = clsKit.ChgTranslateName_Msg(code, message, LanguageMode)

            Using dialog As New Form, lblMessage As New Label, txtDetail As New TextBox, btnOK As New Button
                dialog.Text = code
                dialog.ClientSize = New Size(420, 220)
                dialog.FormBorderStyle = FormBorderStyle.FixedDialog
                dialog.StartPosition = FormStartPosition.CenterScreen
                dialog.MinimizeBox = False
                dialog.MaximizeBox = False
                lblMessage.Name = "lblMessage"
                lblMessage.Text = text
                lblMessage.SetBounds(12, 12, 396, 60)
                txtDetail.Name = "txtDetail"
                txtDetail.Multiline = True
                txtDetail.ReadOnly = True
                txtDetail.ScrollBars = ScrollBars.Both
                txtDetail.Text = message & vbCrLf & stack
                txtDetail.SetBounds(12, 78, 396, 94)
                btnOK.Name = "btnOK"
                btnOK.Text = "OK"
                btnOK.DialogResult = DialogResult.OK
                btnOK.SetBounds(333, 184, 75, 26)
                dialog.Controls.AddRange(New Control() {lblMessage, txtDetail, btnOK})
                dialog.AcceptButton = btnOK
                dialog.ShowDialog()
            End Using
        End Sub

        Public Shared Function iMESMsgBoxShowDialog(text As String, style As MsgBoxStyle, Optional title As Object = Nothing) As MsgBoxResult
            Return MsgBox(text, style, title)
        End Function
    End Class
End Namespace

Namespace iMESException
    ''' <summary>An error with its MES message code.</summary>
    Public Class MESException
        Inherits Exception

        Public Sub New(code As String, message As String)
            MyBase.New(message)
            ErrorCode = code
        End Sub

        Public ReadOnly Property ErrorCode As String
    End Class
End Namespace

Imports iMESExceptionManager

' Two small language files in a temp folder, which becomes gAppPath.
Public Class LanguageTests
    Public Sub New()
        ' Each test gets its own random folder as gAppPath, so the dictionaries come only from the
        ' two files written here.
        gAppPath = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(gAppPath)
        ' Each line is a key, a tab and a text; the blank line between entries shows that loading
        ' gets past an empty line.
        File.WriteAllText(Path.Combine(gAppPath, "en.txt"), "UserNo" & vbTab & "User No" & vbLf & vbLf &
                          "0000-200001" & vbTab & "Input required: {0}" & vbLf & "frmTest" & vbTab & "Test" & vbLf &
                          "frmTest.lblUserNo" & vbTab & "User No" & vbLf)
        File.WriteAllText(Path.Combine(gAppPath, "zh-TW.txt"), "UserNo" & vbTab & "帳號" & vbLf &
                          "0000-200001" & vbTab & "必要資料：{0}" & vbLf & "frmTest" & vbTab & "測試" & vbLf &
                          "frmTest.lblUserNo" & vbTab & "帳號" & vbLf)
        gLanguageMode = "en"
        ' Loads the English dictionary, which ChgTranslateName_Content uses for gLanguageMode
        ' "en".
        ResourceFileHandler.GetGlobalResourceDictionary("en")
    End Sub

    <Fact>
    Public Sub ContentTranslatesEachKeyAndKeepsKeysWithoutEntry()
        ' Each [%key%] is replaced by its entry; Password has no entry, so only its brackets are
        ' dropped and the key itself remains.
        Assert.Equal("User No : ADMIN, Password", ChgTranslateName_Content("[%UserNo%] : ADMIN, [%Password%]"))
        Assert.Equal("帳號", ChgTranslateName("UserNo", "zh-TW"))
        Assert.Equal("Password", ChgTranslateName("Password", "zh-TW"))
        ' A language that has no file gives the key back unchanged.
        Assert.Equal("UserNo", ChgTranslateName("UserNo", "fr"))
    End Sub

    <Fact>
    Public Sub MessageUsesTheCodesTemplateWhereThereIsOne()
        ' A code that has a template puts the translated text into {0}; a code without one, such
        ' as 0000-999999, gives just the translated text.
        Assert.Equal("Input required: User No", ChgTranslateName_Msg("0000-200001", "[%UserNo%]"))
        Assert.Equal("User No!", ChgTranslateName_Msg("0000-999999", "[%UserNo%]!"))
    End Sub

    <Fact>
    Public Sub CaptionsSwitchBetweenLanguagesAndBack()
        Using form As New Form With {.Name = "frmTest", .Text = "frmTest"}
            Dim panel As New Panel With {.Name = "pnl"}
            Dim label As New Label With {.Name = "lblUserNo", .Text = "UserNo"}
            Dim other As New Label With {.Name = "lblOther", .Text = "Other"}
            panel.Controls.Add(label)
            form.Controls.AddRange(New Control() {panel, other})

            ' The form caption is looked up by the form's name and each control by "form.control",
            ' inside panels as well; lblOther has no entry and keeps its text in both languages.
            ExeChangeResource(form, "zh-TW")
            Assert.Equal({"測試", "帳號", "Other"}, {form.Text, label.Text, other.Text})
            ExeChangeResource(form, "en")
            Assert.Equal({"Test", "User No", "Other"}, {form.Text, label.Text, other.Text})
        End Using
    End Sub

    <Fact>
    Public Sub ErrorDialogShowsTheCodesMessageAndTheDetails()
        ExceptionManager.LanguageMode = "zh-TW"
        Dim seen As String() = Nothing
        ' The Windows Forms timer ticks on this thread while the modal dialog pumps messages, so
        ' it can read and close the dialog that keeps iMESShowDialog from returning.
        Using closer As New Timer With {.Interval = 200}
            AddHandler closer.Tick,
                Sub()
                    closer.Stop()
                    Dim dialog As Form = Application.OpenForms(0)
                    seen = {dialog.Text, dialog.Controls("lblMessage").Text, dialog.Controls("txtDetail").Text}
                    dialog.Close()
                End Sub
            closer.Start()
            ExceptionManager.iMESShowDialog("0000-200001", "[%UserNo%] empty", "at X", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Using
        ' The title is the code, the message is the code's zh-TW template filled with the
        ' translated sysmsg, and the details hold the untranslated sysmsg and the stack joined by
        ' CRLF.
        Assert.Equal({"0000-200001", "必要資料：帳號 empty", "[%UserNo%] empty" & vbCrLf & "at X"}, seen)
    End Sub
End Class

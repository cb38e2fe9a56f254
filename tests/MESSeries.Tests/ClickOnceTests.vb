''' <summary>A start from a ClickOnce deployment: config from the server and the resource update.</summary>
<Collection("Program")>
Public Class ClickOnceTests

    <Fact>
    Public Sub StartDownloadsMissingAndChangedResourcesAndLogsTheUpdate()
        ' Keeps the real APPDATA so the Finally block can restore it; while the test runs, APPDATA
        ' points at a new temp folder, so the first start finds no local resources at all.
        Dim appData As String = Environment.GetEnvironmentVariable("APPDATA")
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Dim local As String = Path.Combine(folder, "zalriLor", "MESSeries")
        Dim serverLog As String = Path.Combine(Server.Folder, "UpdateLog.txt")
        ' Number of lines in the server's update log before this test, or 0 when the log does not
        ' exist yet; the final check expects exactly two more lines after the two starts below.
        Dim logged As Integer = If(File.Exists(serverLog), File.ReadAllLines(serverLog).Length, 0)
        Dim serverSubFolder As String = Path.Combine(Server.Folder, "Resource", "Forms")
        Directory.CreateDirectory(serverSubFolder)
        ' A file that exists only in a server sub-folder shows that the update copies nested
        ' folders, arriving locally as Forms\Layout.txt.
        File.WriteAllText(Path.Combine(serverSubFolder, "Layout.txt"), "a resource in a sub-folder")
        Environment.SetEnvironmentVariable("APPDATA", folder)
        ' With this variable set, the start counts as a ClickOnce one, which the login title shows
        ' through its " (ClickOnce)" suffix.
        Environment.SetEnvironmentVariable("CLICKONCE_ACTIVATION_URI", "http://localhost:8090/MESSC/ClickOnce/MESSeries.application")
        Try
            Using p As New Program
                Assert.EndsWith(" (ClickOnce)", p.Read(Function() p.Login.Text))
            End Using
            ' The update's own log is left out of the listing, and the ordinal sort keeps the
            ' expected order the same under any culture.
            Assert.Equal({"LoginTitle.png", "en.txt", "zh-TW.txt"}, Directory.GetFiles(local, "*.*").Select(AddressOf Path.GetFileName).Where(Function(f) f <> "MESUpdRESFile.log").OrderBy(Function(f) f, StringComparer.Ordinal))
            Assert.Equal("a resource in a sub-folder", File.ReadAllText(Path.Combine(local, "Forms", "Layout.txt")))

            ' Before the second start, en.txt is made to differ from the server copy while
            ' zh-TW.txt is left matching; the checks then expect en.txt rewritten, zh-TW.txt's
            ' write time unchanged and two files processed.
            File.WriteAllText(Path.Combine(local, "en.txt"), "changed")
            Dim matching As Date = File.GetLastWriteTime(Path.Combine(local, "zh-TW.txt"))
            Using p As New Program
            End Using
            Assert.Equal(File.ReadAllText(Path.Combine(Server.Folder, "Resource", "en.txt")), File.ReadAllText(Path.Combine(local, "en.txt")))
            Assert.Equal(matching, File.GetLastWriteTime(Path.Combine(local, "zh-TW.txt")))
            Assert.Contains("Process 2 File(s)", File.ReadAllText(Path.Combine(local, "MESUpdRESFile.log")))
            Assert.Equal(logged + 2, File.ReadAllLines(serverLog).Length)
        Finally
            ' Removes the sub-folder from the server folder so that later tests see the server's
            ' resources as they were.
            Directory.Delete(serverSubFolder, True)
            Environment.SetEnvironmentVariable("CLICKONCE_ACTIVATION_URI", Nothing)
            Environment.SetEnvironmentVariable("APPDATA", appData)
        End Try
    End Sub
End Class

Imports System.Reflection
Imports System.Threading

''' <summary>
''' Drives the program as its users do: frmLogin.Main runs on a thread of its own, the test acts
''' through the windows' controls on that thread and reads and closes the modal messages.
''' </summary>
Public Class Program
    Implements IDisposable

    Private ReadOnly uiThread As New Thread(AddressOf MESSeries.frmLogin.Main)
    Public ReadOnly Login As MESSeries.frmLogin

    Public Sub New()
        uiThread.IsBackground = True
        uiThread.SetApartmentState(ApartmentState.STA)
        uiThread.Start()
        Login = WaitForm("frmLogin")
        ' Load may let messages through (DoEvents) while it updates the resources; it is done
        ' when the title shows the version. A message before then fails the start with its text.
        Do Until Read(Function() Login.Text.StartsWith("IMES"))
            If Read(Function() Application.OpenForms.Cast(Of Form).Any(Function(window) window IsNot Login AndAlso window.Visible)) Then
                Dim seen As String = CloseMessage()
                Dispose()
                Throw New InvalidOperationException("Message at the start: " & seen)
            End If
            Thread.Sleep(100)
        Loop
    End Sub

    ''' <summary>The control of that name in the window, inside panels too.</summary>
    Public Shared Function Ctl(window As Form, name As String) As Object
        Return window.Controls.Find(name, True)(0)
    End Function

    ''' <summary>Runs the action on the windows' thread without waiting, as a modal message may follow.</summary>
    Public Sub Act(action As Action)
        Login.BeginInvoke(action)
    End Sub

    ''' <summary>Runs the action on the windows' thread and waits for it.</summary>
    Public Sub Run(action As Action)
        Login.Invoke(action)
    End Sub

    ''' <summary>Reads on the windows' thread.</summary>
    Public Function Read(Of T)(reader As Func(Of T)) As T
        Return CType(Login.Invoke(reader), T)
    End Function

    ''' <summary>The shown window of that name, or else any message (a window but the program's own), within 20 s.</summary>
    Public Shared Function WaitForm(Optional name As String = Nothing) As Form
        Dim deadline As Date = Now.AddSeconds(20)
        Do
            Try
                For Each window As Form In Application.OpenForms
                    If window.Visible AndAlso If(name Is Nothing, Not {"frmLogin", "frmMain", "frmChangePassword"}.Contains(window.Name), window.Name = name) Then Return window
                Next
            Catch ex As InvalidOperationException
            End Try
            If Now > deadline Then Throw New TimeoutException("no window " & name)
            Thread.Sleep(100)
        Loop
    End Function

    ''' <summary>Waits for the next message, closes it and gives its title and text.</summary>
    Public Function CloseMessage() As String
        Dim dialog As Form = WaitForm()
        Dim seen As String = Read(Function() Texts(dialog))
        dialog.Invoke(Sub() dialog.Close())
        Return seen
    End Function

    ''' <summary>The texts of a window and its controls; Mono's message box keeps its text in a field.</summary>
    Public Shared Function Texts(window As Control) As String
        Dim field As FieldInfo = window.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim seen As String = window.Text & vbLf & If(field Is Nothing, "", field.GetValue(window))
        For Each child As Control In window.Controls
            seen &= vbLf & Texts(child)
        Next
        Return seen
    End Function

    ''' <summary>True when the program ended within 20 s.</summary>
    Public Function Ended() As Boolean
        Return uiThread.Join(20000)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If uiThread.IsAlive Then
            Act(Sub()
                    For Each window As Form In Application.OpenForms.Cast(Of Form).ToArray()
                        window.Close()
                    Next
                    Application.Exit()
                End Sub)
            uiThread.Join(20000)
        End If
    End Sub
End Class

''' <summary>The MES server stand-in, started for the tests with a copy of its data, which Reset renews.</summary>
Public Class Server
    Implements IDisposable

    Public Shared ReadOnly Folder As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "MESServer", "bin", "Debug"))
    Public Shared ReadOnly Data As String = Path.Combine(Path.GetTempPath(), "MESServer-tests.xml")
    Private ReadOnly process As Process

    Public Sub New()
        Reset()
        process = Process.Start(New ProcessStartInfo("mono", "MESServer.exe 8090 """ & Data & """") With {
            .WorkingDirectory = Folder, .UseShellExecute = False, .RedirectStandardOutput = True})
        process.StandardOutput.ReadLine()
    End Sub

    Public Shared Sub Reset()
        File.Copy(Path.Combine(Folder, "MESServer.xml"), Data, True)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        process.Kill()
    End Sub
End Class

<CollectionDefinition("Program")>
Public Class ProgramCollection
    Implements ICollectionFixture(Of Server)
End Class

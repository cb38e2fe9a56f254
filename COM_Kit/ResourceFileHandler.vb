''' <summary>Language files: {gAppPath}\{language}.txt, UTF-8, one "key TAB translation" a line.</summary>
Public Class ResourceFileHandler
    Private Shared currentLanguage As String = ""
    Private Shared current As New Dictionary(Of String, String)

    ''' <summary>Loads the language's file and keeps it as the current dictionary.</summary>
    Public Shared Function GetGlobalResourceDictionary(language As String) As Dictionary(Of String, String)
        current = LoadDictionary(language)
        currentLanguage = language
        Return current
    End Function

    ''' <summary>The current dictionary when it is of that language, else the language's file read anew.</summary>
    Friend Shared Function GetDictionary(language As String) As Dictionary(Of String, String)
        If language = currentLanguage Then Return current
        Return LoadDictionary(language)
    End Function

    Private Shared Function LoadDictionary(language As String) As Dictionary(Of String, String)
        Dim dict As New Dictionary(Of String, String)
        If String.IsNullOrEmpty(language) Then Return dict
        Dim file As String = Path.Combine(clsGlobalVariables.gAppPath, language & ".txt")
        If Not IO.File.Exists(file) Then Return dict
        For Each line As String In IO.File.ReadAllLines(file, Encoding.UTF8)
            Dim tab As Integer = line.IndexOf(vbTab)
            If tab > 0 Then dict(line.Substring(0, tab)) = line.Substring(tab + 1)
        Next
        Return dict
    End Function
End Class

Imports iMESClientHandler

Public Class ClientTests
    Public Sub New()
        ' Each test gets a config with one MesWebServiceHost per environment under the key
        ' "<mode>.<key>", and GetAppSettings picks the entry by gSettingMode.
        gConfigFile.LoadXml("<configuration><appSettings>" &
                            "<add key=""Production.MesWebServiceHost"" value=""localhost:8090"" />" &
                            "<add key=""Test.MesWebServiceHost"" value=""localhost:8091"" />" &
                            "</appSettings></configuration>")
    End Sub

    Private Shared Function NewFolder() As String
        Return Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    End Function

    <Fact>
    Public Sub SettingsAreReadForTheCurrentEnvironment()
        gSettingMode = "Production"
        Assert.Equal("localhost:8090", GetAppSettings("MesWebServiceHost"))
        gSettingMode = "Test"
        Assert.Equal("localhost:8091", GetAppSettings("MesWebServiceHost"))
        ' A key with no entry for the current mode gives an empty string, not an error.
        Assert.Equal("", GetAppSettings("CusWebServiceHost"))
    End Sub

    <Fact>
    Public Sub LoginInfoIsWrittenRemovedAndCleared()
        Dim folder As String = NewFolder()
        Dim file As String = Path.Combine(folder, "LoginInfo.xml")
        Dim handler As New clsClientHandler With {.AppRes = folder, .UserNo = "ADMIN"}

        handler.WriteLoginInfo()
        Assert.Equal("ADMIN", XDocument.Load(file).Root.Element("UserNo").Value)
        handler.RemoveLoginInfo()
        Assert.False(IO.File.Exists(file))

        ' In the second round ClearLoginInfo is checked for two effects: the file is deleted and
        ' UserNo is emptied.
        handler.WriteLoginInfo()
        handler.ClearLoginInfo()
        Assert.False(IO.File.Exists(file))
        Assert.Equal("", handler.UserNo)
    End Sub
End Class

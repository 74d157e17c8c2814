''' <summary>
''' Tests that PQServerNet3.Get_INI_String matches section and key names whatever their case and
''' returns the default for an empty value, a missing key or a missing file. They also check that
''' ProjectInstaller installs one service under the service's own name, starting automatically as
''' LocalSystem.
''' </summary>
Public Class Tests

    <Fact>
    Public Sub GetIniStringReadsEachSectionAndFallsBackToDefault()
        Dim File As String = System.IO.Path.GetTempFileName()
        System.IO.File.WriteAllLines(File, {"; comment", "[One]", "Port = 1", "Blank=", "[TWO]", "port=2"})
        Assert.Equal("1", PQServerNet3.Get_INI_String(File, "one", "PORT", "d"))
        Assert.Equal("2", PQServerNet3.Get_INI_String(File, "Two", "Port", "d"))
        ' "Blank=" has an empty value, yet the default comes back.
        Assert.Equal("d", PQServerNet3.Get_INI_String(File, "One", "Blank", "d"))
        Assert.Equal("d", PQServerNet3.Get_INI_String(File, "Two", "Missing", "d"))
        System.IO.File.Delete(File)
        ' The file is deleted by now, so the default comes back.
        Assert.Equal("d", PQServerNet3.Get_INI_String(File, "One", "Port", "d"))
    End Sub

    <Fact>
    Public Sub ProjectInstallerInstallsThePQServerNetService()
        Dim Installers = New PQServerNet3.ProjectInstaller().Installers
        Dim Service = Installers.OfType(Of System.ServiceProcess.ServiceInstaller)().Single()
        ' The installer's name must equal the name the service sets in its constructor.
        Assert.Equal(New PQServerNet3.PQServerNet().ServiceName, Service.ServiceName)
        Assert.Equal("PQServerNet", Service.DisplayName)
        Assert.Equal(System.ServiceProcess.ServiceStartMode.Automatic, Service.StartType)
        Assert.Equal(System.ServiceProcess.ServiceAccount.LocalSystem,
                     Installers.OfType(Of System.ServiceProcess.ServiceProcessInstaller)().Single().Account)
    End Sub

End Class

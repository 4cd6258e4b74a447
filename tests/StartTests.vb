Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

Public Class StartTests
    <Fact>
    Public Sub StartOpensFormMainAndKeepsTheSettings()
        Dim settings As Global.TestOnlineSupport.My.MySettings = Global.TestOnlineSupport.My.MySettings.Default
        ' Start as on a new machine, with no saved settings: delete the file of Mono's settings provider,
        ' whose folder it knows once a value has been read.
        Dim unused As String = settings.URL
        Dim provider As Type = GetType(Configuration.ApplicationSettingsBase).Assembly.GetType("System.Configuration.CustomizableFileSettingsProvider")
        IO.File.Delete(IO.Path.Combine(CStr(provider.GetField("userLocalPath", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)), "user.config"))
        settings.Reload()
        Dim proxy As String = Guid.NewGuid().ToString("N")
        settings.Proxy = proxy
        Dim seen As Boolean = False
        WhenShown(Of FormMain)(Sub(f)
                                   seen = True
                                   f.Close()
                               End Sub)
        Global.TestOnlineSupport.My.MyProject.Application.Run(New String() {})
        Assert.True(seen)
        settings.Proxy = ""
        settings.Reload()
        Assert.Equal(proxy, settings.Proxy)
        Assert.Equal("http://localhost:8731/UploadService.asmx", settings.URL)
    End Sub
End Class

Imports System.Windows.Forms
Imports Xunit

Public Class StartTests
    <Fact>
    Public Sub StartOpensFormMainAndKeepsTheSettings()
        Dim settings As Global.TestOnlineSupport.My.MySettings = Global.TestOnlineSupport.My.MySettings.Default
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
    End Sub
End Class

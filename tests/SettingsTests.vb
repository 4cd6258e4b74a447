Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' The settings are shared across tests, so the constructor resets the URL and turns the proxy off
''' before each one.
''' </summary>
Public Class SettingsTests
    Implements IClassFixture(Of ServerFixture)

    Private ReadOnly settings As Global.TestOnlineSupport.My.MySettings = Global.TestOnlineSupport.My.MySettings.Default
    Public Sub New(ByVal server As ServerFixture)
        settings.URL = ServerFixture.Url
        settings.UseProxy = False
    End Sub

    <Fact>
    Public Sub UpdateCompletesTheUrlAndPingsTheServer()
        Dim form As New CauHinhService
        form.Show()
        ' A URL without a path gets "/UploadService.asmx" appended; the ping then succeeds, the
        ' success box shows and the form closes.
        form.txtURL.Text = "http://localhost:8732"
        ClickOk(Of Form5)()
        form.btCapNhat.PerformClick()
        Assert.Equal(ServerFixture.Url, settings.URL)
        Assert.Equal("Đã cập nhật thành công", Message)
        Assert.True(form.IsDisposed)
        form = New CauHinhService
        form.Show()
        ' With a trailing slash the service path is joined without a double slash; the URL is
        ' saved even though the ping fails, and the form stays open.
        form.txtURL.Text = "http://localhost:8733/"
        ClickOk(Of Form5)()
        form.btCapNhat.PerformClick()
        Assert.Equal("http://localhost:8733/UploadService.asmx", settings.URL)
        Assert.Equal("Lỗi, không thể cập nhật service. Hãy kiếm tra lại!", Message)
        Assert.False(form.IsDisposed)
        ' An empty URL is refused with a Form4 warning.
        form.txtURL.Text = ""
        ClickOk(Of Form4)()
        form.btCapNhat.PerformClick()
        Assert.Equal("Cần thiết lập địa chỉ Server!", Message)
        form.Dispose()
    End Sub

    <Fact>
    Public Sub EnterSavesWithoutPingAndProxyFieldsFollowTheBox()
        Dim form As New CauHinhService
        form.Show()
        ' The proxy and port boxes stay disabled until the check box is ticked.
        Assert.False(form.txtProxy.Enabled Or form.txtPort.Enabled)
        form.chkUseProxy.Checked = True
        Assert.True(form.txtProxy.Enabled And form.txtPort.Enabled)
        Assert.False(Press(form, "txtPort_KeyPress", "x"c))
        Assert.True(Press(form, "txtPort_KeyPress", "8"c))
        form.txtProxy.Text = "proxy.local"
        form.txtPort.Text = "3128"
        form.txtURL.Text = "http://localhost:8733"
        ClickOk(Of Form5)()
        ' Enter in the URL box saves without pinging: nothing answers on 8733, yet the success box
        ' shows.
        form.GetType().GetMethod("txtURL_KeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {Nothing, New KeyEventArgs(Keys.Enter)})
        Assert.Equal("Đã cập nhật thành công", Message)
        Assert.Equal("http://localhost:8733/UploadService.asmx", settings.URL)
        Assert.True(settings.UseProxy)
        Assert.Equal("proxy.local", settings.Proxy)
        Assert.Equal("3128", settings.Port)
        Assert.True(form.IsDisposed)
        form = New CauHinhService
        form.Show()
        ' A new form reads the saved UseProxy, so it opens ticked with the fields enabled.
        Assert.True(form.chkUseProxy.Checked And form.txtPort.Enabled)
        form.chkUseProxy.Checked = False
        Assert.False(form.txtProxy.Enabled Or form.txtPort.Enabled)
        form.Dispose()
    End Sub

    <Fact>
    Public Sub ThoatGoesBackToFormMain()
        Forms.FormMain.Hide()
        Dim form As New CauHinhService
        form.Show()
        ' Thoat shows FormMain again and closes this form; FormMain is hidden afterwards so later
        ' tests start the same way.
        form.btThoat.PerformClick()
        Assert.True(Forms.FormMain.Visible)
        Assert.True(form.IsDisposed)
        Forms.FormMain.Hide()
    End Sub
End Class

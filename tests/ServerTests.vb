Imports System.IO
Imports System.Net
Imports System.Windows.Forms
Imports Xunit

''' <summary>The server stand-in on this machine, with the program's URL setting pointed at it.</summary>
Public Class ServerFixture
    Implements IDisposable

    ''' <summary>
    ''' The program reaches the server on port 8732; the tests use port 8733 for a server that does
    ''' not answer.
    ''' </summary>
    Public Const Url As String = "http://localhost:8732/UploadService.asmx"
    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "server-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' Field initialisers run before the constructor body, so the server is already listening when
    ''' the URL setting is pointed at it.
    ''' </summary>
    Private ReadOnly listener As HttpListener = UploadServer.Start(8732, Folder)

    Public Sub New()
        ' The settings object is shared by every test, so the URL is set here and again in each
        ' test class's constructor, because tests switch it to 8733.
        Global.TestOnlineSupport.My.MySettings.Default.URL = Url
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closing the listener at the end of the class's tests frees port 8732.
        listener.Close()
    End Sub
End Class

''' <summary>
''' IClassFixture makes xUnit create one ServerFixture for all tests in this class and pass it to
''' each instance.
''' </summary>
Public Class ServerTests
    Implements IClassFixture(Of ServerFixture)

    Private ReadOnly server As ServerFixture

    Public Sub New(ByVal server As ServerFixture)
        Me.server = server
        ' UseProxy is reset too, because SettingsTests can leave it on, which would route requests
        ' through a proxy.
        Global.TestOnlineSupport.My.MySettings.Default.URL = ServerFixture.Url
        Global.TestOnlineSupport.My.MySettings.Default.UseProxy = False
    End Sub

    Private Shared Function TempFile(ByVal size As Integer) As String
        Dim file As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".tol")
        ' An upper bound of size - 1 gives exactly size bytes; seeding Random with size makes
        ' files of equal size identical from run to run.
        Dim bytes(size - 1) As Byte
        Call New Random(size).NextBytes(bytes)
        IO.File.WriteAllBytes(file, bytes)
        Return file
    End Function

    <Fact>
    Public Sub UploadScreenSendsTheChosenFileWhole()
        ' 40 * 1024 = 40960 bytes of random content, so any mix-up of pieces during the upload
        ' shows up in the byte comparison.
        Dim file As String = TempFile(40 * 1024)
        Dim form As New FormUpload
        form.Show()
        ChooseFile(file)
        form.btChon.PerformClick()
        Assert.Equal(file, form.txtFile.Text)
        ' The success box is Form5, armed before the click because it is modal.
        ClickOk(Of Form5)()
        form.btUpload.PerformClick()
        ' The server keeps uploads under its Files folder with the local file name.
        Assert.Equal(IO.File.ReadAllBytes(file), IO.File.ReadAllBytes(Path.Combine(server.Folder, "Files", Path.GetFileName(file))))
        Assert.Equal("Đã upload xong " & Path.GetFileName(file), Message)
        form.Dispose()
    End Sub

    ''' <summary>Clicks Upload, answering every box it shows; returns their texts in order (a
    ''' standard MessageBox by its type name).</summary>
    Private Shared Function UploadBoxes(ByVal form As FormUpload) As List(Of String)
        Dim texts As New List(Of String)
        ' The timer fires every 50 ms inside btUpload's modal loops; Form4 and Form5 are read
        ' through lblMess, while any other modal box is recorded by its type name and closed.
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                ' ToList takes a snapshot because answering a box changes Application.OpenForms
                ' during the loop.
                For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible AndAlso f.Modal).ToList()
                    If TypeOf box Is Form4 OrElse TypeOf box Is Form5 Then
                        texts.Add(Field(Of Label)(box, "lblMess").Text)
                        Field(Of Button)(box, "OK").PerformClick()
                    Else
                        texts.Add(box.GetType().Name)
                        box.Close()
                    End If
                Next
            End Sub
        timer.Start()
        form.btUpload.PerformClick()
        ' Disposing the timer stops it from answering boxes of later calls.
        timer.Dispose()
        Return texts
    End Function

    <Fact>
    Public Sub UploadScreenShowsNoSuccessWhenNothingWasSent()
        Dim form As New FormUpload
        form.Show()
        Assert.Equal({"Bạn chưa chọn tệp tin nào!"}, UploadBoxes(form))
        form.txtFile.Text = Path.Combine(server.Folder, "missing.tol")
        ' A missing local file yields only a standard MessageBox and no success box.
        Assert.Equal({"MessageBoxForm"}, UploadBoxes(form))
        form.txtFile.Text = TempFile(100)
        ' A folder with the upload's name on the server stops the server from writing the file, so
        ' again only the standard box appears.
        Directory.CreateDirectory(Path.Combine(server.Folder, "Files", Path.GetFileName(form.txtFile.Text)))
        Assert.Equal({"MessageBoxForm"}, UploadBoxes(form))
        ' Nothing listens on 8733, so the upload ends with the program's service error.
        Global.TestOnlineSupport.My.MySettings.Default.URL = "http://localhost:8733/UploadService.asmx"
        Assert.Equal({"Lỗi, không thể cập nhật service. Hãy kiếm tra lại!"}, UploadBoxes(form))
        form.Dispose()
    End Sub

    ''' <summary>The server's client whose second request fails, as a timed-out chunk would.</summary>
    Private Class SecondRequestFails
        Inherits MyService.UploadService
        ''' <summary>
        ''' Counts the requests of this one client instance.
        ''' </summary>
        Private requests As Integer

        Protected Overrides Function GetWebRequest(ByVal uri As Uri) As WebRequest
            requests += 1
            ' The second request fails before anything is sent; Upload must send that part again
            ' for the file to arrive whole.
            If requests = 2 Then Throw New WebException("timeout")
            Return MyBase.GetWebRequest(uri)
        End Function
    End Class

    <Fact>
    Public Sub UploadSendsAgainAChunkThatFailed()
        Dim file As String = TempFile(40 * 1024)
        ' The failing client replaces the proxy's web service and is pointed at the fixture.
        Dim up As New UploadProxy With {.LocalFilePath = file, .WebService = New SecondRequestFails With {.Url = ServerFixture.Url}}
        up.Upload()
        Assert.Equal(IO.File.ReadAllBytes(file), IO.File.ReadAllBytes(Path.Combine(server.Folder, "Files", Path.GetFileName(file))))
    End Sub

    <Fact>
    Public Sub AccountCallsAnswerFromTheServerTables()
        Dim up As New UploadProxy
        Dim hash As String = "202cb962ac59075b964b07152d234b70"
        ' excuteComand returns True when the SQL runs and False when it fails, as with a table
        ' that does not exist.
        Assert.True(up.excuteComand("insert into GiaoVien values('gv1', '" & hash & "')"))
        Assert.False(up.excuteComand("insert into NoSuchTable values(1)"))
        ' Login compares the hash exactly as given, so any other string fails.
        Assert.True(up.Login("gv1", hash))
        Assert.False(up.Login("gv1", "wrong"))
        Assert.Equal(1, up.countTable("select * from GiaoVien where MaGV='gv1'"))
        Assert.Equal("gv1", up.fillDatable("select MaGV from GiaoVien").Rows(0)(0))
        ' MakeOperation writes a row to NhatKy with the action and the user id, which the query
        ' below reads back.
        up.MakeOperation("15/12/2026", "10:00:00", "Upload", "gv1")
        Assert.Equal("Upload", up.fillDatable("select ThaoTac from NhatKy where MaGV='gv1'").Rows(0)(0))
        Dim now As String() = up.getDateTime()
        ' getDateTime returns the date as dd/MM/yyyy, compared with the local clock, and the time
        ' as HH:mm:ss-like digits.
        Assert.Equal(DateTime.Now.ToString("dd/MM/yyyy"), now(0))
        Assert.Matches("^\d\d:\d\d:\d\d$", now(1))
    End Sub

    <Fact>
    Public Sub BankCallsWorkOnTheUploadedFile()
        ' The folder ends in "/" because Create_Database and the connection string append the file
        ' name directly.
        Dim folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N")) & "/"
        Directory.CreateDirectory(folder)
        ClassDatabase.Create_Database("toan.tol", folder)
        Using con As New Data.SQLite.SQLiteConnection("data source=" & folder & "toan.tol;Password=123")
            con.Open()
            ' One question with two answer rows, so an import of the bank should add exactly 2
            ' TraLoi rows.
            Call New Data.SQLite.SQLiteCommand("insert into CauHoi(MaCH, DA) values(1, 'A'); insert into TraLoi(MaCTL, MaCH) values(1, 1); insert into TraLoi(MaCTL, MaCH) values(2, 1)", con).ExecuteNonQuery()
        End Using
        Dim up As New UploadProxy With {.LocalFilePath = folder & "toan.tol"}
        up.Upload()
        ' ReadDatabaseServer reads the uploaded bank on the server and stores its answers under
        ' subject TOAN and block K1; a file that is not there gives False.
        Assert.True(up.ReadDatabaseServer("TOAN", "K1", "toan.tol"))
        Assert.Equal(2, up.countTable("select * from TraLoi where MaMon='TOAN' and KhoiKT='K1'"))
        Assert.False(up.ReadDatabaseServer("TOAN", "K1", "missing.tol"))
        ' XoaFile deletes the named file from the server's Files folder.
        up.XoaFile("toan.tol")
        Assert.False(File.Exists(Path.Combine(server.Folder, "Files", "toan.tol")))
        Assert.True(up.excuteComand("insert into DeThi values('L1', 'D1', 'Đề 1', 'Toán')"))
        Dim ds As Data.DataSet = up.getDataTable("L1", "D1", "Đề 1", "Toán")
        Assert.Equal("Đề 1", ds.Tables(0).Rows(0)("TenDe"))
        ' getDataTable filters on all four values, so changing only the first one returns an empty
        ' table.
        Assert.Equal(0, up.getDataTable("L2", "D1", "Đề 1", "Toán").Tables(0).Rows.Count)
    End Sub

    <Fact>
    Public Sub PingAnswersOnlyWhileTheServerRuns()
        Assert.True(New UploadProxy().Ping())
        ' Starting and at once closing a listener on 8733 leaves nothing answering there, so Ping
        ' must report False.
        Dim stopped As HttpListener = UploadServer.Start(8733, server.Folder)
        stopped.Close()
        Global.TestOnlineSupport.My.MySettings.Default.URL = "http://localhost:8733/UploadService.asmx"
        Assert.False(New UploadProxy().Ping())
    End Sub
End Class

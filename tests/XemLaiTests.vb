Imports System.Data.SQLite
Imports System.Drawing
Imports System.IO
Imports System.Windows.Forms
Imports Xunit

Public Class XemLaiTests
    ''' <summary>
    ''' The folder ends in "/" because bank names are appended by plain concatenation.
    ''' </summary>
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "bank-" & Guid.NewGuid().ToString("N")) & "/"

    Public Sub New()
        Directory.CreateDirectory(folder)
    End Sub

    ''' <summary>
    ''' A blank image width × 5 pixels, so its width identifies it once it is placed in Word.
    ''' </summary>
    Private Shared Function Png(ByVal width As Integer) As Byte()
        Using bmp As New Bitmap(width, 5), ms As New MemoryStream
            bmp.Save(ms, Imaging.ImageFormat.Png)
            Return ms.ToArray()
        End Using
    End Function

    ''' <summary>A bank made by Create_Database: question q has a picture q pixels wide, options
    ''' 10 * q + i pixels wide, and answer "q-DA".</summary>
    Private Function MakeBank(ByVal name As String, ParamArray options As Integer()) As String
        ClassDatabase.Create_Database(name, folder)
        ' Password=123 matches the password Create_Database uses with the default settings.
        Using con As New SQLiteConnection("data source=" & folder & name & ";Password=123")
            con.Open()
            For q As Integer = 1 To options.Length
                Dim cmd As New SQLiteCommand("insert into CauHoi(MaCH, CauDan, DA) values(@m, @c, @d)", con)
                cmd.Parameters.AddWithValue("@m", q)
                cmd.Parameters.AddWithValue("@c", Png(q))
                cmd.Parameters.AddWithValue("@d", q & "-DA")
                cmd.ExecuteNonQuery()
                ' Question q gets options(q - 1) answers; for options 2, 4, 3, question 2 gets
                ' pictures 21 to 24 pixels wide.
                For i As Integer = 1 To options(q - 1)
                    cmd = New SQLiteCommand("insert into TraLoi(MaCTL, LuaChon, MaCH) values(@t, @l, @m)", con)
                    cmd.Parameters.AddWithValue("@t", i)
                    cmd.Parameters.AddWithValue("@l", Png(10 * q + i))
                    cmd.Parameters.AddWithValue("@m", q)
                    cmd.ExecuteNonQuery()
                Next
            Next
        End Using
        Return folder & name
    End Function

    Private Shared Function Table(ByVal form As FormXemLai) As Microsoft.Office.Interop.Word.Table
        Return form.AxFramerControl1.ActiveDocument.Tables(1)
    End Function

    Private Shared Function Widths(ByVal table As Microsoft.Office.Interop.Word.Table, ByVal row As Integer) As Integer()
        ' RowList is zero-based, hence row - 1; the pictures come from the row's second cell.
        Return table.RowList(row - 1)(1).Pictures.Select(Function(p) p.Width).ToArray()
    End Function

    ''' <summary>Chooses the bank and clicks Xem lại; the review has ended when the click returns,
    ''' since it runs on the form's own thread.</summary>
    Private Shared Sub Review(ByVal form As FormXemLai, ByVal bank As String)
        ChooseFile(bank)
        form.Button1.PerformClick()
        ' Both controls must be enabled again once the review is over.
        Assert.True(form.Button1.Enabled AndAlso form.GroupBox1.Enabled)
    End Sub

    <Fact>
    Public Sub ReviewFillsEachBlockAndReloadsTheTemplateNextTime()
        Dim form As New FormXemLai
        form.Show()
        Review(form, MakeBank("three.tol", 2, 4, 3))
        Dim t As Microsoft.Office.Interop.Word.Table = Table(form)
        ' Each question fills a 10-row block: question row, 8 option rows and the answer row, so 3
        ' questions give 30 rows, with question 2 starting at row 11.
        Assert.Equal(30, t.Rows.Count)
        For q As Integer = 1 To 3
            Dim first As Integer = (q - 1) * 10 + 1
            Assert.Equal("Câu " & q, CellText(t, first, 1))
            Assert.Equal({q}, Widths(t, first))
            Dim count As Integer = {2, 4, 3}(q - 1)
            For i As Integer = 1 To 8
                ' Rows beyond a question's answer count hold no picture.
                Assert.Equal(If(i <= count, {10 * q + i}, New Integer() {}), Widths(t, first + i))
            Next
            Assert.Equal(q & "-DA", CellText(t, first + 9, 2))
        Next
        ' The review leaves no files behind in pathView.
        Assert.Empty(Directory.GetFiles(ThongTin.pathView))
        Review(form, MakeBank("one.tol", 2))
        ' The template is reloaded before each review, so one question gives 10 rows rather than
        ' being added after the previous 30.
        Assert.Equal(10, Table(form).Rows.Count)
        Assert.Equal({11, 12}, Widths(Table(form), 2).Concat(Widths(Table(form), 3)))
        form.Dispose()
    End Sub

    <Fact>
    Public Sub ReviewOfAFileThatIsNoBankShowsTheError()
        Dim form As New FormXemLai
        form.Show()
        ' A one-character text file is not a bank, so opening it must end in a Form4 error box.
        File.WriteAllText(folder & "broken.tol", "x")
        ClickOk(Of Form4)()
        Review(form, folder & "broken.tol")
        Assert.NotNull(Message)
        form.Dispose()
    End Sub

    <Fact>
    Public Sub ReviewWithNoFileChosenShowsMessage()
        Dim form As New FormXemLai
        form.Show()
        ClickOk(Of Form4)()
        ' Nothing cancels the dialog, which must lead to the "no file chosen" message.
        ChooseFile(Nothing)
        form.Button1.PerformClick()
        Assert.Equal("Bạn chưa chọn tệp tin nào!", Message)
        form.Dispose()
    End Sub

    <Fact>
    Public Sub ClosingGoesBackToFormMainWithTheExamReloaded()
        ' With an empty pathSave, closing only shows FormMain; with a copy of Template6, closing
        ' reloads it there, and 6 answers give 8 rows.
        ThongTin.pathSave = ""
        Forms.FormMain.Hide()
        Dim form As New FormXemLai
        form.Show()
        form.Close()
        Assert.True(Forms.FormMain.Visible)
        File.Copy(Path.Combine(Application.StartupPath, "Templates", "Template6.dll"), folder & "de.doc")
        ThongTin.pathSave = folder & "de.doc"
        form = New FormXemLai
        form.Show()
        form.Close()
        Assert.Equal(8, Forms.FormMain.AxFramerControl1.ActiveDocument.Tables(1).Rows.Count)
        Forms.FormMain.Hide()
    End Sub

    <Fact>
    Public Sub CreateDatabaseMakesAProtectedBankOnce()
        ClassDatabase.Create_Database("new.tol", folder)
        Using con As New SQLiteConnection("data source=" & folder & "new.tol;Password=123")
            con.Open()
            Dim names As New List(Of String)
            Using read As SQLiteDataReader = New SQLiteCommand("select name from sqlite_master where type='table' order by name", con).ExecuteReader()
                While read.Read()
                    names.Add(read.GetString(0))
                End While
            End Using
            Assert.Equal({"CauHoi", "TraLoi", "tblStore"}, names)
        End Using
        ' The file does not start with the plain SQLite header, so it is stored encrypted, and
        ' opening it without the password cannot read CauHoi.
        Assert.NotEqual("SQLite format 3", System.Text.Encoding.ASCII.GetString(File.ReadAllBytes(folder & "new.tol"), 0, 15))
        Using con As New SQLiteConnection("data source=" & folder & "new.tol")
            con.Open()
            Assert.ThrowsAny(Of Exception)(Function() New SQLiteCommand("select count(*) from CauHoi", con).ExecuteScalar())
        End Using
        ClickOk(Of Form4)()
        ' Creating a bank with a name that already exists is refused with the Form4 error.
        ClassDatabase.Create_Database("new.tol", folder)
        Assert.Equal("Lỗi kết nối hoặc tên trùng, hãy xem trợ giúp!", Message)
        Dim settings As Global.TestOnlineSupport.My.MySettings = Global.TestOnlineSupport.My.MySettings.Default
        Dim password As Object = settings("DatabasePassword")
        ' The bank password comes from the DatabasePassword setting; Finally puts it back because
        ' the settings are shared by all tests.
        settings("DatabasePassword") = "khac"
        Try
            ClassDatabase.Create_Database("other.tol", folder)
        Finally
            settings("DatabasePassword") = password
        End Try
        Using con As New SQLiteConnection("data source=" & folder & "other.tol;Password=khac")
            con.Open()
            ' count(*) comes back as a Long, hence 0L.
            Assert.Equal(0L, New SQLiteCommand("select count(*) from CauHoi", con).ExecuteScalar())
        End Using
    End Sub

    <Fact>
    Public Sub CreateDirectoryMakesTheFolderAndDropsEmptyAndNamelessBanks()
        ThongTin.pathDatabase = folder
        File.WriteAllText(folder & "kept.tol", "x")
        File.WriteAllText(folder & ".tol", "x")
        File.WriteAllText(folder & "empty.tol", "")
        ' CreateDirectory makes the folder and deletes banks in pathDatabase that are empty or
        ' named only ".tol", keeping the others.
        ThongTin.CreateDirectory(folder & "view")
        Assert.True(Directory.Exists(folder & "view"))
        Assert.Equal({"kept.tol"}, Directory.GetFiles(folder).Select(Function(f) Path.GetFileName(f)))
    End Sub
End Class

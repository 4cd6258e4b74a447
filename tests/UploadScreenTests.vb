Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

Public Class UploadScreenTests
    <Fact>
    Public Sub ActivationFormTakesDigitsTogglesTheSharedPasswordAndReturnsToUpload()
        ' The default instances are used, because btKichHoat opens Forms.FormKichHoat and closing
        ' it brings back Forms.FormUpload.
        Dim upload As FormUpload = Forms.FormUpload
        upload.Show()
        upload.btKichHoat.PerformClick()
        Dim form As FormKichHoat = Forms.FormKichHoat
        Assert.True(form.Visible)
        ' Score and time boxes take only digits and backspace.
        Assert.False(Press(form, "txtDiem_KeyPress", "a"c))
        Assert.True(Press(form, "txtDiem_KeyPress", "9"c))
        Assert.False(Press(form, "txtThoiGian_KeyPress", "-"c))
        Assert.True(Press(form, "txtThoiGian_KeyPress", ChrW(8)))
        ' txtMKGN is enabled only while rdbMKGN is chosen; choosing rdbMKNH disables it.
        form.rdbMKGN.Checked = True
        Assert.True(form.txtMKGN.Enabled)
        form.rdbMKNH.Checked = True
        Assert.False(form.txtMKGN.Enabled)
        ' Cancel disposes the form and leaves the upload screen visible.
        form.btHuyBo.PerformClick()
        Assert.True(form.IsDisposed)
        Assert.True(upload.Visible)
        upload.btKichHoat.PerformClick()
        form = Forms.FormKichHoat
        ' ProcessDialogKey with Escape closes the form as Cancel does.
        form.GetType().GetMethod("ProcessDialogKey", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {Keys.Escape})
        Assert.True(form.IsDisposed)
        upload.btKichHoat.PerformClick()
        ' Closing the activation form shows the upload screen again even if it was hidden.
        upload.Hide()
        Forms.FormKichHoat.Close()
        Assert.True(Forms.FormUpload.Visible)
        ' The default instance is disposed so that later tests get a fresh FormUpload.
        Forms.FormUpload.Dispose()
    End Sub

    <Fact>
    Public Sub HelpOpensFromUploadWithTheInstructions()
        Dim upload As New FormUpload
        upload.Show()
        upload.btHuongDan.PerformClick()
        Dim help As FormHuongDan = Forms.FormHuongDan
        Assert.True(help.Visible)
        ' The help text must name the service file and the shared-password option.
        Assert.Contains("UploadService.asmx", help.TextBox1.Text)
        Assert.Contains("Mật khẩu giống nhau", help.TextBox1.Text)
        help.Dispose()
        upload.Dispose()
    End Sub

    <Fact>
    Public Sub PasswordReportShowsEachStudent()
        Dim dt As New Data.DataTable("MatKhau")
        dt.Columns.Add("MaSV")
        dt.Columns.Add("HoTen")
        dt.Columns.Add("MatKhau")
        dt.Rows.Add("SV01", "Nguyễn Văn An", "k3x9")
        dt.Rows.Add("SV02", "Trần Thị Bình", "p7q2")
        dt.Rows.Add("SV03", "Lê Minh Châu", "z4m8")
        ' FormInMatKhau reads its rows from the shared ThongTin.dt, so the table must be set
        ' before the form is built.
        ThongTin.dt = dt
        Dim form As New FormInMatKhau
        form.Show()
        Dim grid As DataGridView = form.RpvMatKhau.Grid
        Assert.Equal(3, grid.Rows.Count)
        ' Row index 1 is the second student, with cells in column order.
        Assert.Equal({"SV02", "Trần Thị Bình", "p7q2"}, grid.Rows(1).Cells.Cast(Of DataGridViewCell)().Select(Function(c) CStr(c.Value)))
        ' An empty message means the report found data to show.
        Assert.Equal("", form.RpvMatKhau.Message.Text)
        form.Dispose()
    End Sub
End Class

' Renders the dsMatKhau.rdlc local report when the form loads, filling it from the shared table
' ThongTin.dt.
Imports Microsoft.Reporting.WinForms
Public Class FormInMatKhau

    Private Sub FormInMatKhau_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        RpvMatKhau.LocalReport.ReportPath = "dsMatKhau.rdlc"
        ' This name must match the dataset named inside the report file.
        Dim dsData As New ReportDataSource("dsMatKhau_MatKhau", ThongTin.dt)
        RpvMatKhau.LocalReport.DataSources.Add(dsData)
        RpvMatKhau.RefreshReport()
        RpvMatKhau.RefreshReport()
    End Sub
End Class

''' <summary>
''' Upload screen: sends the chosen file to the server through UploadProxy.
''' </summary>
Public Class FormUpload
    Private Sub btChon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btChon.Click
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtFile.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub btUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btUpload.Click
        Dim up As New UploadProxy
        If txtFile.Text.Trim = "" Then
            MyDongYHuyBo_3.Show("Bạn chưa chọn tệp tin nào!", "")
        ElseIf Not up.Ping() Then
            MyError.Show("Lỗi, không thể cập nhật service. Hãy kiếm tra lại!")
        Else
            ' Upload shows its own error for a file that cannot be read.
            up.LocalFilePath = txtFile.Text
            up.Upload()
            If IO.File.Exists(txtFile.Text) Then MyHoanThanh.Show("Đã upload xong " & IO.Path.GetFileName(txtFile.Text), "TestOnlineSupport")
        End If
    End Sub

    Private Sub btKichHoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btKichHoat.Click
        FormKichHoat.Show()
    End Sub

    Private Sub btHuongDan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btHuongDan.Click
        FormHuongDan.Show()
    End Sub
End Class

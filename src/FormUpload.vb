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
            up.LocalFilePath = txtFile.Text
            Try
                up.Upload()
                MyHoanThanh.Show("Đã upload xong " & IO.Path.GetFileName(txtFile.Text), "TestOnlineSupport")
            Catch ex As Exception
                ' Upload has shown its own error (a file that cannot be read, a server that stopped).
            End Try
        End If
    End Sub

    Private Sub btKichHoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btKichHoat.Click
        FormKichHoat.Show()
    End Sub

    Private Sub btHuongDan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btHuongDan.Click
        FormHuongDan.Show()
    End Sub
End Class

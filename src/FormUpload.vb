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
        up.LocalFilePath = txtFile.Text
        up.Upload()
        MyHoanThanh.Show("Đã upload xong " & IO.Path.GetFileName(txtFile.Text), "TestOnlineSupport")
    End Sub

    Private Sub btKichHoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btKichHoat.Click
        FormKichHoat.Show()
    End Sub

    Private Sub btHuongDan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btHuongDan.Click
        FormHuongDan.Show()
    End Sub
End Class

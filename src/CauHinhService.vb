''' <summary>
''' Lets the user edit the upload service address and proxy options, which are shown on load from
''' My.Settings and written back there. The update button is the checked path. It requires a
''' non-empty address, normalizes it, saves the proxy fields, then calls Ping on a
''' TestOnlineSupport.UploadProxy and closes only after a confirmed success. Pressing Enter in the
''' address box is a shorter path that saves and reports success without pinging.
''' </summary>
Public Class CauHinhService


    Private Sub btThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btThoat.Click
        FormMain.Show()
        Me.Dispose()
    End Sub

    Private Sub btCapNhat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCapNhat.Click
        ' An empty address stops here with an error, and no setting is changed.
        If txtURL.Text = "" Then

            MyError.Show("Cần thiết lập địa chỉ Server!")
        Else
            ' The address is made to end in the service file name. For example, "server/app"
            ' becomes "server/app/UploadService.asmx", while "server/app/" only gains the file
            ' name, so no double slash appears.
            If Not txtURL.Text.EndsWith("UploadService.asmx") Then


                If Not txtURL.Text.EndsWith("/") Then
                    My.Settings.URL = txtURL.Text + "/UploadService.asmx"
                Else
                    My.Settings.URL = txtURL.Text + "UploadService.asmx"
                End If

            Else
                My.Settings.URL = txtURL.Text
            End If

            ' The proxy host and port are stored whether or not the box is checked, and they are
            ' written before the ping runs.
            My.Settings.UseProxy = chkUseProxy.Checked
            My.Settings.Proxy = txtProxy.Text
            My.Settings.Port = txtPort.Text
            Dim obj As New TestOnlineSupport.UploadProxy
            ' If the ping fails, the new settings stay saved and the form stays open. On success,
            ' the form closes only when the dialog returns OK.
            If obj.Ping() Then
                Dim kq As DialogResult = MyHoanThanh.Show("Đã cập nhật thành công", "TestOnlineSupport")
                If kq = Windows.Forms.DialogResult.OK Then
                    Me.Dispose()
                End If

            Else

                MyHoanThanh.Show("Lỗi, không thể cập nhật service. Hãy kiếm tra lại!", "TestOnlineSupport")

            End If
        End If


    End Sub


    ''' <summary>
    ''' The proxy host and port boxes can be edited only while the proxy box is checked.
    ''' </summary>
    Private Sub chkUseProxy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseProxy.CheckedChanged
        If chkUseProxy.Checked Then
            txtProxy.Enabled = True
            txtPort.Enabled = True
        Else
            txtProxy.Enabled = False
            txtPort.Enabled = False
        End If
    End Sub

    Private Sub CauHinhService_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtURL.Text = My.Settings.URL
        chkUseProxy.Checked = My.Settings.UseProxy
        txtPort.Text = My.Settings.Port
        txtProxy.Text = My.Settings.Proxy
    End Sub

    Private Sub txtPort_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPort.KeyPress
        ' Only the digits and backspace are let through.
        If Not ((e.KeyChar = "0") Or (e.KeyChar = "1") Or (e.KeyChar = "2") Or (e.KeyChar = "3") _
         Or (e.KeyChar = "4") Or (e.KeyChar = "5") Or (e.KeyChar = "6") Or (e.KeyChar = "7") _
         Or (e.KeyChar = "8") Or (e.KeyChar = "9") Or (e.KeyChar = vbBack)) Then
            ' Marking the key as handled drops it, so typing cannot put anything but digits in the
            ' port box.
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Unlike the update button, Enter does not reject an empty address. It also leaves
    ''' My.Settings.URL unchanged when the text already ends in the service file name, writes the
    ''' proxy settings only when the box is checked, and shows success without calling Ping.
    ''' </summary>
    Private Sub txtURL_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtURL.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtURL.Text <> "" And Not txtURL.Text.EndsWith("UploadService.asmx") Then
                If Not txtURL.Text.EndsWith("/") Then
                    My.Settings.URL = txtURL.Text + "/UploadService.asmx"
                Else
                    My.Settings.URL = txtURL.Text + "UploadService.asmx"
                End If

            End If
            If chkUseProxy.Checked Then
                My.Settings.UseProxy = True
                My.Settings.Proxy = txtProxy.Text
                My.Settings.Port = txtPort.Text
            End If
            Dim kq As DialogResult = MyHoanThanh.Show("Đã cập nhật thành công", "TestOnlineSupport")
            If kq = Windows.Forms.DialogResult.OK Then
                Me.Dispose()
            End If
        End If
    End Sub
End Class

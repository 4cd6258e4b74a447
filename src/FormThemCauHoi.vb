''' <summary>
''' Reads a question count from a text box and passes it to FormMain.Start_AddRow, either when Enter
''' is pressed or when btThem is clicked. KeyPress lets only digits and backspace through, so a
''' digits-only entry fails TryParse only when the box is empty or the number is beyond Integer
''' range, such as 99999999999. While Start_AddRow runs, btThem is disabled so it cannot be
''' triggered again.
''' </summary>
Public Class FormThemCauHoi
    Private Sub FormThemCauHoi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextSoCauHoi.Focus()
        btThem.Enabled = True
    End Sub
    Private Sub TextSoCauHoi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextSoCauHoi.KeyDown
        Dim soCauHoi As Integer
        If e.KeyCode = Keys.Enter Then
            If Integer.TryParse(TextSoCauHoi.Text.Trim, soCauHoi) Then
                btThem.Enabled = False
                FormMain.Start_AddRow(soCauHoi)
                btThem.Enabled = True
            Else
                ' An empty box, or pasted text that is no number, shows a message and puts focus
                ' back in the box instead of adding rows.
                MyDongYHuyBo_3.Show("Bạn chưa nhập số câu hỏi ?", "TestOnlineSupport")
                TextSoCauHoi.Focus()
            End If
        End If
    End Sub
    Private Sub TextSoCauHoi_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextSoCauHoi.KeyPress
        ' Marking every other key as handled drops it, so letters, signs and spaces typed into the
        ' box never appear in it.
        If e.KeyChar <> "0"c _
            And e.KeyChar <> "1"c _
            And e.KeyChar <> "2"c _
            And e.KeyChar <> "3"c _
            And e.KeyChar <> "4"c _
            And e.KeyChar <> "5"c _
            And e.KeyChar <> "6"c _
            And e.KeyChar <> "7"c _
            And e.KeyChar <> "8"c _
            And e.KeyChar <> "9"c _
            And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub
    Private Sub btThem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btThem.Click
        Dim soCauHoi As Integer
        ' The button runs the same check and call as the Enter key: text such as " 12 " is
        ' trimmed, parses to 12, and 12 is passed to Start_AddRow.
        If Integer.TryParse(TextSoCauHoi.Text.Trim, soCauHoi) Then
            btThem.Enabled = False
            FormMain.Start_AddRow(soCauHoi)
            btThem.Enabled = True
        Else
            MyDongYHuyBo_3.Show("Bạn chưa nhập số câu hỏi ?", "TestOnlineSupport")
            TextSoCauHoi.Focus()
        End If
    End Sub
End Class

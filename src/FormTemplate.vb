''' <summary>
''' Lets the user choose where to save a new document, then copies the template chosen by the combo
''' box text (Templates\Template&lt;text&gt;.dll under the startup path) to that location. It
''' records the path and name in ThongTin, opens the copy through FormMain.LoadFile and closes the
''' form. Load selects the first combo entry, so a template name is always formed.
''' </summary>
Public Class FormTemplate
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim tenfile As String = ""
        Dim diachi As String = ""
        Dim fileNguon As String = ""
        SaveFileDialog1.Filter = "Testonline (*.doc)|*.doc"
        If (SaveFileDialog1.ShowDialog() = DialogResult.OK) Then
            ' The chosen path is split at its last slash or backslash: C:\Exams\de1.doc gives
            ' folder C:\Exams and name de1.doc.
            diachi = SaveFileDialog1.FileName.Substring(0, SaveFileDialog1.FileName.LastIndexOfAny("\/".ToCharArray))
            tenfile = SaveFileDialog1.FileName.Substring(SaveFileDialog1.FileName.LastIndexOfAny("\/".ToCharArray) + 1)
            If tenfile <> "" Then
                fileNguon = Application.StartupPath & "\Templates\Template" & ComboSoDapAn.Text & ".dll"
                diachi = diachi & "\" & tenfile.Trim
                ThongTin.pathSave = diachi
                ThongTin.tenCSDL = tenfile.Trim
                FileCopy(fileNguon, diachi)
                FormMain.LoadFile(diachi)
                Me.Dispose()
            Else
                MyDongYHuyBo_3.Show("Chưa chọn tên tệp tin", "TestOnlineSupport")
            End If
        End If
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Dispose()
    End Sub
    Private Sub FormTemplate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComboSoDapAn.SelectedIndex = 0
    End Sub
End Class

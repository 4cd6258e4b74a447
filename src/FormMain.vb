''' <summary>
''' Main window: holds the exam document in its DSOFramer control and opens each screen.
''' </summary>
Public Class FormMain
    Dim sodapan As Integer

    ''' <summary>
    ''' Opens the exam file; a missing or unreadable file leaves the control empty.
    ''' </summary>
    Public Sub LoadFile(ByVal filename As String)
        Try
            AxFramerControl1.Open(filename)
            Dim objDoc As Microsoft.Office.Interop.Word.Document = AxFramerControl1.ActiveDocument
            AxFramerControl1.EnableFileCommand(DSOFramer.dsoFileCommandType.dsoFileClose) = False
            objDoc.Application.CommandBars(26).Visible = False
            mnuThemCauHoi.Enabled = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Appends socauhoi question blocks to the open table, numbered on from the last block, with
    ''' the Word calls of FormXemLai.Copy_Paste_Rows.
    ''' </summary>
    Public Sub Start_AddRow(ByVal socauhoi As Integer)
        Dim objApp As Microsoft.Office.Interop.Word.Application = AxFramerControl1.ActiveDocument.Application
        Dim tablle As Microsoft.Office.Interop.Word.Table = objApp.ActiveDocument.Tables(1)
        ' As FormXemLai.KiemtraRow: the first row after row 1 with a label longer than 3
        ' characters starts the next block.
        For i As Integer = 2 To tablle.Rows.Count
            If tablle.Cell(i, 1).Range.Text.Trim.Length > 3 Then
                sodapan = i - 2
                Exit For
            End If
        Next
        Dim x As Integer = tablle.Rows.Count
        Dim Count As Integer = x \ (sodapan + 2)
        If socauhoi < 1 Then Exit Sub
        objApp.Selection.EndKey(6)
        objApp.Selection.MoveDown(, x)
        objApp.Selection.MoveUp(, sodapan + 2, Microsoft.Office.Interop.Word.WdMovementType.wdExtend)
        objApp.Selection.Copy()
        objApp.Selection.MoveDown(, x)
        objApp.Selection.Paste()
        For y As Integer = x + 1 To tablle.Rows.Count
            tablle.Cell(y, 2).Range.Text = ""
        Next
        objApp.Selection.MoveUp(, sodapan + 2, Microsoft.Office.Interop.Word.WdMovementType.wdExtend)
        objApp.Selection.SelectRow()
        objApp.Selection.Copy()
        For y As Integer = 1 To socauhoi - 1
            objApp.Selection.MoveDown(, sodapan + 2)
            objApp.Selection.PasteSpecial()
        Next
        For y As Integer = x + 1 To tablle.Rows.Count Step sodapan + 2
            Count = Count + 1
            tablle.Cell(y, 1).Range.Text = "Câu " & Count
        Next
    End Sub

    Private Sub mnuDeThiMoi_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuDeThiMoi.Click
        FormTemplate.Show()
    End Sub

    Private Sub mnuThemCauHoi_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuThemCauHoi.Click
        FormThemCauHoi.Show()
    End Sub

    Private Sub mnuXemLai_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuXemLai.Click
        FormXemLai.Show()
    End Sub

    Private Sub mnuCauHinh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCauHinh.Click
        CauHinhService.Show()
    End Sub

    Private Sub mnuUpload_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuUpload.Click
        FormUpload.Show()
    End Sub
End Class

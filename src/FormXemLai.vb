' Previews a question-bank database as a Word document shown in the embedded framer control. A
' template copied from the DeThi folder is opened, and its first table's row blocks are counted.
' The table is grown to one block per question ID read from the SQLite file. Each question's and
' answer's bytes are then decrypted, written out as PNG files and inserted as pictures into the
' table. Button1_Click sets the ThongTin paths and calls Thre, which runs LoadDataTable,
' Start_AddRow and TakeImageCopyWord in that order, since the last two read TableNumber; it then
' deletes the temporary images.
Imports System.Data.SQLite
Public Class FormXemLai
    ''' <summary>
    ''' sodapan is the per-block row count minus two, as set by KiemtraRow. landau is -1 until the
    ''' first review finishes and 0 after it; that tells Thre whether the document already holds
    ''' earlier content.
    ''' </summary>
    Dim sodapan, landau As Integer
    ''' <summary>
    ''' TableNumber holds one row per question, with the mach value in column 0; its row count
    ''' drives how many blocks are built and filled.
    ''' </summary>
    Dim TableNumber As DataTable
    Dim connec As SQLiteConnection
    Dim command, command2 As SQLiteCommand
    Dim read, read2 As SQLiteDataReader
    Dim ada As SQLiteDataAdapter
    Dim strSelecet As String

    ''' <summary>
    ''' Scans column 1 from row 2 and takes the first cell whose trimmed text is longer than 3
    ''' characters. If that cell is in row 10, sodapan = 8 and a block is 10 rows. If no cell
    ''' qualifies, sodapan keeps its previous value.
    ''' </summary>
    Public Sub KiemtraRow(ByVal table As Microsoft.Office.Interop.Word.Table)
        For i As Integer = 2 To table.Rows.Count
            If table.Cell(i, 1).Range.Text.Trim.Length > 3 Then
                sodapan = i - 2
                ' Setting the counter to the last row makes Next end the loop after this row, so
                ' only the first match counts.
                i = table.Rows.Count
            End If
        Next
    End Sub
    ''' <summary>
    ''' Opens the file with saving and closing from the control's UI disabled, then sets sodapan
    ''' from the document's first table.
    ''' </summary>
    Public Sub LoadFile(ByVal filename As String)
        AxFramerControl1.Refresh()
        AxFramerControl1.Open(filename)
        Dim objDoc As Microsoft.Office.Interop.Word.Document
        Dim objApp As Microsoft.Office.Interop.Word.Application
        objDoc = AxFramerControl1.ActiveDocument
        objApp = objDoc.Application
        Dim tablle As Microsoft.Office.Interop.Word.Table = objApp.ActiveDocument.Tables(1)
        AxFramerControl1.EnableFileCommand(DSOFramer.dsoFileCommandType.dsoFileSave) = False
        AxFramerControl1.EnableFileCommand(DSOFramer.dsoFileCommandType.dsoFileClose) = False
        objApp.CommandBars(26).Visible = False
        KiemtraRow(tablle)
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
    End Sub
    Public Sub LoadTemPlate()
        Try
            ' The template is copied to pathBin as "Mau 2.doc", and the copy is opened, so the
            ' template itself is never modified.
            Dim pathpart As String = System.IO.Directory.GetCurrentDirectory & "\DeThi\Mau nhap lieu 8 opt.dat"
            Dim newpath As String = ThongTin.pathBin
            If Not System.IO.Directory.Exists(newpath) Then
                System.IO.Directory.CreateDirectory(newpath)
            End If
            newpath = newpath & "Mau 2.doc"
            Dim imageinfo1 As System.IO.FileInfo
            imageinfo1 = New System.IO.FileInfo(newpath)
            ' FileInfo.Delete does nothing when the file is absent, so the first run does not fail
            ' here.
            imageinfo1.Delete()
            FileCopy(pathpart, newpath)
            LoadFile(newpath)
            AxFramerControl1.Menubar = False
            AxFramerControl1.Toolbars = False

        Catch ex As Exception
            MyError.Show(ex.Message, "TestOnlineSupport")
            AxFramerControl1.Dispose()
        End Try

    End Sub

    Private Sub FormXemLai_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ProgressBar1.Visible = False
        LoadTemPlate()
        ' Set after the template loads, so the first Thre works on this fresh copy without
        ' reloading it.
        landau = -1
    End Sub
    Private Sub LoadDataTable(ByVal pathFolder As String, ByVal tenmon As String)
        strSelecet = "data source=" & pathFolder & tenmon & ";password=" & My.Settings.DatabasePassword
        connec = New SQLiteConnection(strSelecet)
        strSelecet = "select mach from cauhoi"
        ada = New SQLiteDataAdapter(strSelecet, connec)
        TableNumber = New DataTable
        ' Fill opens the closed connection itself and closes it again, so the Close call below
        ' acts on an already closed connection.
        ada.Fill(TableNumber)
        ada.Dispose()
        connec.Close()
    End Sub
    Public Sub Copy_Paste_Rows(ByVal sodapan As Integer, ByVal socauhoi As Integer)
        Dim objDoc As Microsoft.Office.Interop.Word.Document
        Dim objApp As Microsoft.Office.Interop.Word.Application
        objDoc = AxFramerControl1.ActiveDocument
        objApp = objDoc.Application
        Dim tablle As Microsoft.Office.Interop.Word.Table = objApp.ActiveDocument.Tables(1)
        Dim x, y, Count, z As Integer
        ' The Double quotient is rounded on assignment to Integer; 10 rows with sodapan 8 give
        ' Count = 1, the number of existing blocks.
        Count = tablle.Rows.Count / (sodapan + 2)
        x = tablle.Rows.Count
        objApp.Selection.EndKey(6)
        objApp.Selection.MoveDown(, tablle.Rows.Count)
        ' Selects the last block (sodapan + 2 rows), which is copied and pasted after the table's
        ' end.
        objApp.Selection.MoveUp(, sodapan + 2, Microsoft.Office.Interop.Word.WdMovementType.wdExtend)
        objApp.Selection.Copy()
        objApp.Selection.MoveDown(, tablle.Rows.Count)
        objApp.Selection.Paste()
        ' Clears column 2 of the pasted rows so later copies carry only the layout and column-1
        ' text, not the last block's content.
        For y = x + 1 To tablle.Rows.Count
            tablle.Cell(y, 2).Range.Text = ""
        Next
        ' Re-selects the cleared block as whole rows; each PasteSpecial below adds another copy,
        ' giving socauhoi new blocks in total.
        objApp.Selection.MoveUp(, sodapan + 2, Microsoft.Office.Interop.Word.WdMovementType.wdExtend)
        objApp.Selection.SelectRow()
        objApp.Selection.Copy()
        ProgressBar1.Visible = True
        ' The first loop adds socauhoi - 1 steps and the numbering loop adds socauhoi steps, which
        ' sum to the maximum.
        ProgressBar1.Maximum = socauhoi * 2 - 1
        For y = 1 To socauhoi - 1
            objApp.Selection.MoveDown(, sodapan + 2)
            objApp.Selection.PasteSpecial()
            ProgressBar1.Value = y
            z = y
        Next
        ' Numbers the first row of each new block, continuing from the existing count. With 10
        ' original rows, sodapan 8 and socauhoi 3, rows 11, 21 and 31 get "Câu 2", "Câu 3" and
        ' "Câu 4".
        For y = x + 1 To tablle.Rows.Count Step sodapan + 2
            Count = Count + 1
            z = z + 1
            tablle.Cell(y, 1).Range.Text = "Câu " & Count
            ProgressBar1.Value = z
        Next
        ProgressBar1.Minimum = 0
        ProgressBar1.Visible = False

    End Sub
    Public Sub Start_AddRow()
        Dim objDoc As Microsoft.Office.Interop.Word.Document
        Dim objApp As Microsoft.Office.Interop.Word.Application
        objDoc = AxFramerControl1.ActiveDocument
        objApp = objDoc.Application
        Dim tablle As Microsoft.Office.Interop.Word.Table = objApp.ActiveDocument.Tables(1)
        KiemtraRow(tablle)
        ' Compares blocks present with question IDs. With 10 rows, sodapan 8 and 3 IDs, this gives
        ' 1 block, so 2 are added. When there are enough or more blocks, none are added or
        ' removed.
        Dim curenTable As Integer = tablle.Rows.Count / (sodapan + 2)
        If Me.TableNumber.Rows.Count > curenTable Then
            curenTable = Me.TableNumber.Rows.Count - curenTable
            Copy_Paste_Rows(sodapan, curenTable)
        End If
        tablle.Rows.Alignment = Microsoft.Office.Interop.Word.WdRowAlignment.wdAlignRowCenter
        tablle.Rows.LeftIndent = 0
        tablle.Columns(1).SetWidth(65.3, Microsoft.Office.Interop.Word.WdRulerStyle.wdAdjustNone)
        tablle.Columns(2).SetWidth(420, Microsoft.Office.Interop.Word.WdRulerStyle.wdAdjustNone)
    End Sub
    Public Function RandomString() As String
        Dim Result As String = ""
        Dim Rnd As System.Random = New System.Random
        ' Next's upper bound is exclusive, so the first try is a single digit 0–8; wider numbers
        ' are tried only while a PNG with that name already exists in pathView.
        Result = Rnd.Next(0, 9).ToString
        Dim imageinfo1 As New System.IO.FileInfo(ThongTin.pathView + Result + ".png")
        While (imageinfo1.Exists)
            Result = Rnd.Next(0, 9999999).ToString
            imageinfo1 = New System.IO.FileInfo(ThongTin.pathView + Result + ".png")
        End While
        Return Result
    End Function
    Public Sub TakeImageCopyWord(ByVal pathFolder As String, ByVal tenmon As String)
        Dim objDoc As Microsoft.Office.Interop.Word.Document
        Dim objApp As Microsoft.Office.Interop.Word.Application
        objDoc = AxFramerControl1.ActiveDocument
        objApp = objDoc.Application
        Dim tablle As Microsoft.Office.Interop.Word.Table = objApp.ActiveDocument.Tables(1)
        ' Blocks are filled at a fixed stride of 10 rows. For question i1, the question image goes
        ' in row 1 + 10*i1, the answers in the following rows, and DA text in row rowStar + 9.
        Dim rowStar As Integer = 1
        Dim rowQuestion As Integer = 0
        Dim binary1, binary2 As Byte()
        Dim file1 As System.IO.FileStream
        strSelecet = "data source=" & pathFolder & tenmon & ";password=" & My.Settings.DatabasePassword
        connec = New SQLiteConnection(strSelecet)
        connec.Open()
        ProgressBar1.Visible = True
        ProgressBar1.Maximum = Me.TableNumber.Rows.Count
        Dim NameImage As String
        For i1 As Integer = 0 To TableNumber.Rows.Count - 1

            strSelecet = "select * from cauhoi where mach=@mach"
            command = New SQLiteCommand(strSelecet, connec)
            command.Parameters.AddWithValue("@mach", TableNumber.Rows.Item(i1).Item(0))
            read = command.ExecuteReader()
            ' A mach with no cauhoi row leaves its block empty, but rowStar still advances so
            ' later questions stay aligned.
            If (read.Read()) Then
                binary1 = CType(read.Item("caudan"), Byte())
                Dim Caudan As Byte() = MySecurity.EncryptOrDecryptBuffer(binary1, "123", MySecurity.CryptoAction.ActionDecrypt)
                NameImage = RandomString()
                file1 = New System.IO.FileStream(ThongTin.pathView + NameImage + ".png", IO.FileMode.Create)
                file1.Write(Caudan, 0, Caudan.Length)
                file1.Close()
                tablle.Cell(rowStar, 2).Select()
                objApp.Selection.InlineShapes.AddPicture(ThongTin.pathView + NameImage + ".png")
                strSelecet = "select*from traloi where mach=@mach"
                command2 = New SQLiteCommand(strSelecet, connec)
                command2.Parameters.AddWithValue("@mach", TableNumber.Rows.Item(i1).Item(0))
                read2 = command2.ExecuteReader()
                rowQuestion = rowStar + 1
                ' Answers fill consecutive rows in reader order, one picture per traloi row.
                While read2.Read()
                    binary2 = CType(read2.Item("luachon"), Byte())
                    Dim Traloi As Byte() = MySecurity.EncryptOrDecryptBuffer(binary2, "123", MySecurity.CryptoAction.ActionDecrypt)

                    NameImage = RandomString()
                    file1 = New System.IO.FileStream(ThongTin.pathView + NameImage + ".png", IO.FileMode.Create)
                    file1.Write(Traloi, 0, Traloi.Length)
                    file1.Close()
                    tablle.Cell(rowQuestion, 2).Select()
                    objApp.Selection.InlineShapes.AddPicture(ThongTin.pathView + NameImage + ".png")
                    rowQuestion = rowQuestion + 1
                End While
                read2.Close()
                command2.Dispose()
                rowQuestion = 0
                ' Read after the answer reader closes, from the still-open question reader, whose
                ' current row is unchanged.
                tablle.Cell(rowStar + 9, 2).Range.Text = CType(read.Item("DA"), String)
            End If
            read.Close()
            command.Dispose()
            rowStar = rowStar + 10
            ProgressBar1.Value = i1
        Next
        connec.Close()
        ProgressBar1.Minimum = 0
        ProgressBar1.Visible = False
    End Sub
    ''' <summary>
    ''' Empties pathView after the pictures are embedded. The first exception ends the loop
    ''' silently, leaving any remaining files.
    ''' </summary>
    Private Sub DeleteFolderAndFile()
        Try
            Dim dik As New System.IO.DirectoryInfo(ThongTin.pathView)
            Dim ds As System.IO.FileInfo() = dik.GetFiles()
            For Each d As System.IO.FileInfo In ds
                d.Delete()
            Next
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Thre()
        Try
            Button1.Enabled = False
            ThongTin.CreateDirectory(ThongTin.pathView)
            ' landau 0 means an earlier review filled the document, so a fresh template is loaded
            ' before building again.
            If landau = 0 Then
                AxFramerControl1.Close()
                LoadTemPlate()
            End If
            GroupBox1.Enabled = False
            LoadDataTable(ThongTin.pathDatabase, ThongTin.tenCSDL)
            Start_AddRow()
            TakeImageCopyWord(ThongTin.pathDatabase, ThongTin.tenCSDL)
            GroupBox1.Enabled = True
            landau = 0
            DeleteFolderAndFile()
            Button1.Enabled = True
        Catch ex As Exception
            ' On failure the connection is closed and the controls are re-enabled, so the user can
            ' pick another file.
            If connec IsNot Nothing Then connec.Close()
            GroupBox1.Enabled = True
            Button1.Enabled = True
            MyError.Show(ex.Message, "TestOnlineSupport")
        End Try

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = "(*.tol)|*.tol"
            If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The file name after the last slash or backslash is kept.
                ThongTin.tenCSDL = OpenFileDialog1.FileName.Substring(OpenFileDialog1.FileName.LastIndexOfAny("\/".ToCharArray) + 1)
                ' Keeps the trailing separator so that pathDatabase & tenCSDL forms the full path
                ' again.
                ThongTin.pathDatabase = OpenFileDialog1.FileName.Substring(0, OpenFileDialog1.FileName.LastIndexOfAny("\/".ToCharArray) + 1)
                ' If the dialog is cancelled, this box keeps the previous path, and the check
                ' below reruns the review on that earlier file.
                txtDataNamePath.Text = ThongTin.pathDatabase & ThongTin.tenCSDL
            End If
        Catch ex As Exception
            Exit Sub
        End Try
        Try
            If txtDataNamePath.Text.Trim <> "" Then
                ' The review runs on the form's own thread, which drives the document control; Button1
                ' stays disabled until it ends.
                Thre()
            Else
                MyDongYHuyBo_3.Show("Bạn chưa chọn tệp tin nào!", "")
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub FormXemLai_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Closing this preview reopens the main form's document from pathSave and shows that form
        ' again.
        FormMain.LoadFile(ThongTin.pathSave)
        FormMain.Show()
    End Sub
End Class

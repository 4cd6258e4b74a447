Imports System.IO
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' xUnit builds a new instance of this class for every test, so each test gets its own empty temp
''' folder from a fresh GUID and copied exams never collide.
''' </summary>
Public Class ExamEditorTests
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "exam-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(folder)
    End Sub

    ''' <summary>
    ''' Re-read on every call, so the result is the first table of whatever document FormMain's
    ''' framer control shows after the latest load or edit.
    ''' </summary>
    Private Function Table() As Microsoft.Office.Interop.Word.Table
        Return Forms.FormMain.AxFramerControl1.ActiveDocument.Tables(1)
    End Function

    <Fact>
    Public Sub NewExamCopiesTheTemplateAndShowsIt()
        Dim target As String = Path.Combine(folder, "de5.doc")
        Dim form As New FormTemplate
        form.Show()
        form.ComboSoDapAn.Text = "5"
        ' The save dialog runs modally inside Button2's click, so ChooseFile's timer must be armed
        ' first; it then types target into the dialog.
        ChooseFile(target)
        form.Button2.PerformClick()
        ' The new exam must be a byte-for-byte copy of the template for the chosen answer count,
        ' here Template5.dll for 5.
        Assert.Equal(File.ReadAllBytes(Path.Combine(Application.StartupPath, "Templates", "Template5.dll")), File.ReadAllBytes(target))
        ' pathSave may hold backslashes, so they become slashes before it is compared with target.
        Assert.Equal(target, ThongTin.pathSave.Replace("\", "/"))
        Assert.Equal(7, Table().Rows.Count)
        ' With 5 answers, one question is a 7-row block: question row, option rows A to E, then
        ' the answer row.
        Assert.Equal({"Câu 1", "A", "B", "C", "D", "E", "Đáp án"}, Enumerable.Range(1, 7).Select(Function(r) CellText(Table(), r, 1)))
        Assert.True(form.IsDisposed)
    End Sub

    ''' <summary>
    ''' Copies the template for the given answer count into de.doc and opens it in FormMain;
    ''' File.Copy does not overwrite, which is fine because the folder is new for each test.
    ''' </summary>
    Private Sub OpenExam(ByVal answers As Integer)
        Dim target As String = Path.Combine(folder, "de.doc")
        File.Copy(Path.Combine(Application.StartupPath, "Templates", "Template" & answers & ".dll"), target)
        Forms.FormMain.LoadFile(target)
    End Sub

    <Fact>
    Public Sub AddQuestionsAppendsNumberedBlocks()
        OpenExam(5)
        ' Text is put into option A of question 1 so the test can show that adding questions
        ' leaves existing blocks untouched.
        Table().Cell(2, 2).Range.Text = "đáp án A"
        Dim form As New FormThemCauHoi
        form.Show()
        form.TextSoCauHoi.Text = "3"
        form.btThem.PerformClick()
        ' 3 new blocks of 7 rows are added to the 7-row exam: 7 × 4 = 28 rows, with blocks
        ' starting at rows 1, 8, 15 and 22.
        Assert.Equal(28, Table().Rows.Count)
        Assert.Equal({"Câu 1", "Câu 2", "Câu 3", "Câu 4"}, {1, 8, 15, 22}.Select(Function(r) CellText(Table(), r, 1)))
        Assert.Equal({"A", "E", "Đáp án"}, {23, 27, 28}.Select(Function(r) CellText(Table(), r, 1)))
        Assert.Equal("đáp án A", CellText(Table(), 2, 2))
        ' Rows 8 to 28 (21 rows) have an empty second column, so new blocks copy no text from
        ' block 1.
        Assert.True(Enumerable.Range(8, 21).All(Function(r) CellText(Table(), r, 2) = ""))
        form.TextSoCauHoi.Text = "2"
        form.btThem.PerformClick()
        ' A second add of 2 gives 28 + 14 = 42 rows, and numbering goes on from Câu 5 at row 29.
        Assert.Equal(42, Table().Rows.Count)
        Assert.Equal({"Câu 5", "Câu 6", "Đáp án"}, {29, 36, 42}.Select(Function(r) CellText(Table(), r, 1)))
        Assert.True(form.btThem.Enabled)
    End Sub

    <Fact>
    Public Sub AddQuestionsWithEmptyBoxShowsMessageAndTakesDigitsOnly()
        OpenExam(4)
        Dim form As New FormThemCauHoi
        form.Show()
        ' The warning box is modal, so it has to be answered by a timer armed before the click.
        ClickOk(Of Form4)()
        form.btThem.PerformClick()
        Assert.Equal("Bạn chưa nhập số câu hỏi ?", Message)
        ' The 4-answer template has 6 rows; that count is unchanged, so an empty box adds nothing.
        Assert.Equal(6, Table().Rows.Count)
        ' Press is True when the key is let through: letters are blocked, while digits and
        ' backspace (ChrW(8)) pass.
        Assert.False(Press(form, "TextSoCauHoi_KeyPress", "a"c))
        Assert.True(Press(form, "TextSoCauHoi_KeyPress", "7"c))
        Assert.True(Press(form, "TextSoCauHoi_KeyPress", ChrW(8)))
    End Sub
End Class

Imports System.Drawing
Imports System.IO
Imports System.Windows.Forms
Imports Xunit

Public Class HelperTests
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "helper-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly original As Byte()
    Private ReadOnly doc As String

    Public Sub New()
        Directory.CreateDirectory(folder)
        ' ReDim with upper bound 5000 gives 5001 bytes; the seed of 7 makes the same random
        ' content on every run.
        ReDim original(5000)
        Call New Random(7).NextBytes(original)
        doc = Path.Combine(folder, "de.doc")
        File.WriteAllBytes(doc, original)
    End Sub

    <Fact>
    Public Sub RarThenUnRarGivesTheDocumentBack()
        ' RAR runs the archiver found in StartupPath and returns the archive's bytes; the first
        ' byte is "P", the start of the zip signature.
        Dim packed As Byte() = WINRAR.RAR(Application.StartupPath, doc)
        Assert.Equal(AscW("P"c), CInt(packed(0)))
        ' UnRAR takes the archive bytes back, so the round trip is judged only by comparing
        ' back.doc with the original bytes.
        WINRAR.UnRAR(packed, Application.StartupPath, Path.Combine(folder, "back.doc"))
        Assert.Equal(original, File.ReadAllBytes(Path.Combine(folder, "back.doc")))
    End Sub

    <Fact>
    Public Sub EncryptThenDecryptGivesTheFileBackOnlyWithThePassword()
        Dim enc As String = Path.Combine(folder, "de.enc")
        MySecurity.Encrypt(doc, enc, "matkhau")
        ' Only the first original.Length bytes are compared, so the check works whatever the
        ' encrypted file's length.
        Assert.NotEqual(original, File.ReadAllBytes(enc).Take(original.Length))
        MySecurity.Decrypt(enc, Path.Combine(folder, "de.dec"), "matkhau")
        Assert.Equal(original, File.ReadAllBytes(Path.Combine(folder, "de.dec")))
        ' A wrong password must raise an exception rather than write garbage.
        Assert.ThrowsAny(Of Exception)(Sub() MySecurity.Decrypt(enc, Path.Combine(folder, "de.bad"), "khac"))
        ' EncryptOrDecryptFile returns the result as bytes instead of writing a file.
        Assert.Equal(original, MySecurity.EncryptOrDecryptFile(enc, "matkhau", MySecurity.CryptoAction.ActionDecrypt))
        ' Encrypting the same input again with the same password must give exactly the bytes of
        ' de.enc, so encryption is repeatable.
        Assert.Equal(File.ReadAllBytes(enc), MySecurity.EncryptOrDecryptFile(doc, "matkhau", MySecurity.CryptoAction.ActionEncrypt))
        ' The test expects a buffer that was never encrypted to come back unchanged when
        ' decryption with "123" is asked for.
        Assert.Equal(original, MySecurity.EncryptOrDecryptBuffer(original, "123", MySecurity.CryptoAction.ActionDecrypt))
    End Sub

    <Fact>
    Public Sub ChuanHoaKeepsLettersAsItsCommentsSay()
        ChuanHoa.Format()
        ' ChuanHoaDapAn keeps letters, keeps only a leading asterisk and joins the letters with
        ' commas: "*ab" gives "*a,b", while "a*b1c" loses the inner asterisk and the digit and
        ' gives "a,b,c".
        Assert.Equal("*a,b", ChuanHoa.ChuanHoaDapAn("*ab"))
        Assert.Equal("a", ChuanHoa.ChuanHoaDapAn(" a "))
        Assert.Equal("a,b,c", ChuanHoa.ChuanHoaDapAn("a*b1c"))
        ' ChuanHoaTemplate drops spaces, hyphens, digits and asterisks but keeps letters, accented
        ' ones included.
        Assert.Equal("ab", ChuanHoa.ChuanHoaTemplate(" a-b 1 "))
        Assert.Equal("Đápán", ChuanHoa.ChuanHoaTemplate("Đáp án*"))
    End Sub

    ''' <summary>Shows a box through its class, tries to close it from the title bar, then clicks
    ''' the button; returns what the box answered.</summary>
    Private Shared Function Answer(Of T As Form)(ByVal show As Func(Of DialogResult), ByVal click As String) As DialogResult
        ' Set inside the callback: the box counts as refusing the title-bar close if it is still
        ' visible and not disposed right after Close.
        Dim refused As Boolean = False
        ' show blocks in the box's modal loop, so the answer is armed first and runs from
        ' WhenShown's timer inside that loop.
        WhenShown(Of T)(Sub(box)
                            box.Close()
                            refused = box.Visible AndAlso Not box.IsDisposed
                            ' Field looks the button up by its designer name through the private
                            ' "_" field, here "OK" or "Cancel".
                            Field(Of Button)(box, click).PerformClick()
                        End Sub)
        Dim result As DialogResult = show()
        Assert.True(refused)
        Return result
    End Function

    <Fact>
    Public Sub BoxesAnswerOkOrCancelAndRefuseTheTitleBar()
        ' MyDongYHuyBo_3 and MyError both use Form4, so one answer helper serves both.
        Assert.Equal(DialogResult.OK, Answer(Of Form2)(Function() MyDongYHuyBo.Show("Xóa?", "TestOnlineSupport"), "OK"))
        Assert.Equal(DialogResult.Cancel, Answer(Of Form2)(Function() MyDongYHuyBo.Show("Xóa?"), "Cancel"))
        Assert.Equal(DialogResult.OK, Answer(Of Form3)(Function() MyDongYHuyBo_2.Show("Lưu?", "TestOnlineSupport"), "OK"))
        Assert.Equal(DialogResult.Cancel, Answer(Of Form3)(Function() MyDongYHuyBo_2.Show("Lưu?"), "Cancel"))
        Assert.Equal(DialogResult.OK, Answer(Of Form4)(Function() MyDongYHuyBo_3.Show("Chú ý", "TestOnlineSupport"), "OK"))
        Assert.Equal(DialogResult.OK, Answer(Of Form5)(Function() MyHoanThanh.Show("Xong", "TestOnlineSupport"), "OK"))
        Assert.Equal(DialogResult.OK, Answer(Of Form4)(Function() MyError.Show("Lỗi", "TestOnlineSupport"), "OK"))
    End Sub

    ''' <summary>Shows a box through its class and returns the picture it shows, or for Form5,
    ''' which has none, its window icon as a picture.</summary>
    Private Shared Function Shown(Of T As Form)(ByVal show As Action) As Bitmap
        Dim picture As Bitmap = Nothing
        WhenShown(Of T)(Sub(box)
                            ' Form5 has no PictureBox1, so its window icon is turned into a bitmap
                            ' instead; New Bitmap makes a separate image that the caller keeps
                            ' after the box closes.
                            picture = If(TypeOf box Is Form5, box.Icon.ToBitmap(), New Bitmap(Field(Of PictureBox)(box, "PictureBox1").Image))
                            Field(Of Button)(box, "OK").PerformClick()
                        End Sub)
        show()
        Return picture
    End Function

    ''' <summary>
    ''' Compares sizes, then every pixel; index i maps to x = i Mod width and y = i \ width, so with
    ''' width 32, i = 33 is pixel (1, 1).
    ''' </summary>
    Private Shared Sub AssertSame(ByVal expected As Icon, ByVal picture As Bitmap)
        Dim icon As Bitmap = expected.ToBitmap()
        Assert.Equal(icon.Size, picture.Size)
        Assert.True(Enumerable.Range(0, icon.Width * icon.Height).All(Function(i) icon.GetPixel(i Mod icon.Width, i \ icon.Width) = picture.GetPixel(i Mod icon.Width, i \ icon.Width)))
    End Sub

    <Fact>
    Public Sub BoxesShowTheIconTheirCallerNames()
        ' Each box must show the system icon that matches the MessageBoxIcon its caller passes.
        AssertSame(SystemIcons.Question, Shown(Of Form2)(Sub() MyDongYHuyBo.Show("Xóa?", "", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)))
        AssertSame(SystemIcons.Warning, Shown(Of Form3)(Sub() MyDongYHuyBo_2.Show("Lưu?", "", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)))
        AssertSame(SystemIcons.Error, Shown(Of Form4)(Sub() MyError.Show("Lỗi", "", MessageBoxButtons.OK, MessageBoxIcon.Error)))
        AssertSame(SystemIcons.Information, Shown(Of Form5)(Sub() MyHoanThanh.Show("Xong", "", MessageBoxButtons.OK, MessageBoxIcon.Information)))
    End Sub
End Class

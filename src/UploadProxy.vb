Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.IO
Imports System.Web
Imports System.Data
Imports System.Data.SqlClient
Public Class UploadProxy
    Public WebService As MyService.UploadService
    Public ChunkSize As Integer = 16384           ' Default chunk size is 16k.
    Public MaxRetries As Integer = 10             ' If server times out, the number of times to resume.
    Public LocalFilePath As String
    Public MaxRequestLength As Long = 4096        ' Default maximum request length in ASP.NET 1.0.
    Private cookies As New System.Net.CookieContainer()
    ''' <summary>
    ''' hàm dựng khởi tạo - làm công việc khởi tạo cho 1 đối tượng mới ( tován tử new )
    ''' Thực hiện việc thiết lập URL, kết hợp với webservice, kết hợp với biến cookie...
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        WebService = New MyService.UploadService()
        WebService.Credentials = System.Net.CredentialCache.DefaultCredentials
        WebService.CookieContainer = cookies
        WebService.Url = My.Settings.URL
        If My.Settings.UseProxy Then
            WebService.Proxy = New System.Net.WebProxy(My.Settings.Proxy, Integer.Parse(My.Settings.Port))
        End If
    End Sub

    ''' <summary>
    ''' Hàm upload dữ liệu lên Server. 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Upload()
        Try
            'dem So luong Byte duoc Copy
            Dim BytesRead As Long = 0
            'So lan chay trong Loop de doc du lieu ve
            Dim Retries As Integer = 0
            ' Tạo thông tin file
            Dim fi As New FileInfo(LocalFilePath)
            ' Kích thước file
            Dim FileSize As Long = fi.Length
            ' Tạo mảng byte với kích thước xác định
            Dim buffer As Byte() = New [Byte](ChunkSize - 1) {}
            ' Mở file bằng đối tượng filestream
            Dim MyFileStream As New FileStream(LocalFilePath, FileMode.Open, FileAccess.Read)
            ' Kiểm tra xóa bỏ
            Using MyFileStream
                Dim BytesReadThisTime As Integer
                ' Lặp cho đến khi đọc toàn bộ dữ liệu
                Do
                    ' Đọc dữ liệu
                    BytesReadThisTime = MyFileStream.Read(buffer, 0, buffer.Length)
                    ' Kiểm tra file cuối cùng có kích thước bé hơn
                    If BytesReadThisTime <> buffer.Length Then
                        'this is not the most effecient way to get the last chunk, but will do.
                        Dim smallerBuffer = New [Byte](BytesReadThisTime - 1) {}
                        System.Array.Copy(buffer, smallerBuffer, BytesReadThisTime)
                        buffer = smallerBuffer
                    End If

                    Try
                        ' Ghi Chunk lên phía Server
                        WebService.AppendChunk(fi.Name, buffer, BytesRead)
                        ' Thay đổi số byte đã upload
                        BytesRead += BytesReadThisTime
                    Catch localException As Exception
                        ' Lỗi thì đọc lại Chunk từ Byte đã upload để Re-UP
                        MyFileStream.Position = BytesRead
                        Retries += 1
                        If Retries > MaxRetries Then
                            MyFileStream.Close()
                            Throw New Exception(String.Format("Có lỗi trong quá trình Upload. " & vbLf & "{0}", localException.ToString()))
                        End If
                        Continue Do
                    End Try
                    If BytesReadThisTime < ChunkSize Then
                        ' Khi upload xong thì break
                        Exit Do
                    End If
                Loop While BytesReadThisTime > 0
                MyFileStream.Close()
            End Using
            ' Xử lý lỗi: báo lỗi rồi chuyển cho nơi gọi
        Catch localException1 As Exception
            MessageBox.Show(localException1.Message)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Kiểm tra đăng nhập
    ''' </summary>
    ''' <param name="teacherID">Mã giáo viên</param>
    ''' <param name="pass">Mật khẩu(đã mã hóa MD5) </param>
    ''' <returns>True: đăng nhập thành công. False: không thành công</returns>
    ''' <remarks></remarks>
    Public Function Login(ByVal teacherID As String, ByVal pass As String) As Boolean
        Try
            ' Đăng nhập bằng webservice
            If WebService.Login(teacherID, pass) Then
                Return True
            Else : Return False
            End If
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Xóa file trên Server
    ''' </summary>
    ''' <param name="tenFile">Tên file muốn xóa</param>
    ''' <remarks></remarks>
    Public Sub XoaFile(ByVal tenFile As String)
        Try
            WebService.XoaFile(tenFile)
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Public Sub MakeOperation(ByVal ngay As String, ByVal Time As String, ByVal Operation As String, ByVal TeacherID As String)
        WebService.MakeOperation(ngay, Time, Operation, TeacherID)
    End Sub
    Public Function getDateTime() As String()
        Return WebService.getDateTime()
    End Function
    Public Function getDataTable(ByVal ClassID As String, ByVal made As String, ByVal tende As String, ByVal tenmon As String) As DataSet
        Return WebService.getDataTable(ClassID, made, tende, tenmon)
    End Function

    Public Function fillDatable(ByVal str As String) As DataTable
        Return WebService.fillDatable(str)
    End Function
    Public Function ReadDatabaseServer(ByVal mamon As String, ByVal khoikt As String, ByVal tenmonclient As String) As Boolean
        Return WebService.ReadDatabaseServer(mamon, khoikt, tenmonclient)
    End Function
    Public Function excuteComand(ByVal str As String) As Boolean
        Return WebService.excuteComand(str)
    End Function
    Public Function countTable(ByVal str As String) As Integer
        Return WebService.countTable(str)
    End Function
    ''' <summary>
    ''' Ping Test
    ''' </summary>
    ''' <returns>True - Truyen nhan thanh cong</returns>
    ''' <remarks></remarks>
    Public Function Ping() As Boolean
        Try
            Return WebService.Ping()
        Catch
            Return False
        End Try
    End Function
End Class

Imports System.IO
Imports Microsoft.Office.Interop
Module ThongTin
    Public ReadOnly Title As String = "TestOnlineSupport"  'Tieu de Windown
    Public pathDatabase As String = "\Info\DataBase\" 'PATH to database
    Public pathDeThi As String = "\Info\DeThi\"   'PATH to DeThi
    Public pathXemLai As String                   'PATH to DeDaLam
    Public pathBin As String = "\Info\Bin\"       'PATH to LuuThongTin
    Public pathView As String = "\Info\View\"     'PATH to XemLai
    Public pathStatic As String                   'PATH to Save StatistiDoc
    Public TrangThaiDangNhap As Boolean = False   'trang thai login
    Public maphan As Integer = 0                  'ID phan file thi tra loi hay nhieu lua chon
    Public tenCSDL As String = ""                 'ten co so du lieu local
    Public pathSave As String = ""                 'ten cau hinh thi
    Public dt As DataTable

    Public teacherID As String
    Public CourseID As String


    Public trangThaiTai As Boolean = True
    Public tblCount As Word.Table

    'DE THI
    Public ttDG As Boolean = True   'noi dung cua ki thi: thi thu hay danh gia
    Public tenmon As String         'ten mon thi
    Public tenphan As String        'ten phan thi
    Public soluachon As Integer     'so lua chon
    Public sodapan As Integer       'so dap an
    Public tenMonTuTao As String = ""


    Public boolTF As Boolean = False

    Public Sub CreateDirectory(ByVal pathFolder As String)
        Try
            If Not Directory.Exists(pathFolder) Then
                Directory.CreateDirectory(pathFolder)
            End If

            Dim dir As New System.IO.DirectoryInfo(pathDatabase)
            For Each item As FileInfo In dir.GetFiles()
                If item.Length = 0 Or item.Name = ".tol" Then
                    item.Delete()
                End If
            Next

        Catch ex As Exception
        End Try
    End Sub
End Module

' Stand-in for the upload server (UploadService.asmx), which can't be had here: a SOAP 1.1 service
' on System.Net.HttpListener at http://localhost:PORT/UploadService.asmx, service namespace
' http://tempuri.org/. Uploaded files go to the folder Files under its storage folder, and its
' tables to the SQLite database server.db there.
Imports System.Data
Imports System.Data.SQLite
Imports System.IO
Imports System.Linq
Imports System.Net
Imports System.Reflection
Imports System.Xml
Imports System.Xml.Linq
Imports System.Xml.Serialization

Public Class UploadService
    Private ReadOnly files As String
    Private ReadOnly connection As String

    Public Sub New(ByVal folder As String)
        files = Path.Combine(folder, "Files")
        Directory.CreateDirectory(files)
        connection = "data source=" & Path.Combine(folder, "server.db")
        excuteComand("create table if not exists GiaoVien(MaGV varchar(50), MatKhau varchar(50));" &
            "create table if not exists NhatKy(Ngay varchar(20), Gio varchar(20), ThaoTac nvarchar(400), MaGV varchar(50));" &
            "create table if not exists DeThi(MaLop varchar(50), MaDe varchar(50), TenDe nvarchar(200), TenMon nvarchar(200));" &
            "create table if not exists CauHoi(MaMon varchar(50), KhoiKT varchar(50), MaCH int, CauDan Image, DaoLuaChon varchar(10), DA nvarchar(10), KieuCauHoi varchar(100), lead nvarchar(400));" &
            "create table if not exists TraLoi(MaMon varchar(50), KhoiKT varchar(50), MaCTL int, LuaChon Image, MaCH int, Key varchar(50))")
    End Sub

    Private Function Command(ByVal con As SQLiteConnection, ByVal sql As String, ParamArray values As Object()) As SQLiteCommand
        Dim cmd As New SQLiteCommand(sql, con)
        For i As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, values(i))
        Next
        Return cmd
    End Function

    Private Function Query(ByVal sql As String, ParamArray values As Object()) As DataTable
        Using con As New SQLiteConnection(connection)
            con.Open()
            Dim table As New DataTable("Table")
            Using ada As New SQLiteDataAdapter(Command(con, sql, values))
                ada.Fill(table)
            End Using
            Return table
        End Using
    End Function

    Private Sub Execute(ByVal sql As String, ParamArray values As Object())
        Using con As New SQLiteConnection(connection)
            con.Open()
            Command(con, sql, values).ExecuteNonQuery()
        End Using
    End Sub

    Public Function Ping() As Boolean
        Return True
    End Function

    Public Sub AppendChunk(ByVal FileName As String, ByVal buffer As Byte(), ByVal Offset As Long)
        Using fs As New FileStream(Path.Combine(files, Path.GetFileName(FileName)), FileMode.OpenOrCreate, FileAccess.Write)
            fs.Seek(Offset, SeekOrigin.Begin)
            fs.Write(buffer, 0, buffer.Length)
        End Using
    End Sub

    Public Sub XoaFile(ByVal tenFile As String)
        File.Delete(Path.Combine(files, Path.GetFileName(tenFile)))
    End Sub

    Public Function Login(ByVal teacherID As String, ByVal pass As String) As Boolean
        Return Query("select * from GiaoVien where MaGV=@p0 and MatKhau=@p1", teacherID, pass).Rows.Count > 0
    End Function

    Public Sub MakeOperation(ByVal ngay As String, ByVal Time As String, ByVal Operation As String, ByVal TeacherID As String)
        Execute("insert into NhatKy values(@p0, @p1, @p2, @p3)", ngay, Time, Operation, TeacherID)
    End Sub

    Public Function getDateTime() As String()
        Dim now As DateTime = DateTime.Now
        Return {now.ToString("dd/MM/yyyy"), now.ToString("HH:mm:ss")}
    End Function

    Public Function getDataTable(ByVal ClassID As String, ByVal made As String, ByVal tende As String, ByVal tenmon As String) As DataSet
        Dim ds As New DataSet("DeThi")
        ds.Tables.Add(Query("select * from DeThi where MaLop=@p0 and MaDe=@p1 and TenDe=@p2 and TenMon=@p3", ClassID, made, tende, tenmon))
        Return ds
    End Function

    Public Function fillDatable(ByVal str As String) As DataTable
        Return Query(str)
    End Function

    Public Function excuteComand(ByVal str As String) As Boolean
        Try
            Execute(str)
            Return True
        Catch ex As SQLiteException
            Return False
        End Try
    End Function

    Public Function countTable(ByVal str As String) As Integer
        Return Query(str).Rows.Count
    End Function

    ''' <summary>Copies the questions and answers of the uploaded bank into the server's tables,
    ''' under subject mamon and block khoikt.</summary>
    Public Function ReadDatabaseServer(ByVal mamon As String, ByVal khoikt As String, ByVal tenmonclient As String) As Boolean
        Dim bank As String = Path.Combine(files, Path.GetFileName(tenmonclient))
        If Not File.Exists(bank) Then Return False
        Try
            Using src As New SQLiteConnection("data source=" & bank & ";Password=123"), con As New SQLiteConnection(connection)
                src.Open()
                con.Open()
                Using tran As SQLiteTransaction = con.BeginTransaction()
                    Using read As SQLiteDataReader = New SQLiteCommand("select MaCH, CauDan, DaoLuaChon, DA, KieuCauHoi, lead from CauHoi", src).ExecuteReader()
                        While read.Read()
                            Command(con, "insert into CauHoi values(@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7)", mamon, khoikt,
                                    read(0), read(1), read(2), read(3), read(4), read(5)).ExecuteNonQuery()
                        End While
                    End Using
                    Using read As SQLiteDataReader = New SQLiteCommand("select MaCTL, LuaChon, MaCH, Key from TraLoi", src).ExecuteReader()
                        While read.Read()
                            Command(con, "insert into TraLoi values(@p0, @p1, @p2, @p3, @p4, @p5)", mamon, khoikt,
                                    read(0), read(1), read(2), read(3)).ExecuteNonQuery()
                        End While
                    End Using
                    tran.Commit()
                End Using
            End Using
            Return True
        Catch ex As SQLiteException
            Return False
        End Try
    End Function
End Class

''' <summary>Answers SOAP 1.1 calls by the method's name, with its parameters and result in the
''' service namespace.</summary>
Public Module UploadServer
    Private Const Soap As String = "http://schemas.xmlsoap.org/soap/envelope/"
    Private Const Tempuri As String = "http://tempuri.org/"

    Sub Main(ByVal args As String())
        Dim port As Integer = If(args.Length > 0, Integer.Parse(args(0)), 8731)
        Dim folder As String = If(args.Length > 1, args(1), "UploadStore")
        Start(port, folder)
        Console.WriteLine("UploadService stand-in on http://localhost:" & port & "/UploadService.asmx, storage " & Path.GetFullPath(folder))
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    Public Function Start(ByVal port As Integer, ByVal folder As String) As HttpListener
        Dim service As New UploadService(folder)
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://localhost:" & port & "/")
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        listener.BeginGetContext(AddressOf Serve, New Object() {listener, service})
        Return listener
    End Function

    ''' <summary>Answers one call and waits for the next, until the listener is closed.</summary>
    Private Sub Serve(ByVal result As IAsyncResult)
        Dim state As Object() = CType(result.AsyncState, Object())
        Dim listener As HttpListener = CType(state(0), HttpListener)
        Dim context As HttpListenerContext
        Try
            context = listener.EndGetContext(result)
            listener.BeginGetContext(AddressOf Serve, state)
        Catch ex As Exception When TypeOf ex Is HttpListenerException OrElse TypeOf ex Is ObjectDisposedException
            Return
        End Try
        Answer(CType(state(1), UploadService), context)
    End Sub

    Private Sub Answer(ByVal service As UploadService, ByVal context As HttpListenerContext)
        Dim body As String
        Try
            ' Only a SOAP 1.1 body is answered. The method is taken from the name of the body's
            ' first element, and the SOAPAction header is ignored. A request for the service
            ' description (?WSDL), which an ASMX service serves, gets a fault here.
            Dim request As XElement = XDocument.Load(context.Request.InputStream).Descendants(XName.Get("Body", Soap)).Elements().First()
            ' Any public method of UploadService can be called by its name, including those
            ' inherited from Object, whereas ASMX answers only methods marked WebMethod.
            Dim method As MethodInfo = GetType(UploadService).GetMethod(request.Name.LocalName)
            Dim args As Object() = method.GetParameters().Select(
                Function(p)
                    Dim el As XElement = request.Element(XName.Get(p.Name, Tempuri))
                    If el Is Nothing Then Return Nothing
                    If p.ParameterType Is GetType(Byte()) Then Return Convert.FromBase64String(el.Value)
                    Return Convert.ChangeType(el.Value, p.ParameterType, Globalization.CultureInfo.InvariantCulture)
                End Function).ToArray()
            Dim result As Object = method.Invoke(service, args)
            Dim response As New XElement(XName.Get(method.Name & "Response", Tempuri))
            If method.ReturnType IsNot GetType(Void) Then
                Dim doc As New XDocument
                Using w As XmlWriter = doc.CreateWriter()
                    Call New XmlSerializer(method.ReturnType, Nothing, New Type() {}, New XmlRootAttribute(method.Name & "Result") With {.Namespace = Tempuri}, Tempuri).Serialize(w, result)
                End Using
                response.Add(doc.Root)
            End If
            body = response.ToString()
            context.Response.StatusCode = 200
        Catch ex As Exception
            Dim reason As Exception = If(TypeOf ex Is TargetInvocationException, ex.InnerException, ex)
            body = New XElement(XName.Get("Fault", Soap), New XElement("faultcode", "soap:Server"), New XElement("faultstring", reason.Message)).ToString()
            context.Response.StatusCode = 500
        End Try
        Dim bytes As Byte() = Text.Encoding.UTF8.GetBytes("<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""" & Soap & """><soap:Body>" & body & "</soap:Body></soap:Envelope>")
        context.Response.ContentType = "text/xml; charset=utf-8"
        context.Response.ContentLength64 = bytes.Length
        context.Response.OutputStream.Write(bytes, 0, bytes.Length)
        context.Response.Close()
    End Sub
End Module

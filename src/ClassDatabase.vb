' Creates a password-protected SQLite database file for a subject, with tables for questions,
' answers and stored files. Any failure while opening or creating tables closes the connection and
' shows a single error message.
Imports System.Data.SQLite
Module ClassDatabase
    Public Sub Create_Database(ByVal TenMon As String, ByVal pathFolder As String)
        Dim DBConn As SQLiteConnection
        Dim command As SQLiteCommand
        Dim SQLs As String

        ' The folder and name are joined directly, so pathFolder must end with a path separator.
        SQLs = "data source=" + pathFolder + TenMon + ";Password=" + My.Settings.DatabasePassword
        DBConn = New SQLiteConnection(SQLs)
        Try
            DBConn.Open()
            ' Plain CREATE TABLE fails if the table already exists, which sends an existing file
            ' to the Catch below.
            SQLs = "Create Table CauHoi(MaCH int(4), CauDan Image,DaoLuaChon varchar(10),DA nvarchar(10),KieuCauHoi varchar(100),lead nvarchar(400))"
            command = New SQLiteCommand(SQLs, DBConn)
            command.ExecuteNonQuery()
            command.Dispose()
            SQLs = "Create Table TraLoi(MaCTL int(4), LuaChon Image,MaCH int(4),Key varchar(50))"
            command = New SQLiteCommand(SQLs, DBConn)
            command.ExecuteNonQuery()
            command.Dispose()
            SQLs = "Create Table tblStore(Store Image, fileType varchar(5))"
            command = New SQLiteCommand(SQLs, DBConn)
            command.ExecuteNonQuery()
            command.Dispose()
            DBConn.Close()
            DBConn.Dispose()
        Catch ex As Exception
            ' Tables created before a failing statement remain in the file.
            DBConn.Close()
            DBConn.Dispose()
            MyError.Show("Lỗi kết nối hoặc tên trùng, hãy xem trợ giúp!", "TestOnlineSupport")
        End Try
    End Sub


End Module

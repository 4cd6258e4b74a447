Imports System.IO
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.Diagnostics
Public Class WINRAR
    Public Shared Function RAR(ByVal path111 As String, ByVal pathDoc As String) As Byte()
        Dim processes As Process() = Process.GetProcessesByName("autorartol")
        For Each oldProcess As Process In processes
            oldProcess.Kill()
        Next
        Dim bf111 As Byte()
        Dim s11 As String = "~$tol"
        If File.Exists(s11 + ".tmp") Then
            File.Delete(s11 + ".tmp")
            Do While File.Exists(s11 + ".tmp")
                s11 = "~$" + Path.GetRandomFileName().Replace(".", "").Substring(0, 3)
            Loop
        End If
        File.Delete(s11 + ".wbk")
        File.Copy(pathDoc, s11 + ".wbk")
        File.SetAttributes(s11 + ".wbk", FileAttributes.Hidden)
        Dim proc As New Process()
        Dim ps As New ProcessStartInfo()
        ps.FileName = path111 & "\autorartol.exe"
        ps.Arguments = " a " + s11 + ".tmp " + s11 + ".wbk"
        ps.CreateNoWindow = True
        ps.WindowStyle = ProcessWindowStyle.Hidden
        proc.StartInfo = ps
        proc.Start()
        proc.WaitForExit()
        File.Delete(s11 + ".wbk")
        File.SetAttributes(s11 + ".tmp", FileAttributes.Hidden)
        Dim fs As New FileStream(s11 + ".tmp", FileMode.Open)
        Dim br As New BinaryReader(fs)
        bf111 = br.ReadBytes(CInt(fs.Length))
        br.Close()
        fs.Close()
        fs.Dispose()
        File.Delete(s11 + ".tmp")
        Return bf111
    End Function
    Public Shared Sub UnRAR(ByVal by As Byte(), ByVal path111 As String, ByVal pathDocSave As String)
        Dim processes As Process() = Process.GetProcessesByName("autorartol")
        For Each oldProcess As Process In processes
            oldProcess.Kill()
        Next
        Dim s11 As String = "~$tol"
        If File.Exists(s11 + ".tmp") Then
            File.Delete(s11 + ".tmp")
            Do While File.Exists(s11 + ".tmp")
                s11 = "~$" + Path.GetRandomFileName().Replace(".", "").Substring(0, 3)
            Loop
        End If
        Dim fs As New IO.FileStream(s11 + ".tmp", IO.FileMode.CreateNew)
        fs.Write(by, 0, by.Length)
        fs.Flush()
        fs.Close()
        fs.Dispose()
        File.SetAttributes(s11 + ".tmp", FileAttributes.Hidden)
        Dim proc As New Process()
        Dim ps As New ProcessStartInfo()
        ps.FileName = path111 + "\autorartol.exe"
        ps.Arguments = " x " & s11 & ".tmp "
        ps.CreateNoWindow = True
        ps.WindowStyle = ProcessWindowStyle.Hidden
        proc.StartInfo = ps
        proc.Start()
        proc.WaitForExit()
        File.Delete(s11 + ".tmp")
        File.Move("~$tol.wbk", pathDocSave)
        File.SetAttributes(pathDocSave, FileAttributes.Normal)
    End Sub
End Class

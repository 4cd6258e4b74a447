Imports System.IO
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.Diagnostics
''' <summary>
''' Moves a document to and from a byte array by running autorartol.exe from the given folder on
''' hidden temporary files in the current directory. RAR copies the document to a hidden .wbk file,
''' runs the tool with "a" to produce a .tmp file, then returns that file's bytes. UnRAR writes the
''' bytes to a .tmp file, runs the tool with "x", then moves the extracted ~$tol.wbk to the
''' destination. Both first end every running autorartol process and share the ~$tol temporary
''' naming.
''' </summary>
Public Class WINRAR
    Public Shared Function RAR(ByVal pathFolder As String, ByVal pathDoc As String) As Byte()
        ' Ends leftover instances so that none still holds a temporary file.
        Dim processes As Process() = Process.GetProcessesByName("autorartol")
        For Each oldProcess As Process In processes
            oldProcess.Kill()
        Next
        Dim packed As Byte()
        Dim tempName As String = "~$tol"
        If File.Exists(tempName + ".tmp") Then
            File.Delete(tempName + ".tmp")
            ' The name stays ~$tol unless deleting did not take effect; then it becomes "~$" plus
            ' three random characters.
            Do While File.Exists(tempName + ".tmp")
                tempName = "~$" + Path.GetRandomFileName().Replace(".", "").Substring(0, 3)
            Loop
        End If
        ' File.Delete does nothing when the file is absent, so a missing leftover is fine.
        File.Delete(tempName + ".wbk")
        File.Copy(pathDoc, tempName + ".wbk")
        File.SetAttributes(tempName + ".wbk", FileAttributes.Hidden)
        Dim proc As New Process()
        Dim ps As New ProcessStartInfo()
        ps.FileName = pathFolder & "\autorartol.exe"
        ps.Arguments = " a " + tempName + ".tmp " + tempName + ".wbk"
        ps.CreateNoWindow = True
        ps.WindowStyle = ProcessWindowStyle.Hidden
        proc.StartInfo = ps
        proc.Start()
        proc.WaitForExit()
        File.Delete(tempName + ".wbk")
        File.SetAttributes(tempName + ".tmp", FileAttributes.Hidden)
        Dim fs As New FileStream(tempName + ".tmp", FileMode.Open)
        Dim br As New BinaryReader(fs)
        ' CInt limits this to files under about 2 GB.
        packed = br.ReadBytes(CInt(fs.Length))
        br.Close()
        fs.Close()
        fs.Dispose()
        File.Delete(tempName + ".tmp")
        Return packed
    End Function
    Public Shared Sub UnRAR(ByVal by As Byte(), ByVal pathFolder As String, ByVal pathDocSave As String)
        Dim processes As Process() = Process.GetProcessesByName("autorartol")
        For Each oldProcess As Process In processes
            oldProcess.Kill()
        Next
        Dim tempName As String = "~$tol"
        If File.Exists(tempName + ".tmp") Then
            File.Delete(tempName + ".tmp")
            Do While File.Exists(tempName + ".tmp")
                tempName = "~$" + Path.GetRandomFileName().Replace(".", "").Substring(0, 3)
            Loop
        End If
        ' CreateNew throws if the .tmp file already exists.
        Dim fs As New IO.FileStream(tempName + ".tmp", IO.FileMode.CreateNew)
        fs.Write(by, 0, by.Length)
        fs.Flush()
        fs.Close()
        fs.Dispose()
        File.SetAttributes(tempName + ".tmp", FileAttributes.Hidden)
        Dim proc As New Process()
        Dim ps As New ProcessStartInfo()
        ps.FileName = pathFolder + "\autorartol.exe"
        ps.Arguments = " x " & tempName & ".tmp "
        ps.CreateNoWindow = True
        ps.WindowStyle = ProcessWindowStyle.Hidden
        proc.StartInfo = ps
        proc.Start()
        proc.WaitForExit()
        File.Delete(tempName + ".tmp")
        ' The extracted name is always ~$tol.wbk, whatever tempName became.
        File.Move("~$tol.wbk", pathDocSave)
        File.SetAttributes(pathDocSave, FileAttributes.Normal)
    End Sub
End Class

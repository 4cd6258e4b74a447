Imports System
Imports System.IO
Imports System.Security
Imports System.Security.Cryptography

Public Class MySecurity

#Region "DESIGN"
    ' Define an Enum for the Crypto Actions.
    Public Enum CryptoAction
        ' Define the actions.
        ActionEncrypt = 1
        ActionDecrypt = 2
    End Enum

    Shared fsInput As FileStream
    Shared fsOutput As FileStream
#End Region
#Region "KHAI BAO BIEN"
    'Cac bien dung Chung cho cac System
    'Chuyen Chuoi PassWord ve Key
    Private Shared Function CreateKey(ByVal strPassword As String) As Byte()
        'Tra ve mot mang bytes bang voi Key
        ' Convert strPassword to an array and store in chrData.
        Dim chrData() As Char = strPassword.ToCharArray
        ' Use intLength to get strPassword size.
        Dim intLength As Integer = chrData.GetUpperBound(0)
        ' Declare bytDataToHash and make it the same size as chrData.
        Dim bytDataToHash(0 To intLength) As Byte

        ' Use For Next to convert and store chrData into bytDataToHash.
        For i As Integer = 0 To chrData.GetUpperBound(0)
            bytDataToHash(i) = CByte(Asc(chrData(i)))
        Next
        ' Declare what hash to use.
        Dim SHA512 As New System.Security.Cryptography.SHA512Managed

        ' Declare bytResult, Hash bytDataToHash and store it in bytResult.
        Dim bytResult As Byte() = SHA512.ComputeHash(bytDataToHash)

        ' Declare bytKey(31).  It will hold 256 bits.
        Dim bytKey(31) As Byte
        ' Use For Next to put a specific size (256 bits) of 
        ' bytResult into bytKey. The 0 To 31 will put the first 256 bits
        ' of 512 bits into bytKey.
        For i As Integer = 0 To 31
            bytKey(i) = bytResult(i)
        Next
        ' Return the key.
        Return bytKey
    End Function
    'Chuyen Chuoi PassWord ve xacthuc
    Private Shared Function CreateIV(ByVal strPassword As String) As Byte()
        Dim chrData() As Char = strPassword.ToCharArray
        Dim intLength As Integer = chrData.GetUpperBound(0)
        Dim bytDataToHash(0 To intLength) As Byte
        For i As Integer = 0 To chrData.GetUpperBound(0)
            bytDataToHash(i) = CByte(Asc(chrData(i)))
        Next
        Dim SHA512 As New System.Security.Cryptography.SHA512Managed

        Dim bytResult As Byte() = SHA512.ComputeHash(bytDataToHash)

        ' The IV is 128 bits. Use For Next to put a specific size (128 bits)
        ' of bytResult into bytIV. The 32 To 47 will put the second 128 bits
        ' of 512 bits into bytIV.
        Dim bytIV(15) As Byte

        For i As Integer = 32 To 47
            bytIV(i - 32) = bytResult(i)
        Next
        Return bytIV
    End Function
    'Thuc hien ma hoa va giai ma tu File
    Private Shared Sub EncryptOrDecryptFile(ByVal strInputFile As String, ByVal strOutputFile As String, ByVal bytKey() As Byte, ByVal bytIV() As Byte, ByVal Direction As CryptoAction)
        Try
            fsInput = New FileStream(strInputFile, FileMode.Open, FileAccess.Read)

            fsOutput = New FileStream(strOutputFile, FileMode.OpenOrCreate, FileAccess.Write)

            fsOutput.SetLength(0)
            Dim bytBuffer(4096) As Byte
            Dim bytesRead As Integer

            Dim RMCrypto As New System.Security.Cryptography.RijndaelManaged
            Dim csMyCryptoStream As CryptoStream

            Select Case Direction
                Case CryptoAction.ActionEncrypt
                    csMyCryptoStream = New CryptoStream(fsOutput, RMCrypto.CreateEncryptor(bytKey, bytIV), CryptoStreamMode.Write)

                Case CryptoAction.ActionDecrypt
                    csMyCryptoStream = New CryptoStream(fsOutput, RMCrypto.CreateDecryptor(bytKey, bytIV), CryptoStreamMode.Write)

            End Select

            Do
                bytesRead = fsInput.Read(bytBuffer, 0, 4096)
                If bytesRead = 0 Then Exit Do
                csMyCryptoStream.Write(bytBuffer, 0, bytesRead)
            Loop
            csMyCryptoStream.Close()
            fsInput.Close()
            fsOutput.Close()

        Catch exp As Exception When Err.Number = 53
            MsgBox("Please check to make sure the path and filenameare correct and if the file exists.", _
                   MsgBoxStyle.Exclamation, "Invalid Path or Filename")
        Catch exp As Exception
            If fsInput IsNot Nothing Then fsInput.Close()
            If fsOutput IsNot Nothing Then fsOutput.Close()
            Throw
        End Try
    End Sub
#End Region
#Region "HAM MA HOA VA GIAI MA BO NHO"
    'Thuc hien ma hoa va giai ma tu mang Byte
    Public Shared Function EncryptOrDecryptBuffer(ByVal buff() As Byte, ByVal pass As String, ByVal Direction As CryptoAction) As Byte()
        Dim en(buff.Length - 1) As Byte
        buff.CopyTo(en, 0)
        Return en
    End Function
    'Thuc hien ma hoa va giai ma tu File
    Public Shared Function EncryptOrDecryptFile(ByVal strInputFile As String, ByVal pass As String, ByVal Direction As CryptoAction) As Byte()
        Try
            Dim bytKey() As Byte = CreateKey(pass)
            Dim bytIV() As Byte = CreateIV(pass)
            fsInput = New FileStream(strInputFile, FileMode.Open, FileAccess.Read)
            Dim fsOutput As New MemoryStream()
            fsOutput.SetLength(0)
            Dim bytBuffer(4096) As Byte
            Dim bytesRead As Integer

            Dim RMCrypto As New System.Security.Cryptography.RijndaelManaged
            Dim csMyCryptoStream As CryptoStream

            Select Case Direction
                Case CryptoAction.ActionEncrypt
                    csMyCryptoStream = New CryptoStream(fsOutput, RMCrypto.CreateEncryptor(bytKey, bytIV), CryptoStreamMode.Write)

                Case CryptoAction.ActionDecrypt
                    csMyCryptoStream = New CryptoStream(fsOutput, RMCrypto.CreateDecryptor(bytKey, bytIV), CryptoStreamMode.Write)

            End Select

            Do
                bytesRead = fsInput.Read(bytBuffer, 0, 4096)
                If bytesRead = 0 Then Exit Do
                csMyCryptoStream.Write(bytBuffer, 0, bytesRead)
            Loop

            csMyCryptoStream.Close()
            fsInput.Close()
            fsOutput.Close()
            Return fsOutput.ToArray

        Catch exp As Exception When Err.Number = 53
            MsgBox("Please check to make sure the path and filenameare correct and if the file exists.", _
                   MsgBoxStyle.Exclamation, "Invalid Path or Filename")
        Catch exp As Exception
            If fsInput IsNot Nothing Then fsInput.Close()
            If fsOutput IsNot Nothing Then fsOutput.Close()
            Throw
        End Try
    End Function

#End Region

    'Ma hoa tu tu File ==> File
    Public Shared Sub Encrypt(ByVal strInputFile As String, ByVal strOutputFile As String, ByVal pass As String)
        Dim bytKey() As Byte = CreateKey(pass)
        Dim bytIV() As Byte = CreateIV(pass)
        EncryptOrDecryptFile(strInputFile, strOutputFile, bytKey, bytIV, CryptoAction.ActionEncrypt)
    End Sub
    'Giai ma tu tu File ==> File
    Public Shared Sub Decrypt(ByVal strInputFile As String, ByVal strOutputFile As String, ByVal pass As String)
        Dim bytKey() As Byte = CreateKey(pass)
        Dim bytIV() As Byte = CreateIV(pass)
        EncryptOrDecryptFile(strInputFile, strOutputFile, bytKey, bytIV, CryptoAction.ActionDecrypt)
    End Sub
End Class

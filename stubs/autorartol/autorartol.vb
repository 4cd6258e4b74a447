' Stand-in for autorartol.exe, the archiver that WINRAR.RAR and WINRAR.UnRAR run, which can't be
' had here. "a archive file..." packs the files into the archive (a zip file); "x archive" unpacks
' it into the current folder.
Imports System.IO
Imports System.IO.Compression

Module AutoRarTol
    Function Main(ByVal args As String()) As Integer
        If args.Length >= 3 AndAlso args(0) = "a" Then
            File.Delete(args(1))
            Using zip As ZipArchive = ZipFile.Open(args(1), ZipArchiveMode.Create)
                For i As Integer = 2 To args.Length - 1
                    zip.CreateEntryFromFile(args(i), Path.GetFileName(args(i)))
                Next
            End Using
        ElseIf args.Length = 2 AndAlso args(0) = "x" Then
            Using zip As ZipArchive = ZipFile.OpenRead(args(1))
                For Each entry As ZipArchiveEntry In zip.Entries
                    entry.ExtractToFile(Path.Combine(Directory.GetCurrentDirectory(), entry.FullName), True)
                Next
            End Using
        Else
            Console.Error.WriteLine("usage: autorartol a archive file... | x archive")
            Return 1
        End If
        Return 0
    End Function
End Module

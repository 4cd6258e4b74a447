' Normalizes answer strings by keeping only characters found in a letter set that Format builds.
' ChuanHoaDapAn turns a string into a comma-separated list of letters, optionally led by "*", and
' ChuanHoaTemplate joins the letters with no separator. Both fill the module-level list ARCH
' afresh on each call, so calls must not overlap.
Imports System.Data.SQLite
Module ChuanHoa
    ''' <summary>
    ''' AR is the set of allowed letters. ARCH is scratch storage reused by both normalizers.
    ''' </summary>
    Dim AR As ArrayList
    Dim ARCH As ArrayList
    ''' <summary>
    ''' Must run before ChuanHoaDapAn or ChuanHoaTemplate, which test each character against AR. AR
    ''' holds a to z in both cases plus the listed Vietnamese letters.
    ''' </summary>
    Public Sub Format()

        ' A new list is made each time, so calling Format again does not duplicate entries.
        AR = New ArrayList
        For i As Integer = Asc("a") To Asc("z")
            AR.Add(Convert.ToChar(i).ToString)
            ' Subtracting 32 gives the ASCII uppercase letter; for example, 97 ('a') maps to 65
            ' ('A').
            AR.Add(Convert.ToChar(i - 32).ToString)
        Next
        Dim AR1 As String = "ĐđÁáắẮăẮÊêẾếéÉíÍịỊýÝỴỵÔôốỐƯưỨứúÚụỤẠạơƠỚỚợảẢàÀềỀảẢủỦẳẲẻẺỎỏỔổặẶ"
        For i As Integer = 0 To AR1.Length - 1
            AR.Add(AR1(i).ToString)
        Next

    End Sub

    Public Function ChuanHoaDapAn(ByVal chuoi As String) As String
        chuoi = chuoi.Trim

        Dim s As String = ""
        ARCH = New ArrayList
        For i As Integer = 0 To chuoi.Length - 1
            ' A "*" is kept only as the first character and dropped anywhere else; digits, spaces
            ' and punctuation are always dropped.
            If ((i = 0) And (AR.Contains(chuoi(i).ToString) Or chuoi(i).ToString = "*")) Then

                ARCH.Add(chuoi(i).ToString())
            ElseIf chuoi(i).ToString <> "*" Then
                If AR.Contains(chuoi(i).ToString) Then
                    ARCH.Add(chuoi(i).ToString())
                End If
            End If

        Next
        ' Traces: "*ab" gives "*a,b" because a leading "*" gets no comma after it, and "a b c"
        ' gives "a,b,c".
        For j As Integer = 0 To ARCH.Count - 1
            If j = 0 Then
                If ARCH(j).ToString = "*" Then
                    s = ARCH(j).ToString
                Else
                    s = s + ARCH(j).ToString + ","
                End If
            Else
                If j <> ARCH.Count - 1 Then
                    s = s + ARCH(j).ToString + ","
                Else
                    s = s + ARCH(j).ToString
                End If
            End If


        Next
        ' A single letter such as "a" leaves "a," after the loop, and this step cuts it to "a".
        If s.Length = 2 Then
            If s(1).ToString = "," Then
                s = s.Substring(0, 1)
            End If
        End If

        Return s
    End Function

    ''' <summary>
    ''' Only letters are kept, with nothing between them; for example, " A-b " becomes "Ab".
    ''' </summary>
    Public Function ChuanHoaTemplate(ByVal chuoi As String) As String
        chuoi = chuoi.Trim

        Dim s As String = ""
        ARCH = New ArrayList
        For i As Integer = 0 To chuoi.Length - 1

            If AR.Contains(chuoi(i).ToString) Then

                ARCH.Add(chuoi(i).ToString())
            End If

        Next
        For j As Integer = 0 To ARCH.Count - 1

            s = s + ARCH(j).ToString


        Next

        Return s
    End Function

End Module

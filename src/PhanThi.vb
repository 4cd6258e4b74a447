''' <summary>
''' Holds an exam section's number together with its name.
''' </summary>
Public Class PhanThi
    Public MaPhan As Integer
    Public TenPhan As String
End Class

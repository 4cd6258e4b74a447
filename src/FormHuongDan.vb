''' <summary>
''' Declares a class with no fields, handlers or methods of its own.
''' </summary>
Public Class FormHuongDan


End Class

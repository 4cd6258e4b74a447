''' <summary>
''' The message boxes end their modal loop by disposing themselves. Under Mono that leaves the
''' windows the loop disabled still disabled, so each box enables them again when it is disposed.
''' </summary>
Module ModalBox
    Public Sub KeepOthersEnabled(ByVal box As Form)
        AddHandler box.Disposed, Sub()
                                     For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                         If f IsNot box Then f.Enabled = True
                                     Next
                                 End Sub
    End Sub
End Module

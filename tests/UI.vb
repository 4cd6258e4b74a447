Imports System.Reflection
Imports System.Windows.Forms

''' <summary>Helpers that answer the program's modal windows from the test's own thread.</summary>
Module UI
    ''' <summary>Runs answer on the first visible form of type T, once the modal loop of the test's
    ''' next call shows it.</summary>
    Sub WhenShown(Of T As Form)(ByVal answer As Action(Of T))
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                Dim f As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
                If f IsNot Nothing Then
                    timer.Stop()
                    answer(f)
                End If
            End Sub
        timer.Start()
    End Sub

    ''' <summary>The text of the last box that ClickOk answered.</summary>
    Public Message As String

    ''' <summary>Clicks OK on the next message box of type T and keeps its text in Message.</summary>
    Sub ClickOk(Of T As Form)()
        Message = Nothing
        WhenShown(Of T)(Sub(box)
                            Message = Field(Of Label)(box, "lblMess").Text
                            Field(Of Button)(box, "OK").PerformClick()
                        End Sub)
    End Sub

    ''' <summary>A control of a box by its designer name (the four box forms share no type).</summary>
    Function Field(Of C)(ByVal box As Form, ByVal name As String) As C
        Return CType(box.GetType().GetField("_" & name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box), C)
    End Function

    ''' <summary>Answers the next file dialog with the given path, or cancels it for Nothing.</summary>
    Sub ChooseFile(ByVal path As String)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                Dim f As Form = Application.OpenForms.OfType(Of Form)().FirstOrDefault(Function(x) x.Visible AndAlso x.GetType().Name = "DialogForm")
                If f Is Nothing Then Return
                timer.Stop()
                If path Is Nothing Then
                    All(f).OfType(Of Button)().First(Function(c) c.Text = "Cancel").PerformClick()
                    Return
                End If
                ' Mono's file dialog: the file name box is the editable plain ComboBox.
                All(f).OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                All(f).OfType(Of Button)().First(Function(c) c.Text = "Save" Or c.Text = "Open").PerformClick()
            End Sub
        timer.Start()
    End Sub

    Function All(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(All(c)))
    End Function

    ''' <summary>Sends a key press to a form's handler; True when the key is let through.</summary>
    Function Press(ByVal form As Object, ByVal handler As String, ByVal key As Char) As Boolean
        Dim e As New KeyPressEventArgs(key)
        form.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {Nothing, e})
        Return Not e.Handled
    End Function

    ''' <summary>The program's default instances (My.Forms).</summary>
    Function Forms() As Global.TestOnlineSupport.My.MyProject.MyForms
        Return Global.TestOnlineSupport.My.MyProject.Forms
    End Function

    Function CellText(ByVal table As Microsoft.Office.Interop.Word.Table, ByVal row As Integer, ByVal column As Integer) As String
        Return table.Cell(row, column).Range.Text.TrimEnd(Chr(13), Chr(7))
    End Function
End Module

' Offers static Show overloads in the style of MessageBox.Show, each of which builds a new Form2,
' fills its message label and optional caption, shows it modally and returns the form's Result.
' The overloads without an icon always play the Information sound through PlayAudio. The icon
' overloads get both the picture and the sound from GetIcon, and the last one also selects a
' default button before showing the form.
Imports System
Imports System.Windows.Forms
Friend Class MyDongYHuyBo
#Region " VB Message Box for Windows Forms "
    Public Overloads Shared Function Show(ByVal Text As String) As DialogResult
        Dim MsgBox As New Form2
        MsgBox.lblMess.Text = Text
        MsgBox.PlayAudio(MessageBoxIcon.Information)
        ' ShowDialog blocks until the form is dismissed; Result is then read from the same
        ' instance and is OK only when the OK button was clicked.
        MsgBox.ShowDialog()
        Return MsgBox.Result
    End Function
    Public Overloads Shared Function Show(ByVal Text As String, ByVal Caption As String) As DialogResult
        Dim MsgBox As New Form2
        MsgBox.lblMess.Text = Text
        MsgBox.Title = Caption
        MsgBox.PlayAudio(MessageBoxIcon.Information)
        MsgBox.ShowDialog()
        Return MsgBox.Result
    End Function


    Public Overloads Shared Function Show(ByVal Text As String, ByVal Caption As String, ByVal Buttons As MessageBoxButtons) As DialogResult
        Dim MsgBox As New Form2
        MsgBox.lblMess.Text = Text
        ' Unlike the shorter overloads, this one moves the label to 10 pixels from the form's left
        ' edge.
        MsgBox.lblMess.Left = 10
        MsgBox.Title = Caption
        MsgBox.PlayAudio(MessageBoxIcon.Information)
        MsgBox.ShowDialog()
        Return MsgBox.Result
    End Function

    ''' <summary>
    ''' This overload and the next show the icon and play its sound.
    ''' </summary>
    Public Overloads Shared Function Show(ByVal Text As String, ByVal Caption As String, ByVal Buttons As MessageBoxButtons, ByVal Icon As MessageBoxIcon) As DialogResult
        Dim MsgBox As New Form2
        MsgBox.lblMess.Text = Text
        MsgBox.Title = Caption
        ' For MessageBoxIcon.None, GetIcon returns Nothing, the null-conditional yields Nothing,
        ' and the picture box stays empty with no sound played.
        MsgBox.PictureBox1.Image = MsgBox.GetIcon(Icon)?.ToBitmap()
        MsgBox.ShowDialog()
        Return MsgBox.Result
    End Function

    Public Overloads Shared Function Show(ByVal Text As String, ByVal Caption As String, ByVal Buttons As MessageBoxButtons, ByVal Icon As MessageBoxIcon, ByVal DefaultButton As MessageBoxDefaultButton) As DialogResult
        Dim MsgBox As New Form2
        MsgBox.lblMess.Text = Text
        MsgBox.Title = Caption
        MsgBox.PictureBox1.Image = MsgBox.GetIcon(Icon)?.ToBitmap()
        ' Runs before ShowDialog so the selection is in place when the form opens; an index the
        ' form has no button for is ignored.
        MsgBox.SetDefaultButton(DefaultButton)
        MsgBox.ShowDialog()
        Return MsgBox.Result
    End Function
#End Region
End Class

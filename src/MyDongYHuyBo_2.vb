' Offers MessageBox-style Show overloads that each build a fresh Form3, fill its message and
' caption, show it modally and return its Result. The shorter overloads play the default event
' sound through PlayAudio, while the icon overloads get their sound from GetIcon.
Imports System.Windows.Forms
Friend Class MyDongYHuyBo_2
    Public Shared Function Show(ByVal Text As String) As System.Windows.Forms.DialogResult
        Dim msg As New Form3

        msg.lblMess.Text = Text

        msg.PlayAudio()
        msg.ShowDialog()

        ' Dispose does not clear fields, so the Result set by OK is still readable here.
        Return msg.Result

    End Function


    Public Shared Function Show(ByVal Text As String, ByVal Caption As String) As System.Windows.Forms.DialogResult
        Dim msg As New Form3

        msg.lblMess.Text = Text
        msg.Title = Caption
        msg.PlayAudio()
        msg.ShowDialog()

        Return msg.Result


    End Function

    Public Shared Function Show(ByVal Text As String, ByVal Caption As String, ByVal Buttons As System.Windows.Forms.MessageBoxButtons) As System.Windows.Forms.DialogResult
        Dim msg As New Form3

        msg.lblMess.Text = Text
        ' Pins the message label 10 pixels from the form's left edge.
        msg.lblMess.Left = 10

        msg.Title = Caption

        msg.PlayAudio()

        msg.ShowDialog()

        Return msg.Result

    End Function

    Public Shared Function Show(ByVal Text As String, ByVal Caption As String, ByVal Buttons As System.Windows.Forms.MessageBoxButtons, ByVal Icon As System.Windows.Forms.MessageBoxIcon) As System.Windows.Forms.DialogResult

        Dim msg As New Form3

        msg.lblMess.Text = Text

        msg.Title = Caption

        ' The icon replaces the picture, and its sound is played.
        msg.PictureBox1.Image = msg.GetIcon(Icon)?.ToBitmap()
        msg.ShowDialog()

        Return msg.Result

    End Function

    Public Shared Function Show(ByVal Text As String, ByVal Caption As String, ByVal Buttons As System.Windows.Forms.MessageBoxButtons, ByVal Icon As System.Windows.Forms.MessageBoxIcon, ByVal DefaultButton As System.Windows.Forms.MessageBoxDefaultButton) As System.Windows.Forms.DialogResult

        Dim msg As New Form3

        msg.lblMess.Text = Text

        msg.Title = Caption
        ' For None, GetIcon returns Nothing and ?. leaves the picture empty instead of throwing.
        msg.PictureBox1.Image = msg.GetIcon(Icon)?.ToBitmap()

        ' Called before ShowDialog so the chosen button has focus when the dialog appears.
        msg.SetDefaultButton(DefaultButton)

        msg.ShowDialog()

        Return msg.Result

    End Function

End Class

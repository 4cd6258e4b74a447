' Hosts a form with input and toggle controls: closing it always shows FormUpload again, and one
' pair of radio buttons switches whether txtMKGN can be edited. btHuyBo disposes the form, and the
' score and time boxes keep typed input to digits and backspace.
Imports System.Data.SqlClient
Public Class FormKichHoat
    Private Sub FormKichHoat_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        FormUpload.Show()
    End Sub

    Private Sub FormKichHoat_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    Private up As New UploadProxy
    Private ch As Char = ","

    Private Sub cboLop_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLop.SelectedIndexChanged
      
    End Sub
    Private Sub cboMon_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMon.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' CheckedChanged fires both when this button becomes checked and when it is cleared, and the
    ''' handler sets Enabled without reading Checked, so it runs on both changes.
    ''' </summary>
    Private Sub rdbMKGN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbMKGN.CheckedChanged

        txtMKGN.Enabled = True
    End Sub

    ''' <summary>
    ''' Mirrors rdbMKGN: a change on this button turns txtMKGN off, again without reading Checked.
    ''' </summary>
    Private Sub rdbMKNH_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbMKNH.CheckedChanged
        txtMKGN.Enabled = False
    End Sub

    Private Sub btHuyBo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btHuyBo.Click
        Me.Dispose()
    End Sub

    Private Sub btThemMoi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btThemMoi.Click

    End Sub

    Private Sub txtDiem_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDiem.KeyPress
        ' Only the digits 0-9 and backspace get through. Any other key is swallowed by
        ' setting Handled, so the score can still be left empty.
        If Not ((e.KeyChar = "0") Or (e.KeyChar = "1") Or (e.KeyChar = "2") Or (e.KeyChar = "3") Or (e.KeyChar = "4") _
                   Or (e.KeyChar = "5") Or (e.KeyChar = "6") Or (e.KeyChar = "7") Or (e.KeyChar = "8") Or (e.KeyChar = "9") _
                   Or (e.KeyChar = vbBack)) Then
            e.Handled = True

        End If
    End Sub


    ''' <summary>
    ''' Uses the same key filter as txtDiem, so the time box also accepts only digits and backspace
    ''' and may still be left empty.
    ''' </summary>
    Private Sub txtThoiGian_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtThoiGian.KeyPress
        If Not ((e.KeyChar = "0") Or (e.KeyChar = "1") Or (e.KeyChar = "2") Or (e.KeyChar = "3") Or (e.KeyChar = "4") _
                   Or (e.KeyChar = "5") Or (e.KeyChar = "6") Or (e.KeyChar = "7") Or (e.KeyChar = "8") Or (e.KeyChar = "9") _
                   Or (e.KeyChar = vbBack)) Then
            e.Handled = True

        End If
    End Sub
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormUpload
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtFile = New System.Windows.Forms.TextBox()
        Me.btChon = New System.Windows.Forms.Button()
        Me.btUpload = New System.Windows.Forms.Button()
        Me.btKichHoat = New System.Windows.Forms.Button()
        Me.btHuongDan = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SuspendLayout()
        '
        'txtFile
        '
        Me.txtFile.Location = New System.Drawing.Point(12, 14)
        Me.txtFile.Name = "txtFile"
        Me.txtFile.Size = New System.Drawing.Size(300, 20)
        Me.txtFile.TabIndex = 0
        '
        'btChon
        '
        Me.btChon.Location = New System.Drawing.Point(318, 12)
        Me.btChon.Name = "btChon"
        Me.btChon.Size = New System.Drawing.Size(100, 25)
        Me.btChon.TabIndex = 1
        Me.btChon.Text = "Chọn tệp tin"
        '
        'btUpload
        '
        Me.btUpload.Location = New System.Drawing.Point(12, 48)
        Me.btUpload.Name = "btUpload"
        Me.btUpload.Size = New System.Drawing.Size(130, 27)
        Me.btUpload.TabIndex = 2
        Me.btUpload.Text = "Upload"
        '
        'btKichHoat
        '
        Me.btKichHoat.Location = New System.Drawing.Point(148, 48)
        Me.btKichHoat.Name = "btKichHoat"
        Me.btKichHoat.Size = New System.Drawing.Size(130, 27)
        Me.btKichHoat.TabIndex = 3
        Me.btKichHoat.Text = "Kích hoạt"
        '
        'btHuongDan
        '
        Me.btHuongDan.Location = New System.Drawing.Point(284, 48)
        Me.btHuongDan.Name = "btHuongDan"
        Me.btHuongDan.Size = New System.Drawing.Size(134, 27)
        Me.btHuongDan.TabIndex = 4
        Me.btHuongDan.Text = "Hướng dẫn"
        '
        'FormUpload
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(430, 88)
        Me.Controls.Add(Me.txtFile)
        Me.Controls.Add(Me.btChon)
        Me.Controls.Add(Me.btUpload)
        Me.Controls.Add(Me.btKichHoat)
        Me.Controls.Add(Me.btHuongDan)
        Me.MaximizeBox = False
        Me.Name = "FormUpload"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Đưa ngân hàng câu hỏi lên Server"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtFile As System.Windows.Forms.TextBox
    Friend WithEvents btChon As System.Windows.Forms.Button
    Friend WithEvents btUpload As System.Windows.Forms.Button
    Friend WithEvents btKichHoat As System.Windows.Forms.Button
    Friend WithEvents btHuongDan As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormKichHoat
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormKichHoat))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboLop = New System.Windows.Forms.ComboBox
        Me.cboMon = New System.Windows.Forms.ComboBox
        Me.txtTenDeThi = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.btHuyBo = New System.Windows.Forms.Button
        Me.btThemMoi = New System.Windows.Forms.Button
        Me.rdbMKGN = New System.Windows.Forms.RadioButton
        Me.rdbMKNH = New System.Windows.Forms.RadioButton
        Me.chkHienThiDA = New System.Windows.Forms.CheckBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tbpHocPhanCT = New System.Windows.Forms.TabPage
        Me.grbCau = New System.Windows.Forms.GroupBox
        Me.grbPhan = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.tbpTatCaHP = New System.Windows.Forms.TabPage
        Me.grbCau_All = New System.Windows.Forms.GroupBox
        Me.grbPhan_All = New System.Windows.Forms.GroupBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtThoiGian = New System.Windows.Forms.TextBox
        Me.txtMKGN = New System.Windows.Forms.TextBox
        Me.txtDiem = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tbpHocPhanCT.SuspendLayout()
        Me.tbpTatCaHP.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(33, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Lớp học:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(29, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Môn học:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(23, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 15)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Tên đề thi:"
        '
        'cboLop
        '
        Me.cboLop.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLop.FormattingEnabled = True
        Me.cboLop.Location = New System.Drawing.Point(100, 19)
        Me.cboLop.Name = "cboLop"
        Me.cboLop.Size = New System.Drawing.Size(327, 21)
        Me.cboLop.TabIndex = 1
        '
        'cboMon
        '
        Me.cboMon.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMon.FormattingEnabled = True
        Me.cboMon.Location = New System.Drawing.Point(100, 45)
        Me.cboMon.Name = "cboMon"
        Me.cboMon.Size = New System.Drawing.Size(327, 21)
        Me.cboMon.TabIndex = 2
        '
        'txtTenDeThi
        '
        Me.txtTenDeThi.Location = New System.Drawing.Point(100, 72)
        Me.txtTenDeThi.Name = "txtTenDeThi"
        Me.txtTenDeThi.Size = New System.Drawing.Size(327, 20)
        Me.txtTenDeThi.TabIndex = 3
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.btHuyBo)
        Me.GroupBox1.Controls.Add(Me.btThemMoi)
        Me.GroupBox1.Controls.Add(Me.rdbMKGN)
        Me.GroupBox1.Controls.Add(Me.rdbMKNH)
        Me.GroupBox1.Controls.Add(Me.chkHienThiDA)
        Me.GroupBox1.Controls.Add(Me.TabControl1)
        Me.GroupBox1.Controls.Add(Me.cboLop)
        Me.GroupBox1.Controls.Add(Me.txtThoiGian)
        Me.GroupBox1.Controls.Add(Me.txtMKGN)
        Me.GroupBox1.Controls.Add(Me.txtDiem)
        Me.GroupBox1.Controls.Add(Me.txtTenDeThi)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cboMon)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(433, 526)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(24, 198)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(63, 15)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Học phần:"
        '
        'btHuyBo
        '
        Me.btHuyBo.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btHuyBo.Location = New System.Drawing.Point(235, 486)
        Me.btHuyBo.Name = "btHuyBo"
        Me.btHuyBo.Size = New System.Drawing.Size(130, 34)
        Me.btHuyBo.TabIndex = 7
        Me.btHuyBo.Text = "Hủy bỏ"
        Me.btHuyBo.UseVisualStyleBackColor = True
        '
        'btThemMoi
        '
        Me.btThemMoi.Location = New System.Drawing.Point(99, 486)
        Me.btThemMoi.Name = "btThemMoi"
        Me.btThemMoi.Size = New System.Drawing.Size(130, 34)
        Me.btThemMoi.TabIndex = 7
        Me.btThemMoi.Text = "Tạo đề  &kích hoạt"
        Me.btThemMoi.UseVisualStyleBackColor = True
        '
        'rdbMKGN
        '
        Me.rdbMKGN.AutoSize = True
        Me.rdbMKGN.Checked = True
        Me.rdbMKGN.Location = New System.Drawing.Point(100, 410)
        Me.rdbMKGN.Name = "rdbMKGN"
        Me.rdbMKGN.Size = New System.Drawing.Size(126, 17)
        Me.rdbMKGN.TabIndex = 6
        Me.rdbMKGN.TabStop = True
        Me.rdbMKGN.Text = "Mật khẩu giống nhau"
        Me.rdbMKGN.UseVisualStyleBackColor = True
        '
        'rdbMKNH
        '
        Me.rdbMKNH.AutoSize = True
        Me.rdbMKNH.Location = New System.Drawing.Point(100, 387)
        Me.rdbMKNH.Name = "rdbMKNH"
        Me.rdbMKNH.Size = New System.Drawing.Size(126, 17)
        Me.rdbMKNH.TabIndex = 6
        Me.rdbMKNH.Text = "Mật khẩu ngẫu nhiên"
        Me.rdbMKNH.UseVisualStyleBackColor = True
        '
        'chkHienThiDA
        '
        Me.chkHienThiDA.AutoSize = True
        Me.chkHienThiDA.Location = New System.Drawing.Point(100, 364)
        Me.chkHienThiDA.Name = "chkHienThiDA"
        Me.chkHienThiDA.Size = New System.Drawing.Size(177, 17)
        Me.chkHienThiDA.TabIndex = 5
        Me.chkHienThiDA.Text = "Hiển thị đáp án khi xem kết quả"
        Me.chkHienThiDA.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tbpHocPhanCT)
        Me.TabControl1.Controls.Add(Me.tbpTatCaHP)
        Me.TabControl1.Location = New System.Drawing.Point(100, 98)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(327, 234)
        Me.TabControl1.TabIndex = 4
        '
        'tbpHocPhanCT
        '
        Me.tbpHocPhanCT.Controls.Add(Me.grbCau)
        Me.tbpHocPhanCT.Controls.Add(Me.grbPhan)
        Me.tbpHocPhanCT.Controls.Add(Me.Label8)
        Me.tbpHocPhanCT.Controls.Add(Me.Label7)
        Me.tbpHocPhanCT.Location = New System.Drawing.Point(4, 22)
        Me.tbpHocPhanCT.Name = "tbpHocPhanCT"
        Me.tbpHocPhanCT.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpHocPhanCT.Size = New System.Drawing.Size(319, 208)
        Me.tbpHocPhanCT.TabIndex = 0
        Me.tbpHocPhanCT.Text = "Học phần của tôi"
        Me.tbpHocPhanCT.UseVisualStyleBackColor = True
        '
        'grbCau
        '
        Me.grbCau.Location = New System.Drawing.Point(241, 27)
        Me.grbCau.Name = "grbCau"
        Me.grbCau.Size = New System.Drawing.Size(75, 175)
        Me.grbCau.TabIndex = 0
        Me.grbCau.TabStop = False
        '
        'grbPhan
        '
        Me.grbPhan.Location = New System.Drawing.Point(3, 27)
        Me.grbPhan.Name = "grbPhan"
        Me.grbPhan.Size = New System.Drawing.Size(238, 175)
        Me.grbPhan.TabIndex = 3
        Me.grbPhan.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(247, 11)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(47, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Số câu"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(6, 11)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(62, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Học phần"
        '
        'tbpTatCaHP
        '
        Me.tbpTatCaHP.Controls.Add(Me.grbCau_All)
        Me.tbpTatCaHP.Controls.Add(Me.grbPhan_All)
        Me.tbpTatCaHP.Controls.Add(Me.Label9)
        Me.tbpTatCaHP.Controls.Add(Me.Label10)
        Me.tbpTatCaHP.Location = New System.Drawing.Point(4, 22)
        Me.tbpTatCaHP.Name = "tbpTatCaHP"
        Me.tbpTatCaHP.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpTatCaHP.Size = New System.Drawing.Size(319, 208)
        Me.tbpTatCaHP.TabIndex = 1
        Me.tbpTatCaHP.Text = "Tất cả học phần"
        Me.tbpTatCaHP.UseVisualStyleBackColor = True
        '
        'grbCau_All
        '
        Me.grbCau_All.Location = New System.Drawing.Point(241, 25)
        Me.grbCau_All.Name = "grbCau_All"
        Me.grbCau_All.Size = New System.Drawing.Size(75, 175)
        Me.grbCau_All.TabIndex = 4
        Me.grbCau_All.TabStop = False
        '
        'grbPhan_All
        '
        Me.grbPhan_All.Location = New System.Drawing.Point(3, 25)
        Me.grbPhan_All.Name = "grbPhan_All"
        Me.grbPhan_All.Size = New System.Drawing.Size(238, 175)
        Me.grbPhan_All.TabIndex = 7
        Me.grbPhan_All.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(247, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(47, 13)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "Số câu"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(6, 9)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(62, 13)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "Học phần"
        '
        'txtThoiGian
        '
        Me.txtThoiGian.Location = New System.Drawing.Point(100, 458)
        Me.txtThoiGian.Name = "txtThoiGian"
        Me.txtThoiGian.Size = New System.Drawing.Size(327, 20)
        Me.txtThoiGian.TabIndex = 6
        Me.txtThoiGian.Text = "20"
        Me.txtThoiGian.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMKGN
        '
        Me.txtMKGN.Location = New System.Drawing.Point(100, 433)
        Me.txtMKGN.Name = "txtMKGN"
        Me.txtMKGN.Size = New System.Drawing.Size(327, 20)
        Me.txtMKGN.TabIndex = 5
        '
        'txtDiem
        '
        Me.txtDiem.Location = New System.Drawing.Point(100, 338)
        Me.txtDiem.Name = "txtDiem"
        Me.txtDiem.Size = New System.Drawing.Size(327, 20)
        Me.txtDiem.TabIndex = 4
        Me.txtDiem.Text = "10"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 459)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(92, 15)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Thời gian thi (p)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(47, 339)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 15)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Điểm:"
        '
        'FormKichHoat
        '
        Me.AcceptButton = Me.btThemMoi
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btHuyBo
        Me.ClientSize = New System.Drawing.Size(457, 553)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(465, 580)
        Me.MinimumSize = New System.Drawing.Size(465, 580)
        Me.Name = "FormKichHoat"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Kích hoạt đề thi"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.tbpHocPhanCT.ResumeLayout(False)
        Me.tbpHocPhanCT.PerformLayout()
        Me.tbpTatCaHP.ResumeLayout(False)
        Me.tbpTatCaHP.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboLop As System.Windows.Forms.ComboBox
    Friend WithEvents cboMon As System.Windows.Forms.ComboBox
    Friend WithEvents txtTenDeThi As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tbpHocPhanCT As System.Windows.Forms.TabPage
    Friend WithEvents tbpTatCaHP As System.Windows.Forms.TabPage
    Friend WithEvents chkHienThiDA As System.Windows.Forms.CheckBox
    Friend WithEvents txtDiem As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents rdbMKGN As System.Windows.Forms.RadioButton
    Friend WithEvents txtMKGN As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btHuyBo As System.Windows.Forms.Button
    Friend WithEvents btThemMoi As System.Windows.Forms.Button
    Friend WithEvents txtThoiGian As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents grbCau As System.Windows.Forms.GroupBox
    Friend WithEvents grbPhan As System.Windows.Forms.GroupBox
    Friend WithEvents grbCau_All As System.Windows.Forms.GroupBox
    Friend WithEvents grbPhan_All As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents rdbMKNH As System.Windows.Forms.RadioButton
End Class

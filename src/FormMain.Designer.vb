<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMain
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
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuDeThiMoi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuThemCauHoi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuXemLai = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCauHinh = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUpload = New System.Windows.Forms.ToolStripMenuItem()
        Me.AxFramerControl1 = New AxDSOFramer.AxFramerControl()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.AxFramerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDeThiMoi, Me.mnuThemCauHoi, Me.mnuXemLai, Me.mnuCauHinh, Me.mnuUpload})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(871, 24)
        Me.MenuStrip1.TabIndex = 0
        '
        'mnuDeThiMoi
        '
        Me.mnuDeThiMoi.Name = "mnuDeThiMoi"
        Me.mnuDeThiMoi.Text = "Đề thi mới"
        '
        'mnuThemCauHoi
        '
        Me.mnuThemCauHoi.Enabled = False
        Me.mnuThemCauHoi.Name = "mnuThemCauHoi"
        Me.mnuThemCauHoi.Text = "Thêm câu hỏi"
        '
        'mnuXemLai
        '
        Me.mnuXemLai.Name = "mnuXemLai"
        Me.mnuXemLai.Text = "Xem lại ngân hàng câu hỏi"
        '
        'mnuCauHinh
        '
        Me.mnuCauHinh.Name = "mnuCauHinh"
        Me.mnuCauHinh.Text = "Cấu hình Server"
        '
        'mnuUpload
        '
        Me.mnuUpload.Name = "mnuUpload"
        Me.mnuUpload.Text = "Upload"
        '
        'AxFramerControl1
        '
        Me.AxFramerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AxFramerControl1.Name = "AxFramerControl1"
        Me.AxFramerControl1.TabIndex = 1
        '
        'FormMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(871, 560)
        Me.Controls.Add(Me.AxFramerControl1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "FormMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TestOnlineSupport"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.AxFramerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuDeThiMoi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuThemCauHoi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuXemLai As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCauHinh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUpload As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AxFramerControl1 As AxDSOFramer.AxFramerControl
End Class

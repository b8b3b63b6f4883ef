<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScan_HoSo
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.txtMaHS = New System.Windows.Forms.TextBox
        Me.btnTaoHS = New System.Windows.Forms.Button
        Me.btnScan = New System.Windows.Forms.Button
        Me.btnThoat = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.grpGiayTo = New System.Windows.Forms.GroupBox
        Me.btnDSThua = New System.Windows.Forms.Button
        Me.btnBanSo = New System.Windows.Forms.Button
        Me.txtFileName = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.numBan = New System.Windows.Forms.NumericUpDown
        Me.lstLoaiGiayTo = New System.Windows.Forms.ListBox
        Me.numTrang = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.lblStatus = New System.Windows.Forms.Label
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.XóaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDeletePage = New System.Windows.Forms.ToolStripMenuItem
        Me.TùyChọnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuUseCamera = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPreview = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuStorageFolder = New System.Windows.Forms.ToolStripMenuItem
        Me.grpGiayTo.SuspendLayout()
        CType(Me.numBan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTrang, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtMaHS
        '
        Me.txtMaHS.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaHS.Location = New System.Drawing.Point(98, 64)
        Me.txtMaHS.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtMaHS.Name = "txtMaHS"
        Me.txtMaHS.Size = New System.Drawing.Size(179, 26)
        Me.txtMaHS.TabIndex = 3
        '
        'btnTaoHS
        '
        Me.btnTaoHS.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTaoHS.Location = New System.Drawing.Point(281, 61)
        Me.btnTaoHS.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnTaoHS.Name = "btnTaoHS"
        Me.btnTaoHS.Size = New System.Drawing.Size(90, 31)
        Me.btnTaoHS.TabIndex = 4
        Me.btnTaoHS.Text = "Tạo Hồ sơ"
        Me.btnTaoHS.UseVisualStyleBackColor = True
        '
        'btnScan
        '
        Me.btnScan.Enabled = False
        Me.btnScan.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnScan.Location = New System.Drawing.Point(203, 330)
        Me.btnScan.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnScan.Name = "btnScan"
        Me.btnScan.Size = New System.Drawing.Size(155, 38)
        Me.btnScan.TabIndex = 3
        Me.btnScan.Text = "Quét Ảnh (F4)"
        Me.btnScan.UseVisualStyleBackColor = True
        '
        'btnThoat
        '
        Me.btnThoat.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnThoat.Location = New System.Drawing.Point(20, 333)
        Me.btnThoat.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Size = New System.Drawing.Size(119, 32)
        Me.btnThoat.TabIndex = 4
        Me.btnThoat.Text = "Đóng Lại"
        Me.btnThoat.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(14, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = " Mã HS (F1)"
        '
        'grpGiayTo
        '
        Me.grpGiayTo.Controls.Add(Me.btnDSThua)
        Me.grpGiayTo.Controls.Add(Me.btnBanSo)
        Me.grpGiayTo.Controls.Add(Me.txtFileName)
        Me.grpGiayTo.Controls.Add(Me.Label4)
        Me.grpGiayTo.Controls.Add(Me.numBan)
        Me.grpGiayTo.Controls.Add(Me.lstLoaiGiayTo)
        Me.grpGiayTo.Controls.Add(Me.numTrang)
        Me.grpGiayTo.Controls.Add(Me.Label8)
        Me.grpGiayTo.Enabled = False
        Me.grpGiayTo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpGiayTo.Location = New System.Drawing.Point(7, 96)
        Me.grpGiayTo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.grpGiayTo.Name = "grpGiayTo"
        Me.grpGiayTo.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.grpGiayTo.Size = New System.Drawing.Size(369, 230)
        Me.grpGiayTo.TabIndex = 2
        Me.grpGiayTo.TabStop = False
        Me.grpGiayTo.Text = "Thông tin giấy tờ (F2)"
        '
        'btnDSThua
        '
        Me.btnDSThua.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDSThua.Location = New System.Drawing.Point(249, 23)
        Me.btnDSThua.Name = "btnDSThua"
        Me.btnDSThua.Size = New System.Drawing.Size(110, 53)
        Me.btnDSThua.TabIndex = 1
        Me.btnDSThua.Text = "DS thửa trong HS (F5)"
        Me.btnDSThua.UseVisualStyleBackColor = True
        '
        'btnBanSo
        '
        Me.btnBanSo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBanSo.Location = New System.Drawing.Point(244, 128)
        Me.btnBanSo.Name = "btnBanSo"
        Me.btnBanSo.Size = New System.Drawing.Size(66, 53)
        Me.btnBanSo.TabIndex = 4
        Me.btnBanSo.Text = "Bản số (F3)"
        Me.btnBanSo.UseVisualStyleBackColor = True
        '
        'txtFileName
        '
        Me.txtFileName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFileName.Location = New System.Drawing.Point(70, 198)
        Me.txtFileName.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Size = New System.Drawing.Size(287, 23)
        Me.txtFileName.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(10, 201)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 16)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Tên File"
        '
        'numBan
        '
        Me.numBan.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numBan.Location = New System.Drawing.Point(315, 136)
        Me.numBan.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.numBan.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numBan.Name = "numBan"
        Me.numBan.Size = New System.Drawing.Size(45, 27)
        Me.numBan.TabIndex = 5
        Me.numBan.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lstLoaiGiayTo
        '
        Me.lstLoaiGiayTo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstLoaiGiayTo.FormattingEnabled = True
        Me.lstLoaiGiayTo.ItemHeight = 16
        Me.lstLoaiGiayTo.Items.AddRange(New Object() {"1. Đơn kê khai đăng kí", "2. Chứng minh nhân dân", "3. Sổ hộ khẩu", "4. Giấy chứng nhận QSDD", "5. Giấy xác nhận nguồn gốc đất", "6. Đơn thay đổi mục đích sử dụng đất", "7. Biên lai nộp thuế", "8. Giấy tờ mua bán & cho tặng", "9. Giấy tờ khác"})
        Me.lstLoaiGiayTo.Location = New System.Drawing.Point(8, 25)
        Me.lstLoaiGiayTo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lstLoaiGiayTo.Name = "lstLoaiGiayTo"
        Me.lstLoaiGiayTo.Size = New System.Drawing.Size(231, 164)
        Me.lstLoaiGiayTo.TabIndex = 0
        '
        'numTrang
        '
        Me.numTrang.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numTrang.Location = New System.Drawing.Point(316, 97)
        Me.numTrang.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.numTrang.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numTrang.Name = "numTrang"
        Me.numTrang.Size = New System.Drawing.Size(45, 27)
        Me.numTrang.TabIndex = 3
        Me.numTrang.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(244, 100)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 16)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Trang số"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.Yellow
        Me.lblStatus.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblStatus.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.Blue
        Me.lblStatus.Location = New System.Drawing.Point(0, 24)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(383, 33)
        Me.lblStatus.TabIndex = 0
        Me.lblStatus.Text = "(Bảng thông tin)"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MenuStrip1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.XóaToolStripMenuItem, Me.TùyChọnToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(383, 24)
        Me.MenuStrip1.TabIndex = 5
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'XóaToolStripMenuItem
        '
        Me.XóaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDeletePage})
        Me.XóaToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XóaToolStripMenuItem.Name = "XóaToolStripMenuItem"
        Me.XóaToolStripMenuItem.Size = New System.Drawing.Size(42, 20)
        Me.XóaToolStripMenuItem.Text = "Xóa"
        '
        'mnuDeletePage
        '
        Me.mnuDeletePage.Name = "mnuDeletePage"
        Me.mnuDeletePage.Size = New System.Drawing.Size(186, 22)
        Me.mnuDeletePage.Text = "Xóa trang vừa quét"
        '
        'TùyChọnToolStripMenuItem
        '
        Me.TùyChọnToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUseCamera, Me.mnuPreview, Me.mnuStorageFolder})
        Me.TùyChọnToolStripMenuItem.Name = "TùyChọnToolStripMenuItem"
        Me.TùyChọnToolStripMenuItem.Size = New System.Drawing.Size(74, 20)
        Me.TùyChọnToolStripMenuItem.Text = "Tùy Chọn"
        '
        'mnuUseCamera
        '
        Me.mnuUseCamera.CheckOnClick = True
        Me.mnuUseCamera.Name = "mnuUseCamera"
        Me.mnuUseCamera.Size = New System.Drawing.Size(183, 22)
        Me.mnuUseCamera.Text = "Dùng máy chụp"
        '
        'mnuPreview
        '
        Me.mnuPreview.CheckOnClick = True
        Me.mnuPreview.Name = "mnuPreview"
        Me.mnuPreview.Size = New System.Drawing.Size(183, 22)
        Me.mnuPreview.Text = "Xem lại trang quét"
        '
        'mnuStorageFolder
        '
        Me.mnuStorageFolder.Name = "mnuStorageFolder"
        Me.mnuStorageFolder.Size = New System.Drawing.Size(183, 22)
        Me.mnuStorageFolder.Text = "Nơi lưu trữ file ảnh"
        '
        'frmScan_HoSo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(383, 375)
        Me.Controls.Add(Me.txtMaHS)
        Me.Controls.Add(Me.btnScan)
        Me.Controls.Add(Me.btnTaoHS)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnThoat)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.grpGiayTo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmScan_HoSo"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Quét Hồ Sơ Cấp GCN"
        Me.grpGiayTo.ResumeLayout(False)
        Me.grpGiayTo.PerformLayout()
        CType(Me.numBan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTrang, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtMaHS As System.Windows.Forms.TextBox
    Friend WithEvents btnTaoHS As System.Windows.Forms.Button
    Friend WithEvents btnThoat As System.Windows.Forms.Button
    Friend WithEvents btnScan As System.Windows.Forms.Button
    Friend WithEvents grpGiayTo As System.Windows.Forms.GroupBox
    Friend WithEvents numTrang As System.Windows.Forms.NumericUpDown
    Friend WithEvents lstLoaiGiayTo As System.Windows.Forms.ListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents numBan As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents btnBanSo As System.Windows.Forms.Button
    Friend WithEvents btnDSThua As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents XóaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDeletePage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TùyChọnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUseCamera As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStorageFolder As System.Windows.Forms.ToolStripMenuItem
End Class

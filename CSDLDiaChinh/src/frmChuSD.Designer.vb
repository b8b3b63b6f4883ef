<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChuSD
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
        Me.components = New System.ComponentModel.Container()
        Me.txt_HoTen = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNgaySinh = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtNgayCapCMND = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtNoiCapCMND = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cmbTinh = New System.Windows.Forms.ComboBox()
        Me.cmbHuyen = New System.Windows.Forms.ComboBox()
        Me.txtSoNha = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbXa = New System.Windows.Forms.ComboBox()
        Me.cmbGioiTinh = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.grpTraCuu = New System.Windows.Forms.GroupBox()
        Me.cmbDSTenChu = New System.Windows.Forms.ComboBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbMaDTSD = New System.Windows.Forms.ComboBox()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtCMND = New System.Windows.Forms.MaskedTextBox()
        Me.cmbLoaiGiayTo = New System.Windows.Forms.ComboBox()
        Me.txtDienThoai = New System.Windows.Forms.TextBox()
        Me.txtTenDuong = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtKDC = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.grpTraCuu.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txt_HoTen
        '
        Me.txt_HoTen.Location = New System.Drawing.Point(59, 98)
        Me.txt_HoTen.MaxLength = 50
        Me.txt_HoTen.Name = "txt_HoTen"
        Me.txt_HoTen.Size = New System.Drawing.Size(193, 23)
        Me.txt_HoTen.TabIndex = 3
        Me.txt_HoTen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txt_HoTen, "Nhấn Enter để tìm từ CSDL")
        Me.txt_HoTen.WordWrap = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 101)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Họ tên"
        '
        'txtNgaySinh
        '
        Me.txtNgaySinh.Location = New System.Drawing.Point(80, 155)
        Me.txtNgaySinh.MaxLength = 20
        Me.txtNgaySinh.Name = "txtNgaySinh"
        Me.txtNgaySinh.Size = New System.Drawing.Size(143, 23)
        Me.txtNgaySinh.TabIndex = 7
        Me.txtNgaySinh.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtNgaySinh.WordWrap = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 158)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 16)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Ngày sinh"
        '
        'txtNgayCapCMND
        '
        Me.txtNgayCapCMND.Location = New System.Drawing.Point(116, 184)
        Me.txtNgayCapCMND.MaxLength = 20
        Me.txtNgayCapCMND.Name = "txtNgayCapCMND"
        Me.txtNgayCapCMND.Size = New System.Drawing.Size(107, 23)
        Me.txtNgayCapCMND.TabIndex = 9
        Me.txtNgayCapCMND.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtNgayCapCMND.WordWrap = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 187)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(98, 16)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Ngày cấp CMND"
        '
        'txtNoiCapCMND
        '
        Me.txtNoiCapCMND.Location = New System.Drawing.Point(80, 213)
        Me.txtNoiCapCMND.MaxLength = 50
        Me.txtNoiCapCMND.Name = "txtNoiCapCMND"
        Me.txtNoiCapCMND.Size = New System.Drawing.Size(143, 23)
        Me.txtNoiCapCMND.TabIndex = 11
        Me.txtNoiCapCMND.WordWrap = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 216)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 16)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Nơi cấp"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtKDC)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txtTenDuong)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.cmbTinh)
        Me.GroupBox1.Controls.Add(Me.cmbHuyen)
        Me.GroupBox1.Controls.Add(Me.txtSoNha)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.cmbXa)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(269, 62)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(267, 204)
        Me.GroupBox1.TabIndex = 16
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Địa chỉ"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(6, 113)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(62, 16)
        Me.Label23.TabIndex = 6
        Me.Label23.Text = "Tỉnh (TP)"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(6, 144)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(73, 16)
        Me.Label24.TabIndex = 8
        Me.Label24.Text = "Huyện (TX)"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(6, 174)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(53, 16)
        Me.Label25.TabIndex = 10
        Me.Label25.Text = "Xã (TT)"
        '
        'cmbTinh
        '
        Me.cmbTinh.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbTinh.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbTinh.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTinh.FormattingEnabled = True
        Me.cmbTinh.Location = New System.Drawing.Point(85, 110)
        Me.cmbTinh.MaxLength = 30
        Me.cmbTinh.Name = "cmbTinh"
        Me.cmbTinh.Size = New System.Drawing.Size(163, 24)
        Me.cmbTinh.TabIndex = 7
        '
        'cmbHuyen
        '
        Me.cmbHuyen.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbHuyen.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbHuyen.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHuyen.FormattingEnabled = True
        Me.cmbHuyen.Location = New System.Drawing.Point(85, 141)
        Me.cmbHuyen.MaxLength = 40
        Me.cmbHuyen.Name = "cmbHuyen"
        Me.cmbHuyen.Size = New System.Drawing.Size(163, 24)
        Me.cmbHuyen.TabIndex = 9
        '
        'txtSoNha
        '
        Me.txtSoNha.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSoNha.Location = New System.Drawing.Point(103, 22)
        Me.txtSoNha.MaxLength = 255
        Me.txtSoNha.Name = "txtSoNha"
        Me.txtSoNha.Size = New System.Drawing.Size(157, 23)
        Me.txtSoNha.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtSoNha, "Số nhà + tên đường + thôn / ấp")
        Me.txtSoNha.WordWrap = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(91, 16)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Số nhà - tổ DP"
        '
        'cmbXa
        '
        Me.cmbXa.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbXa.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbXa.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbXa.FormattingEnabled = True
        Me.cmbXa.Location = New System.Drawing.Point(85, 171)
        Me.cmbXa.MaxLength = 40
        Me.cmbXa.Name = "cmbXa"
        Me.cmbXa.Size = New System.Drawing.Size(163, 24)
        Me.cmbXa.TabIndex = 11
        '
        'cmbGioiTinh
        '
        Me.cmbGioiTinh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGioiTinh.FormattingEnabled = True
        Me.cmbGioiTinh.Location = New System.Drawing.Point(68, 242)
        Me.cmbGioiTinh.Name = "cmbGioiTinh"
        Me.cmbGioiTinh.Size = New System.Drawing.Size(54, 24)
        Me.cmbGioiTinh.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 245)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 16)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Giới tính"
        '
        'grpTraCuu
        '
        Me.grpTraCuu.BackColor = System.Drawing.SystemColors.Control
        Me.grpTraCuu.Controls.Add(Me.cmbDSTenChu)
        Me.grpTraCuu.Controls.Add(Me.btnDelete)
        Me.grpTraCuu.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTraCuu.ForeColor = System.Drawing.Color.Blue
        Me.grpTraCuu.Location = New System.Drawing.Point(4, 3)
        Me.grpTraCuu.Name = "grpTraCuu"
        Me.grpTraCuu.Size = New System.Drawing.Size(532, 52)
        Me.grpTraCuu.TabIndex = 21
        Me.grpTraCuu.TabStop = False
        Me.grpTraCuu.Text = "&Thông tin tìm được"
        '
        'cmbDSTenChu
        '
        Me.cmbDSTenChu.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbDSTenChu.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbDSTenChu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDSTenChu.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDSTenChu.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbDSTenChu.FormattingEnabled = True
        Me.cmbDSTenChu.Location = New System.Drawing.Point(8, 19)
        Me.cmbDSTenChu.Name = "cmbDSTenChu"
        Me.cmbDSTenChu.Size = New System.Drawing.Size(397, 26)
        Me.cmbDSTenChu.TabIndex = 0
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(22, 275)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(148, 33)
        Me.btnAdd.TabIndex = 17
        Me.btnAdd.Text = "Thêm Vào CSDL"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnUpdate
        '
        Me.btnUpdate.Location = New System.Drawing.Point(376, 275)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(148, 33)
        Me.btnUpdate.TabIndex = 19
        Me.btnUpdate.Text = "Cập Nhật Vào CSDL"
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'btnSelect
        '
        Me.btnSelect.Location = New System.Drawing.Point(199, 275)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(148, 33)
        Me.btnSelect.TabIndex = 18
        Me.btnSelect.Text = "Chọn Vào Danh Sách"
        Me.btnSelect.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(220, 314)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(111, 33)
        Me.btnClose.TabIndex = 20
        Me.btnClose.Text = "Đóng Lại"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(127, 246)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(62, 16)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Mã ĐTSD"
        '
        'cmbMaDTSD
        '
        Me.cmbMaDTSD.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbMaDTSD.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbMaDTSD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMaDTSD.FormattingEnabled = True
        Me.cmbMaDTSD.Location = New System.Drawing.Point(188, 242)
        Me.cmbMaDTSD.Name = "cmbMaDTSD"
        Me.cmbMaDTSD.Size = New System.Drawing.Size(70, 24)
        Me.cmbMaDTSD.TabIndex = 15
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'btnDelete
        '
        Me.btnDelete.Enabled = False
        Me.btnDelete.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnDelete.Location = New System.Drawing.Point(411, 15)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(113, 33)
        Me.btnDelete.TabIndex = 1
        Me.btnDelete.Text = "Xóa Khỏi CSDL"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 130)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(83, 16)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Số điện thoại"
        '
        'txtCMND
        '
        Me.txtCMND.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txtCMND.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCMND.Location = New System.Drawing.Point(89, 65)
        Me.txtCMND.Mask = "CCC-CCC-CCC"
        Me.txtCMND.Name = "txtCMND"
        Me.txtCMND.Size = New System.Drawing.Size(163, 23)
        Me.txtCMND.TabIndex = 1
        Me.txtCMND.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCMND.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'cmbLoaiGiayTo
        '
        Me.cmbLoaiGiayTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLoaiGiayTo.FormattingEnabled = True
        Me.cmbLoaiGiayTo.Location = New System.Drawing.Point(11, 64)
        Me.cmbLoaiGiayTo.Name = "cmbLoaiGiayTo"
        Me.cmbLoaiGiayTo.Size = New System.Drawing.Size(61, 24)
        Me.cmbLoaiGiayTo.TabIndex = 0
        Me.cmbLoaiGiayTo.TabStop = False
        '
        'txtDienThoai
        '
        Me.txtDienThoai.Location = New System.Drawing.Point(93, 127)
        Me.txtDienThoai.MaxLength = 20
        Me.txtDienThoai.Name = "txtDienThoai"
        Me.txtDienThoai.Size = New System.Drawing.Size(159, 23)
        Me.txtDienThoai.TabIndex = 5
        Me.txtDienThoai.WordWrap = False
        '
        'txtTenDuong
        '
        Me.txtTenDuong.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTenDuong.Location = New System.Drawing.Point(81, 51)
        Me.txtTenDuong.MaxLength = 255
        Me.txtTenDuong.Name = "txtTenDuong"
        Me.txtTenDuong.Size = New System.Drawing.Size(179, 23)
        Me.txtTenDuong.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtTenDuong, "Số nhà + tên đường + thôn / ấp")
        Me.txtTenDuong.WordWrap = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Tên đường"
        '
        'txtKDC
        '
        Me.txtKDC.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKDC.Location = New System.Drawing.Point(85, 80)
        Me.txtKDC.MaxLength = 255
        Me.txtKDC.Name = "txtKDC"
        Me.txtKDC.Size = New System.Drawing.Size(174, 23)
        Me.txtKDC.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.txtKDC, "Số nhà + tên đường + thôn / ấp")
        Me.txtKDC.WordWrap = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(6, 83)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(72, 16)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Khu dân cư"
        '
        'frmChuSD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(545, 353)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmbLoaiGiayTo)
        Me.Controls.Add(Me.txtCMND)
        Me.Controls.Add(Me.txtDienThoai)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cmbMaDTSD)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.grpTraCuu)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cmbGioiTinh)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtNoiCapCMND)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtNgayCapCMND)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtNgaySinh)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txt_HoTen)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmChuSD"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Nhập Hồ Sơ Nhân Khẩu"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpTraCuu.ResumeLayout(False)
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt_HoTen As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNgaySinh As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtNgayCapCMND As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtNoiCapCMND As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSoNha As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbTinh As System.Windows.Forms.ComboBox
    Friend WithEvents cmbGioiTinh As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents grpTraCuu As System.Windows.Forms.GroupBox
    Friend WithEvents cmbDSTenChu As System.Windows.Forms.ComboBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmbMaDTSD As System.Windows.Forms.ComboBox
    Friend WithEvents cmbHuyen As System.Windows.Forms.ComboBox
    Friend WithEvents cmbXa As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtCMND As System.Windows.Forms.MaskedTextBox
    Friend WithEvents cmbLoaiGiayTo As System.Windows.Forms.ComboBox
    Friend WithEvents txtDienThoai As System.Windows.Forms.TextBox
    Friend WithEvents txtKDC As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtTenDuong As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class

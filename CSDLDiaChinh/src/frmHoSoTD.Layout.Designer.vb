Partial Class frmHoSoTD
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHoSoTD))
        Me.grpThuaDat = New System.Windows.Forms.GroupBox
        Me.txtDienTich03 = New System.Windows.Forms.TextBox
        Me.chkVuotHD = New System.Windows.Forms.CheckBox
        Me.cmbXuDong = New System.Windows.Forms.ComboBox
        Me.btnShowQLXD = New System.Windows.Forms.Button
        Me.grpMDSD02 = New System.Windows.Forms.GroupBox
        Me.cmbNguonGoc02 = New System.Windows.Forms.ComboBox
        Me.cmbLoaiDat02 = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtThoiHan02 = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtDienTich02 = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.radSHCaNhan = New System.Windows.Forms.RadioButton
        Me.radSHGiaDinh = New System.Windows.Forms.RadioButton
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtChiTietMDSD = New System.Windows.Forms.TextBox
        Me.grpMDSD01 = New System.Windows.Forms.GroupBox
        Me.cmbNguonGoc01 = New System.Windows.Forms.ComboBox
        Me.cmbLoaiDat01 = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtThoiHan01 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtDienTich01 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtTongDT = New System.Windows.Forms.TextBox
        Me.txtSoThua = New System.Windows.Forms.TextBox
        Me.txtSoTo = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblDienTich = New System.Windows.Forms.Label
        Me.grpGCNcu = New System.Windows.Forms.GroupBox
        Me.txtGCNcu_ThoCu = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtGCNcu_NgayKy = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtGCNcu_SoVS = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtGCNcu_SoPH = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtGCNcu_LoaiDat = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtGCNcu_DienTich = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtGCNcu_SoTo = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtGCNcu_SoThua = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.grpGCN = New System.Windows.Forms.GroupBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtGCN_QD = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtGCN_NgayKy = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtGCN_SoVaoSo = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtGCN_Seri = New System.Windows.Forms.TextBox
        Me.grpQLXuDong = New System.Windows.Forms.GroupBox
        Me.btnQLXD_Add = New System.Windows.Forms.Button
        Me.txtQLXD_Ten = New System.Windows.Forms.TextBox
        Me.btn_QLXD_Close = New System.Windows.Forms.Button
        Me.btn_QLXD_Del = New System.Windows.Forms.Button
        Me.lstQLXD_List = New System.Windows.Forms.ListBox
        Me.grpChuSD = New System.Windows.Forms.GroupBox
        Me.chkTaiSanRieng = New System.Windows.Forms.CheckBox
        Me.btnChuSD_Down = New System.Windows.Forms.Button
        Me.btnChuSD_Update = New System.Windows.Forms.Button
        Me.btnChuSD_UP = New System.Windows.Forms.Button
        Me.btnChuSD_Del = New System.Windows.Forms.Button
        Me.btnChuSD_Add = New System.Windows.Forms.Button
        Me.gridDSChuSD = New System.Windows.Forms.DataGridView
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.STT = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TENCHU = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DienThoai = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NGAYSINH = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CMND = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DIACHI = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.chkNhapTiepHS = New System.Windows.Forms.CheckBox
        Me.lblStatus = New System.Windows.Forms.Label
        Me.btnDelete = New System.Windows.Forms.Button
        Me.grpTTQL = New System.Windows.Forms.GroupBox
        Me.txtNgayKKDK = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtMaVach = New System.Windows.Forms.TextBox
        Me.btnTMPUpdate = New System.Windows.Forms.Button
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtLyDoBD = New System.Windows.Forms.TextBox
        Me.cmbDSThuaEdited = New System.Windows.Forms.ComboBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.chkIndon = New System.Windows.Forms.CheckBox
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.mnuDonKKDK = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInCapMoi = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInCapDoi = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInBienDong = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPhapLy = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInGCN = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuQLHS_Scan = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuQuetHoSo = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDienTichBD = New System.Windows.Forms.ToolStripMenuItem
        Me.grpXetDuyet = New System.Windows.Forms.GroupBox
        Me.txtXetDuyet_YKien = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.cmbXetDuyet_KQ = New System.Windows.Forms.ComboBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtGhiChu = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.btnXemHSScan = New System.Windows.Forms.Button
        Me.cmbMaHSScan = New System.Windows.Forms.ComboBox
        Me.grpThuaDat.SuspendLayout()
        Me.grpMDSD02.SuspendLayout()
        Me.grpMDSD01.SuspendLayout()
        Me.grpGCNcu.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpGCN.SuspendLayout()
        Me.grpQLXuDong.SuspendLayout()
        Me.grpChuSD.SuspendLayout()
        CType(Me.gridDSChuSD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTTQL.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.grpXetDuyet.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpThuaDat
        '
        Me.grpThuaDat.Controls.Add(Me.txtDienTich03)
        Me.grpThuaDat.Controls.Add(Me.chkVuotHD)
        Me.grpThuaDat.Controls.Add(Me.cmbXuDong)
        Me.grpThuaDat.Controls.Add(Me.btnShowQLXD)
        Me.grpThuaDat.Controls.Add(Me.grpMDSD02)
        Me.grpThuaDat.Controls.Add(Me.radSHCaNhan)
        Me.grpThuaDat.Controls.Add(Me.radSHGiaDinh)
        Me.grpThuaDat.Controls.Add(Me.Label8)
        Me.grpThuaDat.Controls.Add(Me.txtChiTietMDSD)
        Me.grpThuaDat.Controls.Add(Me.grpMDSD01)
        Me.grpThuaDat.Controls.Add(Me.txtTongDT)
        Me.grpThuaDat.Controls.Add(Me.txtSoThua)
        Me.grpThuaDat.Controls.Add(Me.txtSoTo)
        Me.grpThuaDat.Controls.Add(Me.Label26)
        Me.grpThuaDat.Controls.Add(Me.Label2)
        Me.grpThuaDat.Controls.Add(Me.Label1)
        Me.grpThuaDat.Controls.Add(Me.lblDienTich)
        Me.grpThuaDat.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpThuaDat.Location = New System.Drawing.Point(8, 61)
        Me.grpThuaDat.Name = "grpThuaDat"
        Me.grpThuaDat.Size = New System.Drawing.Size(313, 407)
        Me.grpThuaDat.TabIndex = 0
        Me.grpThuaDat.TabStop = False
        Me.grpThuaDat.Text = "Thông tin &thửa đất"
        '
        'txtDienTich03
        '
        Me.txtDienTich03.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDienTich03.Location = New System.Drawing.Point(235, 76)
        Me.txtDienTich03.MaxLength = 12
        Me.txtDienTich03.Name = "txtDienTich03"
        Me.txtDienTich03.Size = New System.Drawing.Size(68, 23)
        Me.txtDienTich03.TabIndex = 10
        Me.txtDienTich03.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDienTich03.Visible = False
        Me.txtDienTich03.WordWrap = False
        '
        'chkVuotHD
        '
        Me.chkVuotHD.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVuotHD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkVuotHD.Location = New System.Drawing.Point(17, 77)
        Me.chkVuotHD.Name = "chkVuotHD"
        Me.chkVuotHD.Size = New System.Drawing.Size(232, 21)
        Me.chkVuotHD.TabIndex = 9
        Me.chkVuotHD.Text = "Diện tích vượt hạn điền (thuê đất)"
        Me.chkVuotHD.UseVisualStyleBackColor = True
        '
        'cmbXuDong
        '
        Me.cmbXuDong.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbXuDong.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbXuDong.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbXuDong.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbXuDong.FormattingEnabled = True
        Me.cmbXuDong.Location = New System.Drawing.Point(168, 19)
        Me.cmbXuDong.Name = "cmbXuDong"
        Me.cmbXuDong.Size = New System.Drawing.Size(116, 24)
        Me.cmbXuDong.Sorted = True
        Me.cmbXuDong.TabIndex = 5
        '
        'btnShowQLXD
        '
        Me.btnShowQLXD.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowQLXD.Location = New System.Drawing.Point(286, 19)
        Me.btnShowQLXD.Name = "btnShowQLXD"
        Me.btnShowQLXD.Size = New System.Drawing.Size(23, 24)
        Me.btnShowQLXD.TabIndex = 6
        Me.btnShowQLXD.Text = "+"
        Me.btnShowQLXD.UseVisualStyleBackColor = True
        '
        'grpMDSD02
        '
        Me.grpMDSD02.Controls.Add(Me.cmbNguonGoc02)
        Me.grpMDSD02.Controls.Add(Me.cmbLoaiDat02)
        Me.grpMDSD02.Controls.Add(Me.Label17)
        Me.grpMDSD02.Controls.Add(Me.txtThoiHan02)
        Me.grpMDSD02.Controls.Add(Me.Label19)
        Me.grpMDSD02.Controls.Add(Me.txtDienTich02)
        Me.grpMDSD02.Controls.Add(Me.Label20)
        Me.grpMDSD02.Controls.Add(Me.Label18)
        Me.grpMDSD02.Enabled = False
        Me.grpMDSD02.Location = New System.Drawing.Point(9, 219)
        Me.grpMDSD02.Name = "grpMDSD02"
        Me.grpMDSD02.Size = New System.Drawing.Size(296, 110)
        Me.grpMDSD02.TabIndex = 12
        Me.grpMDSD02.TabStop = False
        Me.grpMDSD02.Text = "Mục đích sử dụng 02"
        Me.grpMDSD02.Visible = False
        '
        'cmbNguonGoc02
        '
        Me.cmbNguonGoc02.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbNguonGoc02.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbNguonGoc02.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNguonGoc02.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNguonGoc02.FormattingEnabled = True
        Me.cmbNguonGoc02.Location = New System.Drawing.Point(72, 79)
        Me.cmbNguonGoc02.Name = "cmbNguonGoc02"
        Me.cmbNguonGoc02.Size = New System.Drawing.Size(216, 24)
        Me.cmbNguonGoc02.TabIndex = 7
        '
        'cmbLoaiDat02
        '
        Me.cmbLoaiDat02.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbLoaiDat02.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbLoaiDat02.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLoaiDat02.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLoaiDat02.FormattingEnabled = True
        Me.cmbLoaiDat02.Location = New System.Drawing.Point(74, 19)
        Me.cmbLoaiDat02.MaxDropDownItems = 18
        Me.cmbLoaiDat02.Name = "cmbLoaiDat02"
        Me.cmbLoaiDat02.Size = New System.Drawing.Size(214, 24)
        Me.cmbLoaiDat02.TabIndex = 1
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(5, 84)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(68, 16)
        Me.Label17.TabIndex = 6
        Me.Label17.Text = "Nguồn gốc"
        '
        'txtThoiHan02
        '
        Me.txtThoiHan02.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtThoiHan02.Location = New System.Drawing.Point(211, 49)
        Me.txtThoiHan02.MaxLength = 50
        Me.txtThoiHan02.Name = "txtThoiHan02"
        Me.txtThoiHan02.Size = New System.Drawing.Size(77, 23)
        Me.txtThoiHan02.TabIndex = 5
        Me.txtThoiHan02.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtThoiHan02.WordWrap = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(7, 53)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(57, 16)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "Diện tích"
        '
        'txtDienTich02
        '
        Me.txtDienTich02.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDienTich02.Location = New System.Drawing.Point(64, 50)
        Me.txtDienTich02.Name = "txtDienTich02"
        Me.txtDienTich02.ReadOnly = True
        Me.txtDienTich02.Size = New System.Drawing.Size(67, 23)
        Me.txtDienTich02.TabIndex = 3
        Me.txtDienTich02.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDienTich02.WordWrap = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(7, 23)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(53, 16)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "Loại đất"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(131, 53)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(78, 16)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "Thời hạn SD"
        '
        'radSHCaNhan
        '
        Me.radSHCaNhan.AutoSize = True
        Me.radSHCaNhan.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radSHCaNhan.Location = New System.Drawing.Point(158, 382)
        Me.radSHCaNhan.Name = "radSHCaNhan"
        Me.radSHCaNhan.Size = New System.Drawing.Size(141, 20)
        Me.radSHCaNhan.TabIndex = 16
        Me.radSHCaNhan.Text = "SH cá nhân, tổ chức"
        Me.radSHCaNhan.UseVisualStyleBackColor = True
        '
        'radSHGiaDinh
        '
        Me.radSHGiaDinh.AutoSize = True
        Me.radSHGiaDinh.Checked = True
        Me.radSHGiaDinh.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radSHGiaDinh.Location = New System.Drawing.Point(19, 382)
        Me.radSHGiaDinh.Name = "radSHGiaDinh"
        Me.radSHGiaDinh.Size = New System.Drawing.Size(134, 20)
        Me.radSHGiaDinh.TabIndex = 15
        Me.radSHGiaDinh.TabStop = True
        Me.radSHGiaDinh.Text = "Sở hữu hộ gia đình"
        Me.radSHGiaDinh.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(9, 334)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(187, 16)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "Mô tả chi tiết mục đích sử dụng"
        '
        'txtChiTietMDSD
        '
        Me.txtChiTietMDSD.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChiTietMDSD.Location = New System.Drawing.Point(12, 353)
        Me.txtChiTietMDSD.MaxLength = 255
        Me.txtChiTietMDSD.Name = "txtChiTietMDSD"
        Me.txtChiTietMDSD.Size = New System.Drawing.Size(294, 23)
        Me.txtChiTietMDSD.TabIndex = 14
        Me.txtChiTietMDSD.WordWrap = False
        '
        'grpMDSD01
        '
        Me.grpMDSD01.Controls.Add(Me.cmbNguonGoc01)
        Me.grpMDSD01.Controls.Add(Me.cmbLoaiDat01)
        Me.grpMDSD01.Controls.Add(Me.Label7)
        Me.grpMDSD01.Controls.Add(Me.Label6)
        Me.grpMDSD01.Controls.Add(Me.txtThoiHan01)
        Me.grpMDSD01.Controls.Add(Me.Label5)
        Me.grpMDSD01.Controls.Add(Me.txtDienTich01)
        Me.grpMDSD01.Controls.Add(Me.Label4)
        Me.grpMDSD01.Location = New System.Drawing.Point(9, 103)
        Me.grpMDSD01.Name = "grpMDSD01"
        Me.grpMDSD01.Size = New System.Drawing.Size(296, 110)
        Me.grpMDSD01.TabIndex = 11
        Me.grpMDSD01.TabStop = False
        Me.grpMDSD01.Text = "Mục đích sử dụng 01"
        '
        'cmbNguonGoc01
        '
        Me.cmbNguonGoc01.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbNguonGoc01.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbNguonGoc01.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNguonGoc01.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNguonGoc01.FormattingEnabled = True
        Me.cmbNguonGoc01.Location = New System.Drawing.Point(72, 79)
        Me.cmbNguonGoc01.Name = "cmbNguonGoc01"
        Me.cmbNguonGoc01.Size = New System.Drawing.Size(216, 24)
        Me.cmbNguonGoc01.TabIndex = 7
        '
        'cmbLoaiDat01
        '
        Me.cmbLoaiDat01.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbLoaiDat01.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbLoaiDat01.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLoaiDat01.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLoaiDat01.FormattingEnabled = True
        Me.cmbLoaiDat01.Location = New System.Drawing.Point(72, 21)
        Me.cmbLoaiDat01.MaxDropDownItems = 18
        Me.cmbLoaiDat01.Name = "cmbLoaiDat01"
        Me.cmbLoaiDat01.Size = New System.Drawing.Size(216, 24)
        Me.cmbLoaiDat01.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(4, 84)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(68, 16)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Nguồn gốc"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(131, 54)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(78, 16)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Thời hạn SD"
        '
        'txtThoiHan01
        '
        Me.txtThoiHan01.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtThoiHan01.Location = New System.Drawing.Point(211, 51)
        Me.txtThoiHan01.MaxLength = 50
        Me.txtThoiHan01.Name = "txtThoiHan01"
        Me.txtThoiHan01.Size = New System.Drawing.Size(77, 23)
        Me.txtThoiHan01.TabIndex = 5
        Me.txtThoiHan01.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtThoiHan01.WordWrap = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(7, 55)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 16)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Diện tích"
        '
        'txtDienTich01
        '
        Me.txtDienTich01.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDienTich01.Location = New System.Drawing.Point(64, 51)
        Me.txtDienTich01.MaxLength = 12
        Me.txtDienTich01.Name = "txtDienTich01"
        Me.txtDienTich01.Size = New System.Drawing.Size(65, 23)
        Me.txtDienTich01.TabIndex = 3
        Me.txtDienTich01.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDienTich01.WordWrap = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(7, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 16)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Loại đất"
        '
        'txtTongDT
        '
        Me.txtTongDT.BackColor = System.Drawing.SystemColors.Control
        Me.txtTongDT.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTongDT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTongDT.Location = New System.Drawing.Point(220, 48)
        Me.txtTongDT.MaxLength = 12
        Me.txtTongDT.Name = "txtTongDT"
        Me.txtTongDT.ReadOnly = True
        Me.txtTongDT.Size = New System.Drawing.Size(85, 23)
        Me.txtTongDT.TabIndex = 8
        Me.txtTongDT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSoThua
        '
        Me.txtSoThua.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSoThua.Location = New System.Drawing.Point(68, 19)
        Me.txtSoThua.MaxLength = 6
        Me.txtSoThua.Name = "txtSoThua"
        Me.txtSoThua.Size = New System.Drawing.Size(39, 23)
        Me.txtSoThua.TabIndex = 1
        Me.txtSoThua.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSoThua.WordWrap = False
        '
        'txtSoTo
        '
        Me.txtSoTo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSoTo.Location = New System.Drawing.Point(68, 48)
        Me.txtSoTo.MaxLength = 6
        Me.txtSoTo.Name = "txtSoTo"
        Me.txtSoTo.Size = New System.Drawing.Size(39, 23)
        Me.txtSoTo.TabIndex = 3
        Me.txtSoTo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSoTo.WordWrap = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(113, 22)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(56, 16)
        Me.Label26.TabIndex = 4
        Me.Label26.Text = "Xứ đồng"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(9, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 16)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Số thửa"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Số tờ BĐ"
        '
        'lblDienTich
        '
        Me.lblDienTich.AutoSize = True
        Me.lblDienTich.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDienTich.Location = New System.Drawing.Point(116, 51)
        Me.lblDienTich.Name = "lblDienTich"
        Me.lblDienTich.Size = New System.Drawing.Size(105, 16)
        Me.lblDienTich.TabIndex = 7
        Me.lblDienTich.Text = "T. Diện tích (m2)"
        '
        'grpGCNcu
        '
        Me.grpGCNcu.Controls.Add(Me.txtGCNcu_ThoCu)
        Me.grpGCNcu.Controls.Add(Me.Label15)
        Me.grpGCNcu.Controls.Add(Me.txtGCNcu_NgayKy)
        Me.grpGCNcu.Controls.Add(Me.Label14)
        Me.grpGCNcu.Controls.Add(Me.txtGCNcu_SoVS)
        Me.grpGCNcu.Controls.Add(Me.Label13)
        Me.grpGCNcu.Controls.Add(Me.txtGCNcu_SoPH)
        Me.grpGCNcu.Controls.Add(Me.Label12)
        Me.grpGCNcu.Controls.Add(Me.txtGCNcu_LoaiDat)
        Me.grpGCNcu.Controls.Add(Me.Label11)
        Me.grpGCNcu.Controls.Add(Me.txtGCNcu_DienTich)
        Me.grpGCNcu.Controls.Add(Me.Label9)
        Me.grpGCNcu.Controls.Add(Me.txtGCNcu_SoTo)
        Me.grpGCNcu.Controls.Add(Me.Label10)
        Me.grpGCNcu.Controls.Add(Me.txtGCNcu_SoThua)
        Me.grpGCNcu.Controls.Add(Me.Label3)
        Me.grpGCNcu.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpGCNcu.Location = New System.Drawing.Point(547, 225)
        Me.grpGCNcu.Name = "grpGCNcu"
        Me.grpGCNcu.Size = New System.Drawing.Size(214, 191)
        Me.grpGCNcu.TabIndex = 4
        Me.grpGCNcu.TabStop = False
        Me.grpGCNcu.Text = "Thông tin trên &GCN cũ"
        '
        'txtGCNcu_ThoCu
        '
        Me.txtGCNcu_ThoCu.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGCNcu_ThoCu.Location = New System.Drawing.Point(159, 48)
        Me.txtGCNcu_ThoCu.MaxLength = 12
        Me.txtGCNcu_ThoCu.Name = "txtGCNcu_ThoCu"
        Me.txtGCNcu_ThoCu.Size = New System.Drawing.Size(47, 23)
        Me.txtGCNcu_ThoCu.TabIndex = 7
        Me.txtGCNcu_ThoCu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtGCNcu_ThoCu.WordWrap = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(6, 164)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(80, 16)
        Me.Label15.TabIndex = 14
        Me.Label15.Text = "Ngày ký GCN"
        '
        'txtGCNcu_NgayKy
        '
        Me.txtGCNcu_NgayKy.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGCNcu_NgayKy.Location = New System.Drawing.Point(104, 161)
        Me.txtGCNcu_NgayKy.MaxLength = 30
        Me.txtGCNcu_NgayKy.Name = "txtGCNcu_NgayKy"
        Me.txtGCNcu_NgayKy.Size = New System.Drawing.Size(102, 23)
        Me.txtGCNcu_NgayKy.TabIndex = 15
        Me.txtGCNcu_NgayKy.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtGCNcu_NgayKy.WordWrap = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(6, 139)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(92, 16)
        Me.Label14.TabIndex = 12
        Me.Label14.Text = "Số vào sổ GCN"
        '
        'txtGCNcu_SoVS
        '
        Me.txtGCNcu_SoVS.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGCNcu_SoVS.Location = New System.Drawing.Point(104, 132)
        Me.txtGCNcu_SoVS.MaxLength = 30
        Me.txtGCNcu_SoVS.Name = "txtGCNcu_SoVS"
        Me.txtGCNcu_SoVS.Size = New System.Drawing.Size(102, 23)
        Me.txtGCNcu_SoVS.TabIndex = 13
        Me.txtGCNcu_SoVS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtGCNcu_SoVS.WordWrap = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(6, 108)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(112, 16)
        Me.Label13.TabIndex = 10
        Me.Label13.Text = "Số Phát hành GCN"
        '
        'txtGCNcu_SoPH
        '
        Me.txtGCNcu_SoPH.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGCNcu_SoPH.Location = New System.Drawing.Point(121, 104)
        Me.txtGCNcu_SoPH.MaxLength = 30
        Me.txtGCNcu_SoPH.Name = "txtGCNcu_SoPH"
        Me.txtGCNcu_SoPH.Size = New System.Drawing.Size(85, 23)
        Me.txtGCNcu_SoPH.TabIndex = 11
        Me.txtGCNcu_SoPH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtGCNcu_SoPH.WordWrap = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(6, 76)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(53, 16)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "Loại đất"
        '
        'txtGCNcu_LoaiDat
        '
        Me.txtGCNcu_LoaiDat.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGCNcu_LoaiDat.Location = New System.Drawing.Point(65, 76)
        Me.txtGCNcu_LoaiDat.MaxLength = 50
        Me.txtGCNcu_LoaiDat.Name = "txtGCNcu_LoaiDat"
        Me.txtGCNcu_LoaiDat.Size = New System.Drawing.Size(81, 23)
        Me.txtGCNcu_LoaiDat.TabIndex = 9
        Me.txtGCNcu_LoaiDat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtGCNcu_LoaiDat.WordWrap = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(6, 50)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(44, 16)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "D.Tích"
        '
        'txtGCNcu_DienTich
        '
        Me.txtGCNcu_DienTich.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGCNcu_DienTich.Location = New System.Drawing.Point(51, 48)
        Me.txtGCNcu_DienTich.MaxLength = 12
        Me.txtGCNcu_DienTich.Name = "txtGCNcu_DienTich"
        Me.txtGCNcu_DienTich.Size = New System.Drawing.Size(57, 23)
        Me.txtGCNcu_DienTich.TabIndex = 5
        Me.txtGCNcu_DienTich.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtGCNcu_DienTich.WordWrap = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(53, 16)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Số thửa"
        '
        'txtGCNcu_SoTo
        '
        Me.txtGCNcu_SoTo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGCNcu_SoTo.Location = New System.Drawing.Point(155, 19)
        Me.txtGCNcu_SoTo.MaxLength = 20
        Me.txtGCNcu_SoTo.Name = "txtGCNcu_SoTo"
        Me.txtGCNcu_SoTo.Size = New System.Drawing.Size(51, 23)
        Me.txtGCNcu_SoTo.TabIndex = 3
        Me.txtGCNcu_SoTo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtGCNcu_SoTo.WordWrap = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(118, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(38, 16)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Số tờ"
        '
        'txtGCNcu_SoThua
        '
        Me.txtGCNcu_SoThua.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGCNcu_SoThua.Location = New System.Drawing.Point(60, 19)
        Me.txtGCNcu_SoThua.MaxLength = 20
        Me.txtGCNcu_SoThua.Name = "txtGCNcu_SoThua"
        Me.txtGCNcu_SoThua.Size = New System.Drawing.Size(48, 23)
        Me.txtGCNcu_SoThua.TabIndex = 1
        Me.txtGCNcu_SoThua.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtGCNcu_SoThua.WordWrap = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(111, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 16)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Thổ cư"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'btnUpdate
        '
        Me.btnUpdate.Enabled = False
        Me.btnUpdate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.Location = New System.Drawing.Point(783, 307)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(162, 36)
        Me.btnUpdate.TabIndex = 15
        Me.btnUpdate.Text = "Cập Nhật HS-Gốc"
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(783, 397)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(162, 36)
        Me.btnCancel.TabIndex = 17
        Me.btnCancel.Text = "Đóng Lại"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'grpGCN
        '
        Me.grpGCN.Controls.Add(Me.Label32)
        Me.grpGCN.Controls.Add(Me.txtGCN_QD)
        Me.grpGCN.Controls.Add(Me.Label22)
        Me.grpGCN.Controls.Add(Me.txtGCN_NgayKy)
        Me.grpGCN.Controls.Add(Me.Label23)
        Me.grpGCN.Controls.Add(Me.txtGCN_SoVaoSo)
        Me.grpGCN.Controls.Add(Me.Label24)
        Me.grpGCN.Controls.Add(Me.txtGCN_Seri)
        Me.grpGCN.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpGCN.Location = New System.Drawing.Point(327, 305)
        Me.grpGCN.Name = "grpGCN"
        Me.grpGCN.Size = New System.Drawing.Size(214, 143)
        Me.grpGCN.TabIndex = 3
        Me.grpGCN.TabStop = False
        Me.grpGCN.Text = "Thông tin GCN được cấp &mới"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(5, 112)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(45, 16)
        Me.Label32.TabIndex = 6
        Me.Label32.Text = "Số QĐ"
        '
        'txtGCN_QD
        '
        Me.txtGCN_QD.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGCN_QD.Location = New System.Drawing.Point(50, 109)
        Me.txtGCN_QD.MaxLength = 255
        Me.txtGCN_QD.Name = "txtGCN_QD"
        Me.txtGCN_QD.Size = New System.Drawing.Size(154, 23)
        Me.txtGCN_QD.TabIndex = 7
        Me.txtGCN_QD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtGCN_QD.WordWrap = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(5, 84)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(80, 16)
        Me.Label22.TabIndex = 4
        Me.Label22.Text = "Ngày ký GCN"
        '
        'txtGCN_NgayKy
        '
        Me.txtGCN_NgayKy.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGCN_NgayKy.Location = New System.Drawing.Point(103, 80)
        Me.txtGCN_NgayKy.MaxLength = 20
        Me.txtGCN_NgayKy.Name = "txtGCN_NgayKy"
        Me.txtGCN_NgayKy.Size = New System.Drawing.Size(102, 23)
        Me.txtGCN_NgayKy.TabIndex = 5
        Me.txtGCN_NgayKy.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtGCN_NgayKy.WordWrap = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(5, 56)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(92, 16)
        Me.Label23.TabIndex = 2
        Me.Label23.Text = "Số vào sổ GCN"
        '
        'txtGCN_SoVaoSo
        '
        Me.txtGCN_SoVaoSo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGCN_SoVaoSo.Location = New System.Drawing.Point(103, 52)
        Me.txtGCN_SoVaoSo.MaxLength = 20
        Me.txtGCN_SoVaoSo.Name = "txtGCN_SoVaoSo"
        Me.txtGCN_SoVaoSo.Size = New System.Drawing.Size(102, 23)
        Me.txtGCN_SoVaoSo.TabIndex = 3
        Me.txtGCN_SoVaoSo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtGCN_SoVaoSo.WordWrap = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(5, 26)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(112, 16)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "Số Phát hành GCN"
        '
        'txtGCN_Seri
        '
        Me.txtGCN_Seri.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGCN_Seri.Location = New System.Drawing.Point(120, 23)
        Me.txtGCN_Seri.MaxLength = 20
        Me.txtGCN_Seri.Name = "txtGCN_Seri"
        Me.txtGCN_Seri.Size = New System.Drawing.Size(85, 23)
        Me.txtGCN_Seri.TabIndex = 1
        Me.txtGCN_Seri.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtGCN_Seri.WordWrap = False
        '
        'grpQLXuDong
        '
        Me.grpQLXuDong.Controls.Add(Me.btnQLXD_Add)
        Me.grpQLXuDong.Controls.Add(Me.txtQLXD_Ten)
        Me.grpQLXuDong.Controls.Add(Me.btn_QLXD_Close)
        Me.grpQLXuDong.Controls.Add(Me.btn_QLXD_Del)
        Me.grpQLXuDong.Controls.Add(Me.lstQLXD_List)
        Me.grpQLXuDong.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpQLXuDong.Location = New System.Drawing.Point(180, 10059)
        Me.grpQLXuDong.Name = "grpQLXuDong"
        Me.grpQLXuDong.Size = New System.Drawing.Size(231, 338)
        Me.grpQLXuDong.TabIndex = 7
        Me.grpQLXuDong.TabStop = False
        Me.grpQLXuDong.Text = "Quản lý danh sách xứ đồng"
        Me.grpQLXuDong.Visible = False
        '
        'btnQLXD_Add
        '
        Me.btnQLXD_Add.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnQLXD_Add.Location = New System.Drawing.Point(201, 17)
        Me.btnQLXD_Add.Name = "btnQLXD_Add"
        Me.btnQLXD_Add.Size = New System.Drawing.Size(24, 25)
        Me.btnQLXD_Add.TabIndex = 1
        Me.btnQLXD_Add.Text = "+"
        Me.btnQLXD_Add.UseVisualStyleBackColor = True
        '
        'txtQLXD_Ten
        '
        Me.txtQLXD_Ten.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQLXD_Ten.Location = New System.Drawing.Point(6, 19)
        Me.txtQLXD_Ten.MaxLength = 80
        Me.txtQLXD_Ten.Name = "txtQLXD_Ten"
        Me.txtQLXD_Ten.Size = New System.Drawing.Size(189, 23)
        Me.txtQLXD_Ten.TabIndex = 0
        '
        'btn_QLXD_Close
        '
        Me.btn_QLXD_Close.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_QLXD_Close.Location = New System.Drawing.Point(120, 302)
        Me.btn_QLXD_Close.Name = "btn_QLXD_Close"
        Me.btn_QLXD_Close.Size = New System.Drawing.Size(94, 29)
        Me.btn_QLXD_Close.TabIndex = 4
        Me.btn_QLXD_Close.Text = "Đóng"
        Me.btn_QLXD_Close.UseVisualStyleBackColor = True
        '
        'btn_QLXD_Del
        '
        Me.btn_QLXD_Del.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_QLXD_Del.Location = New System.Drawing.Point(20, 302)
        Me.btn_QLXD_Del.Name = "btn_QLXD_Del"
        Me.btn_QLXD_Del.Size = New System.Drawing.Size(94, 29)
        Me.btn_QLXD_Del.TabIndex = 3
        Me.btn_QLXD_Del.Text = "Xóa"
        Me.btn_QLXD_Del.UseVisualStyleBackColor = True
        '
        'lstQLXD_List
        '
        Me.lstQLXD_List.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstQLXD_List.FormattingEnabled = True
        Me.lstQLXD_List.ItemHeight = 16
        Me.lstQLXD_List.Location = New System.Drawing.Point(6, 52)
        Me.lstQLXD_List.Name = "lstQLXD_List"
        Me.lstQLXD_List.Size = New System.Drawing.Size(219, 244)
        Me.lstQLXD_List.Sorted = True
        Me.lstQLXD_List.TabIndex = 2
        '
        'grpChuSD
        '
        Me.grpChuSD.Controls.Add(Me.chkTaiSanRieng)
        Me.grpChuSD.Controls.Add(Me.btnChuSD_Down)
        Me.grpChuSD.Controls.Add(Me.btnChuSD_Update)
        Me.grpChuSD.Controls.Add(Me.btnChuSD_UP)
        Me.grpChuSD.Controls.Add(Me.btnChuSD_Del)
        Me.grpChuSD.Controls.Add(Me.btnChuSD_Add)
        Me.grpChuSD.Controls.Add(Me.gridDSChuSD)
        Me.grpChuSD.Controls.Add(Me.chkNhapTiepHS)
        Me.grpChuSD.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpChuSD.Location = New System.Drawing.Point(327, 35)
        Me.grpChuSD.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.grpChuSD.Name = "grpChuSD"
        Me.grpChuSD.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.grpChuSD.Size = New System.Drawing.Size(626, 187)
        Me.grpChuSD.TabIndex = 1
        Me.grpChuSD.TabStop = False
        Me.grpChuSD.Text = "Thông tin &chủ sử dụng"
        '
        'chkTaiSanRieng
        '
        Me.chkTaiSanRieng.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTaiSanRieng.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkTaiSanRieng.Location = New System.Drawing.Point(16, 126)
        Me.chkTaiSanRieng.Name = "chkTaiSanRieng"
        Me.chkTaiSanRieng.Size = New System.Drawing.Size(191, 21)
        Me.chkTaiSanRieng.TabIndex = 1
        Me.chkTaiSanRieng.Text = "Tài sản riêng của chồng / vợ"
        Me.chkTaiSanRieng.UseVisualStyleBackColor = True
        '
        'btnChuSD_Down
        '
        Me.btnChuSD_Down.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChuSD_Down.Location = New System.Drawing.Point(25, 149)
        Me.btnChuSD_Down.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnChuSD_Down.Name = "btnChuSD_Down"
        Me.btnChuSD_Down.Size = New System.Drawing.Size(110, 31)
        Me.btnChuSD_Down.TabIndex = 3
        Me.btnChuSD_Down.Text = "Dời Xuống"
        Me.btnChuSD_Down.UseVisualStyleBackColor = True
        '
        'btnChuSD_Update
        '
        Me.btnChuSD_Update.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChuSD_Update.Location = New System.Drawing.Point(373, 149)
        Me.btnChuSD_Update.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnChuSD_Update.Name = "btnChuSD_Update"
        Me.btnChuSD_Update.Size = New System.Drawing.Size(110, 31)
        Me.btnChuSD_Update.TabIndex = 6
        Me.btnChuSD_Update.Text = "Cập Nhật"
        Me.btnChuSD_Update.UseVisualStyleBackColor = True
        '
        'btnChuSD_UP
        '
        Me.btnChuSD_UP.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChuSD_UP.Location = New System.Drawing.Point(141, 150)
        Me.btnChuSD_UP.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnChuSD_UP.Name = "btnChuSD_UP"
        Me.btnChuSD_UP.Size = New System.Drawing.Size(110, 31)
        Me.btnChuSD_UP.TabIndex = 4
        Me.btnChuSD_UP.Text = "Dời Lên"
        Me.btnChuSD_UP.UseVisualStyleBackColor = True
        '
        'btnChuSD_Del
        '
        Me.btnChuSD_Del.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChuSD_Del.Location = New System.Drawing.Point(257, 150)
        Me.btnChuSD_Del.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnChuSD_Del.Name = "btnChuSD_Del"
        Me.btnChuSD_Del.Size = New System.Drawing.Size(110, 31)
        Me.btnChuSD_Del.TabIndex = 5
        Me.btnChuSD_Del.Text = "Xóa Chủ"
        Me.btnChuSD_Del.UseVisualStyleBackColor = True
        '
        'btnChuSD_Add
        '
        Me.btnChuSD_Add.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChuSD_Add.Location = New System.Drawing.Point(489, 149)
        Me.btnChuSD_Add.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnChuSD_Add.Name = "btnChuSD_Add"
        Me.btnChuSD_Add.Size = New System.Drawing.Size(110, 31)
        Me.btnChuSD_Add.TabIndex = 7
        Me.btnChuSD_Add.Text = "Thêm Chủ"
        Me.btnChuSD_Add.UseVisualStyleBackColor = True
        '
        'gridDSChuSD
        '
        Me.gridDSChuSD.AllowUserToAddRows = False
        Me.gridDSChuSD.AllowUserToDeleteRows = False
        Me.gridDSChuSD.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridDSChuSD.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.gridDSChuSD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridDSChuSD.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.STT, Me.TENCHU, Me.DienThoai, Me.NGAYSINH, Me.CMND, Me.DIACHI})
        Me.gridDSChuSD.Location = New System.Drawing.Point(7, 24)
        Me.gridDSChuSD.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.gridDSChuSD.MultiSelect = False
        Me.gridDSChuSD.Name = "gridDSChuSD"
        Me.gridDSChuSD.ReadOnly = True
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridDSChuSD.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.gridDSChuSD.RowHeadersVisible = False
        Me.gridDSChuSD.RowHeadersWidth = 20
        Me.gridDSChuSD.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.gridDSChuSD.RowTemplate.ReadOnly = True
        Me.gridDSChuSD.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridDSChuSD.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridDSChuSD.Size = New System.Drawing.Size(611, 98)
        Me.gridDSChuSD.StandardTab = True
        Me.gridDSChuSD.TabIndex = 0
        '
        'ID
        '
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Visible = False
        Me.ID.Width = 98
        '
        'STT
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.STT.DefaultCellStyle = DataGridViewCellStyle2
        Me.STT.HeaderText = "#"
        Me.STT.Name = "STT"
        Me.STT.ReadOnly = True
        Me.STT.Width = 30
        '
        'TENCHU
        '
        Me.TENCHU.HeaderText = "Tên Chủ"
        Me.TENCHU.Name = "TENCHU"
        Me.TENCHU.ReadOnly = True
        Me.TENCHU.Width = 160
        '
        'DienThoai
        '
        Me.DienThoai.HeaderText = "Điện Thoại"
        Me.DienThoai.Name = "DienThoai"
        Me.DienThoai.ReadOnly = True
        Me.DienThoai.Width = 90
        '
        'NGAYSINH
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.NGAYSINH.DefaultCellStyle = DataGridViewCellStyle3
        Me.NGAYSINH.HeaderText = "Ngày Sinh"
        Me.NGAYSINH.Name = "NGAYSINH"
        Me.NGAYSINH.ReadOnly = True
        Me.NGAYSINH.Width = 85
        '
        'CMND
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CMND.DefaultCellStyle = DataGridViewCellStyle5
        Me.CMND.HeaderText = "CMND"
        Me.CMND.Name = "CMND"
        Me.CMND.ReadOnly = True
        Me.CMND.Width = 85
        '
        'DIACHI
        '
        Me.DIACHI.HeaderText = "Địa Chỉ"
        Me.DIACHI.Name = "DIACHI"
        Me.DIACHI.ReadOnly = True
        Me.DIACHI.Width = 155
        '
        'chkNhapTiepHS
        '
        Me.chkNhapTiepHS.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNhapTiepHS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkNhapTiepHS.Location = New System.Drawing.Point(261, 126)
        Me.chkNhapTiepHS.Name = "chkNhapTiepHS"
        Me.chkNhapTiepHS.Size = New System.Drawing.Size(357, 21)
        Me.chkNhapTiepHS.TabIndex = 2
        Me.chkNhapTiepHS.Text = "Giữ lại DS chủ SD để nhập HS cho những thửa tiếp theo"
        Me.chkNhapTiepHS.UseVisualStyleBackColor = True
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.SystemColors.Info
        Me.lblStatus.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblStatus.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblStatus.Location = New System.Drawing.Point(0, 583)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(958, 22)
        Me.lblStatus.TabIndex = 15
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnDelete
        '
        Me.btnDelete.Enabled = False
        Me.btnDelete.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.Location = New System.Drawing.Point(783, 352)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(162, 36)
        Me.btnDelete.TabIndex = 16
        Me.btnDelete.Text = "Xóa Hồ Sơ Gốc"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'grpTTQL
        '
        Me.grpTTQL.Controls.Add(Me.txtNgayKKDK)
        Me.grpTTQL.Controls.Add(Me.Label21)
        Me.grpTTQL.Controls.Add(Me.Label16)
        Me.grpTTQL.Controls.Add(Me.txtMaVach)
        Me.grpTTQL.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTTQL.Location = New System.Drawing.Point(327, 226)
        Me.grpTTQL.Name = "grpTTQL"
        Me.grpTTQL.Size = New System.Drawing.Size(214, 73)
        Me.grpTTQL.TabIndex = 2
        Me.grpTTQL.TabStop = False
        Me.grpTTQL.Text = "Thông tin &quản lý hồ sơ"
        '
        'txtNgayKKDK
        '
        Me.txtNgayKKDK.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNgayKKDK.Location = New System.Drawing.Point(82, 19)
        Me.txtNgayKKDK.MaxLength = 20
        Me.txtNgayKKDK.Name = "txtNgayKKDK"
        Me.txtNgayKKDK.Size = New System.Drawing.Size(123, 23)
        Me.txtNgayKKDK.TabIndex = 1
        Me.txtNgayKKDK.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtNgayKKDK.WordWrap = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(6, 22)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(70, 16)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Ngày KKĐK"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(6, 48)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(75, 16)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "Mã vạch HS"
        '
        'txtMaVach
        '
        Me.txtMaVach.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaVach.Location = New System.Drawing.Point(83, 45)
        Me.txtMaVach.MaxLength = 20
        Me.txtMaVach.Name = "txtMaVach"
        Me.txtMaVach.Size = New System.Drawing.Size(122, 23)
        Me.txtMaVach.TabIndex = 3
        Me.txtMaVach.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMaVach.WordWrap = False
        '
        'btnTMPUpdate
        '
        Me.btnTMPUpdate.Enabled = False
        Me.btnTMPUpdate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTMPUpdate.Location = New System.Drawing.Point(783, 262)
        Me.btnTMPUpdate.Name = "btnTMPUpdate"
        Me.btnTMPUpdate.Size = New System.Drawing.Size(162, 36)
        Me.btnTMPUpdate.TabIndex = 14
        Me.btnTMPUpdate.Text = "Cập Nhật HS-Tạm"
        Me.btnTMPUpdate.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Blue
        Me.Label25.Location = New System.Drawing.Point(11, 472)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(98, 16)
        Me.Label25.TabIndex = 8
        Me.Label25.Text = "Lý do biến động"
        '
        'txtLyDoBD
        '
        Me.txtLyDoBD.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLyDoBD.Location = New System.Drawing.Point(11, 491)
        Me.txtLyDoBD.MaxLength = 255
        Me.txtLyDoBD.Name = "txtLyDoBD"
        Me.txtLyDoBD.Size = New System.Drawing.Size(306, 23)
        Me.txtLyDoBD.TabIndex = 9
        Me.txtLyDoBD.WordWrap = False
        '
        'cmbDSThuaEdited
        '
        Me.cmbDSThuaEdited.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbDSThuaEdited.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbDSThuaEdited.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDSThuaEdited.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDSThuaEdited.FormattingEnabled = True
        Me.cmbDSThuaEdited.Location = New System.Drawing.Point(149, 32)
        Me.cmbDSThuaEdited.MaxDropDownItems = 18
        Me.cmbDSThuaEdited.Name = "cmbDSThuaEdited"
        Me.cmbDSThuaEdited.Size = New System.Drawing.Size(150, 24)
        Me.cmbDSThuaEdited.TabIndex = 19
        Me.cmbDSThuaEdited.TabStop = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Blue
        Me.Label27.Location = New System.Drawing.Point(18, 35)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(132, 16)
        Me.Label27.TabIndex = 18
        Me.Label27.Text = "DS thửa vừa cập nhật"
        '
        'chkIndon
        '
        Me.chkIndon.AutoSize = True
        Me.chkIndon.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIndon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkIndon.Location = New System.Drawing.Point(786, 234)
        Me.chkIndon.Name = "chkIndon"
        Me.chkIndon.Size = New System.Drawing.Size(159, 20)
        Me.chkIndon.TabIndex = 13
        Me.chkIndon.Text = "in đơn sau khi cập nhật"
        Me.chkIndon.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.MenuStrip1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDonKKDK, Me.mnuPhapLy, Me.mnuDienTichBD})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(958, 24)
        Me.MenuStrip1.TabIndex = 20
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuDonKKDK
        '
        Me.mnuDonKKDK.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuInCapMoi, Me.mnuInCapDoi, Me.mnuInBienDong})
        Me.mnuDonKKDK.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuDonKKDK.Name = "mnuDonKKDK"
        Me.mnuDonKKDK.Size = New System.Drawing.Size(101, 20)
        Me.mnuDonKKDK.Text = "In Đơn KKĐK"
        '
        'mnuInCapMoi
        '
        Me.mnuInCapMoi.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuInCapMoi.Name = "mnuInCapMoi"
        Me.mnuInCapMoi.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.J), System.Windows.Forms.Keys)
        Me.mnuInCapMoi.Size = New System.Drawing.Size(202, 22)
        Me.mnuInCapMoi.Text = "In đơn cấp mới"
        '
        'mnuInCapDoi
        '
        Me.mnuInCapDoi.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuInCapDoi.Name = "mnuInCapDoi"
        Me.mnuInCapDoi.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.mnuInCapDoi.Size = New System.Drawing.Size(202, 22)
        Me.mnuInCapDoi.Text = "In đơn cấp đổi"
        '
        'mnuInBienDong
        '
        Me.mnuInBienDong.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuInBienDong.Name = "mnuInBienDong"
        Me.mnuInBienDong.Size = New System.Drawing.Size(202, 22)
        Me.mnuInBienDong.Text = "In đơn biến động"
        '
        'mnuPhapLy
        '
        Me.mnuPhapLy.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuInGCN, Me.mnuQLHS_Scan, Me.mnuQuetHoSo})
        Me.mnuPhapLy.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPhapLy.Name = "mnuPhapLy"
        Me.mnuPhapLy.Size = New System.Drawing.Size(71, 20)
        Me.mnuPhapLy.Text = "Pháp Lý"
        '
        'mnuInGCN
        '
        Me.mnuInGCN.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuInGCN.Name = "mnuInGCN"
        Me.mnuInGCN.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.mnuInGCN.Size = New System.Drawing.Size(210, 22)
        Me.mnuInGCN.Text = "In GCN QSD đất"
        '
        'mnuQLHS_Scan
        '
        Me.mnuQLHS_Scan.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuQLHS_Scan.Name = "mnuQLHS_Scan"
        Me.mnuQLHS_Scan.Size = New System.Drawing.Size(210, 22)
        Me.mnuQLHS_Scan.Text = "Quản lý hồ sơ quét"
        '
        'mnuQuetHoSo
        '
        Me.mnuQuetHoSo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuQuetHoSo.Name = "mnuQuetHoSo"
        Me.mnuQuetHoSo.Size = New System.Drawing.Size(210, 22)
        Me.mnuQuetHoSo.Text = "Quét hồ sơ mới"
        '
        'mnuDienTichBD
        '
        Me.mnuDienTichBD.Name = "mnuDienTichBD"
        Me.mnuDienTichBD.Size = New System.Drawing.Size(93, 20)
        Me.mnuDienTichBD.Text = "Diện Tích BĐ"
        '
        'grpXetDuyet
        '
        Me.grpXetDuyet.Controls.Add(Me.txtXetDuyet_YKien)
        Me.grpXetDuyet.Controls.Add(Me.Label28)
        Me.grpXetDuyet.Controls.Add(Me.cmbXetDuyet_KQ)
        Me.grpXetDuyet.Controls.Add(Me.Label31)
        Me.grpXetDuyet.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpXetDuyet.Location = New System.Drawing.Point(328, 453)
        Me.grpXetDuyet.Name = "grpXetDuyet"
        Me.grpXetDuyet.Size = New System.Drawing.Size(625, 127)
        Me.grpXetDuyet.TabIndex = 12
        Me.grpXetDuyet.TabStop = False
        Me.grpXetDuyet.Text = "Hiện trạng pháp lý"
        '
        'txtXetDuyet_YKien
        '
        Me.txtXetDuyet_YKien.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtXetDuyet_YKien.Location = New System.Drawing.Point(80, 49)
        Me.txtXetDuyet_YKien.Multiline = True
        Me.txtXetDuyet_YKien.Name = "txtXetDuyet_YKien"
        Me.txtXetDuyet_YKien.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtXetDuyet_YKien.Size = New System.Drawing.Size(537, 72)
        Me.txtXetDuyet_YKien.TabIndex = 3
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(5, 56)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(70, 61)
        Me.Label28.TabIndex = 2
        Me.Label28.Text = "Ý kiến của các cấp xét duyệt:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmbXetDuyet_KQ
        '
        Me.cmbXetDuyet_KQ.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbXetDuyet_KQ.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbXetDuyet_KQ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbXetDuyet_KQ.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbXetDuyet_KQ.FormattingEnabled = True
        Me.cmbXetDuyet_KQ.Location = New System.Drawing.Point(120, 20)
        Me.cmbXetDuyet_KQ.MaxDropDownItems = 18
        Me.cmbXetDuyet_KQ.Name = "cmbXetDuyet_KQ"
        Me.cmbXetDuyet_KQ.Size = New System.Drawing.Size(333, 24)
        Me.cmbXetDuyet_KQ.TabIndex = 1
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(7, 24)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(107, 16)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = "Kết quả xét duyệt"
        '
        'txtGhiChu
        '
        Me.txtGhiChu.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGhiChu.Location = New System.Drawing.Point(11, 535)
        Me.txtGhiChu.Multiline = True
        Me.txtGhiChu.Name = "txtGhiChu"
        Me.txtGhiChu.Size = New System.Drawing.Size(306, 43)
        Me.txtGhiChu.TabIndex = 11
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(11, 516)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(50, 16)
        Me.Label29.TabIndex = 10
        Me.Label29.Text = "Ghi chú"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(544, 423)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(46, 16)
        Me.Label30.TabIndex = 5
        Me.Label30.Text = "HS lưu"
        '
        'btnXemHSScan
        '
        Me.btnXemHSScan.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnXemHSScan.Image = CType(resources.GetObject("btnXemHSScan.Image"), System.Drawing.Image)
        Me.btnXemHSScan.Location = New System.Drawing.Point(732, 419)
        Me.btnXemHSScan.Name = "btnXemHSScan"
        Me.btnXemHSScan.Size = New System.Drawing.Size(38, 26)
        Me.btnXemHSScan.TabIndex = 7
        Me.btnXemHSScan.UseVisualStyleBackColor = True
        '
        'cmbMaHSScan
        '
        Me.cmbMaHSScan.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbMaHSScan.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbMaHSScan.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMaHSScan.ForeColor = System.Drawing.Color.Blue
        Me.cmbMaHSScan.FormattingEnabled = True
        Me.cmbMaHSScan.Location = New System.Drawing.Point(590, 420)
        Me.cmbMaHSScan.MaxDropDownItems = 18
        Me.cmbMaHSScan.MaxLength = 30
        Me.cmbMaHSScan.Name = "cmbMaHSScan"
        Me.cmbMaHSScan.Size = New System.Drawing.Size(140, 24)
        Me.cmbMaHSScan.TabIndex = 6
        '
        'frmHoSoTD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(958, 605)
        Me.Controls.Add(Me.cmbMaHSScan)
        Me.Controls.Add(Me.btnXemHSScan)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.txtGhiChu)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.chkIndon)
        Me.Controls.Add(Me.cmbDSThuaEdited)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.txtLyDoBD)
        Me.Controls.Add(Me.btnTMPUpdate)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.grpGCNcu)
        Me.Controls.Add(Me.grpQLXuDong)
        Me.Controls.Add(Me.grpChuSD)
        Me.Controls.Add(Me.grpGCN)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.grpThuaDat)
        Me.Controls.Add(Me.grpTTQL)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.grpXetDuyet)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmHoSoTD"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Thông Tin KKĐK, cấp GCN Thủa Đất"
        Me.grpThuaDat.ResumeLayout(False)
        Me.grpThuaDat.PerformLayout()
        Me.grpMDSD02.ResumeLayout(False)
        Me.grpMDSD02.PerformLayout()
        Me.grpMDSD01.ResumeLayout(False)
        Me.grpMDSD01.PerformLayout()
        Me.grpGCNcu.ResumeLayout(False)
        Me.grpGCNcu.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpGCN.ResumeLayout(False)
        Me.grpGCN.PerformLayout()
        Me.grpQLXuDong.ResumeLayout(False)
        Me.grpQLXuDong.PerformLayout()
        Me.grpChuSD.ResumeLayout(False)
        CType(Me.gridDSChuSD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTTQL.ResumeLayout(False)
        Me.grpTTQL.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.grpXetDuyet.ResumeLayout(False)
        Me.grpXetDuyet.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

Partial Class frmMapWindow
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMapWindow))
        Me.ToolBar01 = New System.Windows.Forms.ToolStrip
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.cmbPPTimThua = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel
        Me.txtSoThuaSrch = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.txtSoToSrch = New System.Windows.Forms.ToolStripTextBox
        Me.lblTim_TenChu = New System.Windows.Forms.ToolStripLabel
        Me.txtTenChuSrch = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel
        Me.cmbDSThua = New System.Windows.Forms.ToolStripComboBox
        Me.txtSLThua = New System.Windows.Forms.ToolStripButton
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDBFileShow = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDBChange = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBackupDB = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuMainExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuView = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHienNhanThua = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMapLayers = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileDiemMia = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuThongKe = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuDoChieuDai = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDoDienTich = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuChangeTL = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFit = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuRefreshDB = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEditThuocTinh = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuChiaThua = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuGopThua = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuChiaThuaPhucTap = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuDoiLoaiThua = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHoSo = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuKKDK = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuQL_KKDK_ChuSD = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuQL_HS_Quet = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuScan_Hoso = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuTKExcel = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuExportDGN = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOutDGN = New System.Windows.Forms.ToolStripMenuItem
        Me.TimerPan = New System.Windows.Forms.Timer(Me.components)
        Me.StatusBar = New System.Windows.Forms.StatusStrip
        Me.txtStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.txtMapScale = New System.Windows.Forms.ToolStripStatusLabel
        Me.grpChiaThua = New System.Windows.Forms.GroupBox
        Me.lblPPChonO = New System.Windows.Forms.Label
        Me.btnChiaThua_Cancel = New System.Windows.Forms.Button
        Me.btnChiaThua_Back = New System.Windows.Forms.Button
        Me.lblDirection = New System.Windows.Forms.Label
        Me.cmbPhuongPhap = New System.Windows.Forms.ComboBox
        Me.grpLayKC = New System.Windows.Forms.GroupBox
        Me.lblDonVi = New System.Windows.Forms.Label
        Me.txtDistance = New System.Windows.Forms.TextBox
        Me.btnChiaThua_Next = New System.Windows.Forms.Button
        Me.grpXY = New System.Windows.Forms.GroupBox
        Me.btnCT_ThemDinhXY = New System.Windows.Forms.Button
        Me.txtToaDoY = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtToaDoX = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblHDXoaDinh = New System.Windows.Forms.Label
        Me.grpNhapSoThua = New System.Windows.Forms.GroupBox
        Me.btnChiaThua_NhapSoThua_Cancel = New System.Windows.Forms.Button
        Me.btnChiaThuaOK = New System.Windows.Forms.Button
        Me.grpThuaDat02 = New System.Windows.Forms.GroupBox
        Me.lblThuaDat02_Color = New System.Windows.Forms.Label
        Me.btnThongTin02 = New System.Windows.Forms.Button
        Me.chkCopyInfo02 = New System.Windows.Forms.CheckBox
        Me.txtSoThua02 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtSoTo02 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.grpThuaDat01 = New System.Windows.Forms.GroupBox
        Me.lblThuaDat01_Color = New System.Windows.Forms.Label
        Me.btnThongTin01 = New System.Windows.Forms.Button
        Me.chkCopyInfo01 = New System.Windows.Forms.CheckBox
        Me.txtSoThua01 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtSoTo01 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.GrpBoxGopThua = New System.Windows.Forms.GroupBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtGop_Area = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.btnThongTinGop = New System.Windows.Forms.Button
        Me.txtSoThuaGop = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtSotoGop = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.btnGopThua_OK = New System.Windows.Forms.Button
        Me.btnGopThua_Cancel = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmbGopThua_DS = New System.Windows.Forms.ComboBox
        Me.grpNhanThua = New System.Windows.Forms.GroupBox
        Me.chkEditDisplayLable = New System.Windows.Forms.CheckBox
        Me.txtDisplayLableStr = New System.Windows.Forms.TextBox
        Me.btnNhanThua_OK = New System.Windows.Forms.Button
        Me.btnNhanThua_Cancel = New System.Windows.Forms.Button
        Me.chkLstNhanThua = New System.Windows.Forms.ListBox
        Me.chkNhanThua = New System.Windows.Forms.CheckBox
        Me.grpDoiLoaiThua = New System.Windows.Forms.GroupBox
        Me.btnDoiLT_OK = New System.Windows.Forms.Button
        Me.btnDoiLT_Cancel = New System.Windows.Forms.Button
        Me.lblDoiLT_GC = New System.Windows.Forms.Label
        Me.cmbDoiLT_DSLoai = New System.Windows.Forms.ComboBox
        Me.grpDoKCDT = New System.Windows.Forms.GroupBox
        Me.txtTongDT = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtTongKC = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.btnMeasureOK = New System.Windows.Forms.Button
        Me.grpBoxMapLayers = New System.Windows.Forms.GroupBox
        Me.lstMapLayers = New System.Windows.Forms.CheckedListBox
        Me.EventControl1 = New AxGMEventControlLib.AxEventControl
        Me.MapView1 = New AxMapviewLib.AxGMMapView
        Me.ToolBar01.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusBar.SuspendLayout()
        Me.grpChiaThua.SuspendLayout()
        Me.grpLayKC.SuspendLayout()
        Me.grpXY.SuspendLayout()
        Me.grpNhapSoThua.SuspendLayout()
        Me.grpThuaDat02.SuspendLayout()
        Me.grpThuaDat01.SuspendLayout()
        Me.GrpBoxGopThua.SuspendLayout()
        Me.grpNhanThua.SuspendLayout()
        Me.grpDoiLoaiThua.SuspendLayout()
        Me.grpDoKCDT.SuspendLayout()
        Me.grpBoxMapLayers.SuspendLayout()
        CType(Me.EventControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MapView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar01
        '
        Me.ToolBar01.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.cmbPPTimThua, Me.ToolStripLabel3, Me.txtSoThuaSrch, Me.ToolStripLabel2, Me.txtSoToSrch, Me.lblTim_TenChu, Me.txtTenChuSrch, Me.ToolStripLabel5, Me.cmbDSThua, Me.txtSLThua})
        Me.ToolBar01.Location = New System.Drawing.Point(0, 24)
        Me.ToolBar01.Name = "ToolBar01"
        Me.ToolBar01.Size = New System.Drawing.Size(1108, 25)
        Me.ToolBar01.TabIndex = 7
        Me.ToolBar01.Text = "ToolStrip1"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(70, 22)
        Me.ToolStripLabel1.Text = "Tìm thửa: "
        '
        'cmbPPTimThua
        '
        Me.cmbPPTimThua.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPPTimThua.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cmbPPTimThua.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPPTimThua.ForeColor = System.Drawing.Color.Blue
        Me.cmbPPTimThua.Name = "cmbPPTimThua"
        Me.cmbPPTimThua.Size = New System.Drawing.Size(121, 25)
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(51, 22)
        Me.ToolStripLabel3.Text = "Số thửa"
        '
        'txtSoThuaSrch
        '
        Me.txtSoThuaSrch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSoThuaSrch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSoThuaSrch.Name = "txtSoThuaSrch"
        Me.txtSoThuaSrch.Size = New System.Drawing.Size(60, 25)
        Me.txtSoThuaSrch.Tag = "BlankOK"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(37, 22)
        Me.ToolStripLabel2.Text = "Số tờ"
        '
        'txtSoToSrch
        '
        Me.txtSoToSrch.AcceptsReturn = True
        Me.txtSoToSrch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSoToSrch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSoToSrch.Name = "txtSoToSrch"
        Me.txtSoToSrch.Size = New System.Drawing.Size(35, 25)
        Me.txtSoToSrch.Tag = "BlankOK"
        '
        'lblTim_TenChu
        '
        Me.lblTim_TenChu.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTim_TenChu.Name = "lblTim_TenChu"
        Me.lblTim_TenChu.Size = New System.Drawing.Size(53, 22)
        Me.lblTim_TenChu.Text = "Tên chủ"
        '
        'txtTenChuSrch
        '
        Me.txtTenChuSrch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTenChuSrch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTenChuSrch.Name = "txtTenChuSrch"
        Me.txtTenChuSrch.Size = New System.Drawing.Size(150, 25)
        Me.txtTenChuSrch.ToolTipText = "Dùng dấu 'phẩy' để tìm bằng tên các chủ lân cận"
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Size = New System.Drawing.Size(108, 22)
        Me.ToolStripLabel5.Text = "DS Thửa tìm được"
        '
        'cmbDSThua
        '
        Me.cmbDSThua.AutoSize = False
        Me.cmbDSThua.BackColor = System.Drawing.Color.LemonChiffon
        Me.cmbDSThua.CausesValidation = False
        Me.cmbDSThua.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDSThua.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDSThua.MaxDropDownItems = 18
        Me.cmbDSThua.Name = "cmbDSThua"
        Me.cmbDSThua.Size = New System.Drawing.Size(230, 22)
        '
        'txtSLThua
        '
        Me.txtSLThua.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.txtSLThua.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSLThua.Image = CType(resources.GetObject("txtSLThua.Image"), System.Drawing.Image)
        Me.txtSLThua.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.txtSLThua.Name = "txtSLThua"
        Me.txtSLThua.Size = New System.Drawing.Size(58, 22)
        Me.txtSLThua.Text = "(0 thửa)"
        Me.txtSLThua.ToolTipText = "RightClick để xóa kết quả"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDBFileShow, Me.mnuDBChange, Me.mnuBackupDB, Me.ToolStripSeparator2, Me.mnuMainExit})
        Me.mnuFile.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(82, 20)
        Me.mnuFile.Text = "&File Dữ Liệu"
        '
        'mnuDBFileShow
        '
        Me.mnuDBFileShow.Name = "mnuDBFileShow"
        Me.mnuDBFileShow.Size = New System.Drawing.Size(203, 22)
        Me.mnuDBFileShow.Text = "File dữ liệu đang mở"
        '
        'mnuDBChange
        '
        Me.mnuDBChange.Name = "mnuDBChange"
        Me.mnuDBChange.ShortcutKeyDisplayString = "(Ctrl+O)"
        Me.mnuDBChange.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.mnuDBChange.Size = New System.Drawing.Size(203, 22)
        Me.mnuDBChange.Text = "Đổi file dữ liệu"
        '
        'mnuBackupDB
        '
        Me.mnuBackupDB.Name = "mnuBackupDB"
        Me.mnuBackupDB.Size = New System.Drawing.Size(203, 22)
        Me.mnuBackupDB.Text = "Lưu dự phòng"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(200, 6)
        '
        'mnuMainExit
        '
        Me.mnuMainExit.Name = "mnuMainExit"
        Me.mnuMainExit.Size = New System.Drawing.Size(203, 22)
        Me.mnuMainExit.Text = "Thoát chương trình"
        '
        'mnuView
        '
        Me.mnuView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHienNhanThua, Me.mnuMapLayers, Me.mnuFileDiemMia, Me.mnuThongKe, Me.ToolStripSeparator6, Me.mnuDoChieuDai, Me.mnuDoDienTich, Me.ToolStripSeparator5, Me.mnuChangeTL, Me.mnuFit, Me.ToolStripSeparator1, Me.mnuRefreshDB})
        Me.mnuView.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuView.Name = "mnuView"
        Me.mnuView.Size = New System.Drawing.Size(64, 20)
        Me.mnuView.Text = "&Hiển Thị"
        '
        'mnuHienNhanThua
        '
        Me.mnuHienNhanThua.Name = "mnuHienNhanThua"
        Me.mnuHienNhanThua.ShortcutKeyDisplayString = "(Ctrl+D)"
        Me.mnuHienNhanThua.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.mnuHienNhanThua.Size = New System.Drawing.Size(212, 22)
        Me.mnuHienNhanThua.Text = "Hiện nhãn thửa"
        '
        'mnuMapLayers
        '
        Me.mnuMapLayers.CheckOnClick = True
        Me.mnuMapLayers.Name = "mnuMapLayers"
        Me.mnuMapLayers.ShortcutKeyDisplayString = "(Ctrl+L)"
        Me.mnuMapLayers.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.mnuMapLayers.Size = New System.Drawing.Size(212, 22)
        Me.mnuMapLayers.Text = "Bật / tắt các lớp"
        '
        'mnuFileDiemMia
        '
        Me.mnuFileDiemMia.CheckOnClick = True
        Me.mnuFileDiemMia.Name = "mnuFileDiemMia"
        Me.mnuFileDiemMia.Size = New System.Drawing.Size(212, 22)
        Me.mnuFileDiemMia.Text = "File Điểm Mia ..."
        '
        'mnuThongKe
        '
        Me.mnuThongKe.Name = "mnuThongKe"
        Me.mnuThongKe.Size = New System.Drawing.Size(212, 22)
        Me.mnuThongKe.Text = "Thống kê số thửa"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(209, 6)
        '
        'mnuDoChieuDai
        '
        Me.mnuDoChieuDai.Name = "mnuDoChieuDai"
        Me.mnuDoChieuDai.Size = New System.Drawing.Size(212, 22)
        Me.mnuDoChieuDai.Text = "Đo khoảng cách"
        '
        'mnuDoDienTich
        '
        Me.mnuDoDienTich.Name = "mnuDoDienTich"
        Me.mnuDoDienTich.Size = New System.Drawing.Size(212, 22)
        Me.mnuDoDienTich.Text = "Đo diện tích"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(209, 6)
        '
        'mnuChangeTL
        '
        Me.mnuChangeTL.Name = "mnuChangeTL"
        Me.mnuChangeTL.Size = New System.Drawing.Size(212, 22)
        Me.mnuChangeTL.Text = "Thay đổi tỉ lệ BĐ"
        '
        'mnuFit
        '
        Me.mnuFit.Name = "mnuFit"
        Me.mnuFit.Size = New System.Drawing.Size(212, 22)
        Me.mnuFit.Text = "Toàn bản đồ"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(209, 6)
        '
        'mnuRefreshDB
        '
        Me.mnuRefreshDB.Name = "mnuRefreshDB"
        Me.mnuRefreshDB.Size = New System.Drawing.Size(212, 22)
        Me.mnuRefreshDB.Text = "Nạp lại bản đồ"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.MenuStrip1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuView, Me.mnuEdit, Me.mnuHoSo})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(7, 2, 0, 2)
        Me.MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.MenuStrip1.Size = New System.Drawing.Size(1108, 24)
        Me.MenuStrip1.TabIndex = 3
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuEdit
        '
        Me.mnuEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEditThuocTinh, Me.ToolStripSeparator3, Me.mnuChiaThua, Me.mnuGopThua, Me.ToolStripSeparator4, Me.mnuChiaThuaPhucTap, Me.ToolStripSeparator7, Me.mnuDoiLoaiThua})
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Size = New System.Drawing.Size(112, 20)
        Me.mnuEdit.Text = "&Cập Nhật Bản Đồ"
        '
        'mnuEditThuocTinh
        '
        Me.mnuEditThuocTinh.Name = "mnuEditThuocTinh"
        Me.mnuEditThuocTinh.ShortcutKeyDisplayString = "(Ctrl+I)"
        Me.mnuEditThuocTinh.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.mnuEditThuocTinh.Size = New System.Drawing.Size(227, 22)
        Me.mnuEditThuocTinh.Text = "Thay đổi thông tin"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(224, 6)
        '
        'mnuChiaThua
        '
        Me.mnuChiaThua.Name = "mnuChiaThua"
        Me.mnuChiaThua.ShortcutKeyDisplayString = "(Ctrl+E)"
        Me.mnuChiaThua.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.mnuChiaThua.Size = New System.Drawing.Size(227, 22)
        Me.mnuChiaThua.Text = "Chia thửa đơn giản"
        '
        'mnuGopThua
        '
        Me.mnuGopThua.Name = "mnuGopThua"
        Me.mnuGopThua.ShortcutKeyDisplayString = "(Ctrl+G)"
        Me.mnuGopThua.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.mnuGopThua.Size = New System.Drawing.Size(227, 22)
        Me.mnuGopThua.Text = "Gộp thửa"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(224, 6)
        '
        'mnuChiaThuaPhucTap
        '
        Me.mnuChiaThuaPhucTap.Name = "mnuChiaThuaPhucTap"
        Me.mnuChiaThuaPhucTap.Size = New System.Drawing.Size(227, 22)
        Me.mnuChiaThuaPhucTap.Text = "Chia thửa phức tạp"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(224, 6)
        '
        'mnuDoiLoaiThua
        '
        Me.mnuDoiLoaiThua.Name = "mnuDoiLoaiThua"
        Me.mnuDoiLoaiThua.Size = New System.Drawing.Size(227, 22)
        Me.mnuDoiLoaiThua.Text = "Đổi loại thửa"
        '
        'mnuHoSo
        '
        Me.mnuHoSo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuKKDK, Me.mnuQL_KKDK_ChuSD, Me.ToolStripSeparator9, Me.mnuQL_HS_Quet, Me.mnuScan_Hoso, Me.ToolStripSeparator10, Me.mnuTKExcel, Me.ToolStripSeparator8, Me.mnuExportDGN, Me.mnuOutDGN})
        Me.mnuHoSo.Name = "mnuHoSo"
        Me.mnuHoSo.Size = New System.Drawing.Size(101, 20)
        Me.mnuHoSo.Text = "&Quản Lý Hồ Sơ"
        '
        'mnuKKDK
        '
        Me.mnuKKDK.Name = "mnuKKDK"
        Me.mnuKKDK.ShortcutKeyDisplayString = "(Ctrl+K)"
        Me.mnuKKDK.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.mnuKKDK.Size = New System.Drawing.Size(230, 22)
        Me.mnuKKDK.Text = "Hồ Sơ KKĐK, GCN"
        '
        'mnuQL_KKDK_ChuSD
        '
        Me.mnuQL_KKDK_ChuSD.Name = "mnuQL_KKDK_ChuSD"
        Me.mnuQL_KKDK_ChuSD.ShortcutKeyDisplayString = "(Ctrl+Q)"
        Me.mnuQL_KKDK_ChuSD.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.mnuQL_KKDK_ChuSD.Size = New System.Drawing.Size(230, 22)
        Me.mnuQL_KKDK_ChuSD.Text = "Hồ sơ theo chủ"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(227, 6)
        '
        'mnuQL_HS_Quet
        '
        Me.mnuQL_HS_Quet.Name = "mnuQL_HS_Quet"
        Me.mnuQL_HS_Quet.ShortcutKeyDisplayString = "(Ctrl+H)"
        Me.mnuQL_HS_Quet.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.mnuQL_HS_Quet.Size = New System.Drawing.Size(230, 22)
        Me.mnuQL_HS_Quet.Text = "Quản lý hồ sơ quét"
        '
        'mnuScan_Hoso
        '
        Me.mnuScan_Hoso.Name = "mnuScan_Hoso"
        Me.mnuScan_Hoso.Size = New System.Drawing.Size(230, 22)
        Me.mnuScan_Hoso.Text = "Quét hồ sơ mới"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(227, 6)
        '
        'mnuTKExcel
        '
        Me.mnuTKExcel.Name = "mnuTKExcel"
        Me.mnuTKExcel.Size = New System.Drawing.Size(230, 22)
        Me.mnuTKExcel.Text = "Thống kê, xuất Excel"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(227, 6)
        '
        'mnuExportDGN
        '
        Me.mnuExportDGN.Name = "mnuExportDGN"
        Me.mnuExportDGN.Size = New System.Drawing.Size(230, 22)
        Me.mnuExportDGN.Text = "Trích lục hình thể thửa"
        '
        'mnuOutDGN
        '
        Me.mnuOutDGN.Name = "mnuOutDGN"
        Me.mnuOutDGN.Size = New System.Drawing.Size(230, 22)
        Me.mnuOutDGN.Text = "Xuất bản đồ DGN"
        '
        'StatusBar
        '
        Me.StatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtStatus, Me.ToolStripStatusLabel1, Me.txtMapScale})
        Me.StatusBar.Location = New System.Drawing.Point(0, 708)
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.ShowItemToolTips = True
        Me.StatusBar.Size = New System.Drawing.Size(1108, 22)
        Me.StatusBar.TabIndex = 10
        '
        'txtStatus
        '
        Me.txtStatus.DoubleClickEnabled = True
        Me.txtStatus.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.Size = New System.Drawing.Size(67, 17)
        Me.txtStatus.Text = "Thông báo"
        Me.txtStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(1000, 17)
        Me.ToolStripStatusLabel1.Spring = True
        '
        'txtMapScale
        '
        Me.txtMapScale.Name = "txtMapScale"
        Me.txtMapScale.Size = New System.Drawing.Size(26, 17)
        Me.txtMapScale.Text = "TL: "
        '
        'grpChiaThua
        '
        Me.grpChiaThua.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpChiaThua.Controls.Add(Me.lblPPChonO)
        Me.grpChiaThua.Controls.Add(Me.btnChiaThua_Cancel)
        Me.grpChiaThua.Controls.Add(Me.btnChiaThua_Back)
        Me.grpChiaThua.Controls.Add(Me.lblDirection)
        Me.grpChiaThua.Controls.Add(Me.cmbPhuongPhap)
        Me.grpChiaThua.Controls.Add(Me.grpLayKC)
        Me.grpChiaThua.Controls.Add(Me.grpXY)
        Me.grpChiaThua.Controls.Add(Me.lblHDXoaDinh)
        Me.grpChiaThua.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpChiaThua.Location = New System.Drawing.Point(832, 49)
        Me.grpChiaThua.Name = "grpChiaThua"
        Me.grpChiaThua.Size = New System.Drawing.Size(276, 201)
        Me.grpChiaThua.TabIndex = 12
        Me.grpChiaThua.TabStop = False
        Me.grpChiaThua.Text = "Chia tách thửa"
        Me.grpChiaThua.Visible = False
        '
        'lblPPChonO
        '
        Me.lblPPChonO.AutoSize = True
        Me.lblPPChonO.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPChonO.Location = New System.Drawing.Point(13, 18)
        Me.lblPPChonO.Name = "lblPPChonO"
        Me.lblPPChonO.Size = New System.Drawing.Size(236, 14)
        Me.lblPPChonO.TabIndex = 5
        Me.lblPPChonO.Text = "Phương pháp để xác định 1 đỉnh (đỉnh O)"
        '
        'btnChiaThua_Cancel
        '
        Me.btnChiaThua_Cancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChiaThua_Cancel.Location = New System.Drawing.Point(13, 159)
        Me.btnChiaThua_Cancel.Name = "btnChiaThua_Cancel"
        Me.btnChiaThua_Cancel.Size = New System.Drawing.Size(94, 30)
        Me.btnChiaThua_Cancel.TabIndex = 3
        Me.btnChiaThua_Cancel.Text = "Hủy Bỏ"
        Me.btnChiaThua_Cancel.UseVisualStyleBackColor = True
        '
        'btnChiaThua_Back
        '
        Me.btnChiaThua_Back.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChiaThua_Back.Location = New System.Drawing.Point(13, 117)
        Me.btnChiaThua_Back.Name = "btnChiaThua_Back"
        Me.btnChiaThua_Back.Size = New System.Drawing.Size(94, 30)
        Me.btnChiaThua_Back.TabIndex = 2
        Me.btnChiaThua_Back.Text = "Lùi 1 Bước"
        Me.btnChiaThua_Back.UseVisualStyleBackColor = True
        '
        'lblDirection
        '
        Me.lblDirection.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDirection.BackColor = System.Drawing.SystemColors.HotTrack
        Me.lblDirection.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDirection.ForeColor = System.Drawing.Color.Yellow
        Me.lblDirection.Location = New System.Drawing.Point(1, 63)
        Me.lblDirection.Name = "lblDirection"
        Me.lblDirection.Size = New System.Drawing.Size(275, 43)
        Me.lblDirection.TabIndex = 1
        Me.lblDirection.Text = "Label1"
        '
        'cmbPhuongPhap
        '
        Me.cmbPhuongPhap.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPhuongPhap.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPhuongPhap.FormattingEnabled = True
        Me.cmbPhuongPhap.Location = New System.Drawing.Point(13, 35)
        Me.cmbPhuongPhap.Name = "cmbPhuongPhap"
        Me.cmbPhuongPhap.Size = New System.Drawing.Size(252, 22)
        Me.cmbPhuongPhap.TabIndex = 0
        '
        'grpLayKC
        '
        Me.grpLayKC.Controls.Add(Me.lblDonVi)
        Me.grpLayKC.Controls.Add(Me.txtDistance)
        Me.grpLayKC.Controls.Add(Me.btnChiaThua_Next)
        Me.grpLayKC.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpLayKC.Location = New System.Drawing.Point(115, 111)
        Me.grpLayKC.Name = "grpLayKC"
        Me.grpLayKC.Size = New System.Drawing.Size(152, 81)
        Me.grpLayKC.TabIndex = 4
        Me.grpLayKC.TabStop = False
        Me.grpLayKC.Text = "Nhập khoảng cách"
        Me.grpLayKC.Visible = False
        '
        'lblDonVi
        '
        Me.lblDonVi.AutoSize = True
        Me.lblDonVi.Location = New System.Drawing.Point(129, 26)
        Me.lblDonVi.Name = "lblDonVi"
        Me.lblDonVi.Size = New System.Drawing.Size(17, 14)
        Me.lblDonVi.TabIndex = 6
        Me.lblDonVi.Text = "m"
        '
        'txtDistance
        '
        Me.txtDistance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDistance.Location = New System.Drawing.Point(8, 21)
        Me.txtDistance.Name = "txtDistance"
        Me.txtDistance.Size = New System.Drawing.Size(119, 22)
        Me.txtDistance.TabIndex = 5
        Me.txtDistance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDistance.WordWrap = False
        '
        'btnChiaThua_Next
        '
        Me.btnChiaThua_Next.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChiaThua_Next.Location = New System.Drawing.Point(36, 47)
        Me.btnChiaThua_Next.Name = "btnChiaThua_Next"
        Me.btnChiaThua_Next.Size = New System.Drawing.Size(91, 28)
        Me.btnChiaThua_Next.TabIndex = 4
        Me.btnChiaThua_Next.Text = "Tiếp Tục"
        Me.btnChiaThua_Next.UseVisualStyleBackColor = True
        '
        'grpXY
        '
        Me.grpXY.Controls.Add(Me.btnCT_ThemDinhXY)
        Me.grpXY.Controls.Add(Me.txtToaDoY)
        Me.grpXY.Controls.Add(Me.Label13)
        Me.grpXY.Controls.Add(Me.txtToaDoX)
        Me.grpXY.Controls.Add(Me.Label12)
        Me.grpXY.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpXY.Location = New System.Drawing.Point(113, 101)
        Me.grpXY.Name = "grpXY"
        Me.grpXY.Size = New System.Drawing.Size(159, 95)
        Me.grpXY.TabIndex = 7
        Me.grpXY.TabStop = False
        Me.grpXY.Visible = False
        '
        'btnCT_ThemDinhXY
        '
        Me.btnCT_ThemDinhXY.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCT_ThemDinhXY.Location = New System.Drawing.Point(59, 63)
        Me.btnCT_ThemDinhXY.Name = "btnCT_ThemDinhXY"
        Me.btnCT_ThemDinhXY.Size = New System.Drawing.Size(84, 28)
        Me.btnCT_ThemDinhXY.TabIndex = 4
        Me.btnCT_ThemDinhXY.Text = "Thêm Đỉnh"
        Me.btnCT_ThemDinhXY.UseVisualStyleBackColor = True
        '
        'txtToaDoY
        '
        Me.txtToaDoY.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtToaDoY.Location = New System.Drawing.Point(30, 39)
        Me.txtToaDoY.Name = "txtToaDoY"
        Me.txtToaDoY.Size = New System.Drawing.Size(112, 22)
        Me.txtToaDoY.TabIndex = 3
        Me.txtToaDoY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(10, 42)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(15, 14)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "Y"
        '
        'txtToaDoX
        '
        Me.txtToaDoX.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtToaDoX.Location = New System.Drawing.Point(30, 14)
        Me.txtToaDoX.Name = "txtToaDoX"
        Me.txtToaDoX.Size = New System.Drawing.Size(112, 22)
        Me.txtToaDoX.TabIndex = 1
        Me.txtToaDoX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(10, 17)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(14, 14)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "X"
        '
        'lblHDXoaDinh
        '
        Me.lblHDXoaDinh.BackColor = System.Drawing.Color.Khaki
        Me.lblHDXoaDinh.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHDXoaDinh.Location = New System.Drawing.Point(125, 127)
        Me.lblHDXoaDinh.Name = "lblHDXoaDinh"
        Me.lblHDXoaDinh.Size = New System.Drawing.Size(133, 56)
        Me.lblHDXoaDinh.TabIndex = 6
        Me.lblHDXoaDinh.Text = "(Tại B01., xóa Đỉnh C-cuối bằng phím Backspace)"
        Me.lblHDXoaDinh.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpNhapSoThua
        '
        Me.grpNhapSoThua.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpNhapSoThua.Controls.Add(Me.btnChiaThua_NhapSoThua_Cancel)
        Me.grpNhapSoThua.Controls.Add(Me.btnChiaThuaOK)
        Me.grpNhapSoThua.Controls.Add(Me.grpThuaDat02)
        Me.grpNhapSoThua.Controls.Add(Me.grpThuaDat01)
        Me.grpNhapSoThua.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpNhapSoThua.Location = New System.Drawing.Point(832, 10247)
        Me.grpNhapSoThua.Name = "grpNhapSoThua"
        Me.grpNhapSoThua.Size = New System.Drawing.Size(276, 216)
        Me.grpNhapSoThua.TabIndex = 13
        Me.grpNhapSoThua.TabStop = False
        Me.grpNhapSoThua.Text = "Nhập Số Thửa"
        Me.grpNhapSoThua.Visible = False
        '
        'btnChiaThua_NhapSoThua_Cancel
        '
        Me.btnChiaThua_NhapSoThua_Cancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChiaThua_NhapSoThua_Cancel.Location = New System.Drawing.Point(36, 178)
        Me.btnChiaThua_NhapSoThua_Cancel.Name = "btnChiaThua_NhapSoThua_Cancel"
        Me.btnChiaThua_NhapSoThua_Cancel.Size = New System.Drawing.Size(94, 30)
        Me.btnChiaThua_NhapSoThua_Cancel.TabIndex = 18
        Me.btnChiaThua_NhapSoThua_Cancel.Text = "Trở Lại"
        Me.btnChiaThua_NhapSoThua_Cancel.UseVisualStyleBackColor = True
        '
        'btnChiaThuaOK
        '
        Me.btnChiaThuaOK.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChiaThuaOK.Location = New System.Drawing.Point(154, 178)
        Me.btnChiaThuaOK.Name = "btnChiaThuaOK"
        Me.btnChiaThuaOK.Size = New System.Drawing.Size(94, 30)
        Me.btnChiaThuaOK.TabIndex = 17
        Me.btnChiaThuaOK.Text = "Chấp Nhận"
        Me.btnChiaThuaOK.UseVisualStyleBackColor = True
        '
        'grpThuaDat02
        '
        Me.grpThuaDat02.Controls.Add(Me.lblThuaDat02_Color)
        Me.grpThuaDat02.Controls.Add(Me.btnThongTin02)
        Me.grpThuaDat02.Controls.Add(Me.chkCopyInfo02)
        Me.grpThuaDat02.Controls.Add(Me.txtSoThua02)
        Me.grpThuaDat02.Controls.Add(Me.Label5)
        Me.grpThuaDat02.Controls.Add(Me.txtSoTo02)
        Me.grpThuaDat02.Controls.Add(Me.Label6)
        Me.grpThuaDat02.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpThuaDat02.Location = New System.Drawing.Point(8, 98)
        Me.grpThuaDat02.Name = "grpThuaDat02"
        Me.grpThuaDat02.Size = New System.Drawing.Size(262, 74)
        Me.grpThuaDat02.TabIndex = 16
        Me.grpThuaDat02.TabStop = False
        Me.grpThuaDat02.Text = "Thửa đất 02"
        '
        'lblThuaDat02_Color
        '
        Me.lblThuaDat02_Color.BackColor = System.Drawing.Color.Maroon
        Me.lblThuaDat02_Color.Location = New System.Drawing.Point(187, 0)
        Me.lblThuaDat02_Color.Name = "lblThuaDat02_Color"
        Me.lblThuaDat02_Color.Size = New System.Drawing.Size(57, 14)
        Me.lblThuaDat02_Color.TabIndex = 17
        '
        'btnThongTin02
        '
        Me.btnThongTin02.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnThongTin02.Location = New System.Drawing.Point(212, 21)
        Me.btnThongTin02.Name = "btnThongTin02"
        Me.btnThongTin02.Size = New System.Drawing.Size(33, 22)
        Me.btnThongTin02.TabIndex = 15
        Me.btnThongTin02.Text = "..."
        Me.btnThongTin02.UseVisualStyleBackColor = True
        '
        'chkCopyInfo02
        '
        Me.chkCopyInfo02.AutoSize = True
        Me.chkCopyInfo02.Location = New System.Drawing.Point(19, 50)
        Me.chkCopyInfo02.Name = "chkCopyInfo02"
        Me.chkCopyInfo02.Size = New System.Drawing.Size(170, 18)
        Me.chkCopyInfo02.TabIndex = 14
        Me.chkCopyInfo02.Text = "Giữ thông tin từ thửa gốc"
        Me.chkCopyInfo02.UseVisualStyleBackColor = True
        '
        'txtSoThua02
        '
        Me.txtSoThua02.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSoThua02.Location = New System.Drawing.Point(147, 21)
        Me.txtSoThua02.Name = "txtSoThua02"
        Me.txtSoThua02.Size = New System.Drawing.Size(59, 22)
        Me.txtSoThua02.TabIndex = 13
        Me.txtSoThua02.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSoThua02.WordWrap = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(97, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(51, 14)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Số thửa"
        '
        'txtSoTo02
        '
        Me.txtSoTo02.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSoTo02.Location = New System.Drawing.Point(49, 21)
        Me.txtSoTo02.Name = "txtSoTo02"
        Me.txtSoTo02.Size = New System.Drawing.Size(38, 22)
        Me.txtSoTo02.TabIndex = 11
        Me.txtSoTo02.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSoTo02.WordWrap = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(37, 14)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Số tờ"
        '
        'grpThuaDat01
        '
        Me.grpThuaDat01.Controls.Add(Me.lblThuaDat01_Color)
        Me.grpThuaDat01.Controls.Add(Me.btnThongTin01)
        Me.grpThuaDat01.Controls.Add(Me.chkCopyInfo01)
        Me.grpThuaDat01.Controls.Add(Me.txtSoThua01)
        Me.grpThuaDat01.Controls.Add(Me.Label4)
        Me.grpThuaDat01.Controls.Add(Me.txtSoTo01)
        Me.grpThuaDat01.Controls.Add(Me.Label3)
        Me.grpThuaDat01.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpThuaDat01.Location = New System.Drawing.Point(7, 19)
        Me.grpThuaDat01.Name = "grpThuaDat01"
        Me.grpThuaDat01.Size = New System.Drawing.Size(262, 74)
        Me.grpThuaDat01.TabIndex = 10
        Me.grpThuaDat01.TabStop = False
        Me.grpThuaDat01.Text = "Thửa đất 01"
        '
        'lblThuaDat01_Color
        '
        Me.lblThuaDat01_Color.BackColor = System.Drawing.Color.CornflowerBlue
        Me.lblThuaDat01_Color.Location = New System.Drawing.Point(188, 0)
        Me.lblThuaDat01_Color.Name = "lblThuaDat01_Color"
        Me.lblThuaDat01_Color.Size = New System.Drawing.Size(57, 14)
        Me.lblThuaDat01_Color.TabIndex = 16
        '
        'btnThongTin01
        '
        Me.btnThongTin01.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnThongTin01.Location = New System.Drawing.Point(212, 21)
        Me.btnThongTin01.Name = "btnThongTin01"
        Me.btnThongTin01.Size = New System.Drawing.Size(33, 22)
        Me.btnThongTin01.TabIndex = 15
        Me.btnThongTin01.Text = "..."
        Me.btnThongTin01.UseVisualStyleBackColor = True
        '
        'chkCopyInfo01
        '
        Me.chkCopyInfo01.AutoSize = True
        Me.chkCopyInfo01.Location = New System.Drawing.Point(19, 50)
        Me.chkCopyInfo01.Name = "chkCopyInfo01"
        Me.chkCopyInfo01.Size = New System.Drawing.Size(170, 18)
        Me.chkCopyInfo01.TabIndex = 14
        Me.chkCopyInfo01.Text = "Giữ thông tin từ thửa gốc"
        Me.chkCopyInfo01.UseVisualStyleBackColor = True
        '
        'txtSoThua01
        '
        Me.txtSoThua01.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSoThua01.Location = New System.Drawing.Point(147, 21)
        Me.txtSoThua01.Name = "txtSoThua01"
        Me.txtSoThua01.Size = New System.Drawing.Size(59, 22)
        Me.txtSoThua01.TabIndex = 13
        Me.txtSoThua01.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSoThua01.WordWrap = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(97, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 14)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Số thửa"
        '
        'txtSoTo01
        '
        Me.txtSoTo01.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSoTo01.Location = New System.Drawing.Point(49, 21)
        Me.txtSoTo01.Name = "txtSoTo01"
        Me.txtSoTo01.Size = New System.Drawing.Size(38, 22)
        Me.txtSoTo01.TabIndex = 11
        Me.txtSoTo01.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSoTo01.WordWrap = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 14)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Số tờ"
        '
        'GrpBoxGopThua
        '
        Me.GrpBoxGopThua.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpBoxGopThua.Controls.Add(Me.Label11)
        Me.GrpBoxGopThua.Controls.Add(Me.txtGop_Area)
        Me.GrpBoxGopThua.Controls.Add(Me.Label10)
        Me.GrpBoxGopThua.Controls.Add(Me.btnThongTinGop)
        Me.GrpBoxGopThua.Controls.Add(Me.txtSoThuaGop)
        Me.GrpBoxGopThua.Controls.Add(Me.Label8)
        Me.GrpBoxGopThua.Controls.Add(Me.txtSotoGop)
        Me.GrpBoxGopThua.Controls.Add(Me.Label9)
        Me.GrpBoxGopThua.Controls.Add(Me.btnGopThua_OK)
        Me.GrpBoxGopThua.Controls.Add(Me.btnGopThua_Cancel)
        Me.GrpBoxGopThua.Controls.Add(Me.Label7)
        Me.GrpBoxGopThua.Controls.Add(Me.cmbGopThua_DS)
        Me.GrpBoxGopThua.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpBoxGopThua.Location = New System.Drawing.Point(832, 10275)
        Me.GrpBoxGopThua.Name = "GrpBoxGopThua"
        Me.GrpBoxGopThua.Size = New System.Drawing.Size(276, 162)
        Me.GrpBoxGopThua.TabIndex = 13
        Me.GrpBoxGopThua.TabStop = False
        Me.GrpBoxGopThua.Text = "Thửa đất gộp"
        Me.GrpBoxGopThua.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(216, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(26, 16)
        Me.Label11.TabIndex = 26
        Me.Label11.Text = "m2"
        '
        'txtGop_Area
        '
        Me.txtGop_Area.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGop_Area.Location = New System.Drawing.Point(96, 22)
        Me.txtGop_Area.Name = "txtGop_Area"
        Me.txtGop_Area.ReadOnly = True
        Me.txtGop_Area.Size = New System.Drawing.Size(118, 22)
        Me.txtGop_Area.TabIndex = 25
        Me.txtGop_Area.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(10, 26)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(85, 14)
        Me.Label10.TabIndex = 24
        Me.Label10.Text = "Diện tích tổng"
        '
        'btnThongTinGop
        '
        Me.btnThongTinGop.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnThongTinGop.Location = New System.Drawing.Point(226, 95)
        Me.btnThongTinGop.Name = "btnThongTinGop"
        Me.btnThongTinGop.Size = New System.Drawing.Size(33, 22)
        Me.btnThongTinGop.TabIndex = 23
        Me.btnThongTinGop.Text = "..."
        Me.btnThongTinGop.UseVisualStyleBackColor = True
        '
        'txtSoThuaGop
        '
        Me.txtSoThuaGop.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSoThuaGop.Location = New System.Drawing.Point(155, 95)
        Me.txtSoThuaGop.Name = "txtSoThuaGop"
        Me.txtSoThuaGop.Size = New System.Drawing.Size(59, 22)
        Me.txtSoThuaGop.TabIndex = 22
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(105, 98)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(51, 14)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "Số thửa"
        '
        'txtSotoGop
        '
        Me.txtSotoGop.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSotoGop.Location = New System.Drawing.Point(53, 95)
        Me.txtSotoGop.Name = "txtSotoGop"
        Me.txtSotoGop.Size = New System.Drawing.Size(38, 22)
        Me.txtSotoGop.TabIndex = 20
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(10, 98)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(37, 14)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Số tờ"
        '
        'btnGopThua_OK
        '
        Me.btnGopThua_OK.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGopThua_OK.Location = New System.Drawing.Point(154, 123)
        Me.btnGopThua_OK.Name = "btnGopThua_OK"
        Me.btnGopThua_OK.Size = New System.Drawing.Size(94, 30)
        Me.btnGopThua_OK.TabIndex = 13
        Me.btnGopThua_OK.Text = "Chấp Nhận"
        Me.btnGopThua_OK.UseVisualStyleBackColor = True
        '
        'btnGopThua_Cancel
        '
        Me.btnGopThua_Cancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGopThua_Cancel.Location = New System.Drawing.Point(42, 123)
        Me.btnGopThua_Cancel.Name = "btnGopThua_Cancel"
        Me.btnGopThua_Cancel.Size = New System.Drawing.Size(94, 30)
        Me.btnGopThua_Cancel.TabIndex = 12
        Me.btnGopThua_Cancel.Text = "Hủy Bỏ"
        Me.btnGopThua_Cancel.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(10, 50)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(186, 14)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Sao chép thông tin từ thửa đất:"
        '
        'cmbGopThua_DS
        '
        Me.cmbGopThua_DS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGopThua_DS.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbGopThua_DS.FormattingEnabled = True
        Me.cmbGopThua_DS.Location = New System.Drawing.Point(10, 67)
        Me.cmbGopThua_DS.Name = "cmbGopThua_DS"
        Me.cmbGopThua_DS.Size = New System.Drawing.Size(252, 22)
        Me.cmbGopThua_DS.TabIndex = 0
        '
        'grpNhanThua
        '
        Me.grpNhanThua.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpNhanThua.Controls.Add(Me.chkEditDisplayLable)
        Me.grpNhanThua.Controls.Add(Me.txtDisplayLableStr)
        Me.grpNhanThua.Controls.Add(Me.btnNhanThua_OK)
        Me.grpNhanThua.Controls.Add(Me.btnNhanThua_Cancel)
        Me.grpNhanThua.Controls.Add(Me.chkLstNhanThua)
        Me.grpNhanThua.Controls.Add(Me.chkNhanThua)
        Me.grpNhanThua.Location = New System.Drawing.Point(845, 49)
        Me.grpNhanThua.Name = "grpNhanThua"
        Me.grpNhanThua.Size = New System.Drawing.Size(263, 431)
        Me.grpNhanThua.TabIndex = 14
        Me.grpNhanThua.TabStop = False
        Me.grpNhanThua.Text = "Hiện Nhãn Thửa"
        Me.grpNhanThua.Visible = False
        '
        'chkEditDisplayLable
        '
        Me.chkEditDisplayLable.AutoSize = True
        Me.chkEditDisplayLable.Location = New System.Drawing.Point(8, 409)
        Me.chkEditDisplayLable.Name = "chkEditDisplayLable"
        Me.chkEditDisplayLable.Size = New System.Drawing.Size(191, 18)
        Me.chkEditDisplayLable.TabIndex = 17
        Me.chkEditDisplayLable.Text = "Đổi nội dung nhãn (Nâng cao)"
        Me.chkEditDisplayLable.UseVisualStyleBackColor = True
        '
        'txtDisplayLableStr
        '
        Me.txtDisplayLableStr.Location = New System.Drawing.Point(6, 433)
        Me.txtDisplayLableStr.Multiline = True
        Me.txtDisplayLableStr.Name = "txtDisplayLableStr"
        Me.txtDisplayLableStr.Size = New System.Drawing.Size(251, 85)
        Me.txtDisplayLableStr.TabIndex = 16
        Me.txtDisplayLableStr.Visible = False
        Me.txtDisplayLableStr.WordWrap = False
        '
        'btnNhanThua_OK
        '
        Me.btnNhanThua_OK.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNhanThua_OK.Location = New System.Drawing.Point(148, 375)
        Me.btnNhanThua_OK.Name = "btnNhanThua_OK"
        Me.btnNhanThua_OK.Size = New System.Drawing.Size(94, 30)
        Me.btnNhanThua_OK.TabIndex = 15
        Me.btnNhanThua_OK.Text = "Chấp Nhận"
        Me.btnNhanThua_OK.UseVisualStyleBackColor = True
        '
        'btnNhanThua_Cancel
        '
        Me.btnNhanThua_Cancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNhanThua_Cancel.Location = New System.Drawing.Point(36, 375)
        Me.btnNhanThua_Cancel.Name = "btnNhanThua_Cancel"
        Me.btnNhanThua_Cancel.Size = New System.Drawing.Size(94, 30)
        Me.btnNhanThua_Cancel.TabIndex = 14
        Me.btnNhanThua_Cancel.Text = "Hủy Bỏ"
        Me.btnNhanThua_Cancel.UseVisualStyleBackColor = True
        '
        'chkLstNhanThua
        '
        Me.chkLstNhanThua.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkLstNhanThua.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLstNhanThua.FormattingEnabled = True
        Me.chkLstNhanThua.ItemHeight = 16
        Me.chkLstNhanThua.Location = New System.Drawing.Point(4, 45)
        Me.chkLstNhanThua.Name = "chkLstNhanThua"
        Me.chkLstNhanThua.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.chkLstNhanThua.Size = New System.Drawing.Size(255, 324)
        Me.chkLstNhanThua.TabIndex = 2
        '
        'chkNhanThua
        '
        Me.chkNhanThua.AutoSize = True
        Me.chkNhanThua.Checked = True
        Me.chkNhanThua.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkNhanThua.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNhanThua.Location = New System.Drawing.Point(13, 21)
        Me.chkNhanThua.Name = "chkNhanThua"
        Me.chkNhanThua.Size = New System.Drawing.Size(78, 20)
        Me.chkNhanThua.TabIndex = 1
        Me.chkNhanThua.Text = "Chọn hết"
        Me.chkNhanThua.UseVisualStyleBackColor = True
        '
        'grpDoiLoaiThua
        '
        Me.grpDoiLoaiThua.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpDoiLoaiThua.Controls.Add(Me.btnDoiLT_OK)
        Me.grpDoiLoaiThua.Controls.Add(Me.btnDoiLT_Cancel)
        Me.grpDoiLoaiThua.Controls.Add(Me.lblDoiLT_GC)
        Me.grpDoiLoaiThua.Controls.Add(Me.cmbDoiLT_DSLoai)
        Me.grpDoiLoaiThua.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDoiLoaiThua.Location = New System.Drawing.Point(832, 10059)
        Me.grpDoiLoaiThua.Name = "grpDoiLoaiThua"
        Me.grpDoiLoaiThua.Size = New System.Drawing.Size(276, 109)
        Me.grpDoiLoaiThua.TabIndex = 27
        Me.grpDoiLoaiThua.TabStop = False
        Me.grpDoiLoaiThua.Text = "Đổi Loại Thửa"
        Me.grpDoiLoaiThua.Visible = False
        '
        'btnDoiLT_OK
        '
        Me.btnDoiLT_OK.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDoiLT_OK.Location = New System.Drawing.Point(154, 67)
        Me.btnDoiLT_OK.Name = "btnDoiLT_OK"
        Me.btnDoiLT_OK.Size = New System.Drawing.Size(94, 30)
        Me.btnDoiLT_OK.TabIndex = 13
        Me.btnDoiLT_OK.Text = "Chấp Nhận"
        Me.btnDoiLT_OK.UseVisualStyleBackColor = True
        '
        'btnDoiLT_Cancel
        '
        Me.btnDoiLT_Cancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDoiLT_Cancel.Location = New System.Drawing.Point(42, 67)
        Me.btnDoiLT_Cancel.Name = "btnDoiLT_Cancel"
        Me.btnDoiLT_Cancel.Size = New System.Drawing.Size(94, 30)
        Me.btnDoiLT_Cancel.TabIndex = 12
        Me.btnDoiLT_Cancel.Text = "Hủy Bỏ"
        Me.btnDoiLT_Cancel.UseVisualStyleBackColor = True
        '
        'lblDoiLT_GC
        '
        Me.lblDoiLT_GC.AutoSize = True
        Me.lblDoiLT_GC.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDoiLT_GC.Location = New System.Drawing.Point(12, 19)
        Me.lblDoiLT_GC.Name = "lblDoiLT_GC"
        Me.lblDoiLT_GC.Size = New System.Drawing.Size(202, 14)
        Me.lblDoiLT_GC.TabIndex = 5
        Me.lblDoiLT_GC.Text = "Đổi x thửa đất đang chọn sang loại:"
        '
        'cmbDoiLT_DSLoai
        '
        Me.cmbDoiLT_DSLoai.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDoiLT_DSLoai.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDoiLT_DSLoai.FormattingEnabled = True
        Me.cmbDoiLT_DSLoai.Location = New System.Drawing.Point(12, 37)
        Me.cmbDoiLT_DSLoai.Name = "cmbDoiLT_DSLoai"
        Me.cmbDoiLT_DSLoai.Size = New System.Drawing.Size(252, 22)
        Me.cmbDoiLT_DSLoai.TabIndex = 0
        '
        'grpDoKCDT
        '
        Me.grpDoKCDT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpDoKCDT.Controls.Add(Me.txtTongDT)
        Me.grpDoKCDT.Controls.Add(Me.Label18)
        Me.grpDoKCDT.Controls.Add(Me.txtTongKC)
        Me.grpDoKCDT.Controls.Add(Me.Label19)
        Me.grpDoKCDT.Controls.Add(Me.btnMeasureOK)
        Me.grpDoKCDT.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDoKCDT.Location = New System.Drawing.Point(939, 10049)
        Me.grpDoKCDT.Name = "grpDoKCDT"
        Me.grpDoKCDT.Size = New System.Drawing.Size(169, 144)
        Me.grpDoKCDT.TabIndex = 28
        Me.grpDoKCDT.TabStop = False
        Me.grpDoKCDT.Visible = False
        '
        'txtTongDT
        '
        Me.txtTongDT.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTongDT.Location = New System.Drawing.Point(23, 75)
        Me.txtTongDT.Name = "txtTongDT"
        Me.txtTongDT.ReadOnly = True
        Me.txtTongDT.Size = New System.Drawing.Size(104, 22)
        Me.txtTongDT.TabIndex = 22
        Me.txtTongDT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(5, 58)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(86, 14)
        Me.Label18.TabIndex = 21
        Me.Label18.Text = "Diện tích (m2)"
        '
        'txtTongKC
        '
        Me.txtTongKC.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTongKC.Location = New System.Drawing.Point(23, 30)
        Me.txtTongKC.Name = "txtTongKC"
        Me.txtTongKC.ReadOnly = True
        Me.txtTongKC.Size = New System.Drawing.Size(104, 22)
        Me.txtTongKC.TabIndex = 20
        Me.txtTongKC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(5, 13)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(158, 14)
        Me.Label19.TabIndex = 19
        Me.Label19.Text = "Tổng chiều dài / Chu vi (m)"
        '
        'btnMeasureOK
        '
        Me.btnMeasureOK.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMeasureOK.Location = New System.Drawing.Point(36, 103)
        Me.btnMeasureOK.Name = "btnMeasureOK"
        Me.btnMeasureOK.Size = New System.Drawing.Size(94, 30)
        Me.btnMeasureOK.TabIndex = 17
        Me.btnMeasureOK.Text = "Kết Thúc"
        Me.btnMeasureOK.UseVisualStyleBackColor = True
        '
        'grpBoxMapLayers
        '
        Me.grpBoxMapLayers.Controls.Add(Me.lstMapLayers)
        Me.grpBoxMapLayers.Location = New System.Drawing.Point(0, 49)
        Me.grpBoxMapLayers.Name = "grpBoxMapLayers"
        Me.grpBoxMapLayers.Size = New System.Drawing.Size(263, 369)
        Me.grpBoxMapLayers.TabIndex = 18
        Me.grpBoxMapLayers.TabStop = False
        Me.grpBoxMapLayers.Text = "Bật / tắt các lớp"
        Me.grpBoxMapLayers.Visible = False
        '
        'lstMapLayers
        '
        Me.lstMapLayers.CheckOnClick = True
        Me.lstMapLayers.FormattingEnabled = True
        Me.lstMapLayers.Location = New System.Drawing.Point(7, 19)
        Me.lstMapLayers.Name = "lstMapLayers"
        Me.lstMapLayers.Size = New System.Drawing.Size(249, 344)
        Me.lstMapLayers.TabIndex = 0
        '
        'EventControl1
        '
        Me.EventControl1.Enabled = True
        Me.EventControl1.Location = New System.Drawing.Point(340, 94)
        Me.EventControl1.Name = "EventControl1"
        Me.EventControl1.OcxState = CType(resources.GetObject("EventControl1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.EventControl1.Size = New System.Drawing.Size(28, 28)
        Me.EventControl1.TabIndex = 15
        '
        'MapView1
        '
        Me.MapView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MapView1.Enabled = True
        Me.MapView1.Location = New System.Drawing.Point(0, 49)
        Me.MapView1.Name = "MapView1"
        Me.MapView1.OcxState = CType(resources.GetObject("MapView1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.MapView1.Size = New System.Drawing.Size(1108, 681)
        Me.MapView1.TabIndex = 9
        '
        'frmMapWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1108, 730)
        Me.Controls.Add(Me.grpChiaThua)
        Me.Controls.Add(Me.grpNhanThua)
        Me.Controls.Add(Me.EventControl1)
        Me.Controls.Add(Me.grpBoxMapLayers)
        Me.Controls.Add(Me.grpDoKCDT)
        Me.Controls.Add(Me.grpDoiLoaiThua)
        Me.Controls.Add(Me.GrpBoxGopThua)
        Me.Controls.Add(Me.grpNhapSoThua)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.MapView1)
        Me.Controls.Add(Me.ToolBar01)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmMapWindow"
        Me.Text = "Cơ Sở Dữ Liệu Địa Chính - Công Ty Sao Mai"
        Me.ToolBar01.ResumeLayout(False)
        Me.ToolBar01.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusBar.ResumeLayout(False)
        Me.StatusBar.PerformLayout()
        Me.grpChiaThua.ResumeLayout(False)
        Me.grpChiaThua.PerformLayout()
        Me.grpLayKC.ResumeLayout(False)
        Me.grpLayKC.PerformLayout()
        Me.grpXY.ResumeLayout(False)
        Me.grpXY.PerformLayout()
        Me.grpNhapSoThua.ResumeLayout(False)
        Me.grpThuaDat02.ResumeLayout(False)
        Me.grpThuaDat02.PerformLayout()
        Me.grpThuaDat01.ResumeLayout(False)
        Me.grpThuaDat01.PerformLayout()
        Me.GrpBoxGopThua.ResumeLayout(False)
        Me.GrpBoxGopThua.PerformLayout()
        Me.grpNhanThua.ResumeLayout(False)
        Me.grpNhanThua.PerformLayout()
        Me.grpDoiLoaiThua.ResumeLayout(False)
        Me.grpDoiLoaiThua.PerformLayout()
        Me.grpDoKCDT.ResumeLayout(False)
        Me.grpDoKCDT.PerformLayout()
        Me.grpBoxMapLayers.ResumeLayout(False)
        CType(Me.EventControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MapView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

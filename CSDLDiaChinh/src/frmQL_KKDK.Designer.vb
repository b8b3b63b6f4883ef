<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQL_KKDK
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle11 = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle6 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle7 = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnNhapKKDK = New System.Windows.Forms.Button()
        Me.btn_CapNhatKKDK = New System.Windows.Forms.Button()
        Me.gridDSThua_DaKKDK = New System.Windows.Forms.DataGridView()
        Me.RanhID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SOTHUA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SOTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DIENTICH = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LOAIDAT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TDTenChu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TDDiaChi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grpChuSD = New System.Windows.Forms.GroupBox()
        Me.gridDSChuSD = New System.Windows.Forms.DataGridView()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.STT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TENCHU = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DienThoai = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NGAYSINH = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CMND = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DIACHI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnChuSD_Del = New System.Windows.Forms.Button()
        Me.btnChuSD_Add = New System.Windows.Forms.Button()
        Me.gridDSThua_ChuaKKDK = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnXemThua01 = New System.Windows.Forms.Button()
        Me.btnXemThua02 = New System.Windows.Forms.Button()
        CType(Me.gridDSThua_DaKKDK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpChuSD.SuspendLayout()
        CType(Me.gridDSChuSD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridDSThua_ChuaKKDK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 383)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(258, 16)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Các thửa đất chưa KKĐK, cùng tên chủ"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 193)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(262, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Các thửa đất đã KKĐK của các chủ trên"
        '
        'btnNhapKKDK
        '
        Me.btnNhapKKDK.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNhapKKDK.Location = New System.Drawing.Point(577, 554)
        Me.btnNhapKKDK.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnNhapKKDK.Name = "btnNhapKKDK"
        Me.btnNhapKKDK.Size = New System.Drawing.Size(152, 31)
        Me.btnNhapKKDK.TabIndex = 8
        Me.btnNhapKKDK.Text = "Nhập HS-KKĐK"
        Me.btnNhapKKDK.UseVisualStyleBackColor = True
        '
        'btn_CapNhatKKDK
        '
        Me.btn_CapNhatKKDK.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_CapNhatKKDK.Location = New System.Drawing.Point(577, 364)
        Me.btn_CapNhatKKDK.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn_CapNhatKKDK.Name = "btn_CapNhatKKDK"
        Me.btn_CapNhatKKDK.Size = New System.Drawing.Size(152, 31)
        Me.btn_CapNhatKKDK.TabIndex = 4
        Me.btn_CapNhatKKDK.Text = "Cập Nhật HS-KKĐK"
        Me.btn_CapNhatKKDK.UseVisualStyleBackColor = True
        '
        'gridDSThua_DaKKDK
        '
        Me.gridDSThua_DaKKDK.AllowUserToAddRows = False
        Me.gridDSThua_DaKKDK.AllowUserToDeleteRows = False
        Me.gridDSThua_DaKKDK.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightCyan
        Me.gridDSThua_DaKKDK.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridDSThua_DaKKDK.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.gridDSThua_DaKKDK.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridDSThua_DaKKDK.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.RanhID, Me.DataGridViewTextBoxColumn1, Me.SOTHUA, Me.SOTO, Me.DIENTICH, Me.LOAIDAT, Me.TDTenChu, Me.DataGridViewTextBoxColumn10, Me.TDDiaChi})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridDSThua_DaKKDK.DefaultCellStyle = DataGridViewCellStyle2
        Me.gridDSThua_DaKKDK.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.gridDSThua_DaKKDK.Location = New System.Drawing.Point(6, 213)
        Me.gridDSThua_DaKKDK.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.gridDSThua_DaKKDK.MultiSelect = False
        Me.gridDSThua_DaKKDK.Name = "gridDSThua_DaKKDK"
        Me.gridDSThua_DaKKDK.ReadOnly = True
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridDSThua_DaKKDK.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.gridDSThua_DaKKDK.RowHeadersVisible = False
        Me.gridDSThua_DaKKDK.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.gridDSThua_DaKKDK.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridDSThua_DaKKDK.Size = New System.Drawing.Size(729, 143)
        Me.gridDSThua_DaKKDK.StandardTab = True
        Me.gridDSThua_DaKKDK.TabIndex = 2
        '
        'RanhID
        '
        Me.RanhID.HeaderText = "Ranh ID"
        Me.RanhID.Name = "RanhID"
        Me.RanhID.ReadOnly = True
        Me.RanhID.Visible = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "#"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 35
        '
        'SOTHUA
        '
        Me.SOTHUA.HeaderText = "S.Thửa"
        Me.SOTHUA.Name = "SOTHUA"
        Me.SOTHUA.ReadOnly = True
        Me.SOTHUA.Width = 60
        '
        'SOTO
        '
        Me.SOTO.HeaderText = "S.Tờ"
        Me.SOTO.Name = "SOTO"
        Me.SOTO.ReadOnly = True
        Me.SOTO.Width = 50
        '
        'DIENTICH
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DIENTICH.DefaultCellStyle = DataGridViewCellStyle11
        Me.DIENTICH.HeaderText = "Diện Tích"
        Me.DIENTICH.Name = "DIENTICH"
        Me.DIENTICH.ReadOnly = True
        Me.DIENTICH.Width = 80
        '
        'LOAIDAT
        '
        Me.LOAIDAT.HeaderText = "Loại Đất"
        Me.LOAIDAT.Name = "LOAIDAT"
        Me.LOAIDAT.ReadOnly = True
        Me.LOAIDAT.Width = 75
        '
        'TDTenChu
        '
        Me.TDTenChu.HeaderText = "Tên Chủ"
        Me.TDTenChu.Name = "TDTenChu"
        Me.TDTenChu.ReadOnly = True
        Me.TDTenChu.Width = 150
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "Điện Thoại"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        '
        'TDDiaChi
        '
        Me.TDDiaChi.HeaderText = "Địa Chỉ"
        Me.TDDiaChi.Name = "TDDiaChi"
        Me.TDDiaChi.ReadOnly = True
        Me.TDDiaChi.Width = 170
        '
        'grpChuSD
        '
        Me.grpChuSD.Controls.Add(Me.gridDSChuSD)
        Me.grpChuSD.Controls.Add(Me.btnChuSD_Del)
        Me.grpChuSD.Controls.Add(Me.btnChuSD_Add)
        Me.grpChuSD.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpChuSD.Location = New System.Drawing.Point(6, 9)
        Me.grpChuSD.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.grpChuSD.Name = "grpChuSD"
        Me.grpChuSD.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.grpChuSD.Size = New System.Drawing.Size(729, 177)
        Me.grpChuSD.TabIndex = 0
        Me.grpChuSD.TabStop = False
        Me.grpChuSD.Text = "Thông tin chủ sử dụng"
        '
        'gridDSChuSD
        '
        Me.gridDSChuSD.AllowUserToAddRows = False
        Me.gridDSChuSD.AllowUserToDeleteRows = False
        Me.gridDSChuSD.AllowUserToResizeRows = False
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridDSChuSD.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.gridDSChuSD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridDSChuSD.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.STT, Me.TENCHU, Me.DienThoai, Me.NGAYSINH, Me.CMND, Me.DIACHI})
        Me.gridDSChuSD.Location = New System.Drawing.Point(7, 24)
        Me.gridDSChuSD.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.gridDSChuSD.MultiSelect = False
        Me.gridDSChuSD.Name = "gridDSChuSD"
        Me.gridDSChuSD.ReadOnly = True
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridDSChuSD.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.gridDSChuSD.RowHeadersVisible = False
        Me.gridDSChuSD.RowHeadersWidth = 20
        Me.gridDSChuSD.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridDSChuSD.RowsDefaultCellStyle = DataGridViewCellStyle12
        Me.gridDSChuSD.RowTemplate.ReadOnly = True
        Me.gridDSChuSD.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridDSChuSD.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridDSChuSD.Size = New System.Drawing.Size(716, 106)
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
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.STT.DefaultCellStyle = DataGridViewCellStyle13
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
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.NGAYSINH.DefaultCellStyle = DataGridViewCellStyle5
        Me.NGAYSINH.HeaderText = "Ngày Sinh"
        Me.NGAYSINH.Name = "NGAYSINH"
        Me.NGAYSINH.ReadOnly = True
        Me.NGAYSINH.Width = 85
        '
        'CMND
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CMND.DefaultCellStyle = DataGridViewCellStyle8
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
        Me.DIACHI.Width = 260
        '
        'btnChuSD_Del
        '
        Me.btnChuSD_Del.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChuSD_Del.Location = New System.Drawing.Point(486, 138)
        Me.btnChuSD_Del.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnChuSD_Del.Name = "btnChuSD_Del"
        Me.btnChuSD_Del.Size = New System.Drawing.Size(110, 31)
        Me.btnChuSD_Del.TabIndex = 1
        Me.btnChuSD_Del.Text = "Xóa Chủ"
        Me.btnChuSD_Del.UseVisualStyleBackColor = True
        '
        'btnChuSD_Add
        '
        Me.btnChuSD_Add.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChuSD_Add.Location = New System.Drawing.Point(613, 138)
        Me.btnChuSD_Add.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnChuSD_Add.Name = "btnChuSD_Add"
        Me.btnChuSD_Add.Size = New System.Drawing.Size(110, 31)
        Me.btnChuSD_Add.TabIndex = 2
        Me.btnChuSD_Add.Text = "Thêm Chủ"
        Me.btnChuSD_Add.UseVisualStyleBackColor = True
        '
        'gridDSThua_ChuaKKDK
        '
        Me.gridDSThua_ChuaKKDK.AllowUserToAddRows = False
        Me.gridDSThua_ChuaKKDK.AllowUserToDeleteRows = False
        Me.gridDSThua_ChuaKKDK.AllowUserToResizeRows = False
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.LightCyan
        Me.gridDSThua_ChuaKKDK.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridDSThua_ChuaKKDK.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.gridDSThua_ChuaKKDK.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridDSThua_ChuaKKDK.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.Column1, Me.DataGridViewTextBoxColumn9})
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridDSThua_ChuaKKDK.DefaultCellStyle = DataGridViewCellStyle14
        Me.gridDSThua_ChuaKKDK.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.gridDSThua_ChuaKKDK.Location = New System.Drawing.Point(6, 403)
        Me.gridDSThua_ChuaKKDK.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.gridDSThua_ChuaKKDK.MultiSelect = False
        Me.gridDSThua_ChuaKKDK.Name = "gridDSThua_ChuaKKDK"
        Me.gridDSThua_ChuaKKDK.ReadOnly = True
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridDSThua_ChuaKKDK.RowHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.gridDSThua_ChuaKKDK.RowHeadersVisible = False
        Me.gridDSThua_ChuaKKDK.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.gridDSThua_ChuaKKDK.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridDSThua_ChuaKKDK.Size = New System.Drawing.Size(729, 143)
        Me.gridDSThua_ChuaKKDK.StandardTab = True
        Me.gridDSThua_ChuaKKDK.TabIndex = 6
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Ranh ID"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Visible = False
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "#"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 35
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "S.Thửa"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 60
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "S.Tờ"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 50
        '
        'DataGridViewTextBoxColumn6
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridViewTextBoxColumn6.HeaderText = "Diện Tích"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 80
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "Loại Đất"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 75
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "Tên Chủ"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 150
        '
        'Column1
        '
        Me.Column1.HeaderText = "Điện Thoại"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "Địa Chỉ"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Width = 170
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(72, 554)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(123, 31)
        Me.btnClose.TabIndex = 9
        Me.btnClose.Text = "Đóng Lại"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnXemThua01
        '
        Me.btnXemThua01.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnXemThua01.Location = New System.Drawing.Point(458, 364)
        Me.btnXemThua01.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnXemThua01.Name = "btnXemThua01"
        Me.btnXemThua01.Size = New System.Drawing.Size(104, 31)
        Me.btnXemThua01.TabIndex = 3
        Me.btnXemThua01.Text = "Xem Thửa"
        Me.btnXemThua01.UseVisualStyleBackColor = True
        '
        'btnXemThua02
        '
        Me.btnXemThua02.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnXemThua02.Location = New System.Drawing.Point(458, 554)
        Me.btnXemThua02.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnXemThua02.Name = "btnXemThua02"
        Me.btnXemThua02.Size = New System.Drawing.Size(104, 31)
        Me.btnXemThua02.TabIndex = 7
        Me.btnXemThua02.Text = "Xem Thửa"
        Me.btnXemThua02.UseVisualStyleBackColor = True
        '
        'frmQL_KKDK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(744, 592)
        Me.Controls.Add(Me.btnXemThua02)
        Me.Controls.Add(Me.btnXemThua01)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.gridDSThua_ChuaKKDK)
        Me.Controls.Add(Me.grpChuSD)
        Me.Controls.Add(Me.gridDSThua_DaKKDK)
        Me.Controls.Add(Me.btn_CapNhatKKDK)
        Me.Controls.Add(Me.btnNhapKKDK)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmQL_KKDK"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Quản Lý Thông Tin Kê Khai Đăng Ký"
        CType(Me.gridDSThua_DaKKDK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpChuSD.ResumeLayout(False)
        CType(Me.gridDSChuSD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridDSThua_ChuaKKDK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnNhapKKDK As System.Windows.Forms.Button
    Friend WithEvents btn_CapNhatKKDK As System.Windows.Forms.Button
    Friend WithEvents gridDSThua_DaKKDK As System.Windows.Forms.DataGridView
    Friend WithEvents grpChuSD As System.Windows.Forms.GroupBox
    Friend WithEvents btnChuSD_Del As System.Windows.Forms.Button
    Friend WithEvents btnChuSD_Add As System.Windows.Forms.Button
    Friend WithEvents gridDSThua_ChuaKKDK As System.Windows.Forms.DataGridView
    Friend WithEvents gridDSChuSD As System.Windows.Forms.DataGridView
    Friend WithEvents RanhID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SOTHUA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SOTO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DIENTICH As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LOAIDAT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TDTenChu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TDDiaChi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents STT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TENCHU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DienThoai As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NGAYSINH As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CMND As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DIACHI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnXemThua01 As System.Windows.Forms.Button
    Friend WithEvents btnXemThua02 As System.Windows.Forms.Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQLHoSo_Scan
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
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.gridDSFile = New System.Windows.Forms.DataGridView()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtMaHSScan = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grpView = New System.Windows.Forms.GroupBox()
        Me.btnCN_NgayLap = New System.Windows.Forms.Button()
        Me.TxtNgayLap = New System.Windows.Forms.MaskedTextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Panel_CapNhat = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnLoaiBo = New System.Windows.Forms.Button()
        Me.txtDSThua = New System.Windows.Forms.TextBox()
        Me.btnCapNhat = New System.Windows.Forms.Button()
        Me.txtSThuaCN = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtSToCN = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.grpSearch = New System.Windows.Forms.GroupBox()
        Me.btnTimMaHS = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtMaHS_Srch = New System.Windows.Forms.TextBox()
        Me.lstDSHoSo = New System.Windows.Forms.ListBox()
        Me.btnTimToThua = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtSoThua = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSoTo = New System.Windows.Forms.TextBox()
        Me.btnScan = New System.Windows.Forms.Button()
        Me.btnNote = New System.Windows.Forms.Button()
        Me.grpThuNho = New System.Windows.Forms.GroupBox()
        Me.txtMaHS_Srch_cp = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtSoTo_cp = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtSoThua_cp = New System.Windows.Forms.TextBox()
        Me.btnFullMode = New System.Windows.Forms.Button()
        Me.btnImageNext = New System.Windows.Forms.Button()
        Me.btnImagePrev = New System.Windows.Forms.Button()
        Me.cmbDSFiles = New System.Windows.Forms.ComboBox()
        Me.cmbDSHoSo = New System.Windows.Forms.ComboBox()
        Me.chkTimHoSo = New System.Windows.Forms.CheckBox()
        Me.btnCompactMode = New System.Windows.Forms.Button()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.STT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TenFile = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ban = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TRANG = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LoaiGiayTo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FullPath = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GocXoay = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.gridDSFile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpView.SuspendLayout()
        Me.Panel_CapNhat.SuspendLayout()
        Me.grpSearch.SuspendLayout()
        Me.grpThuNho.SuspendLayout()
        Me.SuspendLayout()
        '
        'gridDSFile
        '
        Me.gridDSFile.AllowUserToAddRows = False
        Me.gridDSFile.AllowUserToDeleteRows = False
        Me.gridDSFile.AllowUserToResizeRows = False
        Me.gridDSFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridDSFile.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.gridDSFile.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridDSFile.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.STT, Me.TenFile, Me.Ban, Me.TRANG, Me.LoaiGiayTo, Me.FullPath, Me.GocXoay})
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridDSFile.DefaultCellStyle = DataGridViewCellStyle22
        Me.gridDSFile.Location = New System.Drawing.Point(4, 132)
        Me.gridDSFile.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.gridDSFile.MultiSelect = False
        Me.gridDSFile.Name = "gridDSFile"
        Me.gridDSFile.ReadOnly = True
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridDSFile.RowHeadersDefaultCellStyle = DataGridViewCellStyle23
        Me.gridDSFile.RowHeadersVisible = False
        Me.gridDSFile.RowHeadersWidth = 20
        Me.gridDSFile.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridDSFile.RowsDefaultCellStyle = DataGridViewCellStyle24
        Me.gridDSFile.RowTemplate.ReadOnly = True
        Me.gridDSFile.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridDSFile.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridDSFile.Size = New System.Drawing.Size(497, 193)
        Me.gridDSFile.StandardTab = True
        Me.gridDSFile.TabIndex = 7
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(6, 17)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(72, 16)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "Mã HS lưu"
        '
        'txtMaHSScan
        '
        Me.txtMaHSScan.BackColor = System.Drawing.Color.Yellow
        Me.txtMaHSScan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMaHSScan.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaHSScan.ForeColor = System.Drawing.Color.Blue
        Me.txtMaHSScan.Location = New System.Drawing.Point(77, 15)
        Me.txtMaHSScan.Name = "txtMaHSScan"
        Me.txtMaHSScan.ReadOnly = True
        Me.txtMaHSScan.Size = New System.Drawing.Size(100, 23)
        Me.txtMaHSScan.TabIndex = 1
        Me.txtMaHSScan.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtMaHSScan.WordWrap = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 112)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(248, 16)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Danh sách File được quét từ túi hồ sơ"
        '
        'grpView
        '
        Me.grpView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grpView.Controls.Add(Me.btnCN_NgayLap)
        Me.grpView.Controls.Add(Me.TxtNgayLap)
        Me.grpView.Controls.Add(Me.Label11)
        Me.grpView.Controls.Add(Me.Label1)
        Me.grpView.Controls.Add(Me.txtMaHSScan)
        Me.grpView.Controls.Add(Me.gridDSFile)
        Me.grpView.Controls.Add(Me.Panel_CapNhat)
        Me.grpView.Controls.Add(Me.Label30)
        Me.grpView.Location = New System.Drawing.Point(5, 139)
        Me.grpView.Name = "grpView"
        Me.grpView.Size = New System.Drawing.Size(504, 332)
        Me.grpView.TabIndex = 2
        Me.grpView.TabStop = False
        '
        'btnCN_NgayLap
        '
        Me.btnCN_NgayLap.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCN_NgayLap.Location = New System.Drawing.Point(388, 13)
        Me.btnCN_NgayLap.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnCN_NgayLap.Name = "btnCN_NgayLap"
        Me.btnCN_NgayLap.Size = New System.Drawing.Size(88, 27)
        Me.btnCN_NgayLap.TabIndex = 4
        Me.btnCN_NgayLap.Text = "Cập Nhật"
        Me.btnCN_NgayLap.UseVisualStyleBackColor = True
        '
        'TxtNgayLap
        '
        Me.TxtNgayLap.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNgayLap.Location = New System.Drawing.Point(268, 13)
        Me.TxtNgayLap.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TxtNgayLap.Mask = "##/##/####"
        Me.TxtNgayLap.Name = "TxtNgayLap"
        Me.TxtNgayLap.Size = New System.Drawing.Size(114, 26)
        Me.TxtNgayLap.TabIndex = 3
        Me.TxtNgayLap.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(185, 19)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(77, 16)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Ngày lập HS"
        '
        'Panel_CapNhat
        '
        Me.Panel_CapNhat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_CapNhat.Controls.Add(Me.Label5)
        Me.Panel_CapNhat.Controls.Add(Me.btnLoaiBo)
        Me.Panel_CapNhat.Controls.Add(Me.txtDSThua)
        Me.Panel_CapNhat.Controls.Add(Me.btnCapNhat)
        Me.Panel_CapNhat.Controls.Add(Me.txtSThuaCN)
        Me.Panel_CapNhat.Controls.Add(Me.Label7)
        Me.Panel_CapNhat.Controls.Add(Me.txtSToCN)
        Me.Panel_CapNhat.Controls.Add(Me.Label6)
        Me.Panel_CapNhat.Location = New System.Drawing.Point(7, 43)
        Me.Panel_CapNhat.Name = "Panel_CapNhat"
        Me.Panel_CapNhat.Size = New System.Drawing.Size(490, 63)
        Me.Panel_CapNhat.TabIndex = 5
        Me.Panel_CapNhat.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(5, 7)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(54, 16)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "DS thửa"
        '
        'btnLoaiBo
        '
        Me.btnLoaiBo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLoaiBo.Location = New System.Drawing.Point(395, 29)
        Me.btnLoaiBo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnLoaiBo.Name = "btnLoaiBo"
        Me.btnLoaiBo.Size = New System.Drawing.Size(88, 27)
        Me.btnLoaiBo.TabIndex = 5
        Me.btnLoaiBo.Text = "Loại Bỏ"
        Me.btnLoaiBo.UseVisualStyleBackColor = True
        '
        'txtDSThua
        '
        Me.txtDSThua.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDSThua.BackColor = System.Drawing.SystemColors.Control
        Me.txtDSThua.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDSThua.ForeColor = System.Drawing.Color.Blue
        Me.txtDSThua.Location = New System.Drawing.Point(69, 4)
        Me.txtDSThua.Name = "txtDSThua"
        Me.txtDSThua.ReadOnly = True
        Me.txtDSThua.Size = New System.Drawing.Size(414, 23)
        Me.txtDSThua.TabIndex = 3
        Me.txtDSThua.WordWrap = False
        '
        'btnCapNhat
        '
        Me.btnCapNhat.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCapNhat.Location = New System.Drawing.Point(295, 29)
        Me.btnCapNhat.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnCapNhat.Name = "btnCapNhat"
        Me.btnCapNhat.Size = New System.Drawing.Size(88, 27)
        Me.btnCapNhat.TabIndex = 4
        Me.btnCapNhat.Text = "Bổ Sung"
        Me.btnCapNhat.UseVisualStyleBackColor = True
        '
        'txtSThuaCN
        '
        Me.txtSThuaCN.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSThuaCN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSThuaCN.Location = New System.Drawing.Point(81, 31)
        Me.txtSThuaCN.Name = "txtSThuaCN"
        Me.txtSThuaCN.Size = New System.Drawing.Size(58, 23)
        Me.txtSThuaCN.TabIndex = 1
        Me.txtSThuaCN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtSThuaCN.WordWrap = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(149, 34)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(66, 16)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Tờ bản đồ"
        '
        'txtSToCN
        '
        Me.txtSToCN.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSToCN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSToCN.Location = New System.Drawing.Point(221, 31)
        Me.txtSToCN.Name = "txtSToCN"
        Me.txtSToCN.Size = New System.Drawing.Size(58, 23)
        Me.txtSToCN.TabIndex = 3
        Me.txtSToCN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtSToCN.WordWrap = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 34)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(81, 16)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Số thửa (F1)"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(379, 474)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(123, 34)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "Đóng Lại"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'grpSearch
        '
        Me.grpSearch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpSearch.Controls.Add(Me.btnTimMaHS)
        Me.grpSearch.Controls.Add(Me.Label4)
        Me.grpSearch.Controls.Add(Me.txtMaHS_Srch)
        Me.grpSearch.Controls.Add(Me.lstDSHoSo)
        Me.grpSearch.Controls.Add(Me.btnTimToThua)
        Me.grpSearch.Controls.Add(Me.Label3)
        Me.grpSearch.Controls.Add(Me.txtSoThua)
        Me.grpSearch.Controls.Add(Me.Label2)
        Me.grpSearch.Controls.Add(Me.txtSoTo)
        Me.grpSearch.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSearch.Location = New System.Drawing.Point(6, 17)
        Me.grpSearch.Name = "grpSearch"
        Me.grpSearch.Size = New System.Drawing.Size(503, 121)
        Me.grpSearch.TabIndex = 1
        Me.grpSearch.TabStop = False
        '
        'btnTimMaHS
        '
        Me.btnTimMaHS.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTimMaHS.Location = New System.Drawing.Point(149, 77)
        Me.btnTimMaHS.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnTimMaHS.Name = "btnTimMaHS"
        Me.btnTimMaHS.Size = New System.Drawing.Size(131, 31)
        Me.btnTimMaHS.TabIndex = 7
        Me.btnTimMaHS.Text = "Tìm Theo Mã HS"
        Me.btnTimMaHS.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(182, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 16)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Mã hồ sơ"
        '
        'txtMaHS_Srch
        '
        Me.txtMaHS_Srch.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaHS_Srch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtMaHS_Srch.Location = New System.Drawing.Point(157, 47)
        Me.txtMaHS_Srch.Name = "txtMaHS_Srch"
        Me.txtMaHS_Srch.Size = New System.Drawing.Size(115, 23)
        Me.txtMaHS_Srch.TabIndex = 6
        Me.txtMaHS_Srch.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtMaHS_Srch.WordWrap = False
        '
        'lstDSHoSo
        '
        Me.lstDSHoSo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstDSHoSo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstDSHoSo.FormattingEnabled = True
        Me.lstDSHoSo.ItemHeight = 16
        Me.lstDSHoSo.Location = New System.Drawing.Point(286, 13)
        Me.lstDSHoSo.Name = "lstDSHoSo"
        Me.lstDSHoSo.ScrollAlwaysVisible = True
        Me.lstDSHoSo.Size = New System.Drawing.Size(211, 100)
        Me.lstDSHoSo.TabIndex = 8
        '
        'btnTimToThua
        '
        Me.btnTimToThua.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTimToThua.Location = New System.Drawing.Point(13, 77)
        Me.btnTimToThua.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnTimToThua.Name = "btnTimToThua"
        Me.btnTimToThua.Size = New System.Drawing.Size(115, 31)
        Me.btnTimToThua.TabIndex = 4
        Me.btnTimToThua.Text = "Tìm Theo Thửa"
        Me.btnTimToThua.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(5, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 16)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Số thửa"
        '
        'txtSoThua
        '
        Me.txtSoThua.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSoThua.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSoThua.Location = New System.Drawing.Point(76, 20)
        Me.txtSoThua.Name = "txtSoThua"
        Me.txtSoThua.Size = New System.Drawing.Size(58, 23)
        Me.txtSoThua.TabIndex = 1
        Me.txtSoThua.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtSoThua.WordWrap = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(5, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Tờ bản đồ"
        '
        'txtSoTo
        '
        Me.txtSoTo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSoTo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSoTo.Location = New System.Drawing.Point(76, 47)
        Me.txtSoTo.Name = "txtSoTo"
        Me.txtSoTo.Size = New System.Drawing.Size(58, 23)
        Me.txtSoTo.TabIndex = 3
        Me.txtSoTo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtSoTo.WordWrap = False
        '
        'btnScan
        '
        Me.btnScan.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnScan.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnScan.Location = New System.Drawing.Point(232, 474)
        Me.btnScan.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnScan.Name = "btnScan"
        Me.btnScan.Size = New System.Drawing.Size(129, 34)
        Me.btnScan.TabIndex = 4
        Me.btnScan.Text = "Quét Hồ Sơ Mới"
        Me.btnScan.UseVisualStyleBackColor = True
        '
        'btnNote
        '
        Me.btnNote.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNote.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNote.Location = New System.Drawing.Point(11, 474)
        Me.btnNote.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnNote.Name = "btnNote"
        Me.btnNote.Size = New System.Drawing.Size(66, 34)
        Me.btnNote.TabIndex = 6
        Me.btnNote.TabStop = False
        Me.btnNote.Text = "Lưu Ý"
        Me.btnNote.UseVisualStyleBackColor = True
        '
        'grpThuNho
        '
        Me.grpThuNho.Controls.Add(Me.txtMaHS_Srch_cp)
        Me.grpThuNho.Controls.Add(Me.Label10)
        Me.grpThuNho.Controls.Add(Me.Label9)
        Me.grpThuNho.Controls.Add(Me.txtSoTo_cp)
        Me.grpThuNho.Controls.Add(Me.Label8)
        Me.grpThuNho.Controls.Add(Me.txtSoThua_cp)
        Me.grpThuNho.Controls.Add(Me.btnFullMode)
        Me.grpThuNho.Controls.Add(Me.btnImageNext)
        Me.grpThuNho.Controls.Add(Me.btnImagePrev)
        Me.grpThuNho.Controls.Add(Me.cmbDSFiles)
        Me.grpThuNho.Controls.Add(Me.cmbDSHoSo)
        Me.grpThuNho.Location = New System.Drawing.Point(5, 320)
        Me.grpThuNho.Name = "grpThuNho"
        Me.grpThuNho.Size = New System.Drawing.Size(521, 70)
        Me.grpThuNho.TabIndex = 7
        Me.grpThuNho.TabStop = False
        Me.grpThuNho.Visible = False
        '
        'txtMaHS_Srch_cp
        '
        Me.txtMaHS_Srch_cp.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaHS_Srch_cp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtMaHS_Srch_cp.Location = New System.Drawing.Point(300, 12)
        Me.txtMaHS_Srch_cp.Name = "txtMaHS_Srch_cp"
        Me.txtMaHS_Srch_cp.Size = New System.Drawing.Size(115, 23)
        Me.txtMaHS_Srch_cp.TabIndex = 5
        Me.txtMaHS_Srch_cp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtMaHS_Srch_cp.WordWrap = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(237, 15)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(60, 16)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Mã hồ sơ"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(128, 15)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(43, 16)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Tờ BĐ"
        '
        'txtSoTo_cp
        '
        Me.txtSoTo_cp.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSoTo_cp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSoTo_cp.Location = New System.Drawing.Point(172, 12)
        Me.txtSoTo_cp.Name = "txtSoTo_cp"
        Me.txtSoTo_cp.Size = New System.Drawing.Size(58, 23)
        Me.txtSoTo_cp.TabIndex = 3
        Me.txtSoTo_cp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtSoTo_cp.WordWrap = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(8, 15)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 16)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Số thửa"
        '
        'txtSoThua_cp
        '
        Me.txtSoThua_cp.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSoThua_cp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSoThua_cp.Location = New System.Drawing.Point(61, 12)
        Me.txtSoThua_cp.Name = "txtSoThua_cp"
        Me.txtSoThua_cp.Size = New System.Drawing.Size(58, 23)
        Me.txtSoThua_cp.TabIndex = 1
        Me.txtSoThua_cp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtSoThua_cp.WordWrap = False
        '
        'btnFullMode
        '
        Me.btnFullMode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFullMode.Location = New System.Drawing.Point(483, 39)
        Me.btnFullMode.Name = "btnFullMode"
        Me.btnFullMode.Size = New System.Drawing.Size(34, 26)
        Me.btnFullMode.TabIndex = 10
        Me.btnFullMode.Text = "X"
        Me.btnFullMode.UseVisualStyleBackColor = True
        '
        'btnImageNext
        '
        Me.btnImageNext.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImageNext.Location = New System.Drawing.Point(443, 39)
        Me.btnImageNext.Name = "btnImageNext"
        Me.btnImageNext.Size = New System.Drawing.Size(34, 26)
        Me.btnImageNext.TabIndex = 9
        Me.btnImageNext.Text = ">>"
        Me.btnImageNext.UseVisualStyleBackColor = True
        '
        'btnImagePrev
        '
        Me.btnImagePrev.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImagePrev.Location = New System.Drawing.Point(403, 39)
        Me.btnImagePrev.Name = "btnImagePrev"
        Me.btnImagePrev.Size = New System.Drawing.Size(34, 26)
        Me.btnImagePrev.TabIndex = 8
        Me.btnImagePrev.Text = "<<"
        Me.btnImagePrev.UseVisualStyleBackColor = True
        '
        'cmbDSFiles
        '
        Me.cmbDSFiles.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDSFiles.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDSFiles.FormattingEnabled = True
        Me.cmbDSFiles.Location = New System.Drawing.Point(143, 41)
        Me.cmbDSFiles.Name = "cmbDSFiles"
        Me.cmbDSFiles.Size = New System.Drawing.Size(254, 24)
        Me.cmbDSFiles.TabIndex = 7
        '
        'cmbDSHoSo
        '
        Me.cmbDSHoSo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDSHoSo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDSHoSo.FormattingEnabled = True
        Me.cmbDSHoSo.Location = New System.Drawing.Point(5, 41)
        Me.cmbDSHoSo.Name = "cmbDSHoSo"
        Me.cmbDSHoSo.Size = New System.Drawing.Size(132, 24)
        Me.cmbDSHoSo.TabIndex = 6
        '
        'chkTimHoSo
        '
        Me.chkTimHoSo.AutoSize = True
        Me.chkTimHoSo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTimHoSo.Location = New System.Drawing.Point(9, 3)
        Me.chkTimHoSo.Name = "chkTimHoSo"
        Me.chkTimHoSo.Size = New System.Drawing.Size(154, 20)
        Me.chkTimHoSo.TabIndex = 0
        Me.chkTimHoSo.Text = "Hiện bảng tìm hồ sơ"
        Me.chkTimHoSo.UseVisualStyleBackColor = True
        '
        'btnCompactMode
        '
        Me.btnCompactMode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCompactMode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCompactMode.Location = New System.Drawing.Point(442, 0)
        Me.btnCompactMode.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnCompactMode.Name = "btnCompactMode"
        Me.btnCompactMode.Size = New System.Drawing.Size(68, 25)
        Me.btnCompactMode.TabIndex = 5
        Me.btnCompactMode.TabStop = False
        Me.btnCompactMode.Text = "Thu Gọn"
        Me.btnCompactMode.UseVisualStyleBackColor = True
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
        Me.STT.HeaderText = "#"
        Me.STT.Name = "STT"
        Me.STT.ReadOnly = True
        Me.STT.Width = 30
        '
        'TenFile
        '
        Me.TenFile.HeaderText = "Tên File"
        Me.TenFile.Name = "TenFile"
        Me.TenFile.ReadOnly = True
        Me.TenFile.Width = 220
        '
        'Ban
        '
        Me.Ban.HeaderText = "Bản số"
        Me.Ban.Name = "Ban"
        Me.Ban.ReadOnly = True
        Me.Ban.Width = 60
        '
        'TRANG
        '
        Me.TRANG.HeaderText = "Trang số"
        Me.TRANG.Name = "TRANG"
        Me.TRANG.ReadOnly = True
        Me.TRANG.Width = 70
        '
        'LoaiGiayTo
        '
        Me.LoaiGiayTo.HeaderText = "Loại giấy tờ"
        Me.LoaiGiayTo.Name = "LoaiGiayTo"
        Me.LoaiGiayTo.ReadOnly = True
        Me.LoaiGiayTo.Width = 80
        '
        'FullPath
        '
        Me.FullPath.HeaderText = "Full Path"
        Me.FullPath.Name = "FullPath"
        Me.FullPath.ReadOnly = True
        Me.FullPath.Visible = False
        Me.FullPath.Width = 260
        '
        'GocXoay
        '
        Me.GocXoay.HeaderText = "Góc Xoay"
        Me.GocXoay.Name = "GocXoay"
        Me.GocXoay.ReadOnly = True
        Me.GocXoay.Visible = False
        '
        'frmQLHoSo_Scan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(514, 514)
        Me.Controls.Add(Me.chkTimHoSo)
        Me.Controls.Add(Me.btnCompactMode)
        Me.Controls.Add(Me.grpThuNho)
        Me.Controls.Add(Me.btnNote)
        Me.Controls.Add(Me.btnScan)
        Me.Controls.Add(Me.grpView)
        Me.Controls.Add(Me.grpSearch)
        Me.Controls.Add(Me.btnClose)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(420, 300)
        Me.Name = "frmQLHoSo_Scan"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Xem Ảnh Quét Từ Hồ Sơ Lưu"
        CType(Me.gridDSFile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpView.ResumeLayout(False)
        Me.grpView.PerformLayout()
        Me.Panel_CapNhat.ResumeLayout(False)
        Me.Panel_CapNhat.PerformLayout()
        Me.grpSearch.ResumeLayout(False)
        Me.grpSearch.PerformLayout()
        Me.grpThuNho.ResumeLayout(False)
        Me.grpThuNho.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gridDSFile As System.Windows.Forms.DataGridView
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtMaHSScan As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grpView As System.Windows.Forms.GroupBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents grpSearch As System.Windows.Forms.GroupBox
    Friend WithEvents btnTimMaHS As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtMaHS_Srch As System.Windows.Forms.TextBox
    Friend WithEvents lstDSHoSo As System.Windows.Forms.ListBox
    Friend WithEvents btnTimToThua As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSoThua As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSoTo As System.Windows.Forms.TextBox
    Friend WithEvents btnScan As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtDSThua As System.Windows.Forms.TextBox
    Friend WithEvents btnCapNhat As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtSThuaCN As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtSToCN As System.Windows.Forms.TextBox
    Friend WithEvents Panel_CapNhat As System.Windows.Forms.Panel
    Friend WithEvents btnLoaiBo As System.Windows.Forms.Button
    Friend WithEvents btnNote As System.Windows.Forms.Button
    Friend WithEvents grpThuNho As System.Windows.Forms.GroupBox
    Friend WithEvents btnFullMode As System.Windows.Forms.Button
    Friend WithEvents btnImageNext As System.Windows.Forms.Button
    Friend WithEvents btnImagePrev As System.Windows.Forms.Button
    Friend WithEvents cmbDSFiles As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDSHoSo As System.Windows.Forms.ComboBox
    Friend WithEvents chkTimHoSo As System.Windows.Forms.CheckBox
    Friend WithEvents btnCompactMode As System.Windows.Forms.Button
    Friend WithEvents txtMaHS_Srch_cp As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtSoTo_cp As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtSoThua_cp As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtNgayLap As System.Windows.Forms.MaskedTextBox
    Friend WithEvents btnCN_NgayLap As System.Windows.Forms.Button
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents STT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TenFile As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ban As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TRANG As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LoaiGiayTo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FullPath As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GocXoay As System.Windows.Forms.DataGridViewTextBoxColumn
End Class

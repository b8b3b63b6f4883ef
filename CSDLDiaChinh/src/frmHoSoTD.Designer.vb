<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHoSoTD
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

    Friend WithEvents grpThuaDat As System.Windows.Forms.GroupBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents grpGCNcu As System.Windows.Forms.GroupBox
    Friend WithEvents txtSoTo As System.Windows.Forms.TextBox
    Friend WithEvents grpMDSD01 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtThoiHan01 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtDienTich01 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblDienTich As System.Windows.Forms.Label
    Friend WithEvents txtTongDT As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSoThua As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents radSHCaNhan As System.Windows.Forms.RadioButton
    Friend WithEvents radSHGiaDinh As System.Windows.Forms.RadioButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtChiTietMDSD As System.Windows.Forms.TextBox
    Friend WithEvents cmbLoaiDat01 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNguonGoc01 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtGCNcu_NgayKy As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtGCNcu_SoVS As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtGCNcu_SoPH As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtGCNcu_LoaiDat As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtGCNcu_DienTich As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtGCNcu_SoTo As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtGCNcu_SoThua As System.Windows.Forms.TextBox
    Friend WithEvents grpMDSD02 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbNguonGoc02 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLoaiDat02 As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtThoiHan02 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtDienTich02 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents grpGCN As System.Windows.Forms.GroupBox
    Friend WithEvents cmbXuDong As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents btnShowQLXD As System.Windows.Forms.Button
    Friend WithEvents grpQLXuDong As System.Windows.Forms.GroupBox
    Friend WithEvents btnQLXD_Add As System.Windows.Forms.Button
    Friend WithEvents txtQLXD_Ten As System.Windows.Forms.TextBox
    Friend WithEvents btn_QLXD_Close As System.Windows.Forms.Button
    Friend WithEvents btn_QLXD_Del As System.Windows.Forms.Button
    Friend WithEvents lstQLXD_List As System.Windows.Forms.ListBox
    Friend WithEvents grpChuSD As System.Windows.Forms.GroupBox
    Friend WithEvents btnChuSD_Down As System.Windows.Forms.Button
    Friend WithEvents btnChuSD_Update As System.Windows.Forms.Button
    Friend WithEvents btnChuSD_UP As System.Windows.Forms.Button
    Friend WithEvents btnChuSD_Del As System.Windows.Forms.Button
    Friend WithEvents btnChuSD_Add As System.Windows.Forms.Button
    Friend WithEvents gridDSChuSD As System.Windows.Forms.DataGridView
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents grpTTQL As System.Windows.Forms.GroupBox
    Friend WithEvents txtNgayKKDK As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtMaVach As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtGCN_NgayKy As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtGCN_SoVaoSo As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtGCN_Seri As System.Windows.Forms.TextBox
    Friend WithEvents chkNhapTiepHS As System.Windows.Forms.CheckBox
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents STT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TENCHU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DienThoai As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NGAYSINH As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CMND As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DIACHI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtGCNcu_ThoCu As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnTMPUpdate As System.Windows.Forms.Button
    Friend WithEvents cmbDSThuaEdited As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtLyDoBD As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents chkIndon As System.Windows.Forms.CheckBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuDonKKDK As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInCapMoi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInCapDoi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInBienDong As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPhapLy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents grpXetDuyet As System.Windows.Forms.GroupBox
    Friend WithEvents cmbXetDuyet_KQ As System.Windows.Forms.ComboBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtXetDuyet_YKien As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtGhiChu As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents mnuInGCN As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnXemHSScan As System.Windows.Forms.Button
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents mnuQuetHoSo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuQLHS_Scan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmbMaHSScan As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtGCN_QD As System.Windows.Forms.TextBox
    Friend WithEvents mnuDienTichBD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkTaiSanRieng As System.Windows.Forms.CheckBox
    Friend WithEvents txtDienTich03 As System.Windows.Forms.TextBox
    Friend WithEvents chkVuotHD As System.Windows.Forms.CheckBox
End Class

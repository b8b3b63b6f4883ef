' Loads map attributes for a parcel from RANH_THUA_VG and keeps a grid of HS_NHAN_KHAU records
' (column 0 ID, column 1 running number, columns 2–6 details). It saves the form into HS_THUADAT,
' or HS_THUADAT_TAM, and links that record back to the RANH_THUA_Vg row. Every grid edit ends in
' AutoChuSD_RowNumber, which renumbers the rows and drops any row whose ID is gone. Saving runs
' btnUpdate_Click or btnDelete_Click, then Update_Hoso, then FieldsUpdate_HS_KKDK, and
' ClearFormData on success. current_HSGOC_ID, current_HSTAM_ID, RanhThua_ID and objDAO_DB are
' shared across these steps. Option Compare Text makes the string comparisons below
' case-insensitive.
Option Compare Text
Imports CSDLDiaChinh.modDatabase
Partial Public Class frmHoSoTD
    Inherits System.Windows.Forms.Form

    Private Sub Load_TT_BanDo(ByVal RanhID As Integer, Optional ByVal OnlyDienTich As Boolean = False)
        Dim DbRS As DAO.Recordset
        Dim i As Integer
        Dim Tmp As String
        DbRS = objDAO_DB.OpenRecordset("SELECT MUC_DICH_SD, DIEN_TICH_BD, XU_DONG  FROM RANH_THUA_VG WHERE ID=" & RanhID.ToString, DAO.RecordsetTypeEnum.dbOpenDynaset)
        ' EOF or BOF being False means at least one row matched. MoveLast then MoveFirst populates
        ' the dynaset before the first row is read.
        If DbRS.EOF = False Or DbRS.BOF = False Then
            DbRS.MoveLast()
            DbRS.MoveFirst()
            ' 0.0 is the fallback passed to FVal. "#0.0" keeps one decimal, so 12.34 shows as
            ' "12.3" and 0.04 as "0.0".
            txtTongDT.Text = CDbl(FVal(DbRS.Fields("DIEN_TICH_BD"), 0.0)).ToString("#0.0")
            txtTongDT.ReadOnly = True
            txtTongDT.ForeColor = Color.Black

            Try
                ' The second area is the total minus the first, so 250.0 − 200 gives "50.0". A
                ' blank or non-numeric first area makes CDbl throw, and the box is then cleared.
                txtDienTich02.Text = (CDbl(txtTongDT.Text) - CDbl(txtDienTich01.Text)).ToString("0.0")
            Catch ex As Exception
                txtDienTich02.Text = ""
            End Try


            If OnlyDienTich = False Then
                Tmp = FVal(DbRS.Fields("MUC_DICH_SD"), "xxx")
                ' Spaces are removed so "ODT + CLN" becomes "ODT+CLN". i is then 3, and each combo
                ' gets the part on its side of the '+'. A value starting with '+' (i = 0) falls to
                ' the single-value branch.
                Tmp = Tmp.Trim.Replace(" ", "")
                i = Tmp.IndexOf("+"c)
                If i > 0 Then
                    Me.cmbLoaiDat01.SelectedIndex = Me.cmbLoaiDat01.FindString(Tmp.Substring(0, i))
                    Me.cmbLoaiDat02.SelectedIndex = Me.cmbLoaiDat02.FindString(Tmp.Substring(i + 1))
                Else
                    Me.cmbLoaiDat01.SelectedIndex = Me.cmbLoaiDat01.FindString(Tmp)
                    ' With no second code, index 0 is chosen. Saving treats index 0 as "no second
                    ' group" (SelectedIndex > 0 checks).
                    Me.cmbLoaiDat02.SelectedIndex = 0
                End If
                ' FindString returns -1 when no item starts with the text, which leaves the combo
                ' unselected.
                cmbXuDong.SelectedIndex = cmbXuDong.FindString(FVal(DbRS.Fields("XU_DONG"), "xxx"))
            End If
        End If
        DbRS.Close()
    End Sub
    Private Sub ClearFormData(ByVal XoaToThua As Boolean)
        ' With both IDs at -1, the next save finds no existing row and takes the AddNew path.
        current_HSGOC_ID = -1
        current_HSTAM_ID = -1

        If XoaToThua = True Then
            Me.txtSoTo.Text = "" : Me.txtSoThua.Text = ""
            Me.txtSoThua.Focus()
        End If

        Me.txtTongDT.Text = ""
        Me.cmbXuDong.SelectedIndex = -1
        Me.txtDienTich03.Text = ""
        Me.chkVuotHD.Checked = False
        Me.cmbLoaiDat01.SelectedIndex = -1
        Me.txtDienTich01.Text = ""
        Me.txtThoiHan01.Text = ""
        Me.cmbNguonGoc01.SelectedIndex = -1
        Me.cmbLoaiDat02.SelectedIndex = -1
        Me.txtDienTich02.Text = ""
        Me.txtThoiHan02.Text = ""
        Me.cmbNguonGoc02.SelectedIndex = -1
        Me.radSHGiaDinh.Checked = True : Me.radSHCaNhan.Checked = Not (Me.radSHGiaDinh.Checked)
        Me.txtChiTietMDSD.Text = ""
        Me.txtNgayKKDK.Text = ""
        Me.txtMaVach.Text = ""
        Me.cmbMaHSScan.Text = ""
        Me.txtGCN_Seri.Text = ""
        Me.txtGCN_SoVaoSo.Text = ""
        Me.txtGCN_NgayKy.Text = ""
        Me.txtGCN_QD.Text = ""
        ' While chkNhapTiepHS is checked, the grid survives the reset so the same list carries
        ' into the next record.
        If Me.chkNhapTiepHS.Checked = False Then Me.gridDSChuSD.Rows.Clear()

        Me.chkTaiSanRieng.Checked = False
        Me.txtTongDT.ReadOnly = True
        Me.txtTongDT.ForeColor = Color.Black
        Me.txtTongDT.BackColor = SystemColors.Control

        Me.txtGCNcu_SoTo.Text = ""
        Me.txtGCNcu_SoThua.Text = ""
        Me.txtGCNcu_LoaiDat.Text = ""
        Me.txtGCNcu_DienTich.Text = ""
        Me.txtGCNcu_ThoCu.Text = ""
        Me.txtGCNcu_SoPH.Text = ""
        Me.txtGCNcu_SoVS.Text = ""
        Me.txtGCNcu_NgayKy.Text = ""

        Me.txtLyDoBD.Text = ""
        Me.txtGhiChu.Text = ""

        Me.txtXetDuyet_YKien.Text = ""
        ' The review combo resets to its first item, not to no selection.
        Me.cmbXetDuyet_KQ.SelectedIndex = 0

        Me.ErrorProvider1.Clear()
        Me.lblStatus.Text = "Nhập Số tờ, Số thửa để nạp dữ liệu từ CSDL"
        Me.lblStatus.ForeColor = Color.Black
        Me.btnDelete.Enabled = False
        Me.btnUpdate.Enabled = False
        Me.btnTMPUpdate.Enabled = False
    End Sub

    ''' <summary>
    ''' ID01 and ID02 fill the first two rows. IDKhac is read only when ID02 &gt; 0, matching
    ''' FieldsUpdate_HS_KKDK, which writes ID_CHUSD_KHAC only when the grid has more than one row.
    ''' </summary>
    Private Sub Load_ChuSD(ByVal ID01 As Integer, ByVal ID02 As Integer, ByVal IDKhac As String)
        Dim i As Integer
        Dim strArray() As String

        gridDSChuSD.Rows.Clear()
        If ID01 > 0 Then Load_01ChuSD(ID01)
        If ID02 > 0 Then
            Load_01ChuSD(ID02)

            'Chu SD khác
            If IDKhac <> "" Then
                ' A stored list such as ",15,16," splits into "", "15", "16", "". IsNumeric skips
                ' the empty pieces.
                strArray = IDKhac.Split(","c)
                For i = LBound(strArray) To UBound(strArray)
                    If IsNumeric(strArray(i)) Then Load_01ChuSD(CInt(strArray(i)))
                Next
            End If
        End If

        AutoChuSD_RowNumber()
    End Sub
    ''' <summary>
    ''' atRow &gt;= 0 inserts at that position so an edited row keeps its place; otherwise the row
    ''' is appended. IDs of zero or less are ignored.
    ''' </summary>
    Private Sub Load_01ChuSD(ByVal ID As Integer, Optional ByVal atRow As Integer = -1)
        Dim i As Integer
        Dim DbRS As DAO.Recordset
        ' One slot per grid column. s(1) stays empty because AutoChuSD_RowNumber fills in the
        ' number.
        Dim s(gridDSChuSD.ColumnCount - 1) As String
        If ID <= 0 Then Exit Sub

        ' An ID already in the grid is refused with a message, so each ID appears at most once.
        For i = 0 To gridDSChuSD.Rows.Count - 1
            If ID = CInt(gridDSChuSD.Rows(i).Cells(0).Value) Then
                MsgBox("Chủ sử dụng đã có trong bảng danh sách.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        Next

        DbRS = objDAO_DB.OpenRecordset("SELECT * FROM HS_NHAN_KHAU WHERE ID=" & ID.ToString, DAO.RecordsetTypeEnum.dbOpenDynaset)
        If DbRS.EOF = False Or DbRS.BOF = False Then
            DbRS.MoveLast()
            DbRS.MoveFirst()

            'ID, HoTen, DienThoai, NgaySinh, CMND, DiaChi
            s(0) = CStr(DbRS.Fields("ID").Value)
            s(2) = FVal(DbRS.Fields("HoTen"))
            s(3) = FVal(DbRS.Fields("DienThoai"))
            s(4) = FVal(DbRS.Fields("NgaySinh"))
            s(5) = FVal(DbRS.Fields("CMND"))
            ' Column 6 is built by DiaChi_NhanKhau from the whole current row.
            s(6) = DiaChi_NhanKhau(DbRS)

            If atRow >= 0 Then
                gridDSChuSD.Rows.Insert(atRow, s)
            Else
                gridDSChuSD.Rows.Add(s)
            End If


        End If
        DbRS.Close()
    End Sub
    ''' <summary>
    ''' Looks up each grid ID in the full HS_NHAN_KHAU table with FindFirst. Found rows are numbered
    ''' 1, 2, 3… in grid order; missing ones are removed. Grid IDs 5, 9 and 12, with 9 no longer in
    ''' the table, end as 5 → "1" and 12 → "2", and row 9 is dropped.
    ''' </summary>
    Private Sub AutoChuSD_RowNumber()
        Dim i As Integer = 1
        Dim DbRS As DAO.Recordset
        Dim gridRow As DataGridViewRow
        Dim removeRows As New System.Collections.Generic.List(Of DataGridViewRow)
        DbRS = objDAO_DB.OpenRecordset("SELECT * FROM HS_NHAN_KHAU", DAO.RecordsetTypeEnum.dbOpenDynaset)
        If DbRS.EOF = False Or DbRS.BOF = False Then
            DbRS.MoveLast()
            DbRS.MoveFirst()
        End If
        For Each gridRow In gridDSChuSD.Rows
            'Ko phai dong cuoi cung
            If gridRow.IsNewRow = False Then
                DbRS.FindFirst("ID=" & gridRow.Cells(0).Value)
                If DbRS.NoMatch Then
                    removeRows.Add(gridRow)
                Else
                    gridRow.Cells(1).Value = i.ToString
                    i = i + 1
                End If
            End If
        Next
        ' Rows are removed only after the loop, since removing them while enumerating Rows would
        ' break the For Each.
        For Each gridRow In removeRows
            gridDSChuSD.Rows.Remove(gridRow)
        Next
        DbRS.Close()
    End Sub

    Private Sub btnChuSD_Update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChuSD_Update.Click
        If gridDSChuSD.CurrentRow Is Nothing Then Exit Sub

        Dim frm As New frmChuSD
        ' The index is kept so the edited record can be put back at the same position.
        Dim atRow As Integer = gridDSChuSD.CurrentRow.Index

        frm.CHU_ID = CInt(gridDSChuSD.CurrentRow.Cells(0).Value)
        frm.ShowDialog()

        If frm.CHU_ID > 0 Then
            ' The old row must go first: Load_01ChuSD refuses an ID that is already in the grid,
            ' and the dialog may return the same ID. If the dialog leaves CHU_ID at zero or below,
            ' the row stays as it was.
            gridDSChuSD.Rows.RemoveAt(atRow)
            Load_01ChuSD(frm.CHU_ID, atRow)

            gridDSChuSD.CurrentCell = gridDSChuSD.Item(2, atRow)
        End If
        frm.Dispose()
        AutoChuSD_RowNumber()
    End Sub

    Private Sub gridDSChuSD_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridDSChuSD.CellDoubleClick
        ' Double-clicking a cell runs the same edit path; the handler does not use its arguments.
        btnChuSD_Update_Click(Nothing, Nothing)
    End Sub

    Private Sub btnChuSD_Del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChuSD_Del.Click
        If gridDSChuSD.CurrentRow Is Nothing Then Exit Sub
        gridDSChuSD.Rows.Remove(gridDSChuSD.CurrentRow)
        AutoChuSD_RowNumber()
    End Sub

    Private Sub btn_ChuSD_Add_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChuSD_Add.Click
        Dim frm As New frmChuSD
        ' A CHU_ID of -1 opens the dialog for a new record. A positive ID set by the dialog is
        ' then appended.
        frm.CHU_ID = -1 'Bat dau nhap thong tin chu SD moi
        frm.ShowDialog()
        If frm.CHU_ID > 0 Then
            Load_01ChuSD(frm.CHU_ID)
        End If
        frm.Dispose()
        AutoChuSD_RowNumber()
    End Sub

    Private Sub btnChuSD_Down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChuSD_Down.Click
        ChuSD_MoveRow(1)
    End Sub
    Private Sub btnChuSD_Up_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChuSD_UP.Click
        ChuSD_MoveRow(-1)
    End Sub
    Private Sub ChuSD_MoveRow(ByVal Delta As Integer)
        If gridDSChuSD.CurrentRow Is Nothing Then Exit Sub

        Dim CellIdx As Integer = gridDSChuSD.CurrentCell.RowIndex
        '-1 0 = -1; 3 -1 = 2; 3 +1 = 4 > nRows
        If (CellIdx + Delta) > -1 And (CellIdx + Delta) < gridDSChuSD.Rows.Count Then
            Dim CopyRow As DataGridViewRow
            CopyRow = gridDSChuSD.CurrentRow
            ' The same row object is removed and reinserted, so its cell values move with it.
            ' Focus then follows it to column 2.
            gridDSChuSD.Rows.Remove(CopyRow)
            gridDSChuSD.Rows.Insert(CellIdx + Delta, CopyRow)

            gridDSChuSD.CurrentCell = gridDSChuSD.Item(2, CellIdx + Delta)
            AutoChuSD_RowNumber()
        End If
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If current_HSGOC_ID <= 0 Then Exit Sub

        If MsgBox("Bạn có chắc xóa Hồ Sơ KKĐK hiện tại?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' After Load_HS_KKDK reloads the record, the save runs through the HS_THUADAT_TAM path.
        ' That path sets ID_HS_THUADAT on the RANH_THUA_Vg row to null.
        Load_HS_KKDK(current_HSGOC_ID, True)
        If Update_Hoso(False) Then
            ClearFormData(True)
            lblStatus.Text = "Hồ sơ đã được xóa thành công"
            lblStatus.ForeColor = Color.Black
        End If
    End Sub
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click, btnTMPUpdate.Click
        ' The same handler serves both buttons. btnUpdate saves to HS_THUADAT after validation;
        ' btnTMPUpdate saves to HS_THUADAT_TAM without it.
        If Update_Hoso(sender Is Me.btnUpdate) Then
            ClearFormData(True)
            lblStatus.Text = "Hồ sơ đã được cập nhật thành công"
            lblStatus.ForeColor = Color.Black
        End If
    End Sub
    ''' <summary>
    ''' Returns True only after both the record and the RANH_THUA_Vg row are written. Exit Function
    ''' paths return the default False without a message. Exceptions, including bad numbers in the
    ''' sheet or parcel boxes, are reported and return False.
    ''' </summary>
    Private Function Update_Hoso(ByVal isHS_GOC As Boolean) As Boolean
        Dim HS_ID As Integer
        Dim strTableHS As String
        Dim DbRS As DAO.Recordset
        Dim ChuSDChanged As Boolean
        Dim cSoToThua As clsSoTo_Thua
        Dim iDx As Integer

        If RanhThua_ID <= 0 Then Exit Function

        If isHS_GOC = True Then
            If KiemTra_DuLieu() = False Then Exit Function
        End If

        Try
            If isHS_GOC Then
                strTableHS = "HS_THUADAT"
                HS_ID = current_HSGOC_ID
                ' Both branches log with LOAI_BD_GOC; only the message text differs. The log call
                ' comes before any record is written.
                LOG_BIENDONG(RanhThua_ID, CInt(txtSoTo.Text), CInt(txtSoThua.Text), LOAI_BD.LOAI_BD_GOC, "Cập nhật HS-KKĐK-GỐC cho thửa " & txtSoThua.Text & "(" & txtSoTo.Text & ")")
            Else
                strTableHS = "HS_THUADAT_TAM"
                HS_ID = current_HSTAM_ID
                LOG_BIENDONG(RanhThua_ID, CInt(txtSoTo.Text), CInt(txtSoThua.Text), LOAI_BD.LOAI_BD_GOC, "Cập nhật HS-TẠM cho thửa " & txtSoThua.Text & "(" & txtSoTo.Text & ")")
            End If
            ' An existing ID is edited in place. Otherwise a new row is added, and its ID returned
            ' by FieldsUpdate_HS_KKDK becomes the link.
            DbRS = objDAO_DB.OpenRecordset("SELECT * FROM " & strTableHS & " WHERE ID=" & HS_ID.ToString, DAO.RecordsetTypeEnum.dbOpenDynaset)
            If DbRS.EOF = False Or DbRS.BOF = False Then
                DbRS.MoveLast()
                DbRS.MoveFirst()
                FieldsUpdate_HS_KKDK(DbRS, False, isHS_GOC)
            Else
                HS_ID = FieldsUpdate_HS_KKDK(DbRS, True, isHS_GOC)
            End If
            DbRS.Close()
            DbRS = Nothing

            'Kiem tra Chu SD co thay doi hay khong?
            ChuSDChanged = False
            DbRS = objDAO_DB.OpenRecordset("SELECT * FROM RANH_THUA_Vg WHERE ID=" & RanhThua_ID.ToString, DAO.RecordsetTypeEnum.dbOpenDynaset)
            ' The RANH_THUA_Vg row must exist; on an empty recordset MoveLast throws and the Catch
            ' reports it.
            DbRS.MoveLast()
            DbRS.MoveFirst()

            If gridDSChuSD.Rows.Count > 0 Then
                ' Only the first grid row's name is compared with TEN_CHU, case-insensitively
                ' under Option Compare Text.
                ChuSDChanged = (gridDSChuSD.Rows(0).Cells(2).Value <> FVal(DbRS.Fields("TEN_CHU")))
            End If

            ' Exactly one of the two link fields is set and the other is nulled, so the parcel
            ' points at either the HS_THUADAT record or the HS_THUADAT_TAM record.
            DbRS.Edit()
            If isHS_GOC Then
                DbRS.Fields("ID_HS_THUADAT").Value = HS_ID
                DbRS.Fields("ID_HS_THUADAT_TAM").Value = DBNull.Value
            Else
                DbRS.Fields("ID_HS_THUADAT").Value = DBNull.Value
                DbRS.Fields("ID_HS_THUADAT_TAM").Value = HS_ID
            End If

            ' Owner fields and XU_DONG are copied only when the grid has rows. A blank phone
            ' number leaves DIEN_THOAI untouched.
            If gridDSChuSD.Rows.Count > 0 Then
                If ChuSDChanged Then Set_DBField(DbRS.Fields("TEN_CHU"), gridDSChuSD.Rows(0).Cells(2).Value)

                Set_DBField(DbRS.Fields("DIACHI_CHU"), gridDSChuSD.Rows(0).Cells(6).Value)
                Set_DBField(DbRS.Fields("XU_DONG"), Me.cmbXuDong.Text)

                If gridDSChuSD.Rows(0).Cells(3).Value <> "" Then
                    Set_DBField(DbRS.Fields("DIEN_THOAI"), gridDSChuSD.Rows(0).Cells(3).Value)
                End If
            End If

            ' The first three characters of each combo form the code, joined with '+' as
            ' "ODT+CLN". This is the same form Load_TT_BanDo splits. Combo text shorter than three
            ' characters makes Substring throw.
            If (Me.grpMDSD02.Visible And Me.cmbLoaiDat02.SelectedIndex > 0) Then
                Set_DBField(DbRS.Fields("MUC_DICH_SD"), Me.cmbLoaiDat01.Text.Substring(0, 3) & "+" & Me.cmbLoaiDat02.Text.Substring(0, 3))
            Else
                Set_DBField(DbRS.Fields("MUC_DICH_SD"), Me.cmbLoaiDat01.Text.Substring(0, 3))
            End If

            DbRS.Update()
            ' CapNhat_ChuLanCan gets the stored Geometry only when the first name changed.
            If ChuSDChanged Then
                CapNhat_ChuLanCan(DbRS.Fields("Geometry").Value, False)
            End If
            DbRS.Close()
            DbRS = Nothing
            cSoToThua = New clsSoTo_Thua(txtSoTo.Text, txtSoThua.Text)
            ' Any earlier entry for this parcel is removed before it is inserted at the top, so
            ' the list holds each parcel once, most recent first.
            iDx = cmbDSThuaEdited.FindStringExact(cSoToThua.ToString)
            If iDx >= 0 Then
                cmbDSThuaEdited.Items.RemoveAt(iDx)
            End If
            cmbDSThuaEdited.Items.Insert(0, cSoToThua)
            cmbDSThuaEdited.SelectedIndex = -1
            If chkIndon.Checked Then
                ' If either old sheet or old parcel number is blank, In_DonCap_Moi runs; otherwise
                ' In_DonCap_Doi.
                If txtGCNcu_SoTo.Text = "" Or txtGCNcu_SoThua.Text = "" Then
                    'Don Cap Moi
                    Call In_DonCap_Moi()
                Else
                    'Don Cap Doi
                    Call In_DonCap_Doi()
                End If

            End If
            Return True
        Catch ex As Exception
            MsgBox("Đã có lỗi khi lưu dữ liệu!" & vbNewLine & "Có thể do dữ liệu sai kiểu, dữ liệu quá dài." & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Không Cập Nhật Được")
            ' The recordset may already be Nothing if the failure came after it was closed.
            If DbRS IsNot Nothing Then DbRS.Close()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Works on the recordset that Update_Hoso has opened and positioned. It starts an AddNew or an
    ''' Edit, writes every field, and commits with Update. It has no Try of its own, so conversion
    ''' errors reach Update_Hoso's Catch. Returns the row's ID.
    ''' </summary>
    Private Function FieldsUpdate_HS_KKDK(ByVal objRS As DAO.Recordset, ByVal AddNew As Boolean, ByVal is_HoSoGoc As Boolean) As Integer
        Dim i As Integer
        Dim DataHead As String

        If AddNew Then
            If Not (DBKey.Length > 20 And DBKey = RDBKey) Then
                objDAO_DB.Close()
            End If
            objRS.AddNew()
        Else
            objRS.Edit()
        End If

        objRS.Fields("SO_BDDC").Value = CInt(txtSoTo.Text)
        objRS.Fields("SO_THUA").Value = CInt(txtSoThua.Text)
        objRS.Fields("Tong_DT").Value = CDbl(txtTongDT.Text)
        Set_DBField(objRS.Fields("XU_DONG"), cmbXuDong.Text)

        ' DIEN_TICH_03 is stored only while chkVuotHD is checked, otherwise null.
        Set_DBField(objRS.Fields("DIEN_TICH_03"), IIf(chkVuotHD.Checked, txtDienTich03.Text, DBNull.Value))

        Set_DBField(objRS.Fields("MDSD_01"), cmbLoaiDat01.Text.Substring(0, 3))
        Set_DBField(objRS.Fields("DIEN_TICH_01"), txtDienTich01.Text)
        Set_DBField(objRS.Fields("THOI_HAN_01"), txtThoiHan01.Text)
        Set_DBField(objRS.Fields("NGUON_GOC_01"), cmbNguonGoc01.Text)

        ' Same condition as the MUC_DICH_SD write in Update_Hoso, so the second group is saved
        ' exactly when it also appears in that code. Otherwise all four fields are nulled.
        If (Me.grpMDSD02.Visible And Me.cmbLoaiDat02.SelectedIndex > 0) Then
            Set_DBField(objRS.Fields("MDSD_02"), cmbLoaiDat02.Text.Substring(0, 3))
            Set_DBField(objRS.Fields("DIEN_TICH_02"), txtDienTich02.Text)
            Set_DBField(objRS.Fields("THOI_HAN_02"), txtThoiHan02.Text)
            Set_DBField(objRS.Fields("NGUON_GOC_02"), cmbNguonGoc02.Text)
        Else
            objRS.Fields("MDSD_02").Value = DBNull.Value
            objRS.Fields("DIEN_TICH_02").Value = DBNull.Value
            objRS.Fields("THOI_HAN_02").Value = DBNull.Value
            objRS.Fields("NGUON_GOC_02").Value = DBNull.Value
        End If

        objRS.Fields("SH_HO_GD").Value = Me.radSHGiaDinh.Checked

        Set_DBField(objRS.Fields("CHI_TIET_MDSD"), txtChiTietMDSD.Text.Trim)
        Set_DBField(objRS.Fields("NGAY_KKDK"), txtNgayKKDK.Text.Trim)
        Set_DBField(objRS.Fields("MA_VACH"), txtMaVach.Text.Trim)

        Set_DBField(objRS.Fields("MaHS_SCAN"), cmbMaHSScan.Text.Trim)

        Set_DBField(objRS.Fields("GCN_SERI"), txtGCN_Seri.Text.Trim)
        Set_DBField(objRS.Fields("GCN_SO_VAO_SO"), txtGCN_SoVaoSo.Text.Trim)
        Set_DBField(objRS.Fields("GCN_NGAY_KY"), txtGCN_NgayKy.Text.Trim)
        Set_DBField(objRS.Fields("GCN_QUYET_DINH"), txtGCN_QD.Text.Trim)
        'Ghi Chu Lai Thong Tin Chu Su dung
        DataHead = ","
        ' Grid IDs 4, 8, 15 and 16 become ID_CHUSD_01 = 4, ID_CHUSD_02 = 8 and ID_CHUSD_KHAC =
        ' ",15,16,". With exactly two rows, DataHead stays "," and null is stored.
        If gridDSChuSD.Rows.Count > 0 Then
            objRS.Fields("ID_CHUSD_01").Value = CInt(gridDSChuSD.Rows.Item(0).Cells(0).Value)
            If gridDSChuSD.Rows.Count > 1 Then
                objRS.Fields("ID_CHUSD_02").Value = CInt(gridDSChuSD.Rows.Item(1).Cells(0).Value)

                'Luu Chu so dung khac
                For i = 2 To gridDSChuSD.Rows.Count - 1
                    DataHead = DataHead & gridDSChuSD.Rows(i).Cells(0).Value & ","
                Next
                If DataHead = "," Then
                    objRS.Fields("ID_CHUSD_KHAC").Value = DBNull.Value
                Else
                    objRS.Fields("ID_CHUSD_KHAC").Value = DataHead
                End If
            Else
                objRS.Fields("ID_CHUSD_02").Value = DBNull.Value
                objRS.Fields("ID_CHUSD_KHAC").Value = DBNull.Value
            End If
        Else
            objRS.Fields("ID_CHUSD_01").Value = DBNull.Value
            objRS.Fields("ID_CHUSD_02").Value = DBNull.Value
            objRS.Fields("ID_CHUSD_KHAC").Value = DBNull.Value
        End If

        Set_DBField(objRS.Fields("TAI_SAN_RIENG"), Me.chkTaiSanRieng.Checked)

        Set_DBField(objRS.Fields("GCNCU_SO_TO"), txtGCNcu_SoTo.Text.Trim)
        Set_DBField(objRS.Fields("GCNCU_SO_THUA"), txtGCNcu_SoThua.Text.Trim)
        Set_DBField(objRS.Fields("GCNCU_MDSD"), txtGCNcu_LoaiDat.Text.Trim)
        Set_DBField(objRS.Fields("GCNCU_DIENTICH"), txtGCNcu_DienTich.Text.Trim)
        Set_DBField(objRS.Fields("GCNCU_DT_THOCU"), txtGCNcu_ThoCu.Text.Trim)

        Set_DBField(objRS.Fields("GCNCU_GCN_SERI"), txtGCNcu_SoPH.Text.Trim)
        Set_DBField(objRS.Fields("GCNCU_SO_VAO_SO"), txtGCNcu_SoVS.Text.Trim)
        Set_DBField(objRS.Fields("GCNCU_NGAY_KY"), txtGCNcu_NgayKy.Text.Trim)
        Set_DBField(objRS.Fields("LY_DO_BD"), txtLyDoBD.Text.Trim)
        Set_DBField(objRS.Fields("GHI_CHU"), txtGhiChu.Text.Trim)

        ' Review result and remarks are written only for HS_THUADAT records.
        If is_HoSoGoc Then
            Set_DBField(objRS.Fields("KQ_XET_DUYET"), cmbXetDuyet_KQ.Text)
            Set_DBField(objRS.Fields("Y_KIEN_XET_DUYET"), txtXetDuyet_YKien.Text)
        End If

        ' The ID is read before Update is called.
        FieldsUpdate_HS_KKDK = objRS.Fields("ID").Value

        objRS.Update()

    End Function

End Class

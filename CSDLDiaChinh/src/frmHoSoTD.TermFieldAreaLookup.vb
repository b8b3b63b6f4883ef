' Handles the parcel lookup and data entry on the land registration form. A sheet and parcel
' number finds the parcel on the map layer and checks for an official record, a temporary record
' or none; the form and its buttons are filled from that. The outcome is kept in current_HSGOC_ID,
' current_HSTAM_ID and RanhThua_ID. Term and date boxes are normalised to day/month/year when the
' user leaves them. A panel edits the DS_XUDONG names through objXuDong_RS: the show button opens
' it, add and delete change it, and close copies it into cmbXuDong and closes it. Option Compare
' Text makes = and Select Case ignore case.
Option Compare Text
Imports CSDLDiaChinh.modDatabase
Imports CSDLDiaChinh.modCadastre
Imports CSDLDiaChinh.modDienTich
Imports CSDLDiaChinh.frmDKSdiaChinh_QLNV
Imports CSDLDiaChinh.frmDKSdiaChinh_frmQuet
Imports CSDLDiaChinh.frmDKSdiaChinh_PhapLyNhanh
Imports CSDLDiaChinh.modGeoDatabase
Imports CSDLDiaChinh.modUtility
Imports System.Drawing.Color

Partial Public Class frmHoSoTD
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs the text through Sua_ThoiHanSD first, so a bare year or a month/year becomes a full
    ''' day/month/year before it is checked. "Lâu dài" and empty text are accepted as they are. Any
    ''' other value must pass Sua_NgayThang, or the error icon stays on the box.
    ''' </summary>
    Private Sub txtThoiHan_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtThoiHan01.Leave, txtThoiHan02.Leave
        sender.text = Sua_ThoiHanSD(sender.text)
        If sender.text <> "Lâu dài" AndAlso sender.text <> "" Then
            If Not Sua_NgayThang(sender.text) Then
                ErrorProvider1.SetError(sender, "Ngày tháng không hợp lệ")
                Exit Sub
            End If
        End If
        ErrorProvider1.SetError(sender, "")
    End Sub

    Private Sub txtTongDT_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTongDT.DoubleClick
        EnableTongDT()
    End Sub

    Private Sub txtTongDT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTongDT.KeyDown
        If e.KeyValue = Keys.F2 Then EnableTongDT()
    End Sub

    ''' <summary>
    ''' Asks for confirmation before unlocking the total area. The red text marks an area that
    ''' differs from the map. Load_HS_KKDK sets the box back to read-only and black.
    ''' </summary>
    Private Sub EnableTongDT()
        If MsgBox("Bạn có chắc là muốn KKĐK thửa đất với" & vbCrLf & "diện tích KHÁC với diện tích trên bản đồ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = vbYes Then
            txtTongDT.ReadOnly = False
            txtTongDT.ForeColor = Color.Red
        End If
    End Sub
    ''' <summary>
    ''' Shared handler for four check boxes: a checked box shows blue text, an unchecked one the
    ''' normal window text colour.
    ''' </summary>
    Private Sub CheckBox_Color(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkNhapTiepHS.CheckedChanged, chkTaiSanRieng.CheckedChanged, chkVuotHD.CheckedChanged, chkIndon.CheckedChanged
        sender.ForeColor = IIf(sender.checked, Blue, SystemColors.WindowText)
    End Sub
    ''' <summary>
    ''' Expands a term of use into a full date. "lau dai" in any case becomes "Lâu dài", and a bare
    ''' number is read as a year ending on 31/12. A month/year becomes the last day of that month,
    ''' so "2/2024" gives "29/02/2024" and "4/2030" gives "30/04/2030". Other text comes back
    ''' trimmed but otherwise unchanged: text with no slash that is not a number, text with two
    ''' slashes, a non-numeric year for February, or a month outside 01–12.
    ''' </summary>
    Private Function Sua_ThoiHanSD(ByVal TH As String) As String
        Dim strDuoi As String, strGiua As String, strDauTien As String, i As Integer
        TH = TH.Trim
        If TH = "lâu dài" Or TH = "lau dai" Then Return "Lâu dài"
        Dim i1 As Integer = TH.IndexOf("/"c)
        ' When there is no slash, i1 is -1 and this search starts at 0, so i2 is also -1.
        Dim i2 As Integer = TH.IndexOf("/"c, i1 + 1)
        If i1 < 0 Then
            If IsNumeric(TH) Then Return "31/12/" & TH
            Return TH ' Không tìm thấy dấu "/"
        End If
        If i2 > 0 Then Return TH ' Đã có 2 dấu "/" nên ko cần sửa
        strDuoi = TH.Substring(0, i1)
        ' Pads the month so "2/2024" matches the "02" case.
        If strDuoi.Length = 1 Then strDuoi = "0" & strDuoi
        strDauTien = TH.Substring(i1 + 1)
        Select Case strDuoi
            Case "01", "03", "05", "07", "08", "10", "12" : strGiua = "31"
            Case "04", "06", "09", "11" : strGiua = "30"
            Case "02"
                If Not IsNumeric(strDauTien) Then Return TH
                i = CLng(strDauTien)
                ' Leap-year rule: divisible by 4 and not by 100, or divisible by 400. So 2000
                ' gives 29 and 1900 gives 28.
                If strDauTien Mod 4 = 0 Then
                    If strDauTien Mod 100 <> 0 Or strDauTien Mod 400 = 0 Then
                        strGiua = "29"
                    Else
                        strGiua = "28"
                    End If
                Else
                    strGiua = "28"
                End If
            Case Else
                Return TH ' Sai giá trị tháng trong Tên gọi TH
        End Select
        Return strGiua & "/" & strDuoi & "/" & strDauTien
    End Function
    ''' <summary>
    ''' Checks a day/month/year string and, only when valid, rewrites Data through ByRef. The parts
    ''' are read as an invariant month/day/year date. At least two slashes are required. Data is
    ''' trimmed even when the check fails.
    ''' </summary>
    Private Function Sua_NgayThang(ByRef Data As String) As Boolean
        Dim strParts() As String
        Dim bIsDate As Boolean
        Data = Data.Trim
        Dim iNgay As Integer = Data.IndexOf("/"c)
        Dim iThang As Integer = Data.IndexOf("/"c, iNgay + 1)
        If iNgay < 0 Or iThang < 0 Then Return False
        strParts = Data.Split("/"c)
        ' Day and month are swapped for parsing. "5/3/24" becomes "3/5/24", which the invariant
        ' culture reads as month 3, day 5, so an impossible day such as 31/4 fails. Only the first
        ' three parts are used, so any text after a third slash is dropped from the rewritten
        ' value.
        bIsDate = Date.TryParse(strParts(1) & "/" & strParts(0) & "/" & strParts(2), System.Globalization.CultureInfo.InvariantCulture, System.Globalization.DateTimeStyles.None, Nothing)
        If bIsDate Then
            If strParts(0).Length < 2 Then strParts(0) = "0" & strParts(0)
            If strParts(1).Length < 2 Then strParts(1) = "0" & strParts(1)
            ' Two-digit years pivot at 50: "24" becomes 2024 and "65" becomes 1965. With the
            ' padding above, "5/3/24" ends up as "05/03/2024".
            If strParts(2).Length = 2 Then
                If CInt(strParts(2)) < 50 Then strParts(2) = "20" & strParts(2) Else strParts(2) = "19" & strParts(2)
            End If
            Data = strParts(0) & "/" & strParts(1) & "/" & strParts(2)
        End If
        Return bIsDate
    End Function
    ''' <summary>
    ''' Turns the editing groups, the delete and update buttons and two menus on or off together.
    ''' The Xu Dong panel uses it to lock the form while the panel is open.
    ''' </summary>
    Private Sub EnableGroups(ByVal value As Boolean)
        grpThuaDat.Enabled = value
        grpChuSD.Enabled = value
        grpGCN.Enabled = value
        grpGCNcu.Enabled = value
        grpTTQL.Enabled = value
        grpXetDuyet.Enabled = value
        btnDelete.Enabled = value
        btnUpdate.Enabled = value
        btnTMPUpdate.Enabled = value
        mnuDonKKDK.Enabled = value
        mnuPhapLy.Enabled = value
    End Sub
#Region "Xu Dong"
    ''' <summary>
    ''' Opens objXuDong_RS and leaves it open. The add, delete and close handlers all use it, so
    ''' this handler must run first. MoveLast before MoveFirst fills the whole dynaset, so
    ''' RecordCount is exact when the close handler tests it.
    ''' </summary>
    Private Sub btnShowQLXD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowQLXD.Click
        EnableGroups(False)
        grpQLXuDong.Visible = True
        objXuDong_RS = objDAO_DB.OpenRecordset( _
                     "SELECT * FROM DS_XUDONG  ORDER BY TEN", DAO.RecordsetTypeEnum.dbOpenDynaset)
        lstQLXD_List.Items.Clear()
        lstQLXD_List.BeginUpdate()
        If Not (objXuDong_RS.EOF And objXuDong_RS.BOF) Then
            objXuDong_RS.MoveLast()
            objXuDong_RS.MoveFirst()
            Do While Not objXuDong_RS.EOF
                lstQLXD_List.Items.Add(FVal(objXuDong_RS.Fields("TEN")))
                objXuDong_RS.MoveNext()
            Loop
        End If
        lstQLXD_List.EndUpdate()
    End Sub

    ''' <summary>
    ''' Writes the trimmed name back to the box, and adds nothing if it is empty. There is no
    ''' duplicate check, so the same name can be stored twice. The new name goes to the end of the
    ''' list, not into sorted order.
    ''' </summary>
    Private Sub btnQLXD_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQLXD_Add.Click
        Dim strTen As String = txtQLXD_Ten.Text.Trim
        txtQLXD_Ten.Text = strTen
        If strTen = "" Then Exit Sub
        lstQLXD_List.Items.Add(strTen)
        objXuDong_RS.AddNew()
        objXuDong_RS.Fields("TEN").Value = strTen
        objXuDong_RS.Update()
    End Sub

    ''' <summary>
    ''' Removes the selected name from the list and deletes the first record whose TEN equals it.
    ''' Single quotes are doubled for the FindFirst criteria. If two records share the name, each
    ''' click deletes only one of them.
    ''' </summary>
    Private Sub btn_QLXD_Del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_QLXD_Del.Click
        Dim strBan As String
        If lstQLXD_List.SelectedIndex < 0 Then Exit Sub
        strBan = lstQLXD_List.Text
        lstQLXD_List.Items.RemoveAt(lstQLXD_List.SelectedIndex)
        objXuDong_RS.FindFirst("TEN='" & Replace(strBan, "'", "''") & "'")
        If Not objXuDong_RS.NoMatch Then objXuDong_RS.Delete()
    End Sub

    ''' <summary>
    ''' Rebuilds cmbXuDong from the open recordset, closes it and unlocks the form. It then
    ''' reselects the name chosen before; if that name was deleted, FindStringExact returns -1 and
    ''' nothing is selected.
    ''' </summary>
    Private Sub btn_QLXD_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_QLXD_Close.Click
        Dim strSelectedXuDong As String = cmbXuDong.Text
        cmbXuDong.Items.Clear()
        If objXuDong_RS.RecordCount > 0 Then
            cmbXuDong.BeginUpdate()
            objXuDong_RS.MoveFirst()
            Do While Not objXuDong_RS.EOF
                cmbXuDong.Items.Add(FVal(objXuDong_RS.Fields("TEN")))
                objXuDong_RS.MoveNext()
            Loop
            cmbXuDong.EndUpdate()
        End If
        objXuDong_RS.Close()
        EnableGroups(True)
        grpQLXuDong.Visible = False
        cmbXuDong.SelectedIndex = cmbXuDong.FindStringExact(strSelectedXuDong)
    End Sub
#End Region
#Region "Tim Thua"
    ''' <summary>
    ''' Stores the pair as "parcel(sheet)" when either box gets focus. Leave compares against it to
    ''' skip a reload when nothing changed.
    ''' </summary>
    Private Sub txtSoThua_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSoTo.Enter, txtSoThua.Enter
        LuuSoToThua = txtSoThua.Text & "(" & txtSoTo.Text & ")"
    End Sub

    ''' <summary>
    ''' Enter loads the parcel at once and updates the stored pair. The following Leave then sees no
    ''' change and does not load it again. Nothing loads while either box is empty.
    ''' </summary>
    Private Sub txtSoThua_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSoTo.KeyDown, txtSoThua.KeyDown
        If e.KeyData = Keys.Enter Then
            txtSoThua.Text = txtSoThua.Text.Trim
            txtSoTo.Text = txtSoTo.Text.Trim
            If Not (txtSoTo.Text = "") And Not (txtSoThua.Text = "") Then
                LuuSoToThua = txtSoThua.Text & "(" & txtSoTo.Text & ")"
                Load_ThuaDat(txtSoTo.Text, txtSoThua.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reloads only when the pair differs from the one stored on entry. If the sheet or parcel is
    ''' empty, the form is cleared instead.
    ''' </summary>
    Private Sub txtSoThua_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSoTo.Leave, txtSoThua.Leave
        txtSoThua.Text = txtSoThua.Text.Trim
        txtSoTo.Text = txtSoTo.Text.Trim
        Dim strSoToThua As String = txtSoThua.Text & "(" & txtSoTo.Text & ")"
        If LuuSoToThua = strSoToThua Then Exit Sub
        If Not (txtSoTo.Text = "") And Not (txtSoThua.Text = "") Then
            Load_ThuaDat(txtSoTo.Text, txtSoThua.Text)
        Else
            ClearFormData(False)
        End If
    End Sub

    ''' <summary>
    ''' A non-numeric total counts as 0. Example: a map area of 120.46 and a total of 120 show
    ''' "120.5" and a difference of "0.5".
    ''' </summary>
    Private Sub lblDienTich_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDienTich.Click, mnuDienTichBD.Click
        Dim dTongDT As Double = 0
        If IsNumeric(txtTongDT.Text) Then dTongDT = CDbl(txtTongDT.Text)
        MsgBox("Diện tích BĐ: " & DienTichBD.ToString("#0.0") & vbCrLf & _
               "Lệch : " & (DienTichBD - dTongDT).ToString("#0.0"), _
               MsgBoxStyle.Information, "Thông Tin Diện Tích")
    End Sub
    ''' <summary>
    ''' Clears the form, looks up the parcel on the map layer (LANDTYPE=0), then sets the status
    ''' text, colour, buttons and the three IDs from what it finds. -1 blocks registration, 0 marks
    ''' a new record, and a positive value is the record being edited. The scan list, and frmHSQuet
    ''' when it is open and visible, are refreshed for every result that passes the number check.
    ''' </summary>
    Private Sub Load_ThuaDat(ByVal SoTo As String, ByVal SoThua As String)
        ClearFormData(False)
        ' OrElse skips CInt when either value is not numeric. "0" or "-3" fails the positive test.
        If Not (IsNumeric(SoTo) And IsNumeric(SoThua)) OrElse Not (CInt(SoTo) > 0 And CInt(SoThua) > 0) Then
            lblStatus.Text = "Số tờ, số thửa phải ở dạng số nguyên dương"
            lblStatus.ForeColor = Color.Red
            btnDelete.Enabled = False
            btnUpdate.Enabled = False
            btnTMPUpdate.Enabled = False
            Exit Sub
        End If
        Dim thuaRS As DAO.Recordset = objDAO_DB.OpenRecordset( _
                        "SELECT ID, DIEN_TICH_BD, ID_HS_THUADAT, ID_HS_THUADAT_TAM FROM " & _
                        " RANH_THUA_Vg WHERE (LANDTYPE=0)AND(SO_BDDC=" & SoTo & ")AND(SO_THUA=" & _
                        SoThua & ")", DAO.RecordsetTypeEnum.dbOpenDynaset)
        ' MoveLast then MoveFirst makes RecordCount exact, which the duplicate test below needs.
        If Not (thuaRS.EOF And thuaRS.BOF) Then
            thuaRS.MoveLast()
            thuaRS.MoveFirst()
            ' Two map parcels with the same sheet and parcel number make the pair ambiguous, so
            ' all saving is disabled.
            If thuaRS.RecordCount > 1 Then
                lblStatus.Text = "Thửa đất bị trùng Số tờ, Số thửa nên không thể thực hiện KKĐK"
                lblStatus.ForeColor = Color.Red
                btnDelete.Enabled = False
                btnUpdate.Enabled = False
                btnTMPUpdate.Enabled = False
                current_HSGOC_ID = -1
                current_HSTAM_ID = -1
                RanhThua_ID = -1
            Else
                DienTichBD = FVal(thuaRS.Fields("DIEN_TICH_BD"), 0)
                ' An official record comes first: ID_HS_THUADAT_TAM is read only when
                ' ID_HS_THUADAT is not positive.
                If FVal(thuaRS.Fields("ID_HS_THUADAT"), -1) > 0 Then
                    lblStatus.Text = "Thửa đất đã được KKĐK, Bạn có thể cập nhật thông tin hoặc xóa hồ sơ KKĐK"
                    lblStatus.ForeColor = Color.Magenta
                    btnDelete.Enabled = True
                    btnUpdate.Enabled = True
                    btnTMPUpdate.Enabled = False
                    Load_HS_KKDK(CInt(thuaRS.Fields("ID_HS_THUADAT").Value), True)
                    current_HSGOC_ID = CInt(thuaRS.Fields("ID_HS_THUADAT").Value)
                    current_HSTAM_ID = -1
                    RanhThua_ID = CInt(thuaRS.Fields("ID").Value)
                    ' When the record exists, Load_HS_KKDK has just filled txtTongDT from Tong_DT,
                    ' with "0" if it was null. A difference of more than 0.1 from the map area
                    ' turns the box yellow.
                    If Math.Abs(DienTichBD - CDbl(txtTongDT.Text)) > 0.1 Then _
                            txtTongDT.BackColor = Color.Yellow
                ElseIf FVal(thuaRS.Fields("ID_HS_THUADAT_TAM"), -1) > 0 Then
                    lblStatus.Text = "Thửa đất chưa được KKĐK. Nhưng đã có thông tin. Bạn có thể cập nhật thông tin"
                    lblStatus.ForeColor = Color.DarkGreen
                    btnDelete.Enabled = False
                    btnUpdate.Enabled = True
                    btnTMPUpdate.Enabled = True
                    Load_HS_KKDK(CInt(thuaRS.Fields("ID_HS_THUADAT_TAM").Value), False)
                    current_HSTAM_ID = CInt(thuaRS.Fields("ID_HS_THUADAT_TAM").Value)
                    current_HSGOC_ID = -1
                    RanhThua_ID = CInt(thuaRS.Fields("ID").Value)
                    Load_TT_BanDo(RanhThua_ID, True)
                Else
                    lblStatus.Text = "Thửa đất chưa được KKĐK, Bạn có thể nhập hồ sơ KKĐK"
                    lblStatus.ForeColor = Color.Blue
                    btnDelete.Enabled = False
                    btnUpdate.Enabled = True
                    btnTMPUpdate.Enabled = True
                    RanhThua_ID = CInt(thuaRS.Fields("ID").Value)
                    Load_TT_BanDo(RanhThua_ID, False)
                    current_HSGOC_ID = 0
                    current_HSTAM_ID = 0
                End If
            End If
        Else
            lblStatus.Text = "Thửa đất không có trên bản đồ nên không thể thực hiện KKĐK"
            lblStatus.ForeColor = Color.Red
            btnDelete.Enabled = False
            btnUpdate.Enabled = False
            btnTMPUpdate.Enabled = False
            current_HSGOC_ID = -1
            current_HSTAM_ID = -1
            RanhThua_ID = -1
        End If
        thuaRS.Close()
        Load_DS_HSScan(SoTo, SoThua)
        If Not frmHSQuet Is Nothing Then
            If frmHSQuet.IsDisposed Then Exit Sub
            If frmHSQuet.Visible Then frmHSQuet.TimHoSo(CInt(SoTo), CInt(SoThua))
        End If
    End Sub

    ''' <summary>
    ''' Fills the scan-code combo with MA_HO_SO values by filtering objHSScan_RS and opening a new
    ''' recordset from it, which applies the filter. The filter reads txtSoTo and txtSoThua, not the
    ''' parameters; Load_ThuaDat passes those same box values. The combo is cleared first, so an
    ''' empty pair leaves it empty.
    ''' </summary>
    Private Sub Load_DS_HSScan(ByVal SoTo As String, ByVal Sothua As String)
        cmbMaHSScan.Items.Clear()
        If SoTo.Trim = "" Or Sothua.Trim = "" Then Return
        Dim strThua As DAO.Recordset
        objHSScan_RS.Filter = "((SO_TO=" & txtSoTo.Text & ")AND(SO_THUA=" & txtSoThua.Text & "))"
        strThua = objHSScan_RS.OpenRecordset()
        If Not (strThua.EOF And strThua.BOF) Then
            strThua.MoveLast()
            strThua.MoveFirst()
            Do While Not strThua.EOF
                cmbMaHSScan.Items.Add(FVal(strThua.Fields("MA_HO_SO")))
                strThua.MoveNext()
            Loop
        End If
        strThua.Close()
    End Sub

    ''' <summary>
    ''' Fills the form from one row of HS_THUADAT (official) or HS_THUADAT_TAM (temporary), chosen
    ''' by isHS_GOC. Null fields fall back to the default given to FVal. A combo whose value is not
    ''' in its list is set to index -1.
    ''' </summary>
    Private Sub Load_HS_KKDK(ByVal HSID As Integer, ByVal isHS_GOC As Boolean)
        Dim strNguonGoc As String
        Dim hsRS As DAO.Recordset, strBang As String
        strBang = IIf(isHS_GOC, "HS_THUADAT", "HS_THUADAT_TAM")
        hsRS = objDAO_DB.OpenRecordset("SELECT * FROM " & strBang & " WHERE ID=" & _
                                       HSID.ToString, DAO.RecordsetTypeEnum.dbOpenDynaset)
        If Not (hsRS.EOF And hsRS.BOF) Then
            hsRS.MoveLast()
            hsRS.MoveFirst()
            If isHS_GOC Then txtTongDT.Text = FVal(hsRS.Fields("Tong_DT"), "0")
            cmbXuDong.SelectedIndex = cmbXuDong.FindStringExact(FVal(hsRS.Fields("XU_DONG"), "XX"))
            ' Loại đất 1
            cmbLoaiDat01.SelectedIndex = cmbLoaiDat01.FindString(FVal(hsRS.Fields("MDSD_01"), "XX"))
            txtDienTich01.Text = FVal(hsRS.Fields("DIEN_TICH_01"))
            txtThoiHan01.Text = FVal(hsRS.Fields("THOI_HAN_01"))
            ' Nguồn gốc loại đất 1
            strNguonGoc = FVal(hsRS.Fields("NGUON_GOC_01"), "XX")
            cmbNguonGoc01.SelectedIndex = cmbNguonGoc01.FindStringExact(strNguonGoc)
            ' Loại đất 2
            cmbLoaiDat02.SelectedIndex = cmbLoaiDat02.FindString(FVal(hsRS.Fields("MDSD_02"), "(Không có)"))
            txtDienTich02.Text = FVal(hsRS.Fields("DIEN_TICH_02"))
            txtThoiHan02.Text = FVal(hsRS.Fields("THOI_HAN_02"))
            ' Nguồn gốc loại đất 2
            strNguonGoc = FVal(hsRS.Fields("NGUON_GOC_02"), "XX")
            cmbNguonGoc02.SelectedIndex = cmbNguonGoc02.FindStringExact(strNguonGoc)
            txtDienTich03.Text = FVal(hsRS.Fields("DIEN_TICH_03")) ' DT Vượt hạn mức
            ' A non-empty over-limit area ticks chkVuotHD; an empty one leaves the box as it was.
            If txtDienTich03.Text <> "" Then chkVuotHD.Checked = True
            radSHGiaDinh.Checked = FVal(hsRS.Fields("SH_HO_GD"), True)
            radSHCaNhan.Checked = Not radSHGiaDinh.Checked
            txtChiTietMDSD.Text = FVal(hsRS.Fields("CHI_TIET_MDSD"))
            txtNgayKKDK.Text = FVal(hsRS.Fields("NGAY_KKDK"))
            txtMaVach.Text = FVal(hsRS.Fields("MA_VACH"))
            cmbMaHSScan.Text = FVal(hsRS.Fields("MaHS_SCAN"))
            txtGCN_Seri.Text = FVal(hsRS.Fields("GCN_SERI"))
            txtGCN_SoVaoSo.Text = FVal(hsRS.Fields("GCN_SO_VAO_SO"))
            txtGCN_NgayKy.Text = FVal(hsRS.Fields("GCN_NGAY_KY"))
            txtGCN_QD.Text = FVal(hsRS.Fields("GCN_QUYET_DINH"))
            ' Owners and the separate-asset flag always load from an official record. From a
            ' temporary record they load only when chkNhapTiepHS is unchecked. Otherwise
            ' Load_ChuSD is not called and the owner fields keep what they held.
            If isHS_GOC Or Not chkNhapTiepHS.Checked Then
                Load_ChuSD(FVal(hsRS.Fields("ID_CHUSD_01"), 0), FVal(hsRS.Fields("ID_CHUSD_02"), 0), FVal(hsRS.Fields("ID_CHUSD_KHAC")))
                chkTaiSanRieng.Checked = FVal(hsRS.Fields("TAI_SAN_RIENG"), False)
            End If
            txtGCNcu_SoTo.Text = FVal(hsRS.Fields("GCNCU_SO_TO"))
            txtGCNcu_SoThua.Text = FVal(hsRS.Fields("GCNCU_SO_THUA"))
            txtGCNcu_LoaiDat.Text = FVal(hsRS.Fields("GCNCU_MDSD"))
            txtGCNcu_DienTich.Text = FVal(hsRS.Fields("GCNCU_DIENTICH"))
            txtGCNcu_ThoCu.Text = FVal(hsRS.Fields("GCNCU_DT_THOCU"))
            txtGCNcu_SoPH.Text = FVal(hsRS.Fields("GCNCU_GCN_SERI"))
            txtGCNcu_SoVS.Text = FVal(hsRS.Fields("GCNCU_SO_VAO_SO"))
            txtGCNcu_NgayKy.Text = FVal(hsRS.Fields("GCNCU_NGAY_KY"))

            txtLyDoBD.Text = FVal(hsRS.Fields("LY_DO_BD"))
            txtGhiChu.Text = FVal(hsRS.Fields("GHI_CHU"))

            ' Ends any area override made through EnableTongDT.
            txtTongDT.ReadOnly = True
            txtTongDT.ForeColor = Black
            If isHS_GOC Then ' Chỉ cho phép nhập liệu TTQL với Hồ sơ 1
                ' The review result and opinion load only for official records. An unknown result
                ' falls back to the first item.
                cmbXetDuyet_KQ.SelectedIndex = cmbXetDuyet_KQ.FindString(FVal(hsRS.Fields("KQ_XET_DUYET"), "XX"))
                If cmbXetDuyet_KQ.SelectedIndex < 0 Then cmbXetDuyet_KQ.SelectedIndex = 0
                txtXetDuyet_YKien.Text = FVal(hsRS.Fields("Y_KIEN_XET_DUYET"))
            End If
        Else
            MsgBox("Hồ sơ KKĐK của thửa đất không tồn tại!", MsgBoxStyle.Critical, Nothing)
        End If
        hsRS.Close()
    End Sub
#End Region

End Class

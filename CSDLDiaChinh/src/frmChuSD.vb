' Implements an owner (chủ sử dụng) dialog that searches HS_NHAN_KHAU by CMND, by name or by ID,
' loads the chosen owner into the form, and adds, updates, deletes or returns an owner to the
' caller through CHU_ID. Option Compare Text makes every = and <> on strings here
' case-insensitive, so a change in letter case alone counts as no change. The province, district
' and commune combos form a chain: each Leave compares the text with the value saved on Enter and
' only reloads the lower lists when it changed. Loading a record must fill province, then
' district, then commune, because each list is built from the selection above it.
Option Compare Text
Imports DAO, System.Globalization

Public Class frmChuSD
    ''' <summary>
    ''' Caller-visible result: a positive value set before showing opens the form on that owner;
    ''' afterwards it holds the added, updated or selected ID, or -1 when the form was closed with
    ''' the close button.
    ''' </summary>
    Public CHU_ID As Integer = 0
    ' Dung cho ham nhap dia ban cho Chu su dung
    Dim LuuTenTinh, LuuTenHuyen, LuuTenXa As String
    ''' <summary>
    ''' Culture is fixed to en-US with user overrides off, so title-casing of names does not depend
    ''' on the machine's regional settings.
    ''' </summary>
    Dim TextFunct As TextInfo = New CultureInfo("en-us", False).TextInfo '' Suggest Auto Complete Title Case

    ''' <summary>
    ''' Combo defaults are filled first; setting cmbDSTenChu.SelectedIndex fires its
    ''' SelectedIndexChanged, which runs LoadData(0) and puts the buttons into add mode before
    ''' clearFormData resets the fields.
    ''' </summary>
    Private Sub frmChuSD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txt_HoTen.Font = Font_ChuSD
        cmbLoaiGiayTo.Items.Clear()
        cmbLoaiGiayTo.Items.Add("CMND")
        cmbLoaiGiayTo.Items.Add("Khác")
        cmbLoaiGiayTo.SelectedIndex = 0
        cmbGioiTinh.Items.Clear()
        cmbGioiTinh.Items.Add("Nam")
        cmbGioiTinh.Items.Add("Nữ")
        cmbGioiTinh.SelectedIndex = 0
        cmbMaDTSD.Items.Clear()
        cmbMaDTSD.Items.Add("GDC-SD")
        cmbMaDTSD.Items.Add("TKT") 'ODA, nguon goc khac hoac tu khai la se, giay to dan cong nhan (kie/ dat chong lan, chuyen nhuong khong giay to, giay to vo...)
        cmbMaDTSD.Items.Add("TCN") 'TCN theo huong dan
        cmbMaDTSD.Items.Add("CDS-SD")
        cmbMaDTSD.Items.Add("UBQ")
        cmbMaDTSD.Items.Add("UBS")
        cmbMaDTSD.SelectedIndex = 0
        cmbDSTenChu.Items.Clear()
        ' The ID 0 entry is the "new owner" placeholder; every ID > 0 check in the form uses it to
        ' tell new from existing owners.
        cmbDSTenChu.Items.Add(New clsNhanKhau(0, "(Thêm chủ mới)", "                          ", ""))
        cmbDSTenChu.SelectedIndex = 0
        LoadQuery_toCombobox("SELECT DISTINCT TenTinh, CapTinh FROM DM_VIETNAM_XA ORDER BY TenTinh", cmbTinh)
        Call clearFormData()
        ' Reloads the list with only the requested record and selects it, which loads its data
        ' through cmbDSTenChu_SelectedIndexChanged.
        If CHU_ID > 0 Then
            Call TimChuSD(False, CHU_ID)
        End If
    End Sub
#Region "NHAP_DIA_DANH"
    ' Ham nay se lap day Objectcombobox voi cac dia danh cap xa va huyen
    Private Sub LoadQuery_toCombobox(ByVal SQLstr As String, ByRef objCombobox As ComboBox)
        ' Fills a combo with clsDiaDanh items built from the first two columns of the query, so
        ' every query passed in must return name and level columns in that order.
        Dim objRS As DAO.Recordset
        Dim objWork As clsDiaDanh
        objRS = objDAO_DB.OpenRecordset(SQLstr, DAO.RecordsetTypeEnum.dbOpenDynaset)
        objCombobox.BeginUpdate()
        objCombobox.Items.Clear()
        ' A recordset that is both EOF and BOF is empty; the combo is then left cleared.
        If Not (objRS.EOF And objRS.BOF) Then
            ' Moving to the end and back makes the DAO dynaset fully populated before the loop.
            objRS.MoveLast()
            objRS.MoveFirst()
            Do While Not objRS.EOF
                objWork = New clsDiaDanh(FVal(objRS.Fields(0), ""), FVal(objRS.Fields(1), ""))
                objCombobox.Items.Add(objWork)
                objRS.MoveNext()
            Loop
        End If
        objRS.Close()
        objCombobox.EndUpdate()
    End Sub
    ''' <summary>
    ''' -1 tells the caller that no owner was chosen, unlike 0, which is the starting value.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        CHU_ID = -1
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shared Enter handler: saves the trimmed text of whichever place combo took focus, so the
    ''' matching Leave handler can skip reloading when nothing changed.
    ''' </summary>
    Private Sub cmbTinh_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTinh.Enter, cmbHuyen.Enter, cmbXa.Enter
        If sender Is cmbTinh Then
            LuuTenTinh = cmbTinh.Text.Trim
        ElseIf sender Is cmbHuyen Then
            LuuTenHuyen = cmbHuyen.Text.Trim
        Else
            LuuTenXa = cmbXa.Text.Trim
        End If
    End Sub

    ''' <summary>
    ''' A changed province clears and reloads districts and communes; an unchanged one (ignoring
    ''' case) keeps the lists as they are.
    ''' </summary>
    Private Sub cmbTinh_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTinh.Leave
        Dim NewName As String
        NewName = cmbTinh.Text.Trim
        If NewName = LuuTenTinh Then
            Exit Sub
        End If
        LoadDM_Huyen()
    End Sub

    Private Sub LoadDM_Huyen()
        Dim Ten_Tinh As String
        Dim Tinh As clsDiaDanh, iSelect As Integer
        Ten_Tinh = cmbTinh.Text.Trim
        ' FindStringExact matches the typed text against the item text without regard to case; -1
        ' deselects the combo and leaves the typed text for the error message.
        iSelect = cmbTinh.FindStringExact(Ten_Tinh) 'Find in Items
        cmbTinh.SelectedIndex = iSelect    ' Found then selected in TextBox
        ' District and commune are cleared even when the province is not found, so lower lists
        ' never belong to a different province.
        cmbHuyen.Text = ""
        cmbHuyen.Items.Clear()
        cmbXa.Text = ""
        cmbXa.Items.Clear()
        If iSelect < 0 Then
            ErrorProvider1.SetError(cmbTinh, "Tên tỉnh không có trong danh mục")
        Else
            ErrorProvider1.SetError(cmbTinh, "")
            Tinh = cmbTinh.Items(iSelect)
            ' Single quotes in the name are doubled so the value stays inside the SQL string
            ' literal.
            LoadQuery_toCombobox("SELECT DISTINCT TenHuyen, CapHuyen FROM DM_VIETNAM_XA  WHERE TenTinh='" & Tinh.TenDiaDanh.Replace("'", "''") & "' ORDER BY TenHuyen", cmbHuyen)
        End If
    End Sub
    Private Sub LoadDM_Xa()
        ' Same pattern one level down: matches the district, clears communes, and loads only
        ' communes of the selected province and district.
        Dim Ten_Huyen As String = cmbHuyen.Text.Trim, Huyen As clsDiaDanh, iSelect As Integer
        Dim Tinh As clsDiaDanh
        iSelect = cmbHuyen.FindStringExact(Ten_Huyen) 'Find in Items
        cmbHuyen.SelectedIndex = iSelect    ' Found then selected in TextBox
        cmbXa.Text = ""
        cmbXa.Items.Clear()
        If iSelect < 0 Then
            ErrorProvider1.SetError(cmbHuyen, "Tên huyện không có trong danh mục")
            Exit Sub
        End If
        ErrorProvider1.SetError(cmbHuyen, "")

        ' Relies on district items existing only after LoadDM_Huyen matched a province, so
        ' cmbTinh.SelectedIndex is valid once a district was found.
        Tinh = cmbTinh.Items(cmbTinh.SelectedIndex)
        Huyen = cmbHuyen.Items(iSelect)
        LoadQuery_toCombobox("SELECT DISTINCT TenXa, Capxa FROM DM_VIETNAM_XA  WHERE (TenTinh='" & Tinh.TenDiaDanh.Replace("'", "''") & "')  AND (TenHuyen='" & Huyen.TenDiaDanh.Replace("'", "''") & "') ORDER BY TenXa", cmbXa)
    End Sub
    Private Sub cmbHuyen_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbHuyen.Leave
        Dim NewName As String
        NewName = cmbHuyen.Text.Trim
        If NewName = LuuTenHuyen Then
            Exit Sub
        End If
        LoadDM_Xa()
    End Sub
    ''' <summary>
    ''' Only validates the commune; nothing below it depends on the selection.
    ''' </summary>
    Private Sub Select_Xa()
        Dim Ten_Xa As String = cmbXa.Text.Trim, iSelect As Integer
        iSelect = cmbXa.FindStringExact(Ten_Xa) 'Find in Items
        cmbXa.SelectedIndex = iSelect    ' Found then selected in TextBox
        If iSelect < 0 Then
            ErrorProvider1.SetError(cmbXa, "Tên xã không có trong danh mục")
        Else
            ErrorProvider1.SetError(cmbXa, "")
        End If
    End Sub

    Private Sub cmbXa_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbXa.Leave
        Dim NewName As String
        NewName = cmbXa.Text.Trim
        If NewName = LuuTenXa Then
            Exit Sub
        End If
        Call Select_Xa()
    End Sub
#End Region
    ''' <summary>
    ''' Rebuilds the owner list from one of three searches: by ID when ID &gt; 0, otherwise by CMND
    ''' or by exact name depending on TimTheoCMND.
    ''' </summary>
    Private Sub TimChuSD(ByVal TimTheoCMND As Boolean, Optional ByVal ID As Integer = 0)
        Dim objRS As DAO.Recordset
        Dim strSQL As String, RecordID As Integer, newChu As clsNhanKhau
        Dim HoTen As String, CMND As String, NgaySinh As String
        cmbDSTenChu.Items.Clear()
        If ID = 0 And TimTheoCMND Then ' Tim kiem theo CMND
            ' Spaces are removed and the cleaned value is written back to the box, so the shown
            ' text matches what was searched.
            txtCMND.Text = txtCMND.Text.Trim.Replace(" ", "")
            strSQL = "SELECT * FROM HS_NHAN_KHAU WHERE CMND='" & txtCMND.Text.Replace("'", "''") & "' ORDER BY HOTEN"
        ElseIf ID = 0 Then                                  ' Tim kiem theo ten
            ' One pass only halves runs of spaces: "A    B" (four spaces) becomes "A  B", not "A
            ' B".
            txt_HoTen.Text = txt_HoTen.Text.Trim.Replace("  ", " ")
            strSQL = "SELECT * FROM HS_NHAN_KHAU WHERE HOTEN='" & txt_HoTen.Text.Replace("'", "''") & "' ORDER BY HOTEN"
        Else
            strSQL = "SELECT * FROM HS_NHAN_KHAU WHERE ID=" & ID.ToString
        End If
        ' Every field of each match is read, but the list items keep only ID, HoTen, CMND and
        ' NgaySinh; the full record is read again by LoadData on selection.
        objRS = objDAO_DB.OpenRecordset(strSQL, DAO.RecordsetTypeEnum.dbOpenDynaset)
        If Not (objRS.EOF And objRS.BOF) Then
            objRS.MoveLast()
            objRS.MoveFirst()
            Do While Not objRS.EOF
                RecordID = objRS.Fields("ID").Value
                HoTen = FVal(objRS.Fields("HoTen"))
                CMND = FVal(objRS.Fields("CMND"))
                NgaySinh = FVal(objRS.Fields("NgaySinh"))
                newChu = New clsNhanKhau(RecordID, HoTen, CMND, NgaySinh)
                cmbDSTenChu.Items.Add(newChu)
                objRS.MoveNext()
            Loop
        End If
        ' RecordCount is reliable here because of the MoveLast above, and it is 0 for an empty
        ' result.
        grpTraCuu.Text = "Thông tin tra cứu (" & objRS.RecordCount.ToString & " chủ)"
        objRS.Close()
        ' The placeholder goes last, so selecting index 0 loads the first match, or the empty
        ' new-owner state when nothing matched; two matches give [A, B, placeholder] with A
        ' loaded.
        newChu = New clsNhanKhau(0, "(Thêm chủ mới)", "                          ", "")
        cmbDSTenChu.Items.Add(newChu)
        cmbDSTenChu.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Index -1 occurs while the list is cleared and refilled, so it is ignored instead of loading
    ''' data.
    ''' </summary>
    Private Sub cmbDSTenChu_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDSTenChu.SelectedIndexChanged
        Dim iSelect As Integer = cmbDSTenChu.SelectedIndex
        If iSelect < 0 Then
            Exit Sub
        End If
        Dim xxChu As clsNhanKhau = cmbDSTenChu.Items(iSelect)
        Call LoadData(xxChu.ID)
    End Sub
    ''' <summary>
    ''' ID &gt; 0 fills every field from the record and enables delete, update and select; ID 0 only
    ''' switches the buttons to add mode and keeps the current field contents.
    ''' </summary>
    Private Sub LoadData(ByVal ID As Integer)
        Dim objRS As DAO.Recordset, iSelect As Integer, sValue As String
        If ID > 0 Then
            objRS = objDAO_DB.OpenRecordset("SELECT * FROM HS_NHAN_KHAU WHERE ID=" & ID.ToString, DAO.RecordsetTypeEnum.dbOpenDynaset)
            If Not (objRS.EOF And objRS.BOF) Then
                objRS.MoveLast()
                objRS.MoveFirst()
                ' GAN_GIA_TRI_CHO_CHU_SU_DUNG
                sValue = FVal(objRS.Fields("CMND"))
                ' And binds tighter than Or: type 0 (CMND) when the value is empty or is nine
                ' numeric characters, else type 1; "123456789" gives 0, "AB1234" gives 1. The type
                ' is set before the text because its change handler replaces the mask.
                cmbLoaiGiayTo.SelectedIndex = IIf(sValue = "" Or IsNumeric(sValue) And sValue.Length = 9, 0, 1)
                txtCMND.Text = sValue
                txt_HoTen.Text = FVal(objRS.Fields("HoTen"))
                txtDienThoai.Text = FVal(objRS.Fields("DienThoai"))
                txtSoNha.Text = FVal(objRS.Fields("SoNha"))
                txtTenDuong.Text = FVal(objRS.Fields("Ten_Duong"))
                txtKDC.Text = FVal(objRS.Fields("Khu_DC"))
                txtNgaySinh.Text = FVal(objRS.Fields("NgaySinh"))
                txtNgayCapCMND.Text = FVal(objRS.Fields("NgayCap_CMND"))
                txtNoiCapCMND.Text = FVal(objRS.Fields("NoiCap_CMND"))
                ' FindString is a case-insensitive prefix match; a stored value matching no item
                ' gives -1 and leaves the combo unselected.
                iSelect = cmbGioiTinh.FindString(FVal(objRS.Fields("GioiTinh")))
                cmbGioiTinh.SelectedIndex = iSelect
                iSelect = cmbMaDTSD.FindString(FVal(objRS.Fields("DTSD")))
                cmbMaDTSD.SelectedIndex = iSelect
                ' Each level's text is set and the saved value cleared before its loader runs, so
                ' the loader finds and selects the stored name and builds the next list from it.
                cmbTinh.Text = New clsDiaDanh(FVal(objRS.Fields("Tinh"))).ToString()
                LuuTenTinh = ""
                Call LoadDM_Huyen()
                cmbHuyen.Text = New clsDiaDanh(FVal(objRS.Fields("Huyen"))).ToString()
                LuuTenHuyen = ""
                Call LoadDM_Xa()
                cmbXa.Text = New clsDiaDanh(FVal(objRS.Fields("Xa"))).ToString()
                LuuTenXa = ""
                Call Select_Xa()
            End If
            objRS.Close()
            ' With the mask excluding literals, a full CMND reads as nine digits; other lengths
            ' get a warning only and do not block saving.
            If txtCMND.Text.Length = 9 Then
                ErrorProvider1.SetError(txtCMND, "")
            Else
                ErrorProvider1.SetError(txtCMND, "Cảnh báo: CMND không có 9 số")
            End If
            btnDelete.Enabled = True
            btnUpdate.Enabled = True
            btnSelect.Enabled = True
            btnAdd.Enabled = False
        Else
            ' The close, select and update buttons depend on a real record; add is the only action
            ' left for the placeholder.
            btnDelete.Enabled = False
            btnUpdate.Enabled = False
            btnSelect.Enabled = False
            btnAdd.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Resets the form to the defaults in dbTenTinh, dbTenHuyen and dbTenXa, running the same
    ''' province, district and commune chain so those lists are loaded and matched.
    ''' </summary>
    Private Sub clearFormData()
        txt_HoTen.Text = ""
        cmbGioiTinh.SelectedIndex = 0 ' mac dinh la nam
        txtSoNha.Text = ""
        LuuTenTinh = ""
        cmbTinh.Text = New clsDiaDanh(dbTenTinh).ToString()
        LoadDM_Huyen()
        LuuTenHuyen = ""
        cmbHuyen.Text = New clsDiaDanh(dbTenHuyen).ToString()
        Call LoadDM_Xa()
        LuuTenXa = ""
        cmbXa.Text = New clsDiaDanh(dbTenXa).ToString()
        Call Select_Xa()
        txtNgaySinh.Text = ""
        txtNgayCapCMND.Text = ""
        txtNoiCapCMND.Text = ""
        cmbMaDTSD.SelectedIndex = 0
        ErrorProvider1.Clear()
        btnUpdate.Enabled = False
        btnSelect.Enabled = False
        btnAdd.Enabled = True
    End Sub

    ''' <summary>
    ''' Validation may ask the user to confirm a duplicate; a refusal leaves the form open with
    ''' nothing written.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim rs As DAO.Recordset
        If Not KiemTra_DuLieu() Then
            Return
        End If
        ' The query is used only as an updatable target for AddNew in CapNhat_Record.
        rs = objDAO_DB.OpenRecordset("SELECT * FROM HS_NHAN_KHAU WHERE ID=0", DAO.RecordsetTypeEnum.dbOpenDynaset)
        ' The new record's ID becomes the dialog result.
        CHU_ID = CapNhat_Record(rs)

        rs.Close()
        Me.Close()
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        ' The ID comes from the selected list entry, not from the form fields, so edited fields
        ' are written back to that record.
        Dim rs As DAO.Recordset, RecordID As Integer = cmbDSTenChu.Items(cmbDSTenChu.SelectedIndex).ID
        If Not KiemTra_DuLieu() Then
            Exit Sub
        End If
        rs = objDAO_DB.OpenRecordset("SELECT * FROM HS_NHAN_KHAU WHERE ID=" & RecordID.ToString, DAO.RecordsetTypeEnum.dbOpenDynaset)
        ' The record may have been deleted since the list was built; the user is told and the form
        ' stays open.
        If rs.EOF And rs.BOF Then
            MsgBox("Không tìm thấy dữ liệu để cập nhật!", MsgBoxStyle.Critical)
            rs.Close()
            Exit Sub
        End If
        rs.MoveFirst()
        Call CapNhat_Record(rs, False)
        rs.Close()
        CHU_ID = RecordID
        Me.Close()
    End Sub
    ''' <summary>
    ''' Normalizes CMND and name in the form, then checks for duplicates; True means saving may go
    ''' ahead, False means the user was told or declined.
    ''' </summary>
    Private Function KiemTra_DuLieu() As Boolean
        txtCMND.Text = txtCMND.Text.Trim.Replace(" ", "")
        txt_HoTen.Text = txt_HoTen.Text.Trim.Replace("  ", " ")
        If txt_HoTen.Text = "" Then
            MsgBox("Tên chủ không được để trống.", MsgBoxStyle.Exclamation)
            Return False
        End If

        Dim chu As clsNhanKhau
        chu = CType(cmbDSTenChu.Items(cmbDSTenChu.SelectedIndex), clsNhanKhau)
        Dim XX As String

        ' An existing owner whose name and CMND are unchanged (ignoring case) skips the duplicate
        ' check, so updating other fields never prompts.
        If chu.ID > 0 And chu.HoTen = txt_HoTen.Text And chu.CMND = txtCMND.Text Then
            'Qua kiem tra, du lieu khong thay doi ---> Chap nhan
            Return True
        End If

        'Kiem tra neu Thay doi current ma bi trung voi cac chu khac ---> Hoi xem co them Record???
        ' kiem tra trung CMND
        Dim recChu As DAO.Recordset, RecordID As Integer
        RecordID = cmbDSTenChu.Items(cmbDSTenChu.SelectedIndex).ID
        ' Finds other owners with the same CMND; for the placeholder, ID<>0 excludes nothing. With
        ' an empty CMND it finds owners without CMND, so that case becomes a name check among
        ' them.
        recChu = objDAO_DB.OpenRecordset("SELECT ID, HoTen FROM HS_NHAN_KHAU WHERE (CMND='" & txtCMND.Text.Replace("'", "''") & "')AND(ID<>" & RecordID.ToString & ")", DAO.RecordsetTypeEnum.dbOpenDynaset)
        If Not (recChu.EOF And recChu.BOF) Then

            recChu.MoveLast()
            recChu.MoveFirst()
            Dim XX2 As String = ""
            Dim DaCoTenTrung As Boolean = False
            Dim xSoRec As Integer = 0
            ' Stops at the first same-name owner; otherwise counts all matches in xSoRec and lists
            ' only the first ten names in XX2.
            Do While Not recChu.EOF
                XX = FVal(recChu.Fields("HoTen"))
                If XX = txt_HoTen.Text Then
                    DaCoTenTrung = True
                    Exit Do
                End If
                ' With 13 matches, ten names are listed and the note below adds "(và 3 ...)",
                ' while the message reports 13.
                If xSoRec < 10 Then
                    XX2 &= " - " & XX & vbCrLf
                End If
                xSoRec += 1
                recChu.MoveNext()
            Loop
            recChu.Close()
            'Kiem tra trung ten chu va khong cung CMND  ---> Bao cao la da ton tai
            If DaCoTenTrung And txtCMND.Text <> "" Then
                MsgBox("Tên Chủ cùng Số CMND đã tồn tại trong CSDL!" & vbCrLf & "Bạn nên chọn hoặc cập nhật thay vì thêm mới.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Chủ Đã Tồn Tại")
                Return False
            ElseIf txtCMND.Text <> "" Then
                'Qua cac buoc nay la Ten khac va cung CMND ----> Hoi co them Khong?
                If xSoRec > 10 Then
                    XX2 &= " - (và " & (xSoRec - 10).ToString & " chủ khác)" & vbCrLf
                End If
                Return MsgBox("Số CMND đã tồn tại trong CSDL!" & vbCrLf & _
                    "Với " & xSoRec.ToString & " tên chủ sau: " & vbCrLf & _
                    XX2 & "Bạn xác định chấp nhận bổ sung chủ trùng CMND khác chủ?", _
                    MsgBoxStyle.YesNo + MsgBoxStyle.Information) = MsgBoxResult.Yes
            ElseIf DaCoTenTrung Then 'khong cung CMND=Rong dang bo trong + ton tai ten chu ---> Hoi co them Khong?
                ' Reached only when CMND is empty and an owner without CMND already has this name;
                ' Yes keeps the new owner as a separate record.
                Return MsgBox("Chủ """ & txt_HoTen.Text & """ (không có CMND) đã tồn tại trong CSDL!" & vbCrLf & _
                    "Bạn chấp nhận bổ sung THÊM CHỦ này như CHỦ KHÁC BIỆT với chủ đã tồn tại?", _
                    MsgBoxStyle.YesNo + MsgBoxStyle.Information) = MsgBoxResult.Yes
            End If
        Else
            recChu.Close()
        End If
        Return True
    End Function
    ''' <summary>
    ''' Writes the form into the current row, adding a row when AddNew is True and editing the
    ''' positioned row otherwise, and returns that row's ID.
    ''' </summary>
    Private Function CapNhat_Record(ByVal objRS As DAO.Recordset, Optional ByVal AddNew As Boolean = True) As Integer
        If AddNew Then
            objRS.AddNew()
        Else
            objRS.Edit()
        End If
        ' CMND is written directly, unlike the other fields, which go through Set_DBField.
        objRS.Fields("CMND").Value = txtCMND.Text.Trim
        Set_DBField(objRS.Fields("HoTen"), txt_HoTen.Text)
        Set_DBField(objRS.Fields("DienThoai"), txtDienThoai.Text.Trim)
        Set_DBField(objRS.Fields("SoNha"), txtSoNha.Text.Trim)
        Set_DBField(objRS.Fields("Ten_Duong"), txtTenDuong.Text.Trim)
        Set_DBField(objRS.Fields("Khu_DC"), txtKDC.Text.Trim)
        Set_DBField(objRS.Fields("NgaySinh"), txtNgaySinh.Text.Trim)
        Set_DBField(objRS.Fields("NgayCap_CMND"), txtNgayCapCMND.Text.Trim)
        Set_DBField(objRS.Fields("NoiCap_CMND"), txtNoiCapCMND.Text.Trim)
        Set_DBField(objRS.Fields("GioiTinh"), cmbGioiTinh.Text)
        Set_DBField(objRS.Fields("DTSD"), cmbMaDTSD.Text)
        Dim iSelect As Integer

        ' For each level the FullName of the matched list item is stored, or the typed text when
        ' nothing matched; this overwrites the values saved by the Enter handlers.
        iSelect = cmbTinh.SelectedIndex
        If iSelect < 0 Then
            LuuTenTinh = cmbTinh.Text.Trim
        Else
            LuuTenTinh = cmbTinh.Items(iSelect).FullName
        End If
        iSelect = cmbHuyen.SelectedIndex
        If iSelect < 0 Then
            LuuTenHuyen = cmbHuyen.Text.Trim
        Else
            LuuTenHuyen = cmbHuyen.Items(iSelect).FullName
        End If
        iSelect = cmbXa.SelectedIndex
        If iSelect < 0 Then
            LuuTenXa = cmbXa.Text.Trim
        Else
            LuuTenXa = cmbXa.Items(iSelect).FullName
        End If
        Set_DBField(objRS.Fields("Tinh"), LuuTenTinh)
        Set_DBField(objRS.Fields("Huyen"), LuuTenHuyen)
        Set_DBField(objRS.Fields("Xa"), LuuTenXa)
        ' The ID is read before Update because, after Update on an added row, DAO makes the row
        ' that was current before AddNew current again.
        iSelect = objRS.Fields("ID").Value
        objRS.Update()
        Return iSelect
    End Function

    ''' <summary>
    ''' Refuses to delete an owner still referenced by any parcel record and lists those parcels;
    ''' otherwise deletes the row and removes it from the list.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim RecordID As Integer, TxTMaDT As String, TxTMaDT_Tam As String
        Dim recThuaDat As DAO.Recordset

        RecordID = cmbDSTenChu.Items(cmbDSTenChu.SelectedIndex).ID

        'Xac dinh thua lien quan den chu nay de thong bao
        TxTMaDT = "" : TxTMaDT_Tam = ""
        ' Neu la Chu phu (ID_SU_DUNG_02) thi trong mang cong do ID_SU_DUNG_KHAC se bat bat dau bang ","va ket thuc la ","
        ' Do no duoc xu ly nhu thang chot

        recThuaDat = objDAO_DB.OpenRecordset("SELECT SO_BDDC, SO_THUA FROM HS_THUADAT WHERE (ID_CHUSD_01=" & RecordID.ToString & ")OR(ID_CHUSD_02=" & RecordID.ToString & ")OR(ID_CHUSD_KHAC LIKE '*," & RecordID.ToString & ",*')", DAO.RecordsetTypeEnum.dbOpenDynaset)
        ' The LIKE pattern puts commas around the ID, so owner 5 matches ",5," in ID_CHUSD_KHAC
        ' but not ",15,"; this depends on the list having a comma at both ends.
        If Not (recThuaDat.EOF And recThuaDat.BOF) Then
            recThuaDat.MoveLast()
            recThuaDat.MoveFirst()
            Do While Not recThuaDat.EOF
                TxTMaDT = TxTMaDT & FVal(recThuaDat.Fields("SO_THUA")) & "(" & FVal(recThuaDat.Fields("SO_BDDC")) & "), "
                recThuaDat.MoveNext()
            Loop
        End If
        recThuaDat.Close()
        ' The same check is repeated on HS_THUADAT_TAM, whose matches are listed separately.
        recThuaDat = objDAO_DB.OpenRecordset("SELECT SO_BDDC, SO_THUA FROM HS_THUADAT_TAM WHERE (ID_CHUSD_01=" & RecordID.ToString & ")OR(ID_CHUSD_02=" & RecordID.ToString & ")OR(ID_CHUSD_KHAC LIKE '*," & RecordID.ToString & ",*')", DAO.RecordsetTypeEnum.dbOpenDynaset)
        If Not (recThuaDat.EOF And recThuaDat.BOF) Then
            recThuaDat.MoveLast()
            recThuaDat.MoveFirst()
            Do While Not recThuaDat.EOF
                TxTMaDT_Tam = TxTMaDT_Tam & FVal(recThuaDat.Fields("SO_THUA")) & "(" & FVal(recThuaDat.Fields("SO_BDDC")) & "), "
                recThuaDat.MoveNext()
            Loop
        End If
        recThuaDat.Close()
        ' Each parcel appears as SO_THUA(SO_BDDC) followed by a comma.
        If TxTMaDT_Tam <> "" Or TxTMaDT <> "" Then
            MsgBox("Đang có HS-KKĐK liên quan đến chủ sử dụng này." & vbCrLf & _
                "Nên không thể xóa chủ sử dụng khỏi CSDL." & vbCrLf & _
                "Các thửa có HS-Gốc:" & vbCrLf & TxTMaDT & vbCrLf & _
                "Các thửa có HS-Tạm:" & vbCrLf & TxTMaDT_Tam, MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        objDAO_DB.Execute("DELETE * FROM HS_NHAN_KHAU WHERE ID=" & RecordID.ToString)
        ' Reselecting index 0 fires SelectedIndexChanged, which loads the new first entry, or the
        ' placeholder when the list held only this owner.
        cmbDSTenChu.Items.RemoveAt(cmbDSTenChu.SelectedIndex)
        cmbDSTenChu.SelectedIndex = 0
        MsgBox("Đã xóa chủ sử dụng khỏi CSDL", MsgBoxStyle.Information)
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        Dim RecordID As Integer = cmbDSTenChu.Items(cmbDSTenChu.SelectedIndex).ID
        ' An ID of 0 or less is the placeholder, which is no owner to return.
        If RecordID <= 0 Then
            MsgBox("Không tìm thấy dữ liệu!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        CHU_ID = RecordID
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter in either box starts a search; the sender decides whether it is by CMND or by name.
    ''' </summary>
    Private Sub txtCMND_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCMND.KeyDown, txt_HoTen.KeyDown
        If e.KeyValue = Keys.Enter Then
            Call TimChuSD((sender Is txtCMND))
        End If
    End Sub

    ''' <summary>
    ''' Warning only: a CMND that is not exactly nine characters is marked but still accepted.
    ''' </summary>
    Private Sub txtCMND_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCMND.Leave
        txtCMND.Text = txtCMND.Text.Trim
        If txtCMND.Text.Length = 9 Then
            ErrorProvider1.SetError(txtCMND, "")
        Else
            ErrorProvider1.SetError(txtCMND, "Cảnh báo: CMND không có 9 số")
        End If
    End Sub

    ''' <summary>
    ''' The loop collapses every run of spaces, unlike the single Replace used before searching and
    ''' saving.
    ''' </summary>
    Private Sub txtHoTen_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_HoTen.Leave
        While txt_HoTen.Text.IndexOf("  ") <> -1 ' Xoa bo tat ca khoang trong giua Ho ten
            txt_HoTen.Text = txt_HoTen.Text.Replace("  ", " ")
        End While
        ' ToTitleCase capitalizes the first letter of each word and lowers the rest, but leaves
        ' words typed fully in capitals unchanged.
        txt_HoTen.Text = TextFunct.ToTitleCase(txt_HoTen.Text.Trim)
        If txt_HoTen.Text = "" Then
            ErrorProvider1.SetError(txt_HoTen, "Họ Tên chủ không được để trống")
        Else
            ErrorProvider1.SetError(txt_HoTen, "")
        End If
    End Sub

    ''' <summary>
    ''' Type 0 (CMND) forces nine digits shown as three groups; any other type allows free text.
    ''' </summary>
    Private Sub cmbLoaiGiayTo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLoaiGiayTo.SelectedIndexChanged
        If cmbLoaiGiayTo.SelectedIndex = 0 Then
            txtCMND.Mask = "000-000-000"
        Else : txtCMND.Mask = ""
        End If
        ' Mono's Mask setter resets TextMaskFormat; Text must still exclude prompts and literals.
        txtCMND.TextMaskFormat = MaskFormat.ExcludePromptAndLiterals
    End Sub
End Class

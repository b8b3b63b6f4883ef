' Drives the land-parcel entry form, filling its lookup lists from the DAO database on load and
' recalculating the parcel's split areas as use types and area fields change. Owner IDs and the
' list of edited parcels are written to ChuSD_ID and DSEditedThua when the form closes.
' Initialize_Values reads them back on the next open, so those owners can be reloaded. Option
' Compare Text makes string comparisons here, such as the "ONT"/"ODT" and "Lâu dài" tests, ignore
' case.
Option Compare Text

Partial Public Class frmHoSoTD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the state that Initialize_Values reads back on the next open: the owner IDs from grid
    ''' column 0, or Nothing when chkNhapTiepHS is unchecked, and the edited-parcel list, which is
    ''' saved either way.
    ''' </summary>
    Private Sub frmNhapThuaDat_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Gan lai gia tri thong tin mode add HS

        If (frmHSQuet.Visible = True) Then frmHSQuet.Close()

        Dim icount As Integer
        If (chkNhapTiepHS.Checked = True) Then
            ' With an empty grid this becomes ReDim(-1), a zero-length array rather than Nothing.
            ' The next open then still ticks chkNhapTiepHS, but it loads no owners.
            ReDim ChuSD_ID(gridDSChuSD.Rows.Count - 1)
            For icount = 0 To gridDSChuSD.Rows.Count - 1
                ChuSD_ID(icount) = gridDSChuSD.Rows(icount).Cells(0).Value
            Next
        Else
            ChuSD_ID = Nothing
        End If

        ' An empty combo also gives a zero-length array here, so the next open adds nothing to
        ' cmbDSThuaEdited.
        ReDim DSEditedThua(cmbDSThuaEdited.Items.Count - 1)
        For icount = 0 To cmbDSThuaEdited.Items.Count - 1
            DSEditedThua(icount) = cmbDSThuaEdited.Items(icount)
        Next icount

    End Sub

    Private Sub frmNhapThuaDat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Initialize_Values()

        'Giu lai vi tri huong dan xu dong
        grpQLXuDong.Top = 59
    End Sub
    Private Sub Initialize_Values()
        ' objHSScan_RS stays open past this method, because it is not closed here.
        objHSScan_RS = objDAO_DB.OpenRecordset("SELECT * FROM HS_MaHS_SCAN", DAO.RecordsetTypeEnum.dbOpenDynaset)
        gridDSChuSD.DefaultCellStyle.Font = Font_ChuSD

        Me.Text = "Nhập Thông Tin KKĐK Thủa Đất thuộc " & dbTenXa & ", " & dbTenHuyen & ", " & dbTenTinh

        ' Item order fixes the index meanings 0 to 6, from "not yet reviewed" up to province
        ' approval.
        cmbXetDuyet_KQ.Items.Clear()
        cmbXetDuyet_KQ.Items.Add("Chưa được xét duyệt")
        cmbXetDuyet_KQ.Items.Add("KHÔNG ĐỦ điều kiện cấp Xã")
        cmbXetDuyet_KQ.Items.Add("ĐỦ điều kiện cấp Xã, Huyện chưa xét")
        cmbXetDuyet_KQ.Items.Add("KHÔNG ĐỦ điều kiện cấp Huyện")
        cmbXetDuyet_KQ.Items.Add("ĐỦ điều kiện cấp Huyện")
        cmbXetDuyet_KQ.Items.Add("KHÔNG ĐỦ điều kiện cấp Tỉnh")
        cmbXetDuyet_KQ.Items.Add("ĐỦ điều kiện cấp Tỉnh")

        cmbLoaiDat01.Items.Clear()
        cmbLoaiDat02.Items.Clear()
        ' Index 0 of the second land-type list is the "none" entry.
        ' cmbLoaiDat02_SelectedIndexChanged and the ReadOnly test in
        ' cmbLoaiDat01_SelectedIndexChanged both read index 0 (or less) as having no second use.
        cmbLoaiDat02.Items.Add("(Không có)")
        Dim rsTemp As DAO.Recordset = objDAO_DB.OpenRecordset("SELECT * FROM DM_LOAI_DAT " & _
            " WHERE HIENTHI ORDER BY MA", _
            DAO.RecordsetTypeEnum.dbOpenDynaset)
        rsTemp.MoveLast(0)
        rsTemp.MoveFirst()
        Dim sValue As String
        While Not rsTemp.EOF
            ' Items read "MA - name". cmbLoaiDat01_SelectedIndexChanged takes the first three
            ' characters back out as the code, so "ONT - ..." yields "ONT".
            sValue = rsTemp.Fields("MA").Value & " - " & _
                FVal(rsTemp.Fields("LOAI_DAT_BDDC_UNICODE"))
            cmbLoaiDat01.Items.Add(sValue)
            ' The ONT and ODT codes go only into the first list, so neither can be picked as the
            ' second use.
            If (rsTemp.Fields("MA").Value <> "ONT") And (rsTemp.Fields("MA").Value <> "ODT") Then cmbLoaiDat02.Items.Add(sValue)

            rsTemp.MoveNext()
        End While
        rsTemp.Close()

        cmbNguonGoc01.Items.Clear()
        cmbNguonGoc02.Items.Clear()
        rsTemp = objDAO_DB.OpenRecordset("SELECT * FROM DM_NGUON_GOC_DAT " & _
            " ORDER BY NGUON_GOC_NHAP", _
            DAO.RecordsetTypeEnum.dbOpenDynaset)
        rsTemp.MoveLast(0)
        rsTemp.MoveFirst()
        While Not rsTemp.EOF
            ' Both origin combos get the same list, so the default SelectedIndex 1 used elsewhere
            ' points to the same entry in each.
            sValue = FVal(rsTemp.Fields("NGUON_GOC_NHAP"))
            cmbNguonGoc01.Items.Add(sValue)
            cmbNguonGoc02.Items.Add(sValue)
            rsTemp.MoveNext()
        End While
        rsTemp.Close()


        'load thong tin xu dong
        cmbXuDong.Items.Clear()
        rsTemp = objDAO_DB.OpenRecordset("SELECT * FROM DS_XUDONG " & _
            " ORDER BY TEN", _
            DAO.RecordsetTypeEnum.dbOpenDynaset)
        ' EOF and BOF both true means DS_XUDONG has no rows, so the list stays empty and MoveLast
        ' is skipped.
        If Not (rsTemp.EOF And rsTemp.BOF) Then
            cmbXuDong.BeginUpdate()
            rsTemp.MoveLast(0)
            rsTemp.MoveFirst()
            While Not rsTemp.EOF
                sValue = FVal(rsTemp.Fields("TEN"))
                cmbXuDong.Items.Add(sValue)
                rsTemp.MoveNext()
            End While
            cmbXuDong.EndUpdate()
        End If
        rsTemp.Close()
        ' The box is ticked when the previous close kept an owner list, including an empty one.
        chkNhapTiepHS.Checked = Not (ChuSD_ID Is Nothing)
        ' Reset so that the owner reload below runs only if the optional parcel load leaves this
        ' at 0 or below.
        current_HSGOC_ID = 0

        If In_SoTo > 0 And In_SoThua > 0 Then
            txtSoTo.Text = In_SoTo.ToString()
            txtSoThua.Text = In_SoThua.ToString()
            Load_ThuaDat(In_SoTo.ToString(), In_SoThua.ToString())
        End If

        ' Carried-over owners are added only to a parcel with no record loaded. Each ID goes
        ' through Load_01ChuSD with -1, and the rows are renumbered afterwards.
        If current_HSGOC_ID <= 0 And chkNhapTiepHS.Checked = True Then
            'Load thong tin chu su dung
            Dim i As Integer
            For i = 0 To ChuSD_ID.Length - 1
                Load_01ChuSD(ChuSD_ID(i), -1)
            Next i

            AutoChuSD_RowNumber()
        End If
        cmbDSThuaEdited.Items.Clear()

        cmbDSThuaEdited.BeginUpdate()
        ' DSEditedThua is Nothing before any close has saved it, so the list then stays empty.
        If Not (DSEditedThua Is Nothing) Then
            For i As Integer = 0 To DSEditedThua.Length - 1
                cmbDSThuaEdited.Items.Add(DSEditedThua(i))
            Next i
        End If
        cmbDSThuaEdited.EndUpdate()

        'Dong error voi so chu su dung
        ErrorProvider1.SetIconAlignment(gridDSChuSD, ErrorIconAlignment.TopLeft)
        ' The negative padding pulls the error icon in over the grid's top-left corner.
        ErrorProvider1.SetIconPadding(gridDSChuSD, -10)
    End Sub

    Private Sub cmbXuDong_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbXuDong.Leave
        ' An empty message clears the icon once a name has been entered.
        If cmbXuDong.Text = "" Then
            ErrorProvider1.SetError(cmbXuDong, "Xứ đồng không được để trống")
        Else
            ErrorProvider1.SetError(cmbXuDong, "")
        End If
    End Sub
    Private Sub cmbLoaiDat01_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLoaiDat01.SelectedIndexChanged

        If cmbLoaiDat01.SelectedIndex < 0 Then Exit Sub

        'Neu Loai dat = ONT, ODT -> enable muc do su dung so 02
        Dim sLoaiDat As String = cmbLoaiDat01.Items(cmbLoaiDat01.SelectedIndex).Substring(0, 3)
        ' Residential codes (ONT/ODT) show the second-use group and fix term 1 to "Lâu dài". Area
        ' 1 is editable only when a real second land type (index above 0) is chosen. Index -1 or 0
        ' makes area 1 read-only.
        If sLoaiDat = "ONT" Or sLoaiDat = "ODT" Then
            grpMDSD02.Enabled = True
            grpMDSD02.Visible = True
            'default values
            txtThoiHan01.ReadOnly = True
            txtDienTich01.ReadOnly = IIf(cmbLoaiDat02.SelectedIndex <= 0, True, False)

            radSHCaNhan.Checked = True
            cmbNguonGoc01.SelectedIndex = 0
            cmbNguonGoc02.SelectedIndex = 1
            txtThoiHan01.Text = "Lâu dài"
        Else
            grpMDSD02.Enabled = False
            grpMDSD02.Visible = False

            txtThoiHan01.ReadOnly = False
            ' Only the automatic "Lâu dài" value is cleared, so a term the user typed for a
            ' non-residential type is kept.
            If txtThoiHan01.Text = "Lâu dài" Then txtThoiHan01.Text = ""
            txtDienTich01.Text = ""
            txtDienTich01.ReadOnly = True

            radSHGiaDinh.Checked = True
        End If

        'tinh lai dien tich thu hai
        TinhLai_DienTich()
    End Sub
    Private Sub cmbLoaiDat02_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLoaiDat02.SelectedIndexChanged
        ' Choosing "(Không có)" locks and empties every second-use field. Otherwise area 1 becomes
        ' editable, which switches TinhLai_DienTich to computing area 2.
        If cmbLoaiDat02.SelectedIndex = 0 Then
            txtDienTich01.ReadOnly = True
            txtThoiHan02.ReadOnly = True
            cmbNguonGoc02.Enabled = False

            txtDienTich01.Text = ""
            txtDienTich02.Text = ""
            txtThoiHan02.Text = ""
            cmbNguonGoc02.SelectedIndex = -1
        Else
            txtDienTich01.ReadOnly = False
            txtThoiHan02.ReadOnly = False
            cmbNguonGoc02.Enabled = True
            cmbNguonGoc02.SelectedIndex = 1
        End If

        'tinh lai dien tich thu hai
        TinhLai_DienTich()
    End Sub

    Private Sub chkVuotHD_CheckedChanged(sender As Object, e As EventArgs) Handles chkVuotHD.CheckedChanged
        If chkVuotHD.Checked = True Then
            txtDienTich03.Visible = True
        Else
            ' Clearing the over-limit area as well as hiding it takes it out of the next
            ' recalculation.
            txtDienTich03.Text = ""
            txtDienTich03.Visible = False
        End If
        TinhLai_DienTich()
    End Sub

    ''' <summary>
    ''' txtDienTich01.ReadOnly serves as the mode flag. With total 500 and over-limit 120 and area 1
    ''' read-only, area 1 = 380.0. With area 1 editable at 200, area 2 = 500-120-200 = 180.0, or
    ''' 300.0 without the over-limit. If any operand cannot be parsed by CDbl, the target box is
    ''' emptied.
    ''' </summary>
    Private Sub TinhLai_DienTich()
        If (chkVuotHD.Checked = True And txtDienTich03.Visible = True) Then
            'tinh theo vuot hạn mức
            If (txtDienTich01.ReadOnly = True) Then
                'Chi tinh dien tich thu nhat
                Try
                    txtDienTich01.Text = (CDbl(txtTongDT.Text) - CDbl(txtDienTich03.Text)).ToString("0.0")
                Catch
                    txtDienTich01.Text = ""
                End Try

            Else
                'can cu vao nhung cai sua truoc, sua nao truoc tinh truoc
                Try
                    txtDienTich02.Text = (CDbl(txtTongDT.Text) - CDbl(txtDienTich03.Text) - CDbl(txtDienTich01.Text)).ToString("0.0")
                Catch ex As Exception
                    txtDienTich02.Text = ""
                End Try
            End If
        Else
            If (txtDienTich01.ReadOnly = True) Then
                txtDienTich01.Text = ""
            Else
                'can cu vao nhung cai sua truoc, sua nao truoc tinh truoc
                Try
                    txtDienTich02.Text = (CDbl(txtTongDT.Text) - CDbl(txtDienTich01.Text)).ToString("0.0")
                Catch
                    txtDienTich02.Text = ""
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the input boxes trigger recalculation, while txtDienTich02 is output only.
    ''' </summary>
    Private Sub txtDienTich_Leave(sender As Object, e As EventArgs) Handles txtDienTich01.Leave, txtTongDT.Leave, txtDienTich03.Leave
        TinhLai_DienTich()
    End Sub

End Class

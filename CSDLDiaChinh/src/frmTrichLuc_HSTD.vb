Option Compare Text
Imports System.IO
Imports PBasic
Imports GDO

''' <summary>
''' Trích lục hồ sơ thửa đất: the parcel plan extract and the certificate export to design files.
''' Settings (TrichLuc.ini) and seed design files come from Config beside the program; the files go
''' to DGN_Files beside the database.
''' </summary>
Public Class frmTrichLuc_HSTD

    Public in_SoTo As String
    Public in_SoThua As String

    Private ReadOnly ConfigPath As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Config")

    Private Sub frmTrichLuc_HSTD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtSoTo.Text = in_SoTo
        txtSoThua.Text = in_SoThua
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub btnTrichLuc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTrichLuc.Click
        If Not (IsNumeric(txtSoTo.Text) And IsNumeric(txtSoThua.Text)) Then
            MsgBox("Hãy nhập số tờ bản đồ và số thửa.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Try
            If Not readINIConfig(Path.Combine(ConfigPath, "TrichLuc.ini"), "TRICH_LUC") Then Exit Sub
            Dim objThuaRS As GRecordset = Get_ThuaDat(CInt(txtSoTo.Text), CInt(txtSoThua.Text))
            If objThuaRS.EOF And objThuaRS.BOF Then
                MsgBox("Không tìm thấy thửa " & txtSoThua.Text & " tờ bản đồ " & txtSoTo.Text & " trên bản đồ.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            Dim FileName As String = DGN_File("TL", CInt(txtSoTo.Text), CInt(txtSoThua.Text))
            ' MicroStation stays open on the extract for the user to print it.
            Dim objDGN As New clsDGN_File(Path.Combine(ConfigPath, "TrichLuc_HSTD.dgn"), FileName)
            Ve_BanIn(objDGN, objThuaRS, objThuaRS, False, radTenChu.Checked)
            objDGN.FitAndSave()
            objThuaRS.Close()
            MsgBox("Đã trích lục hình thể thửa vào file " & FileName, MsgBoxStyle.Information)
        Catch ex As Exception
            ExceptionHandler(ex, True)
            MsgBox("Có lỗi khi trích lục hình thể thửa sang file DGN." & vbCrLf & _
                   "Có thể do thiếu thư viện thông số, hoặc thông số không đúng," & vbCrLf & _
                   "Hoặc môi trường Microstation (yêu cầu ver 8.x) không phù hợp.", MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Writes one certificate design file for each XUAT_GCN row matching Filter (all rows when it is
    ''' empty) and marks the row DA_XUAT. Errors, missing settings included, go to the caller.
    ''' </summary>
    Public Sub Export_GCN(ByVal Filter As String)
        If Not readINIConfig(Path.Combine(ConfigPath, "TrichLuc.ini"), "GCN") Then Throw New ApplicationException("Thông số GCN không đọc được.")
        Dim objRS As GRecordset = GetGRecoset("SELECT * FROM XUAT_GCN WHERE " & IIf(Filter = "", "TRUE", "(" & Filter & ")"))
        Dim N As Integer = 0
        Dim objDGN As New clsDGN_File(False)
        Do While Not objRS.EOF
            Dim SoTo As Integer = FVal(objRS.GFields("SO_BDDC"), 0)
            Dim SoThua As Integer = FVal(objRS.GFields("SO_THUA"), 0)
            objDGN.NewDGN(Path.Combine(ConfigPath, "GCN.dgn"), DGN_File("GCN", SoTo, SoThua))
            Dim objThuaRS As GRecordset = Get_ThuaDat(SoTo, SoThua)
            Ve_BanIn(objDGN, objThuaRS, objRS, True, False)
            objThuaRS.Close()
            objDGN.CloseFile(True)
            objRS.Edit()
            objRS.GFields("DA_XUAT").Value = True
            objRS.Update()
            N += 1
            objRS.MoveNext()
        Loop
        objRS.Close()
        objDGN.CloseApp(False)
        MsgBox("Đã xuất " & N & " GCN vào thư mục " & Path.Combine(Path.GetDirectoryName(DataBase_FileName), "DGN_Files"), MsgBoxStyle.Information)
    End Sub

    Private Function DGN_File(ByVal Loai As String, ByVal SoTo As Integer, ByVal SoThua As Integer) As String
        Return Path.Combine(Path.GetDirectoryName(DataBase_FileName), "DGN_Files", Loai & "_(" & SoTo.ToString("000") & ")_" & SoThua.ToString("0000") & ".dgn")
    End Function

    Private Function Get_ThuaDat(ByVal SoTo As Integer, ByVal SoThua As Integer) As GRecordset
        Return GetGRecoset("SELECT * FROM RANH_THUA_Vg WHERE (LANDTYPE=0) AND (SO_BDDC=" & SoTo & ") AND (SO_THUA=" & SoThua & ")")
    End Function

    ''' <summary>
    ''' Fills the sheet from objDataRS, scaled and moved so that the parcel and its buffer fill the box
    ''' of the settings read last, then draws the parcel's plan in it: neighbours (by number, or by
    ''' owner when NhanTenChu), roads and waters, right-of-way zones with their areas, the parcel's
    ''' label, vertex labels, the coordinate table (the certificate's when isGCN) and the north arrow.
    ''' A parcel missing from the map leaves the sheet unscaled with no plan.
    ''' </summary>
    Private Sub Ve_BanIn(ByVal objDGN As clsDGN_File, ByVal objThuaRS As GRecordset, ByVal objDataRS As GRecordset, ByVal isGCN As Boolean, ByVal NhanTenChu As Boolean)
        If objThuaRS.EOF And objThuaRS.BOF Then
            objDGN.Fill_RSData(objDataRS, dbTenXa, dbTenHuyen, 1, 0, 0)
            Exit Sub
        End If
        Dim objThua As Object = Nothing
        objStorage_Service.StorageToGeometry(objThuaRS.GFields("Geometry").Value, objThua)
        If objThua.Type = "BoundaryGeometry" Then objThua = objThua.Exterior
        Dim Ps As Points = objThua.Points
        Dim Xmin, Ymin, Xmax, Ymax As Double
        GetRange(Ps, Xmin, Ymin, Xmax, Ymax)
        ' Ground units per sheet unit; the sheet's box centre goes to the parcel's centre.
        Dim scale As Double = Math.Max((Xmax - Xmin) / (BOX_WIDTH - 2 * Buf_Distance), (Ymax - Ymin) / (BOX_HEIGHT - 2 * Buf_Distance))
        Dim Xo As Double = (Xmin + Xmax) / 2 - (BOX_LOWLEFT_X + BOX_WIDTH / 2) * scale
        Dim Yo As Double = (Ymin + Ymax) / 2 - (BOX_LOWLEFT_Y + BOX_HEIGHT / 2) * scale
        ' The sheet is placed before the plan is drawn, so its fence takes the sheet only.
        objDGN.Fill_RSData(objDataRS, dbTenXa, dbTenHuyen, scale, Xo, Yo)
        objDGN.DrawShape(Convert_GeoPoints_to_Point3Ds(Ps), MicroStationDGN.MsdFillMode.msdFillModeNotFilled, 0, 2, 0, 10)

        ' Neighbouring parcels, roads (LANDTYPE 1) and waters (2) are cut to a buffer round the parcel.
        Dim outPoint As New PBasic.point
        outPoint.X = Xmax + Buf_Distance * scale
        outPoint.Y = Ymax + Buf_Distance * scale
        Dim objVung As PolygonGeometry = Get_ZoneBuffer(objThua, outPoint, Buf_Distance * scale)
        Dim CoRau(Ps.Count) As Boolean
        Ve_ThuaLanCan(Ps, CoRau, Get_OverlapZones(objVung, Get_VungLanCan(objVung, "(LANDTYPE=0) AND (ID<>" & objThuaRS.GFields("ID").Value & ")", "Geometry", "RANH_THUA_Vg", SpatialOperators.Touches), "Geometry"), _
                      IIf(NhanTenChu, "", FVal(objThuaRS.GFields("SO_BDDC")).ToString), scale, objDGN)
        For LoaiDat As Integer = 1 To 2
            Ve_GTTV_LanCan(Ps, objVung.Points, Get_OverlapZones(objVung, Get_VungLanCan(objVung, "(LANDTYPE=" & LoaiDat & ")", "Geometry", "RANH_THUA_Vg", SpatialOperators.Touches), "Geometry"), _
                           "OL_Geometry", "TEN_CHU", scale, objDGN, 12, LoaiDat, 0)
        Next
        ' The right-of-way zones across the parcel: their edges inside it and the areas they take.
        For Each Bang As String In New String() {"LO_GIOI_VG", "THUY_GIOI_VG"}
            Dim objRS As GRecordset = Get_OverlapZones(objThua, Get_VungLanCan(objThua, "", "Geometry", Bang, SpatialOperators.Touches), "Geometry")
            Ve_GTTV_LanCan(Ps, Ps, objRS, "OL_Geometry", "", scale, objDGN, 12, 3, 2)
            Ve_NhanDTLG(objRS, "OL_Geometry", scale, objDGN)
        Next

        If NhanTenChu Then
            Dat_TenChu(Ps, UNICODEtoTCVN3(FVal(objThuaRS.GFields("TEN_CHU"))), scale, objDGN)
        Else
            Dat_NhanThua(Ps, FVal(objThuaRS.GFields("SO_THUA")), FVal(objThuaRS.GFields("MUC_DICH_SD")), GeometryArea(objThua).ToString("0.0").Replace(".", ","), scale, objDGN)
        End If
        Dim arrBangTD(0) As BangToaDo
        Dat_NhanDinh(objDGN, Ps, CoRau, 1, arrBangTD, scale)
        ' The coordinate table stands right of the box, the north arrow in its upper right corner.
        Dim XBang As Double = Xo + (BOX_LOWLEFT_X + BOX_WIDTH + 5) * scale
        Dim YBang As Double = Yo + BOX_LOWLEFT_Y * scale
        If isGCN Then
            Ve_BangToaDo_GCN(arrBangTD, XBang, YBang, scale, objDGN)
        Else
            Ve_BangToaDo_TLHSTD(arrBangTD, XBang, YBang, scale, objDGN)
        End If
        Ve_MuiTenHuongBac(Xo + (BOX_LOWLEFT_X + BOX_WIDTH - 8) * scale, Yo + (BOX_LOWLEFT_Y + BOX_HEIGHT - 28) * scale, scale, objDGN)
    End Sub
End Class

Imports PBasic

''' <summary>
''' The certificates and the parcel plan extract as design files, the map export,
''' and the rules they rest on: the area in words, the filling of a sheet's fields, the extract settings, vertex labels.
''' </summary>
Public Class ExportTests
    ''' <summary>
    ''' A database of xã Tân Phú with the DGN_Files folder that the connect makes. Sheet 5: parcel 12 (An, 20 x 30 m) with
    ''' parcel 13 (Bình) east of it, parcel 7 of sheet 4 north of it, a road along its south side and a road zone 3 m into
    ''' it; An's dossier is marked for the certificate export.
    ''' </summary>
    Private Shared Function Layout() As String
        ' Every parcel is a Box with its lower-left and upper-right corners. The road row is the
        ' only one with LANDTYPE 1, and it touches parcel 12's south edge at y=0. The zone box
        ' runs from y=-9 to 3, so it overlaps parcel 12 by 3 m over its 20 m width: 60 m², the
        ' "(60,0)" expected later. Only parcel 12's dossier carries COMMAND_NOTE 'YC_XUAT_GCN',
        ' and the batch export keys on it.
        Layout = NewDatabase("UPDATE DB_REF_INFO SET VALUE=CASE REFNAME WHEN 'XA' THEN 'xã Tân Phú' WHEN 'HUYEN' THEN 'huyện Đức Hòa' WHEN 'TINH' THEN 'tỉnh Long An' ELSE VALUE END;" &
            "INSERT INTO RANH_THUA_Vg (ID, Geometry, LANDTYPE, SO_BDDC, SO_THUA, TEN_CHU, MUC_DICH_SD, DIEN_TICH_BD) VALUES " &
            "(1, " & Sql(Box(0, 0, 20, 30)) & ", 0, 5, 12, 'Nguyễn Văn An', 'ONT', 600), (2, " & Sql(Box(20, 0, 40, 30)) & ", 0, 5, 13, 'Trần Thị Bình', 'CLN', 600), " &
            "(3, " & Sql(Box(0, 30, 20, 50)) & ", 0, 4, 7, 'Lê Cường', 'LUC', 400), (4, " & Sql(Box(-20, -6, 60, 0)) & ", 1, 5, 90, 'Đường liên xã', 'DGT', 480);" &
            "INSERT INTO LO_GIOI_VG (Geometry) VALUES (" & Sql(Box(-20, -9, 60, 3)) & ");" &
            "INSERT INTO HS_NHAN_KHAU (ID, HoTen, GioiTinh, NgaySinh, CMND, SoNha, Xa, Huyen, Tinh) VALUES (1, 'Nguyễn Văn An', 'Nam', '1970', '012345678', 'Ấp 3', 'xã Tân Phú', 'huyện Đức Hòa', 'tỉnh Long An');" &
            "INSERT INTO HS_THUADAT (SO_BDDC, SO_THUA, Tong_DT, MDSD_01, DIEN_TICH_01, THOI_HAN_01, NGUON_GOC_01, ID_CHUSD_01, SH_HO_GD, MA_VACH, COMMAND_NOTE) " &
            "VALUES (5, 12, 600, 'ONT', 600, 'Lâu dài', 'CNQ-KTT', 1, -1, 'HS-0012', 'YC_XUAT_GCN'), (5, 13, 600, 'CLN', 600, '2063', 'NCN', NULL, 0, 'HS-0013', NULL);")
        ' The function's result was already set by assigning to its name, so this line still runs
        ' and the database path is returned. CreateDirectory does nothing if the folder exists.
        Directory.CreateDirectory(Path.Combine(Path.GetDirectoryName(Layout), "DGN_Files"))
    End Function

    ''' <summary>The design file's listing lines of this type (Text, Shape, Line, Ellipse) and level.</summary>
    Private Shared Function Elements(ByVal DGNFile As String, ByVal Type As String, ByVal Level As Integer) As String()
        ' The prefix ends in a tab after the level number, so asking for level 1 does not also
        ' match level 10 or 11.
        Return File.ReadAllLines(DGNFile).Where(Function(l) l.StartsWith(Type & vbTab & "level=" & Level & vbTab)).ToArray()
    End Function

    Private Shared Function Texts(ByVal DGNFile As String) As String()
        ' Keeps everything after the first "text=" of each line that begins with "Text". The
        ' expected strings are therefore compared without the other fields.
        Return File.ReadAllLines(DGNFile).Where(Function(l) l.StartsWith("Text")).Select(Function(l) l.Substring(l.IndexOf("text=") + 5)).ToArray()
    End Function

    <Fact>
    Public Sub BatchCertificateExportWritesTheMarkedDossiersAndMarksThemExported()
        WatchMessages()
        ' DataBase_FileName, used below to find the output folder, is the database just built by
        ' Layout.
        OpenBehindCheck(Layout())
        Using f As New frmXuat_GCN
            f.Show()
            f.btnXuatGCN.PerformClick()
            ' The form hides itself once the batch has run.
            Assert.False(f.Visible)
        End Using
        ' The expected name pads the sheet to three digits and the parcel to four.
        Dim DGNFile = Path.Combine(Path.GetDirectoryName(DataBase_FileName), "DGN_Files", "GCN_(005)_0012.dgn")
        Dim T = Texts(DGNFile)
        ' Texts in the design file are in TCVN3, so each expected Unicode string is converted
        ' before it is compared.
        Assert.Contains(UNICODEtoTCVN3("I. Người sử dụng đất: Hộ ông Nguyễn Văn An, năm sinh: 1970, CMND số: 012345678"), T)
        ' The area uses a decimal comma. Its "m" stands without the "2", which the sheet fill
        ' writes as a separate raised text.
        Assert.Contains(UNICODEtoTCVN3("Diện tích: 600,0 m (Bằng chữ: Sáu trăm phẩy không mét vuông)"), T)
        Assert.Contains(UNICODEtoTCVN3("Địa chỉ thửa đất: xã Tân Phú, huyện Đức Hòa, tỉnh Long An"), T)
        ' The sketch: the parcel, neighbour 13 and the coordinate table of the certificate.
        Assert.Single(Elements(DGNFile, "Shape", 10))
        Assert.Contains("13", T)
        ' 20.00 is the length of parcel 12's 20 m edges, from its coordinate table.
        Assert.Contains("20.00", T)
        ' Only parcel 12 has a row, and it is flagged as exported.
        Assert.Equal({"12|True"}, Rows("SELECT SO_THUA, DA_XUAT FROM XUAT_GCN"))
        ' Parcel 13's dossier has no export mark, so it gets no certificate file.
        Assert.False(File.Exists(Path.Combine(Path.GetDirectoryName(DGNFile), "GCN_(005)_0013.dgn")))
        Assert.Equal({"Đã xuất 1 GCN vào thư mục " & Path.GetDirectoryName(DGNFile)}, Messages)
    End Sub

    <Fact>
    Public Sub ParcelPlanOfTheFoundParcelListsItsVerticesNeighboursRoadAndZone()
        Using f = OpenMap(Layout())
            f.txtSoToSrch.Text = "5" : f.txtSoThuaSrch.Text = "12"
            ' Enter in the sheet box runs the sheet-and-number search, which makes parcel 5/12 the
            ' found parcel.
            Run(f, "txtSoTo_KeyDown", f.txtSoToSrch, New KeyEventArgs(Keys.Enter))
            Dim Asked As String = ""
            ' BeginInvoke defers the work until the dialog's message loop runs. The prefilled
            ' boxes are then read, and the extract is made, only after the dialog is shown.
            OnDialog(Of frmTrichLuc_HSTD)(Sub(d) d.BeginInvoke(New MethodInvoker(Sub()
                                                                                     Asked = d.txtSoTo.Text & "/" & d.txtSoThua.Text
                                                                                     d.btnTrichLuc.PerformClick()
                                                                                     d.Close()
                                                                                 End Sub)))
            f.mnuExportDGN.PerformClick()
            ' The dialog was prefilled with the found parcel's sheet and number.
            Assert.Equal("5/12", Asked)
        End Using
        Dim DGNFile = Path.Combine(Path.GetDirectoryName(DataBase_FileName), "DGN_Files", "TL_(005)_0012.dgn")
        Assert.Equal({"Đã trích lục hình thể thửa vào file " & DGNFile}, Messages)
        ' The outline is closed: five points, with the first corner (0,0) repeated at the end.
        Assert.Equal({"points=0,0,0 20,0,0 20,30,0 0,30,0 0,0,0"}, Elements(DGNFile, "Shape", 10).Select(Function(l) l.Split(vbTab)(5)))
        Dim T = Texts(DGNFile)
        Assert.Contains(UNICODEtoTCVN3("Thửa đất số: 12 - Tờ bản đồ số: 5"), T)
        ' Vertices numbered from the highest corner towards its eastern neighbour: marked on the plan, listed in the table.
        Assert.Equal({"0,0,0", "0,30,0", "20,0,0", "20,30,0"}, Elements(DGNFile, "Ellipse", 11).Select(Function(l) l.Split(vbTab)(5).Substring(7)).OrderBy(Function(s) s))
        ' The table lists the four edges with their lengths: 30.00 for the west and east sides,
        ' 20.00 for the north and south.
        Assert.True({"1 - 2", "30.00", "2 - 3", "20.00", "3 - 4", "4 - 1"}.All(Function(s) T.Contains(s)))
        ' Neighbours by number (of another sheet: with its sheet), the road's name and the road zone's area in the parcel.
        Assert.Equal({"13", "7(4)"}, Elements(DGNFile, "Text", 14).Select(Function(l) l.Substring(l.IndexOf("text=") + 5)).OrderBy(Function(s) s))
        Assert.Contains(UNICODEtoTCVN3("Đường liên xã"), T)
        ' The road zone's area inside the parcel: 20 m × 3 m = 60, with a decimal comma.
        Assert.Contains("(60,0)", T)
    End Sub

    <Fact>
    Public Sub MapExportToDesignFileIsNotAvailableYet()
        Using f = OpenMap(Layout())
            f.mnuOutDGN.PerformClick()
        End Using
        ' The menu only reports that the feature is not ready, and writes nothing.
        Assert.Equal({"Tính năng đang thực hiện"}, Messages)
    End Sub

    ''' <summary>
    ''' The cases cover digit-by-digit decimals ("25" is "hai năm"), a thousand with a zero hundreds
    ''' ("không trăm lẻ năm"), a round thousand without "không trăm", a zero integer part, and an
    ''' empty string read as "không mét vuông" in lower case.
    ''' </summary>
    <Theory>
    <InlineData("1005,25", "Một ngàn không trăm lẻ năm phẩy hai năm mét vuông")>
    <InlineData("2341,5", "Hai ngàn ba trăm bốn mươi mốt phẩy năm mét vuông")>
    <InlineData("", "không mét vuông")>
    <InlineData("1000,5", "Một ngàn phẩy năm mét vuông")>
    <InlineData("0,5", "Không phẩy năm mét vuông")>
    Public Sub AreaIsReadInWords(ByVal Area As String, ByVal Words As String)
        Assert.Equal(Words, SoRaChu(Area))
    End Sub

    <Fact>
    Public Sub SheetFieldsAreFilledFormattedAndConvertedAndTheSheetIsPlaced()
        WatchMessages()
        OpenBehindCheck(Layout())
        Dim Seed = Path.Combine(Path.GetDirectoryName(DataBase_FileName), "seed.dgn")
        ' The seed is one text element in the listing format. {[FIELD]} takes a recordset field,
        ' {[FIELD|format]} formats it, {[KHONG_CO]} names no field, and {#@...@#} is a place-name
        ' key. The literal text around them is already TCVN3.
        File.WriteAllText(Seed, "Text" & vbTab & "level=2" & vbTab & "style=0" & vbTab & "points=10,20,0" & vbTab & "font=#160" & vbTab & "height=2" & vbTab & "width=2" & vbTab &
                          "text=Thöa {[SO_THUA]} cña {[TEN_CHU]} - {[DIEN_TICH_BD|#,##0.00]} m2 {[KHONG_CO]} {#@TEN_DIA_DANH_HUYEN@#}")
        Dim DGN As New clsDGN_File(Seed, Path.Combine(Path.GetDirectoryName(DataBase_FileName), "out.dgn"), False)
        ' Scale 2 and offset (100, 50). The seed point (10,20) becomes (20,40) after scaling and
        ' (120,90) after the move.
        Assert.True(DGN.Fill_RSData(GetGRecoset("SELECT * FROM RANH_THUA_Vg WHERE ID=1"), "xã Tân Phú", "huyện Đức Hòa", 2, 100, 50))
        ' The output file is written on close, so it is read only after this call.
        DGN.CloseFile(True)
        Dim L = File.ReadAllLines(Path.Combine(Path.GetDirectoryName(DataBase_FileName), "out.dgn")).Where(Function(s) s.StartsWith("Text")).ToArray()
        ' The "m2" becomes "m" with a raised "2" after it, half the text's height.
        Assert.Equal("Thöa 12 cña " & UNICODEtoTCVN3("Nguyễn Văn An") & " - 600.00 m {[KHONG_CO]} " & UNICODEtoTCVN3("huyện Đức Hòa"), L(0).Substring(L(0).IndexOf("text=") + 5))
        ' The raised "2" is a second text element following the first.
        Assert.EndsWith("text=2", L(1))
        ' Scaled by 2 about the origin, then moved by (100, 50).
        Assert.Contains("points=120,90,0", L(0))
        ' The height 2 doubles with the scale to 4. The raised "2" gets half of that: 2.
        Assert.Contains("height=4", L(0))
        Assert.Contains("height=2", L(1))
    End Sub

    <Fact>
    Public Sub ExtractSettingsAreReadFromTheIniFileAndAMissingKeyFailsTheRead()
        WatchMessages()
        Dim Ini = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Config", "TrichLuc.ini")
        ' These settings are shared fields, so each read overwrites what the previous read left.
        Assert.True(readINIConfig(Ini, "GCN"))
        Assert.Equal({15.0, 85, 120, 95, 12}, {BOX_LOWLEFT_X, BOX_LOWLEFT_Y, BOX_WIDTH, BOX_HEIGHT, Buf_Distance})
        Assert.True(readINIConfig(Ini, "TRICH_LUC"))
        ' Reading the TRICH_LUC section after GCN replaces BOX_HEIGHT 95 with 140.
        Assert.Equal(140.0, BOX_HEIGHT)

        Dim Own = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".ini")
        ' Only BOX_LOWLEFT_X among the settings keys is written, so the read of this section must
        ' fail on a missing key.
        INIWrite(Own, "Trích lục", "BOX_LOWLEFT_X", "7.5")
        INIWrite(Own, "Trích lục", "Ghi chú", "Thửa đất")
        ' Section and key names with Vietnamese letters survive a write and read-back.
        Assert.Equal("Thửa đất", INIRead(Own, "Trích lục", "Ghi chú", "ERR"))
        Assert.False(readINIConfig(Own, "Trích lục"))
        ' The value read before the failing key keeps its new value; the failure does not undo it.
        Assert.Equal(7.5, BOX_LOWLEFT_X)
        ' A failed read reports exactly one message.
        Assert.Single(Messages)
        Assert.StartsWith("Đọc INI File lỗi", Messages(0))
    End Sub

    <Fact>
    Public Sub VerticesAreNumberedFromTheHighestTowardsTheEastAndLabelledOutside()
        WatchMessages()
        InitializeValues()
        ' The TRICH_LUC settings are loaded before labelling; the label distance checked below is
        ' KC_NodeLable.
        readINIConfig(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Config", "TrichLuc.ini"), "TRICH_LUC")
        Dim DGNFile = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".dgn")
        ' An empty file serves as both seed and output, so every element in it comes from the
        ' calls below.
        File.WriteAllText(DGNFile, "")
        Dim DGN As New clsDGN_File(DGNFile, DGNFile, False)
        Dim Ps As New PointsClass
        ' A closed four-sided polygon whose highest vertex is (0,10). Going from there towards the
        ' east reaches (12,8) next.
        For Each xy In {(0, 0), (10, 0), (12, 8), (0, 10), (0, 0)}
            Ps.Add(New PBasic.pointClass With {.X = xy.Item1, .Y = xy.Item2})
        Next
        ' The table starts with one element, and the rows land from index 1. The assertions
        ' therefore skip the first element.
        Dim Table(0) As BangToaDo
        Dat_NhanDinh(DGN, Ps, New Boolean(5) {}, 3, Table, 1)
        ' A name or a zone's area on points that form no face stands at their first point.
        Dat_TenChu(Box(3, 4, 9, 4).Points, "An", 1, DGN)
        Ve_NhanDTLG(Get_InMemRecordset(Box(3, 4, 9, 4)), "Geometry", 1, DGN)
        DGN.CloseFile(True)
        ' Numbering starts at (0,10) as 3 and runs clockwise through (12,8) and (10,0) to (0,0).
        ' The closing row repeats number 3.
        Assert.Equal({"3 0 10", "4 12 8", "5 10 0", "6 0 0", "3 0 10"}, Table.Skip(1).Select(Function(r) r.No & " " & r.X & " " & r.Y))
        ' Each Len is the edge to the next row: (0,10)→(12,8) is √(144+4) = √148, and
        ' (12,8)→(10,0) is √(4+64) = √68. The two axis edges are 10 each. The closing row has -1.
        Assert.Equal({Math.Sqrt(148), Math.Sqrt(68), 10, 10, -1}, Table.Skip(1).Select(Function(r) r.Len))
        ' Each number stands outside the parcel, KC_NodeLable from its vertex.
        Dim Labels = Elements(DGNFile, "Text", 11)
        ' One label for each of the four distinct vertices; the closing point gets none.
        Assert.Equal(4, Labels.Length)
        ' The name lands on level 13 and the zone area on level 50, both at (3,4), the first point
        ' of the degenerate box.
        Assert.Equal({"points=3,4,0", "points=3,4,0"}, Elements(DGNFile, "Text", 13).Concat(Elements(DGNFile, "Text", 50)).Select(Function(l) l.Split(vbTab)(5)))
        For Each L In Labels
            Dim XY = L.Split(vbTab)(5).Substring(7).Split(","c).Select(Function(c) CDbl(c)).ToArray()
            Dim V = Table.First(Function(r) r.No = L.Substring(L.IndexOf("text=") + 5))
            ' PointInPolygon gives -1 for a point outside the polygon.
            Assert.Equal(-1, objGeoMath.PointInPolygon(New PBasic.pointClass With {.X = XY(0), .Y = XY(1)}, Ps))
            ' Each label stands exactly KC_NodeLable from its vertex, to 6 decimal places.
            Assert.Equal(KC_NodeLable, Math.Sqrt((XY(0) - V.X) ^ 2 + (XY(1) - V.Y) ^ 2), 6)
        Next
    End Sub
End Class

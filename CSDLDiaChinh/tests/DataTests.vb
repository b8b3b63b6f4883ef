Imports PBasic

''' <summary>
''' The GeoMedia data side: connecting and the coordinate system, Build Database, the attribute save with
''' the neighbours' owner names, and the spatial rules and storage they rest on.
''' </summary>
Public Class DataTests
    ''' <summary>
    ''' Sheet 1: parcels 1 An, 2 Binh, 3 Cuong of 10 x 10 m in a row, road parcel 4 along their south side, a road zone
    ''' 2 m into all three and a water zone over the east half of parcel 3.
    ''' </summary>
    Private Shared Function Layout() As String
        ' Each parcel is 10 x 10 = 100 m². The road zone covers y from -2 to 2, so it takes a 10 x
        ' 2 = 20 m² strip from each parcel. The water zone covers x from 25 to 35, so it takes 5 x
        ' 10 = 50 m² from parcel 3 only. These are the figures the build test expects.
        Return "INSERT INTO RANH_THUA_Vg (Geometry, LANDTYPE, SO_BDDC, SO_THUA, TEN_CHU, MUC_DICH_SD) VALUES " &
            "(" & Sql(Box(0, 0, 10, 10)) & ", 0, 1, 1, 'An', 'ONT'), (" & Sql(Box(10, 0, 20, 10)) & ", 0, 1, 2, 'Binh', 'CLN'), " &
            "(" & Sql(Box(20, 0, 30, 10)) & ", 0, 1, 3, 'Cuong', 'LUC'), (" & Sql(Box(0, -5, 30, 0)) & ", 1, 1, 4, 'Đường', 'DGT');" &
            "INSERT INTO LO_GIOI_VG (Geometry) VALUES (" & Sql(Box(0, -2, 30, 2)) & ");" &
            "INSERT INTO THUY_GIOI_VG (Geometry) VALUES (" & Sql(Box(25, 0, 35, 10)) & ");"
    End Function

    ''' <summary>A column of the parcel with this number, read through DAO.</summary>
    Private Shared Function Cell(ByVal Column As String, ByVal SoThua As Integer) As Object
        ' The column name is pasted into the SELECT as it stands, so an expression works as well
        ' as a name. The layouts give every parcel a different SO_THUA.
        Return Value("SELECT " & Column & " FROM RANH_THUA_Vg WHERE SO_THUA=" & SoThua)
    End Function

    Private Shared Function Column(ByVal Name As String, ByVal ParamArray SoThua() As Integer) As Object()
        ' Parcels are read in the order the numbers are given, so the result lines up item by item
        ' with an expected array in that order.
        Return SoThua.Select(Function(n) Cell(Name, n)).ToArray()
    End Function

    Private Shared Function Geometry(ByVal SoThua As Integer) As Object
        Dim g As Object = Nothing
        ' Cell returns the stored form of the shape, and StorageToGeometry turns it back into a
        ' geometry object through the ByRef g.
        objStorage_Service.StorageToGeometry(Cell("Geometry", SoThua), g)
        Return g
    End Function

    <Fact>
    Public Sub GeoMediaSideConnectsTheFileAndLoadsItsCoordinateSystem()
        WatchMessages()
        OpenBehindCheck(NewDatabase())
        Assert.Equal(1, objGeoDBConn.Status)
        Assert.Equal(0, LoadCSFromDB(New PCSS.CoordSystemsMgr().CoordSystem))
        objDAO_DB.Execute("DELETE FROM GCoordSystem")
        ' LoadCSFromDB gives 0 while GCoordSystem holds the coordinate system. Once the table is
        ' emptied it gives -2 instead of throwing.
        Assert.Equal(-2, LoadCSFromDB(New PCSS.CoordSystemsMgr().CoordSystem))

        Dim NotADatabase = Path.Combine(Path.GetDirectoryName(DataBase_FileName), "Xa.txt")
        File.WriteAllText(NotADatabase, "Không phải CSDL")
        objGeoDBConn.Location = NotADatabase
        ' A plain text file given as the location makes Connect throw. The Messages check below
        ' shows that no message box came up.
        Assert.ThrowsAny(Of Exception)(Sub() objGeoDBConn.Connect())
        Assert.Equal(0, objGeoDBConn.Status)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub BuildDatabaseFillsNeighboursViolationAreasAndMapArea()
        WatchMessages()
        OpenBehindCheck(NewDatabase(Layout()))
        Dim Owner As New Form
        ' Database_reBuild works with a form that is already shown; the form is disposed once the
        ' rebuild returns.
        Owner.Show()
        Database_reBuild(Owner)
        Owner.Dispose()
        ' Every name ends with a comma. Parcel 2 lies between 1 and 3, so it lists both; the
        ' others list only 2. The road parcel touches all three but is never listed as a
        ' neighbour.
        Assert.Equal(New Object() {"Binh,", "An,Cuong,", "Binh,"}, Column("TEN_CHU_LAN_CAN", 1, 2, 3))
        Assert.Equal(New Object() {20.0, 20.0, 20.0}, Column("DT_VP_LOGIOI", 1, 2, 3))
        Assert.Equal(New Object() {0.0, 0.0, 50.0}, Column("DT_VP_THUYGIOI", 1, 2, 3))
        Assert.Equal(New Object() {100.0, 100.0, 100.0}, Column("DIEN_TICH_BD", 1, 2, 3))
        ' The road parcel is not a land parcel: it is left as it was.
        Assert.True(IsDBNull(Cell("DIEN_TICH_BD", 4)))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub AttributeSaveWritesTheParcelLogsItAndRenamesTheOwnerInTheNeighbours()
        WatchMessages()
        OpenBehindCheck(NewDatabase(Layout()))
        Dim frm As New frmThuocTinhTD
        ' The form edits the recordset it is handed, so that recordset must be set before
        ' ShowDialog.
        frm.objThuaDat_RS = GetGRecoset("SELECT * FROM RANH_THUA_Vg WHERE SO_THUA=3")
        OnDialog(Of frmThuocTinhTD)(Sub(f)
                                        f.DataGridView1.Rows(frmThuocTinhTD.TT_ROWS.TEN_CHU).Cells(frmThuocTinhTD.TT_COLS.USER_VAL).Value = "Cuong Moi"
                                        ' A cell the user clears holds a null.
                                        f.DataGridView1.Rows(frmThuocTinhTD.TT_ROWS.GHI_CHU).Cells(frmThuocTinhTD.TT_COLS.USER_VAL).Value = DBNull.Value
                                        ' OK is posted through BeginInvoke, so the click comes
                                        ' after the two edits above.
                                        f.BeginInvoke(Sub() f.btnOK.PerformClick())
                                    End Sub)
        frm.ShowDialog()
        Assert.Equal("Cuong Moi", Cell("TEN_CHU", 3))
        ' The touching parcels' lists are rebuilt, its own too; parcel 1 does not touch it.
        Assert.Equal(New Object() {DBNull.Value, "An,Cuong Moi,", "Binh,"}, Column("TEN_CHU_LAN_CAN", 1, 2, 3))
        ' The log row holds the parcel ID, sheet, parcel number, change kind and a list of changed
        ' fields. GHI_CHU was already null, so clearing it is not counted as a change.
        Assert.Equal({Cell("ID", 3) & "|1|3|" & LOAI_BD.THUOC_TINH & "|Thay đổi thuộc tính TEN_CHU, "}, Rows("SELECT ID_THUABD, SO_BDDC, SO_THUA, LOAI_BD, NOI_DUNG FROM LOG_BIEN_DONG"))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub NoteSaveKeepsTheRegisteredWithoutDossierMark()
        WatchMessages()
        ' An ID_HS_THUADAT of 0 is the mark the save must keep, even though the grid shows it as
        ' text.
        OpenBehindCheck(NewDatabase(Layout() & "UPDATE RANH_THUA_Vg SET ID_HS_THUADAT=0 WHERE SO_THUA=1;"))
        Dim frm As New frmThuocTinhTD, Shown As String = Nothing
        frm.objThuaDat_RS = GetGRecoset("SELECT * FROM RANH_THUA_Vg WHERE SO_THUA=1")
        OnDialog(Of frmThuocTinhTD)(Sub(f)
                                        Dim Note = f.DataGridView1.Rows(frmThuocTinhTD.TT_ROWS.GHI_CHU).Cells(frmThuocTinhTD.TT_COLS.USER_VAL)
                                        ' The note cell is made current the way a user would edit
                                        ' it. OK is clicked directly here, not posted.
                                        f.DataGridView1.CurrentCell = Note
                                        Note.Value = "Ghi chú mới"
                                        Shown = f.DataGridView1.Rows(frmThuocTinhTD.TT_ROWS.KKDK).Cells(frmThuocTinhTD.TT_COLS.USER_VAL).Value
                                        f.btnOK.PerformClick()
                                    End Sub)
        frm.ShowDialog()
        Assert.Equal("Chưa KKĐK", Shown)
        Assert.Equal(New Object() {"Ghi chú mới", 0}, {Cell("GHI_CHU", 1), CInt(Cell("ID_HS_THUADAT", 1))})
        Assert.Equal({"Thay đổi thuộc tính GHI_CHU, "}, Rows("SELECT NOI_DUNG FROM LOG_BIEN_DONG"))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub AttributeSaveRefusesASheetAndParcelNumberInUse()
        WatchMessages()
        OpenBehindCheck(NewDatabase(Layout()))
        Dim frm As New frmThuocTinhTD
        frm.objThuaDat_RS = GetGRecoset("SELECT * FROM RANH_THUA_Vg WHERE SO_THUA=2")
        OnDialog(Of frmThuocTinhTD)(Sub(f)
                                        ' Parcel number 3 is already used on sheet 1, so the save
                                        ' must clash.
                                        f.DataGridView1.Rows(frmThuocTinhTD.TT_ROWS.SO_THUA).Cells(frmThuocTinhTD.TT_COLS.USER_VAL).Value = "3"
                                        ' Clicked after the watcher's tick, so that it can answer the message box.
                                        f.BeginInvoke(Sub()
                                                          f.btnOK.PerformClick()
                                                          ' A refused save leaves the dialog open, so it is
                                                          ' closed here to let ShowDialog return.
                                                          f.btnClose.PerformClick()
                                                      End Sub)
                                    End Sub)
        frm.ShowDialog()
        Assert.Equal("Số tờ, số thửa bị trùng. Bạn cần xác định lại." & vbCrLf & "Bạn có thể chọn giá trị 0 cho các thửa tạm.", Messages.Single())
        ' Nothing was written: the owner is unchanged and the log is empty.
        Assert.Equal("Binh", Cell("TEN_CHU", 2))
        Assert.Empty(Rows("SELECT * FROM LOG_BIEN_DONG"))
    End Sub

    ''' <summary>Parcel 1 (0,0)-(10,10); 2 meets it at a corner; 3 lies 1 cm east of it (and clear of 2); zones around and beside it.</summary>
    Private Shared Function RuleLayout() As String
        ' Parcel 2 shares only the point (10,10) with parcel 1, and the 1 cm gap keeps parcel 3
        ' off it. The water zone holds parcel 1 whole, and the road zone meets it only along x =
        ' 0.
        Return "INSERT INTO RANH_THUA_Vg (Geometry, LANDTYPE, SO_BDDC, SO_THUA, TEN_CHU) VALUES " &
            "(" & Sql(Box(0, 0, 10, 10)) & ", 0, 1, 1, 'An'), (" & Sql(Box(10, 10, 20, 20)) & ", 0, 1, 2, 'Binh'), " &
            "(" & Sql(Box(10.01, 0, 20, 9)) & ", 0, 1, 3, 'Cuong');" &
            "INSERT INTO THUY_GIOI_VG (Geometry) VALUES (" & Sql(Box(-5, -5, 15, 15)) & ");" &
            "INSERT INTO LO_GIOI_VG (Geometry) VALUES (" & Sql(Box(-10, 0, 0, 10)) & ");"
    End Function

    <Fact>
    Public Sub ParcelsSharingAnyBoundaryPointAreNeighboursAndParcelsApartAreNot()
        WatchMessages()
        OpenBehindCheck(NewDatabase(RuleLayout()))
        ' Touching at a single corner is enough to make a neighbour. The 1 cm gap leaves parcel 3
        ' out of the list.
        Assert.Equal("Binh,", TenChu_LanCan(Cell("Geometry", 1), Cell("ID", 1)))
        ' A parcel with no neighbours gets an empty string, not null.
        Assert.Equal("", TenChu_LanCan(Cell("Geometry", 3), Cell("ID", 3)))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub ViolationAreaIsThePartOfTheParcelInsideTheZone()
        WatchMessages()
        OpenBehindCheck(NewDatabase(RuleLayout()))
        ' A zone holding the whole parcel, and a zone that only shares its west side.
        Assert.Equal(100.0, DTVP_LoGioi(Geometry(1), "THUY_GIOI_VG"))
        ' Sharing only an edge gives zero area.
        Assert.Equal(0.0, DTVP_LoGioi(Geometry(1), "LO_GIOI_VG"))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub EveryStoredGeometryKindComesBackFromTheDatabaseUnchanged()
        WatchMessages()
        OpenBehindCheck(NewDatabase())
        Dim Parcel = Box(0, 0, 10, 10), WithHole As New BoundaryGeometry, Text As New TextPointGeometry, Pt As New PointGeometry, Pieces As New GeometryCollection
        WithHole.Exterior = Box(0, 0, 10, 10) : WithHole.Holes.Add(Box(2, 2, 4, 4))
        ' The text point's origin, text and alignment are all set, so the byte comparison below
        ' covers them.
        Text.Origin.X = 1.25 : Text.Origin.Y = 2.5 : Text.text = "12/3" : Text.Alignment = 8
        Pt.Origin.X = 587123.456 : Pt.Origin.Y = 1234567.891
        Pieces.Add(Box(0, 0, 1, 1)) : Pieces.Add(Box(5, 5, 6, 6))
        Dim Kinds() As Object = {Parcel, WithHole, Text, Pt, Pieces}

        Dim rs = GetGRecoset("SELECT * FROM SO_THUA_CU_txt")
        For i = 0 To Kinds.Length - 1
            rs.AddNew()
            ' The index is stored as text in SoThua. Single digits sort the same as text, so ORDER
            ' BY SoThua reads the rows back in insertion order.
            rs.GFields("SoThua").Value = i.ToString
            objStorage_Service.SetGeometry(rs.GFields("Geometry"), Kinds(i))
            rs.Update()
        Next
        rs.Close()

        ' The rows are read through DAO rather than a GRecordset, so the stored value is decoded
        ' directly.
        Dim Stored = objDAO_DB.OpenRecordset("SELECT * FROM SO_THUA_CU_txt ORDER BY SoThua")
        For i = 0 To Kinds.Length - 1
            Dim Back As Object = Nothing, Before As Object = Nothing, After As Object = Nothing
            objStorage_Service.StorageToGeometry(Stored.Fields("Geometry").Value, Back)
            objStorage_Service.GeometryToStorage(Kinds(i), Before)
            objStorage_Service.GeometryToStorage(Back, After)
            Assert.Equal(Kinds(i).Type, Back.Type)
            ' Both the original and the returned shape are stored again and their bytes compared.
            ' Every coordinate, hole, piece and text property takes part in the check.
            Assert.Equal(CType(Before, Byte()), CType(After, Byte()))
            Stored.MoveNext()
        Next
        Assert.Empty(Messages)
    End Sub
End Class

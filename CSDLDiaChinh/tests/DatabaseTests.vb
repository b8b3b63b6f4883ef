Imports DAO

''' <summary>
''' The jobs that need only the database (open, backups, statistics, owners, saved queries and their Excel export) through the program's own
''' code, and the Jet rules of the DAO replacement they rest on.
''' </summary>
Public Class DatabaseTests

    Private Shared Function Items(ByVal List As ComboBox) As IEnumerable(Of String)
        ' The items come back in the order the combo box holds them.
        Return List.Items.Cast(Of Object).Select(Function(i) i.ToString())
    End Function

    ''' <summary>Enter pressed in a search box of the owner form.</summary>
    Private Shared Sub PressEnter(ByVal f As frmChuSD, ByVal Box As Control)
        ' The single KeyDown handler is called by name with the box as sender. The CMND box and
        ' the name box both go through it.
        Run(f, "txtCMND_KeyDown", Box, New KeyEventArgs(Keys.Enter))
    End Sub

    ''' <summary>
    ''' This sets the database's own commune, district and province, and lists four communes in two
    ''' provinces. The lists can then be seen to narrow by province and by district, and Yên Bắc can
    ''' be seen as the preset commune.
    ''' </summary>
    Private Const DiaDanh As String = "UPDATE DB_REF_INFO SET VALUE=CASE REFNAME WHEN 'XA' THEN 'Xã Yên Bắc' WHEN 'HUYEN' THEN 'Huyện Duy Tiên' WHEN 'TINH' THEN 'Tỉnh Hà Nam' ELSE VALUE END;" &
        "INSERT INTO DM_VIETNAM_XA VALUES ('Hà Nam', 'Tỉnh', 'Duy Tiên', 'Huyện', 'Yên Bắc', 'Xã'), " &
        "('Hà Nam', 'Tỉnh', 'Duy Tiên', 'Huyện', 'Chuyên Ngoại', 'Xã'), ('Hà Nam', 'Tỉnh', 'Lý Nhân', 'Huyện', 'Nhân Bình', 'Xã'), " &
        "('Nam Định', 'Tỉnh', 'Ý Yên', 'Huyện', 'Yên Tiến', 'Xã');"

    <Fact>
    Public Sub StartAndChangeFileRefuseAMissingFileADatabaseWithoutAValidKeyAndAWrongFile()
        ' A dossier row with sheet -1 and parcel -1 is seeded so the test can see whether any
        ' clean-up ran on this file.
        Dim DBFile = NewDatabase("INSERT INTO HS_THUADAT (SO_BDDC, SO_THUA) VALUES (-1, -1);"), Folder = Path.GetDirectoryName(DBFile)
        ' A loose backup beside the database is expected to end up in BAK_UP after the connect.
        File.WriteAllText(Path.Combine(Folder, "Xa_1.ABK"), "")
        File.WriteAllText(Path.Combine(Folder, "Sai.FENRIMEX"), "không phải CSDL")
        Microsoft.Win32.Registry.SetValue(Params_Reg_Path, "GeoDatabase", Path.Combine(Folder, "Khong.FENRIMEX"))
        WatchMessages()
        Using f As New frmMapWindow
            f.Show()
            Pump()
            Assert.False(File.Exists(Path.Combine(Folder, "Khong.FENRIMEX")))
            Assert.False(f.mnuView.Enabled Or f.mnuEdit.Enabled Or f.mnuHoSo.Enabled Or f.MapView1.Visible)
            OnFileDialog(DBFile)
            f.mnuDBChange.PerformClick()
            ' The connect makes the folders and moves the backups before the key check; the clean-up waits for it.
            Assert.Equal({"BAK_UP", "DGN_Files", "Don_KKDK", "HS_SCAN"}, Directory.GetDirectories(Folder).Select(Function(x) Path.GetFileName(x)).OrderBy(Function(x) x))
            Assert.Equal({"Xa_1.ABK"}, Directory.GetFiles(Path.Combine(Folder, "BAK_UP")).Select(Function(x) Path.GetFileName(x)))
            ' The -1/-1 row is still present, so the refused file never reached the clean-up.
            Assert.Equal(1, Value("SELECT count(*) FROM HS_THUADAT", New DBEngine().OpenDatabase(DBFile)))
            OnFileDialog(Path.Combine(Folder, "Sai.FENRIMEX"))
            f.mnuDBChange.PerformClick()
            ' Each of the three refused files gives the same pair of messages: the missing one at
            ' startup, the chosen database and the wrong file.
            Assert.Equal(Enumerable.Repeat({"File CSDL sai cấu trúc.", "Không thể kết nối với file dữ liệu."}, 3).SelectMany(Function(x) x), Messages)
            Assert.False(f.mnuView.Enabled Or f.mnuEdit.Enabled Or f.mnuHoSo.Enabled Or f.MapView1.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub FileShownIsThePathOfTheOpenDatabaseAndIsCopied()
        Dim DBFile = NewDatabase()
        Using f = OpenMap(DBFile)
            f.mnuDBFileShow.PerformClick()
            Assert.Equal({DBFile & vbCrLf & "(Đường dẫn đã được copy vào clipboard)"}, Messages)
            Assert.Equal(DBFile, Clipboard.GetText())
        End Using
    End Sub

    <Fact>
    Public Sub BackupWritesTheGzipTheUserNamesAndReportsIt()
        Dim DBFile = NewDatabase("INSERT INTO HS_NHAN_KHAU (HoTen) VALUES ('Nguyễn Văn An');")
        Dim Gz = Path.Combine(Path.GetDirectoryName(DBFile), "Du phong.gz")
        Using f = OpenMap(DBFile)
            OnFileDialog(Gz)
            f.mnuBackupDB.PerformClick()
            ' After the save message, the reconnect is refused with the same pair of messages as
            ' at startup, and the menus stay off.
            Assert.Equal({"File dữ liệu đã được lưu thành công.", "File CSDL sai cấu trúc.", "Không thể kết nối với file dữ liệu."}, Messages)
            Assert.False(f.mnuView.Enabled)
        End Using
        Using Zip As New Compression.GZipStream(File.OpenRead(Gz), Compression.CompressionMode.Decompress), Copy As New MemoryStream
            Zip.CopyTo(Copy)
            ' Decompressing the gzip gives back the database file byte for byte.
            Assert.Equal(File.ReadAllBytes(DBFile), Copy.ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub ClosingBacksUpAndAfterThirtyChangesCompactsAndKeepsTheTenNewest()
        Dim DBFile = NewDatabase("WITH RECURSIVE n(i) AS (SELECT 1 UNION ALL SELECT i + 1 FROM n WHERE i < 31) INSERT INTO LOG_BIEN_DONG (ID_THUABD, NOI_DUNG) SELECT i, 'sửa' FROM n;" &
            "INSERT INTO LO_GIOI_VG (Geometry) VALUES (zeroblob(1000000)); DELETE FROM LO_GIOI_VG;")
        Dim BakUp = Path.Combine(Path.GetDirectoryName(DBFile), "BAK_UP")
        Directory.CreateDirectory(BakUp)
        For i = 1 To 11
            File.WriteAllText(Path.Combine(BakUp, "Xa_2020010100" & i.ToString("00") & ".ABK"), "")
            ' Eleven old backups are made, and their write times rise with i, so the oldest are
            ' also the first by name.
            File.SetLastWriteTime(Path.Combine(BakUp, "Xa_2020010100" & i.ToString("00") & ".ABK"), #1/1/2020#.AddDays(i))
        Next
        Dim Size = New FileInfo(DBFile).Length
        OpenMap(DBFile).mnuMainExit.PerformClick()
        Assert.Equal({"Bạn muốn thoát chương trình?"}, Messages)
        Assert.True(New FileInfo(DBFile).Length < Size - 900000)
        Dim Kept = Directory.GetFiles(BakUp).Select(Function(x) Path.GetFileName(x)).OrderBy(Function(x) x).ToList()
        Assert.Equal(10, Kept.Count)
        ' With 11 old backups, a new dated one and Xa_LastBK there are 13 files; keeping 10 drops
        ' 0001 to 0003. Sorted by name, 0004 to 0011 fill places 0 to 7, the dated file is at 8
        ' and LastBK is at 9.
        Assert.Equal({"Xa_202001010004.ABK", "Xa_202001010011.ABK", "Xa_LastBK.ABK"}, {Kept(0), Kept(7), Kept(9)})
        Assert.Matches("^Xa_" & Now.ToString("yyyyMMdd") & "\d{6}\.ABK$", Kept(8))
        Using Zip As New Compression.GZipStream(File.OpenRead(Path.Combine(BakUp, "Xa_LastBK.ABK")), Compression.CompressionMode.Decompress), Copy = File.Create(DBFile & ".copy")
            Zip.CopyTo(Copy)
        End Using
        ' The gzipped last backup already holds the log row written for the automatic backup, with
        ' ID_THUABD set to 0.
        Assert.Equal("Database auto back-up", Value("SELECT NOI_DUNG FROM LOG_BIEN_DONG WHERE ID_THUABD=0", New DBEngine().OpenDatabase(DBFile & ".copy")))
        OpenBehindCheck(DBFile)
        CloseDB()
        ' A second open and close adds no second backup row, and the folder stays at ten files.
        Assert.Equal(1, Value("SELECT count(*) FROM LOG_BIEN_DONG WHERE ID_THUABD=0", New DBEngine().OpenDatabase(DBFile)))
        Assert.Equal(10, Directory.GetFiles(BakUp).Length)
    End Sub

    <Fact>
    Public Sub ThongKeCountsParcelsPerSheetWithTheTotalAndCopiesTheTable()
        OpenBehindCheck(NewDatabase("INSERT INTO RANH_THUA_Vg (LANDTYPE, SO_BDDC, SO_THUA, ID_HS_THUADAT) VALUES " &
            "(0, 2, 7, 1), (0, 2, 3, NULL), (0, 1, 5, 0), (1, 1, 9, NULL), (0, 1, 2, NULL);"))
        WatchMessages()
        Using f As New frmThongKe
            f.Show()
            Assert.Equal({"1 2 5 1", "2 2 7 1", "Tổng 4 N/A 2"}, f.DataGridView1.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow) _
                .Select(Function(r) String.Join(" ", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value))))
            f.btnCopy.PerformClick()
        End Using
        ' The copy has a header line, tab-separated cells and a closing line break.
        Assert.Equal(String.Join(vbCrLf, "Tờ Bản Đồ|Số Lượng Thửa|Số Thửa Lớn Nhất|Đã KKĐK", "1|2|5|1", "2|2|7|1", "Tổng|4|N/A|2", "").Replace("|", vbTab), Clipboard.GetText())
        Assert.Equal({"Đã copy vào Clipboard"}, Messages)
        objDAO_DB.Close()
    End Sub

    <Fact>
    Public Sub ChuSDAddsFindsUpdatesAndDeletesAnOwner()
        OpenBehindCheck(NewDatabase(DiaDanh))
        WatchMessages()
        Dim f As New frmChuSD
        f.Show()
        Assert.Equal({"Hà Nam (Tỉnh)", "Nam Định (Tỉnh)"}, Items(f.cmbTinh))
        Assert.Equal({"Duy Tiên (Huyện)", "Lý Nhân (Huyện)"}, Items(f.cmbHuyen))
        ' The communes shown are those of the preset district, with the database's own commune
        ' selected.
        Assert.Equal({"Chuyên Ngoại (Xã)", "Yên Bắc (Xã)"}, Items(f.cmbXa))
        Assert.Equal("Yên Bắc (Xã)", f.cmbXa.SelectedItem.ToString())
        f.ActiveControl = f.cmbHuyen
        ' The district is typed in lower case, and it still matches once focus moves. The commune
        ' list then holds only that district's one commune.
        f.cmbHuyen.Text = "lý nhân (huyện)"
        f.ActiveControl = f.cmbXa
        Assert.Equal({"Nhân Bình (Xã)"}, Items(f.cmbXa))
        f.cmbXa.Text = "Nhân Bình (Xã)"
        f.txt_HoTen.Text = "Nguyễn Văn An"
        f.txtCMND.Text = "123456789"
        f.btnAdd.PerformClick()
        Dim ID = f.CHU_ID
        ' Each place is stored with its type before the name, for example Tỉnh Hà Nam.
        Assert.Equal({"Nguyễn Văn An|123456789|Tỉnh Hà Nam|Huyện Lý Nhân|Xã Nhân Bình"}, Rows("SELECT HoTen, CMND, Tinh, Huyen, Xa FROM HS_NHAN_KHAU WHERE ID=" & ID))

        f = New frmChuSD
        f.Show()
        f.txtCMND.Text = "123456789"
        PressEnter(f, f.txtCMND)
        ' A CMND search lists the matching owner, followed by a padded entry for adding a new one.
        Assert.Equal({"123456789, Nguyễn Văn An, ", "                          , (Thêm chủ mới), "}, Items(f.cmbDSTenChu))
        Assert.Equal({"Nguyễn Văn An", "Lý Nhân (Huyện)", "Nhân Bình (Xã)"}, {f.txt_HoTen.Text, f.cmbHuyen.Text, f.cmbXa.Text})
        f.txt_HoTen.Text = "nguyễn văn an"
        PressEnter(f, f.txt_HoTen)
        ' The name search ignores case and finds the same single owner.
        Assert.Equal("Thông tin tra cứu (1 chủ)", f.grpTraCuu.Text)
        f.txtDienThoai.Text = "0912 345 678"
        f.btnUpdate.PerformClick()
        Assert.Equal("0912 345 678", Value("SELECT DienThoai FROM HS_NHAN_KHAU WHERE ID=" & ID))

        objDAO_DB.Execute("INSERT INTO HS_THUADAT_TAM (SO_BDDC, SO_THUA, ID_CHUSD_KHAC) VALUES (3, 8, '," & ID & ",')")
        f = New frmChuSD With {.CHU_ID = ID}
        f.Show()
        f.btnDelete.PerformClick()
        Assert.Equal(1, Value("SELECT count(*) FROM HS_NHAN_KHAU"))
        objDAO_DB.Execute("DELETE FROM HS_THUADAT_TAM")
        f.btnDelete.PerformClick()
        Assert.Equal(0, Value("SELECT count(*) FROM HS_NHAN_KHAU"))
        f.Close()
        Assert.Equal({"Đang có HS-KKĐK liên quan đến chủ sử dụng này." & vbCrLf & "Nên không thể xóa chủ sử dụng khỏi CSDL." & vbCrLf &
            "Các thửa có HS-Gốc:" & vbCrLf & vbCrLf & "Các thửa có HS-Tạm:" & vbCrLf & "8(3), ", "Đã xóa chủ sử dụng khỏi CSDL"}, Messages)
        objDAO_DB.Close()
    End Sub

    <Fact>
    Public Sub ChuSDChecksNamesCMNDPlacesAndDuplicates()
        OpenBehindCheck(NewDatabase(DiaDanh & "INSERT INTO HS_NHAN_KHAU (HoTen, CMND) VALUES ('Nguyễn Văn An', '123456789'), ('Trần Bình', '');"))
        WatchMessages(DialogResult.OK, DialogResult.OK, DialogResult.No, DialogResult.Yes)
        Dim f As New frmChuSD
        f.Show()
        f.btnAdd.PerformClick()
        f.ActiveControl = f.txtCMND
        f.txtCMND.Text = "12345"
        f.ActiveControl = f.cmbTinh
        Assert.Equal("Cảnh báo: CMND không có 9 số", f.ErrorProvider1.GetError(f.txtCMND))
        f.cmbTinh.Text = "Hà Tây"
        f.ActiveControl = f.txt_HoTen
        Assert.Equal("Tên tỉnh không có trong danh mục", f.ErrorProvider1.GetError(f.cmbTinh))
        f.txt_HoTen.Text = "nguyễn  văn an"
        f.txtCMND.Text = "123456789"
        ' The name differs only in case and in a doubled space, yet with the same CMND it is
        ' caught as an existing owner.
        f.btnAdd.PerformClick()
        f.txt_HoTen.Text = "Lê Văn Cường"
        ' The same CMND under another name brings a question, answered No, so nothing is added.
        f.btnAdd.PerformClick()
        f.txt_HoTen.Text = "Trần Bình"
        f.txtCMND.Text = ""
        f.btnAdd.PerformClick()
        ' The two seeded owners and the second Trần Bình, accepted with Yes, make three.
        Assert.Equal(3, Value("SELECT count(*) FROM HS_NHAN_KHAU"))
        Assert.Equal({"Tên chủ không được để trống.", "Tên Chủ cùng Số CMND đã tồn tại trong CSDL!" & vbCrLf & "Bạn nên chọn hoặc cập nhật thay vì thêm mới.",
            "Số CMND đã tồn tại trong CSDL!" & vbCrLf & "Với 1 tên chủ sau: " & vbCrLf & " - Nguyễn Văn An" & vbCrLf & "Bạn xác định chấp nhận bổ sung chủ trùng CMND khác chủ?",
            "Chủ ""Trần Bình"" (không có CMND) đã tồn tại trong CSDL!" & vbCrLf & "Bạn chấp nhận bổ sung THÊM CHỦ này như CHỦ KHÁC BIỆT với chủ đã tồn tại?"}, Messages)
        objDAO_DB.Close()
    End Sub

    <Fact>
    Public Sub QL_KKDKListsTheChosenOwnersParcelsRegisteredAndNot()
        OpenBehindCheck(NewDatabase("INSERT INTO HS_NHAN_KHAU (ID, HoTen) VALUES (1, 'Nguyễn Văn An'), (2, 'Trần Thị Bình'), (3, 'Lê Cường');" &
            "INSERT INTO HS_THUADAT (ID, ID_CHUSD_01, ID_CHUSD_02, ID_CHUSD_KHAC) VALUES (1, 1, NULL, NULL), (2, 3, NULL, ',12,2,'), (3, 3, 12, ',3,');" &
            "INSERT INTO RANH_THUA_Vg (LANDTYPE, SO_BDDC, SO_THUA, ID_HS_THUADAT, TEN_CHU) VALUES (0, 1, 1, 1, 'Nguyễn Văn An'), (0, 1, 2, 2, 'Lê Cường'), " &
            "(0, 1, 3, 3, 'Lê Cường'), (0, 2, 4, NULL, 'nguyễn văn an'), (0, 2, 5, NULL, 'Trần Thị Bình'), (0, 2, 6, NULL, 'Lê Cường');"))
        WatchMessages()
        ' Each btnChuSD_Add click below opens the owner form, and these callbacks answer it in
        ' turn, one for each name.
        For Each Ten In {"Nguyễn Văn An", "Trần Thị Bình"}
            OnDialog(Of frmChuSD)(Sub(c)
                                      c.txt_HoTen.Text = Ten
                                      PressEnter(c, c.txt_HoTen)
                                      c.btnSelect.PerformClick()
                                  End Sub)
        Next
        Dim f = CSDLDiaChinh.My.MyProject.Forms.frmQL_KKDK
        f.Show()
        ' Each parcel is shown as parcel(sheet), taken from columns 3 and 2.
        Dim Thua = Function(g As DataGridView) g.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(3).Value & "(" & r.Cells(2).Value & ")")
        f.btnChuSD_Add.PerformClick()
        f.btnChuSD_Add.PerformClick()
        ' Parcel 1 goes through ID_CHUSD_01 = 1. Parcel 2 goes through ",2," in the comma list;
        ' ",12," does not match owner 2. Parcel 3 has only owners 3 and 12, so it is left out.
        Assert.Equal({"1(1)", "2(1)"}, Thua(f.gridDSThua_DaKKDK))
        ' Unregistered parcels are matched on TEN_CHU without regard to case. Parcel 6 belongs to
        ' an owner who was not chosen.
        Assert.Equal({"4(2)", "5(2)"}, Thua(f.gridDSThua_ChuaKKDK))
        f.gridDSChuSD.CurrentCell = f.gridDSChuSD.Rows(0).Cells(2)
        f.btnChuSD_Del.PerformClick()
        Assert.Equal({"2(1)"}, Thua(f.gridDSThua_DaKKDK))
        Assert.Equal({"5(2)"}, Thua(f.gridDSThua_ChuaKKDK))
        f.Close()
        objDAO_DB.Close()
    End Sub

    <Fact>
    Public Sub TKExcelAddsSelectsDeletesAndExportsSavedQueries()
        OpenBehindCheck(NewDatabase("INSERT INTO DS_QUERY_TK (TEN, QUERY, TEN_COT) VALUES ('Thửa theo tờ', 'SELECT SO_BDDC FROM RANH_THUA_Vg', 'Tờ');" &
                                    "INSERT INTO HS_NHAN_KHAU (HoTen, CMND) VALUES ('Trần Thị Bình', '456'), ('Nguyễn Văn An', '123');"))
        ' Yes answers the delete confirmation.
        WatchMessages(DialogResult.Yes)
        Dim f = CSDLDiaChinh.My.MyProject.Forms.frmTKExcel
        f.Show()
        Assert.Equal({"Thửa theo tờ"}, f.lstDanhSach.Items.Cast(Of Object).Select(Function(i) i.ToString()))
        f.txtTenTK.Text = "Chủ sử dụng"
        f.btnAdd.PerformClick()
        f.txtQuery.Text = " SELECT HoTen, CMND FROM HS_NHAN_KHAU ORDER BY HoTen "
        f.txtTenCot.Text = "Họ tên,CMND"
        f.btnAdd.PerformClick()
        Assert.Equal("Chủ sử dụng", f.lstDanhSach.SelectedItem.ToString())
        ' The list is alphabetical, so index 1 is the seeded query, and selecting it loads its
        ' fields.
        f.lstDanhSach.SelectedIndex = 1
        Assert.Equal({"Thửa theo tờ", "SELECT SO_BDDC FROM RANH_THUA_Vg", "Tờ"}, {f.txtTenTK.Text, f.txtQuery.Text, f.txtTenCot.Text})
        f.btnDelete.PerformClick()
        f.lstDanhSach.SelectedIndex = 0
        f.btnExport.PerformClick()
        Pump()
        ' The sheet is named after the query and has the column titles above the rows.
        Dim Excel = Application.OpenForms.Cast(Of Form).Single(Function(x) x.Text = "Excel")
        Dim Sheet = CType(Excel.Controls(0), TabControl).TabPages.Cast(Of TabPage).Single(), Grid = CType(Sheet.Controls(0), DataGridView)
        Dim Shown = {Sheet.Text}.Concat(Enumerable.Range(0, Grid.RowCount).Select(Function(r) $"{Grid(0, r).Value}|{Grid(1, r).Value}")).ToArray()
        Excel.Close()
        ' The column titles are split from TEN_COT at the comma, and the rows follow the query's
        ' ORDER BY.
        Assert.Equal({"Chủ sử dụng", "Họ tên|CMND", "Nguyễn Văn An|123", "Trần Thị Bình|456"}, Shown)
        f.txtQuery.Text = "SELECT * FROM KHONG_CO"
        ' A query on a missing table gives the last message instead of a window.
        f.btnExport.PerformClick()
        f.btnClose.PerformClick()
        Assert.Equal({"Câu Lệnh Thống Kê không được để trống", "Bạn chắc muốn xóa câu thống kê?", "Không truy vấn dữ liệu được. Hãy kiểm tra lại nội dung câu lệnh."}, Messages)
        Assert.Equal({"Chủ sử dụng|SELECT HoTen, CMND FROM HS_NHAN_KHAU ORDER BY HoTen|Họ tên,CMND"}, Rows("SELECT TEN, QUERY, TEN_COT FROM DS_QUERY_TK"))
        objDAO_DB.Close()
    End Sub

    <Fact>
    Public Sub UpgradeStatementsAddColumnsRepairLinksAndDeleteOrphans()
        Dim DBFile = NewDatabase("ALTER TABLE HS_THUADAT DROP COLUMN TAI_SAN_RIENG; ALTER TABLE HS_NHAN_KHAU DROP COLUMN Ten_Duong;" &
            "INSERT INTO HS_THUADAT (ID, SO_BDDC, SO_THUA) VALUES (1, 1, 1), (2, 1, 2);" &
            "INSERT INTO RANH_THUA_Vg (SO_BDDC, SO_THUA, ID_HS_THUADAT) VALUES (1, 1, 1), (1, 3, 7);")
        Dim DB = New DBEngine().OpenDatabase(DBFile, False, False)
        ' The dropped columns are added back here, the way an upgrade would add them.
        DB.Execute("ALTER TABLE HS_THUADAT ADD COLUMN TAI_SAN_RIENG YESNO")
        DB.Execute("ALTER TABLE HS_NHAN_KHAU ADD COLUMN Ten_Duong Text(150)")
        ' Adding a column that is already present throws.
        Assert.ThrowsAny(Of Exception)(Sub() DB.Execute("ALTER TABLE HS_NHAN_KHAU ADD COLUMN Ten_Duong Text(150)"))
        ' Parcel 3 points at dossier 7, which does not exist, so its link is cleared.
        DB.Execute("UPDATE RANH_THUA_Vg LEFT JOIN HS_THUADAT ON  RANH_THUA_Vg.[ID_HS_THUADAT] = HS_THUADAT.[ID] SET RANH_THUA_Vg.ID_HS_THUADAT = Null WHERE (RANH_THUA_Vg.ID_HS_THUADAT > 0) AND (Not (RANH_THUA_Vg.ID_HS_THUADAT Is Null)) AND (HS_THUADAT.ID Is Null)")
        ' Dossier 2 has no parcel, so it is marked -1/-1, and the next statement deletes it.
        DB.Execute("UPDATE HS_THUADAT LEFT JOIN RANH_THUA_Vg ON HS_THUADAT.ID = RANH_THUA_Vg.ID_HS_THUADAT SET HS_THUADAT.SO_BDDC = -1, HS_THUADAT.SO_THUA = -1 WHERE(RANH_THUA_Vg.ID_HS_THUADAT Is Null)")
        DB.Execute("DELETE * FROM HS_THUADAT WHERE (SO_BDDC=-1) AND (SO_THUA=-1)")
        Assert.Equal({"1"}, Rows("SELECT ID FROM HS_THUADAT", DB))
        Assert.Equal({"1", ""}, Rows("SELECT ID_HS_THUADAT FROM RANH_THUA_Vg ORDER BY SO_THUA", DB))
        Dim RS = DB.OpenRecordset("SELECT TAI_SAN_RIENG, Ten_Duong FROM HS_THUADAT, HS_NHAN_KHAU WHERE TAI_SAN_RIENG=FALSE", RecordsetTypeEnum.dbOpenDynaset)
        ' YESNO reads back as dbBoolean, and Text(150) as dbText.
        Assert.Equal(CShort(DataTypeEnum.dbBoolean), RS.Fields("TAI_SAN_RIENG").Type)
        Assert.Equal(CShort(DataTypeEnum.dbText), RS.Fields("Ten_Duong").Type)
        DB.Close()
    End Sub

    <Fact>
    Public Sub SelectsUseJetLikeConcatenationIIfYesNoAndCaseInsensitiveText()
        Dim DBFile = NewDatabase("UPDATE DM_LOAI_DAT SET HIENTHI=0 WHERE MA<>'ONT' AND MA<>'CLN';" &
            "INSERT INTO HS_NHAN_KHAU (ID, HoTen, SoNha, Xa) VALUES (1, 'Nguyễn Văn An', '12', 'Xã Yên Bắc'), (2, 'Trần Thị Bình', NULL, NULL);" &
            "INSERT INTO HS_THUADAT (ID, ID_CHUSD_KHAC) VALUES (1, ',2,12,'), (2, ',112,');")
        Dim DB = New DBEngine().OpenDatabase(DBFile, False, False)
        ' HIENTHI works as a condition by itself, as a Jet yes/no field would.
        Assert.Equal({"CLN", "ONT"}, Rows("SELECT MA FROM DM_LOAI_DAT WHERE HIENTHI ORDER BY MA", DB))
        ' * is the LIKE wildcard here. ",2,12," contains ",12,", but ",112," does not.
        Assert.Equal({"1"}, Rows("SELECT ID FROM HS_THUADAT WHERE (False) OR (ID_CHUSD_KHAC LIKE '*,12,*')", DB))
        ' & joins a null as an empty string, so the second owner gives ", |". IIf takes its empty
        ' branch for the null house number.
        Assert.Equal({"12, Xã Yên Bắc|+", ", |"}, Rows("SELECT [NK1].[SoNha] & ', ' & [NK1].[Xa] & '|' & IIf([NK1].[SoNha] Is Null,'', '+') AS DC FROM HS_NHAN_KHAU AS NK1 ORDER BY ID", DB))
        ' Text comparison ignores case, Vietnamese letters with marks included.
        Assert.Equal({"1"}, Rows("SELECT ID FROM HS_NHAN_KHAU WHERE HOTEN='NGUYỄN VĂN AN' ORDER BY HOTEN", DB))
        Assert.Equal({"2"}, Rows("SELECT ID FROM HS_NHAN_KHAU WHERE HoTen Like '*bình'", DB))
        DB.Close()
    End Sub

    <Fact>
    Public Sub DynasetFindsFiltersAddsWithItsIDAndCancels()
        OpenBehindCheck(NewDatabase("INSERT INTO RANH_THUA_Vg (ID, LANDTYPE, SO_BDDC, SO_THUA, TEN_CHU) VALUES (5, 0, 2, 1, 'Lê Văn Cường'), (9, 0, 1, 4, 'Lê Thị Dung'), (11, 1, 1, 2, NULL);" &
            "CREATE TRIGGER NoNegative BEFORE INSERT ON LOG_BIEN_DONG WHEN NEW.SO_BDDC < 0 BEGIN SELECT RAISE(ABORT, 'no'); END;"))
        objRanhThuaRS.FindFirst("ID=9")
        Assert.False(objRanhThuaRS.NoMatch)
        Assert.Equal(4, objRanhThuaRS.Fields("SO_THUA").Value)
        objRanhThuaRS.FindFirst("ID=10")
        Assert.True(objRanhThuaRS.NoMatch)
        ' Filter only applies to recordsets opened from this one afterwards. The original still
        ' counts all three rows.
        objRanhThuaRS.Filter = "(LANDTYPE=0)AND(TEN_CHU Like '*dung')"
        Dim Found = objRanhThuaRS.OpenRecordset()
        Assert.Equal(New Object() {1, 4}, {Found.RecordCount, Found.Fields("SO_THUA").Value})
        Assert.Equal(3, objRanhThuaRS.RecordCount)
        Dim RS = objDAO_DB.OpenRecordset("DS_QUERY_TK", RecordsetTypeEnum.dbOpenDynaset)
        RS.AddNew()
        RS.Fields("TEN").Value = "Một"
        ' The new row's ID can be read right after AddNew, before Update.
        Dim ID = RS.Fields("ID").Value
        RS.Update(UpdateTypeEnum.dbUpdateRegular, False)
        Assert.Equal("Một", Value("SELECT TEN FROM DS_QUERY_TK WHERE ID=" & ID))
        RS.Close()
        LOG_BIENDONG(1, -1, 1, LOAI_BD.HINH_THE, "refused")
        LOG_BIENDONG(1, 1, 1, LOAI_BD.HINH_THE, "written")
        ' The trigger aborts the first log write; only the second one is stored.
        Assert.Equal({"written"}, Rows("SELECT NOI_DUNG FROM LOG_BIEN_DONG"))
        objDAO_DB.Close()
    End Sub
End Class

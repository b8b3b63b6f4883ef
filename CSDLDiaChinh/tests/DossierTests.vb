Imports System.Drawing
Imports Microsoft.Win32

''' <summary>
''' Each test builds a fresh database from the SQL constants below, drives the forms through their
''' own buttons and handlers, and then checks the form controls, the database rows and the list of
''' messages shown.
''' </summary>
Public Class DossierTests
    ' Parcel 12 on sheet 3 (on the map, no dossier yet) beside parcel 13, its field area and one known owner.
    Private Shared ReadOnly Parcel As String =
        "INSERT INTO RANH_THUA_Vg (Geometry, LANDTYPE, SO_BDDC, SO_THUA, DIEN_TICH_BD, MUC_DICH_SD, XU_DONG, TEN_CHU) VALUES " &
        "(" & Sql(Box(0, 0, 10, 10)) & ", 0, 3, 12, 250, 'LUC', 'Đồng Trên', 'Nguyễn Văn An'), (" & Sql(Box(10, 0, 20, 10)) & ", 0, 3, 13, 100, 'LUC', 'Đồng Trên', 'Phạm Văn Dũng');" &
        "INSERT INTO DS_XUDONG (TEN) VALUES ('Đồng Trên');" &
        "INSERT INTO HS_NHAN_KHAU (HoTen, GioiTinh, NgaySinh, CMND, Xa) VALUES ('Trần Thị Bình', 'Nữ', '1962', '987654321', 'Xã Hòa An');"
    ' A scanned dossier MA01 of parcel 12(3) with two pages.
    Private Const Scanned As String =
        "INSERT INTO HS_MaHS_SCAN VALUES ('MA01', 3, 12, '2020-02-01 00:00:00');" &
        "INSERT INTO HS_FILE_SCAN (MA_HO_SO, FILE_NAME, FULL_PATH, LOAI_GIAY_TO, BAN, TRANG) VALUES " &
        "('MA01', 'P1', '.\HS_SCAN\MA01\P1.jpg', '01_DKKDK', 1, 1), ('MA01', 'P2', '.\HS_SCAN\MA01\P2.jpg', '01_DKKDK', 1, 2);"
    ''' <summary>
    ''' Registry key where the camera dialog keeps Camera_ImageSize and Camera_Rotation. The tests
    ''' set both to 0 first, so reading back "1 1" shows that OK saved the choice, and "0 0" shows
    ''' that Cancel did not.
    ''' </summary>
    Private Const CamKey As String = "HKEY_CURRENT_USER\Software\FENRIMEXGeomatic\DangKyDatDai\"

    ' The database of Xã Hòa An opened behind the licence check.
    Private Shared Function Open(ByVal ExtraSql As String) As String
        ' The UPDATE runs before ExtraSql and sets the commune, district and province names. The
        ' ELSE VALUE branch leaves every other DB_REF_INFO row as it was. These names come back in
        ' the printed address line of PrintedFormsHoldTheDossierValues.
        Dim DBFile = NewDatabase("UPDATE DB_REF_INFO SET VALUE=CASE REFNAME WHEN 'XA' THEN 'Xã Hòa An' WHEN 'HUYEN' THEN 'Huyện Phú Tân' WHEN 'TINH' THEN 'Tỉnh An Giang' ELSE VALUE END;" & ExtraSql)
        ' Every test opens its forms only after this call returns.
        OpenBehindCheck(DBFile)
        ' The scanner path starts with the camera off. The camera test turns it on through
        ' mnuUseCamera instead.
        Registry.SetValue("HKEY_CURRENT_USER\Software\TorlaZo\DangKyDatDai\", "Use_Camera_Scanner", False)
        ' Called here so that each test that uses Open can assert on Messages. The
        ' cancelled-camera-dialog test skips Open and calls it itself.
        WatchMessages()
        ' The database's folder is the base for the HS_SCAN, Config and Don_KKDK paths that the
        ' tests build.
        Return Path.GetDirectoryName(DBFile)
    End Function

    Private Shared Function OpenDossier(ByVal SoTo As Integer, ByVal SoThua As Integer) As frmHoSoTD
        ' The sheet and parcel numbers are set before Show so the form loads that parcel.
        ' Pump(100) then lets its load handlers run before the test reads any control.
        Dim f As New frmHoSoTD With {.in_SoTo = SoTo, .in_SoThua = SoThua}
        f.Show()
        Pump(100)
        Return f
    End Function

    ' Adds a new owner through frmChuSD ("Thêm Chủ" then "Thêm Vào CSDL").
    Private Shared Sub AddOwner(ByVal f As frmHoSoTD, ByVal Name As String)
        ' The handler is registered before the button click that opens frmChuSD, so it acts on
        ' that dialog.
        OnDialog(Of frmChuSD)(Sub(d)
                                  d.txt_HoTen.Text = Name
                                  d.btnAdd.PerformClick()
                              End Sub)
        f.btnChuSD_Add.PerformClick()
    End Sub

    ' Picks a known owner through frmChuSD (name, Enter, "Chọn Vào Danh Sách").
    Private Shared Sub PickOwner(ByVal f As frmHoSoTD, ByVal Name As String)
        OnDialog(Of frmChuSD)(Sub(d)
                                  d.txt_HoTen.Text = Name
                                  ' The private key handler is called by name, with the name box
                                  ' as sender and Enter as the key, to look the person up.
                                  ' PickOwner uses it for the person seeded in HS_NHAN_KHAU.
                                  Run(d, "txtCMND_KeyDown", d.txt_HoTen, New KeyEventArgs(Keys.Enter))
                                  d.btnSelect.PerformClick()
                              End Sub)
        f.btnChuSD_Add.PerformClick()
    End Sub

    Private Shared Sub SetTerm(ByVal f As frmHoSoTD, ByVal Term As String)
        f.txtThoiHan01.Text = Term
        ' The leave handler is what rewrites the term. TermIsNormalisedOnLeaving shows, for
        ' example, "2045" becoming "31/12/2045".
        Run(f, "txtThoiHan_Leave", f.txtThoiHan01, EventArgs.Empty)
    End Sub

    ' Fills what the official dossier needs beyond the map's values: an owner, the term and the origin.
    Private Shared Sub FillDossier(ByVal f As frmHoSoTD)
        ' These are the owner, term and origin that OfficialDossierIsCheckedBeforeSaving shows are
        ' required. The land type and field area come from the map row.
        AddOwner(f, "Lê Văn Cường")
        SetTerm(f, "2045")
        f.cmbNguonGoc01.SelectedIndex = 0
    End Sub

#Region "Hồ sơ KKĐK"
    ''' <summary>
    ''' Parcel 12 has no dossier yet, so the form offers a new one. The total area is taken from the
    ''' seeded DIEN_TICH_BD of 250.
    ''' </summary>
    <Fact>
    Public Sub NewOfficialDossierIsSavedAndShownAgain()
        Open(Parcel)
        Using f = OpenDossier(3, 12)
            Assert.Equal("Thửa đất chưa được KKĐK, Bạn có thể nhập hồ sơ KKĐK", f.lblStatus.Text)
            Assert.Equal("250.0", f.txtTongDT.Text)
            FillDossier(f)
            f.btnUpdate.PerformClick()
            Assert.Equal("Hồ sơ đã được cập nhật thành công", f.lblStatus.Text)
        End Using
        ' Saving links the map row to its HS_THUADAT record through ID_HS_THUADAT. The next query
        ' reads that record by this ID.
        Dim HS_ID = Value("SELECT ID_HS_THUADAT FROM RANH_THUA_Vg WHERE SO_THUA=12")
        ' The term is stored in its normalised form, not as the "2045" that was typed.
        Assert.Equal("31/12/2045", Value("SELECT THOI_HAN_01 FROM HS_THUADAT WHERE ID=" & HS_ID))
        Assert.Equal("Cập nhật HS-KKĐK-GỐC cho thửa 12(3)", Value("SELECT NOI_DUNG FROM LOG_BIEN_DONG"))
        ' The new owner is the parcel's on the map, and its neighbour's.
        Assert.Equal("Lê Văn Cường", Value("SELECT TEN_CHU FROM RANH_THUA_Vg WHERE SO_THUA=12"))
        ' Parcel 13 spans x 10..20 and shares the edge x=10 with parcel 12, which spans 0..10. Its
        ' neighbour-owner list therefore holds the new owner. Each name in that list ends in a
        ' comma, the same format as the EditTests data.
        Assert.Equal("Lê Văn Cường,", Value("SELECT TEN_CHU_LAN_CAN FROM RANH_THUA_Vg WHERE SO_THUA=13"))
        ' Saving shows no message box, only the status text.
        Assert.Empty(Messages)
        Using f = OpenDossier(3, 12)
            Assert.Equal("Thửa đất đã được KKĐK, Bạn có thể cập nhật thông tin hoặc xóa hồ sơ KKĐK", f.lblStatus.Text)
            Assert.Equal("Lê Văn Cường", f.gridDSChuSD.Rows(0).Cells(2).Value)
            Assert.Equal("31/12/2045", f.txtThoiHan01.Text)
            Assert.Equal("Đồng Trên", f.cmbXuDong.Text)
            Assert.StartsWith("LUC", f.cmbLoaiDat01.Text)
            ' The map-area check compares the map's 250 with the dossier total of 250, so the
            ' difference shown is 0.0.
            f.mnuDienTichBD.PerformClick()
            Assert.Equal({"Diện tích BĐ: 250.0" & vbCrLf & "Lệch : 0.0"}, Messages)
        End Using
    End Sub

    <Fact>
    Public Sub DeletedOfficialDossierBecomesTemporary()
        Open(Parcel)
        Using f = OpenDossier(3, 12)
            FillDossier(f)
            f.btnUpdate.PerformClick()
            ' The saved dossier is chosen in this list before Delete is pressed.
            f.cmbDSThuaEdited.SelectedIndex = 0
            f.btnDelete.PerformClick()
            Assert.Equal("Hồ sơ đã được xóa thành công", f.lblStatus.Text)
        End Using
        ' The confirmation question is the only message, and the deletion still goes ahead.
        Assert.Equal({"Bạn có chắc xóa Hồ Sơ KKĐK hiện tại?"}, Messages)
        ' Deleting clears the link to the official dossier. The owner the test entered is still
        ' shown when the form is reopened, as a temporary dossier: only the temporary save is
        ' enabled and Delete is not.
        Assert.IsType(Of DBNull)(Value("SELECT ID_HS_THUADAT FROM RANH_THUA_Vg WHERE SO_THUA=12"))
        Using f = OpenDossier(3, 12)
            Assert.Equal("Thửa đất chưa được KKĐK. Nhưng đã có thông tin. Bạn có thể cập nhật thông tin", f.lblStatus.Text)
            Assert.Equal("Lê Văn Cường", f.gridDSChuSD.Rows(0).Cells(2).Value)
            Assert.True(f.btnTMPUpdate.Enabled And Not f.btnDelete.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub OfficialDossierIsCheckedBeforeSaving()
        Open(Parcel)
        Using f = OpenDossier(3, 12)
            ' Each of these inputs is made invalid on purpose. The field area is cleared. The
            ' excess flag is set with 300, which is more than the 250 total. The old-certificate
            ' area is set to text. The term, origin and owner are left empty.
            f.cmbXuDong.SelectedIndex = -1
            f.chkVuotHD.Checked = True
            f.txtDienTich03.Text = "300"
            f.txtGCNcu_DienTich.Text = "abc"
            f.btnUpdate.PerformClick()
            Assert.Equal("Dữ liệu nhập có lỗi, xem lại các chỗ có dấu ""(!)"" ", f.lblStatus.Text)
            ' The errors are read in the same order as the expected texts on the next line.
            Dim Errors = {f.cmbXuDong, f.txtDienTich03, f.txtThoiHan01, f.cmbNguonGoc01, f.gridDSChuSD, f.txtGCNcu_DienTich}.Select(Function(c) f.ErrorProvider1.GetError(c))
            Assert.Equal({"Xứ đồng không được để trống", "Diện tích không hợp lệ", "Ngày tháng không hợp lệ", "Nguồn gốc 01 không thể để trống",
                          "Chủ sử dụng không thể để trống", "Giá trị diện tích không hợp lệ"}, Errors)
            ' The land type has no error, because the map row's LUC already fills it.
            Assert.Equal("", f.ErrorProvider1.GetError(f.cmbLoaiDat01))
            ' The temporary dossier is saved without these checks.
            f.btnTMPUpdate.PerformClick()
        End Using
        ' The temporary save writes no HS_THUADAT row. It only sets ID_HS_THUADAT_TAM on the map
        ' row.
        Assert.Null(Value("SELECT ID FROM HS_THUADAT"))
        Assert.NotNull(Value("SELECT ID_HS_THUADAT_TAM FROM RANH_THUA_Vg WHERE SO_THUA=12"))
    End Sub

    <Fact>
    Public Sub TermIsNormalisedOnLeaving()
        Open(Parcel)
        Using f = OpenDossier(3, 12)
            ' A plain year becomes 31 December of that year. A month/year becomes the last day of
            ' that month. 2/2000 gives the 29th because 2000 is divisible by 400. 2/2100 gives the
            ' 28th because 2100 is divisible by 100 but not by 400. Text and month 13 are left as
            ' typed.
            For Each c In {({"lau dai", "Lâu dài"}), ({"2045", "31/12/2045"}), ({"6/2030", "30/06/2030"}), ({"2/2000", "29/02/2000"}),
                           ({"2/2100", "28/02/2100"}), ({"2/abc", "2/abc"}), ({"13/2030", "13/2030"})}
                SetTerm(f, c(0))
                Assert.Equal(c(1), f.txtThoiHan01.Text)
            Next
            ' The error comes from the last input, "13/2030". An empty term clears it on leave,
            ' even though the save check still requires a term.
            Assert.Equal("Ngày tháng không hợp lệ", f.ErrorProvider1.GetError(f.txtThoiHan01))
            SetTerm(f, "")
            Assert.Equal("", f.ErrorProvider1.GetError(f.txtThoiHan01))
        End Using
    End Sub

    <Fact>
    Public Sub OwnersKeepTheirOrderInTheDossier()
        Open(Parcel)
        Using f = OpenDossier(3, 12)
            ' The picked person becomes row 0. FillDossier then adds the new owner as row 1.
            PickOwner(f, "Trần Thị Bình")
            FillDossier(f)
            ' Column 2, row 1 is the second owner. Moving it up makes it first and renumbers
            ' column 1.
            f.gridDSChuSD.CurrentCell = f.gridDSChuSD.Item(2, 1)
            f.btnChuSD_UP.PerformClick()
            Assert.Equal({"1 Lê Văn Cường", "2 Trần Thị Bình"}, f.gridDSChuSD.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).Value & " " & r.Cells(2).Value))
            ' Picking the same person again adds no row and only shows the duplicate message.
            PickOwner(f, "Trần Thị Bình")
            Assert.Equal({"Chủ sử dụng đã có trong bảng danh sách."}, Messages)
            ' This handler serves the frmChuSD that btnChuSD_Update opens for the current row,
            ' which is row 1, the picked person.
            OnDialog(Of frmChuSD)(Sub(d)
                                      d.txtDienThoai.Text = "0909"
                                      d.btnUpdate.PerformClick()
                                  End Sub)
            f.gridDSChuSD.CurrentCell = f.gridDSChuSD.Item(2, 1)
            f.btnChuSD_Update.PerformClick()
            ' A third owner is added and then deleted from row 2. The first owner has no phone, so
            ' its joined string ends in a space.
            AddOwner(f, "Đỗ Văn Em")
            f.gridDSChuSD.CurrentCell = f.gridDSChuSD.Item(2, 2)
            f.btnChuSD_Del.PerformClick()
            Assert.Equal({"1 Lê Văn Cường ", "2 Trần Thị Bình 0909"}, f.gridDSChuSD.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).Value & " " & r.Cells(2).Value & " " & r.Cells(3).Value))
            f.btnUpdate.PerformClick()
        End Using
        ' The grid order is what is saved: the first row's owner ID goes to ID_CHUSD_01 and the
        ' second row's to ID_CHUSD_02.
        Assert.Equal(2, CInt(Value("SELECT ID_CHUSD_01 FROM HS_THUADAT")))
        Assert.Equal(1, CInt(Value("SELECT ID_CHUSD_02 FROM HS_THUADAT")))
    End Sub

    <Fact>
    Public Sub SecondLandUseTakesTheRestOfTheArea()
        Open(Parcel)
        Using f = OpenDossier(3, 12)
            FillDossier(f)
            ' Choosing ONT shows the second land-use group. It also replaces the typed 2045 term
            ' with "Lâu dài".
            f.cmbLoaiDat01.SelectedIndex = f.cmbLoaiDat01.FindString("ONT")
            Assert.True(f.grpMDSD02.Visible)
            Assert.Equal("Lâu dài", f.txtThoiHan01.Text)
            f.cmbLoaiDat02.SelectedIndex = f.cmbLoaiDat02.FindString("CLN")
            f.txtDienTich01.Text = "150"
            ' Leaving an area box recomputes the second area as total minus first minus excess.
            ' That gives 250 − 150 = 100, and once the excess is 20, 250 − 150 − 20 = 80.
            Run(f, "txtDienTich_Leave", f.txtDienTich01, EventArgs.Empty)
            Assert.Equal("100.0", f.txtDienTich02.Text)
            f.chkVuotHD.Checked = True
            f.txtDienTich03.Text = "20"
            Run(f, "txtDienTich_Leave", f.txtDienTich03, EventArgs.Empty)
            Assert.Equal("80.0", f.txtDienTich02.Text)
            f.txtThoiHan02.Text = "Lâu dài"
            f.btnUpdate.PerformClick()
        End Using
        ' The two land-use codes are stored on the map row joined by '+'. The second origin is
        ' saved as CNQ-KTT even though the test never set it.
        Assert.Equal("ONT+CLN", Value("SELECT MUC_DICH_SD FROM RANH_THUA_Vg WHERE SO_THUA=12"))
        Assert.Equal("150 80 20 CNQ-KTT", Value("SELECT DIEN_TICH_01 & ' ' & DIEN_TICH_02 & ' ' & DIEN_TICH_03 & ' ' & NGUON_GOC_02 FROM HS_THUADAT"))
    End Sub

    <Fact>
    Public Sub FieldAreaIsAddedToTheList()
        Open(Parcel)
        Using f = OpenDossier(3, 12)
            ' While the field-area panel is open, saving the dossier is disabled.
            f.btnShowQLXD.PerformClick()
            Assert.False(f.btnUpdate.Enabled)
            ' The surrounding spaces are trimmed before the name is added.
            f.txtQLXD_Ten.Text = " Đồng Dưới "
            f.btnQLXD_Add.PerformClick()
            f.btn_QLXD_Close.PerformClick()
            ' The list comes back in order, and the parcel's own field area stays selected.
            Assert.Equal({"Đồng Dưới", "Đồng Trên"}, f.cmbXuDong.Items.Cast(Of String))
            Assert.Equal("Đồng Trên", f.cmbXuDong.Text)
        End Using
        Assert.Equal(2, Value("SELECT COUNT(*) FROM DS_XUDONG"))
    End Sub
#End Region

#Region "In đơn"
    <Fact>
    Public Sub PrintedFormsHoldTheDossierValues()
        Dim Folder = Open(Parcel)
        ' The printed forms are built from templates under Folder\Config\Template, so the test's
        ' Config folder is copied next to the database.
        My.Computer.FileSystem.CopyDirectory(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Config"), Path.Combine(Folder, "Config"))
        Using f = OpenDossier(3, 12)
            FillDossier(f)
            f.mnuInCapMoi.PerformClick()
            ' The file name pads the sheet to three digits and the parcel to four, so sheet 3
            ' becomes 003 and parcel 12 becomes 0012. The new-issue form writes the owner's name
            ' in upper case and the area with a decimal comma.
            Dim Doc = File.ReadAllText(Path.Combine(Folder, "Don_KKDK", "Thua_(003)_0012.doc"))
            Assert.Contains("Hộ Ông: LÊ VĂN CƯỜNG", Doc)
            Assert.Contains("Chủ sử dụng 02: (KHÔNG CÓ)", Doc)
            Assert.Contains("Thửa số: 12    Tờ bản đồ số: 3", Doc)
            Assert.Contains("Địa chỉ: Đồng Trên, Xã Hòa An, Huyện Phú Tân, Tỉnh An Giang", Doc)
            Assert.Contains("Diện tích: 250,0 m²", Doc)
            f.txtGCNcu_SoPH.Text = "AB 123456"
            ' The renewal form overwrites the same file and now carries the old certificate
            ' number.
            f.mnuInCapDoi.PerformClick()
            Assert.Contains("AB 123456", File.ReadAllText(Path.Combine(Folder, "Don_KKDK", "Thua_(003)_0012.doc")))
            f.mnuInBienDong.PerformClick()
            Doc = File.ReadAllText(Path.Combine(Folder, "Don_KKDK", "DonBD_(003)_0012.doc"))
            Assert.Contains("Hộ Ông: Lê Văn Cường", Doc)
            Assert.Contains("AB 123456", Doc)
            ' With the change-form template gone, the next print shows only the "cannot access"
            ' message, with the template's full path.
            File.Delete(Path.Combine(Folder, "Config", "Template", "Don_Bien_Dong_Trang01.dot"))
            f.mnuInBienDong.PerformClick()
        End Using
        Assert.Equal({"Không thể truy cập file " & Folder & "\Config\Template\Don_Bien_Dong_Trang01.dot"}, Messages)
    End Sub
#End Region

#Region "Hồ sơ quét"
    ''' <summary>
    ''' Writes a blank 40×60 JPEG under HS_SCAN\MA01. This matches the FULL_PATH of the Scanned
    ''' rows, and the viewer's image size is checked against it.
    ''' </summary>
    Private Shared Sub Page(ByVal Folder As String, ByVal Name As String)
        Directory.CreateDirectory(Path.Combine(Folder, "HS_SCAN", "MA01"))
        Using b As New Bitmap(40, 60), s = File.Create(Path.Combine(Folder, "HS_SCAN", "MA01", Name & ".jpg"))
            b.Save(s, Imaging.ImageFormat.Jpeg)
        End Using
    End Sub

    <Fact>
    Public Sub ScannedDossierIsShownSteppedAndRotated()
        Dim Folder = Open(Parcel & Scanned)
        Page(Folder, "P1") : Page(Folder, "P2")
        Using f As New frmQLHoSo_Scan
            f.Show()
            ' Searches by sheet and parcel. The list item shows the dossier code and the seeded
            ' date written day first.
            f.TimHoSo(3, 12)
            Pump(100)
            Assert.Equal({"MA01 ~ 01/02/2020"}, f.lstDSHoSo.Items.Cast(Of String))
            Assert.Equal("12(3)", f.txtDSThua.Text)
            Assert.Equal(2, f.gridDSFile.Rows.Count)
            ' The viewer is an owned form, and it opens showing the first page.
            Dim Viewer = f.OwnedForms.OfType(Of frmXemHS_Quet).Single()
            Assert.Equal(New Size(40, 60), Viewer.imgViewer.Image.Size)
            f.btnCompactMode.PerformClick()
            f.btnImageNext.PerformClick()
            Assert.EndsWith("HS_SCAN\MA01\P2.jpg", Viewer.imgViewer.ImagePath)
            ' The button is reached by its position among the viewer's child controls. One click
            ' turns the current page by 90, and only that page's GOC_XOAY is saved. P1 stays NULL.
            CType(Viewer.imgViewer.Controls(1).Controls(1), Button).PerformClick()
            Assert.Equal(90, CInt(Viewer.Rotation))
        End Using
        Assert.Equal(90, CInt(Value("SELECT GOC_XOAY FROM HS_FILE_SCAN WHERE FILE_NAME='P2'")))
        Assert.IsType(Of DBNull)(Value("SELECT GOC_XOAY FROM HS_FILE_SCAN WHERE FILE_NAME='P1'"))
    End Sub

    <Fact>
    Public Sub ScannedDossierLinksAndDateAreKept()
        ' Only the scanned dossier is seeded here, with no parcel rows.
        Dim Folder = Open(Scanned)
        Page(Folder, "P1") : Page(Folder, "P2")
        ' On a machine that writes dates day first.
        Dim Culture = Threading.Thread.CurrentThread.CurrentCulture
        ' vi-VN reads dates day first. The earlier culture is put back after the form is closed.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("vi-VN")
        Using f As New frmQLHoSo_Scan
            f.Show()
            ' A lower-case part of the code is enough to find MA01.
            f.txtMaHS_Srch.Text = "a0"
            f.btnTimMaHS.PerformClick()
            Assert.Equal("MA01", f.Ma_Ho_So)
            ' Adding 7(4) lists it before 12(3). Removing 12(3) leaves 7(4), which is what ends up
            ' in the dossier's row.
            f.txtSToCN.Text = "4" : f.txtSThuaCN.Text = "7"
            f.btnCapNhat.PerformClick()
            Assert.Equal("7(4), 12(3)", f.txtDSThua.Text)
            f.txtSToCN.Text = "3" : f.txtSThuaCN.Text = "12"
            f.btnLoaiBo.PerformClick()
            Assert.Equal("7(4)", f.txtDSThua.Text)
            ' "15/03/2021" is read day first and stored as 15 March 2021.
            f.TxtNgayLap.Text = "15/03/2021"
            f.btnCN_NgayLap.PerformClick()
            ' The checks.
            f.TxtNgayLap.Text = "31/02/2021"
            f.btnCN_NgayLap.PerformClick()
            f.txtSThuaCN.Text = "0"
            f.btnCapNhat.PerformClick()
            f.txtMaHS_Srch.Text = " "
            f.btnTimMaHS.PerformClick()
            f.txtSoTo.Text = "x"
            f.btnTimToThua.PerformClick()
        End Using
        Threading.Thread.CurrentThread.CurrentCulture = Culture
        Assert.Equal({"Đã cập nhật ngày lập hồ sơ cho bộ hồ sơ hiện tại", "Ngày tháng không hợp lệ", "Số tờ bản đồ, số thửa phải là số nguyên dương.",
                      "Nhập mã hồ sơ cần tìm.", "Số tờ bản đồ, số thửa không hợp lệ."}, Messages)
        Assert.Equal("4 7", Value("SELECT SO_TO & ' ' & SO_THUA FROM HS_MaHS_SCAN"))
        Assert.Equal(#3/15/2021#, Value("SELECT NGAY_LAP FROM HS_MaHS_SCAN"))
    End Sub
#End Region

#Region "Quét hồ sơ mới"
    ' Creates dossier Code through "Tạo Hồ sơ", entering parcel 12(3) in frmScan_DSThua.
    Private Shared Sub NewScanDossier(ByVal f As frmScan_HoSo, ByVal Code As String)
        ' The parcel is entered as "12 3", which is parcel then sheet, as the stored SO_THUA of 12
        ' later shows. Enter adds it to the list, and Close returns to the scan form.
        OnDialog(Of frmScan_DSThua)(Sub(d)
                                        d.txtSoToThua.Text = "12 3"
                                        Run(d, "txtSoToThua_KeyDown", d.txtSoToThua, New KeyEventArgs(Keys.Enter))
                                        d.Close()
                                    End Sub)
        f.txtMaHS.Text = Code
        ' Creating the dossier makes the HS_SCAN\Code folder and the dossier's record.
        f.btnTaoHS.PerformClick()
    End Sub

    <Fact>
    Public Sub ScannedPagesAreLoggedAndFoundAgain()
        Dim Folder = Open(Parcel)
        Using f As New frmScan_HoSo
            f.Show()
            NewScanDossier(f, "HS002")
            Assert.True(Directory.Exists(Path.Combine(Folder, "HS_SCAN", "HS002")))
            ' Pages are named type_Bcopy_Tpage. The first scan is B01_T01. btnBanSo starts copy 2,
            ' so the next scans are B02_T01 and B02_T02. Deleting the last page puts its name back
            ' as the next one.
            f.btnScan.PerformClick()
            f.btnBanSo.PerformClick()
            f.btnScan.PerformClick()
            f.btnScan.PerformClick()
            f.mnuDeletePage.PerformClick()
            Assert.Equal("01_DKKDK_B02_T02", f.txtFileName.Text)
        End Using
        ' Only the two pages that were kept remain as files.
        Assert.Equal({"01_DKKDK_B01_T01.jpg", "01_DKKDK_B02_T01.jpg"}, Directory.GetFiles(Path.Combine(Folder, "HS_SCAN", "HS002")).Select(AddressOf Path.GetFileName).OrderBy(Function(n) n))
        ' The parcel's dossier form lists it; "HS lưu" finds it with its pages.
        Using f = OpenDossier(3, 12)
            Assert.Equal({"HS002"}, f.cmbMaHSScan.Items.Cast(Of String))
            f.cmbMaHSScan.Text = "HS002"
            f.btnXemHSScan.PerformClick()
            ' "HS lưu" opens frmQLHoSo_Scan as a separate form, so it is found among the open
            ' forms. In its grid, cells 6, 3 and 4 hold the path, the copy and the page.
            Dim q = Application.OpenForms.OfType(Of frmQLHoSo_Scan).Single()
            Assert.Equal("HS002", q.Ma_Ho_So)
            Assert.Equal({".\HS_SCAN\HS002\01_DKKDK_B01_T01.jpg 1 1", ".\HS_SCAN\HS002\01_DKKDK_B02_T01.jpg 2 1"},
                         q.gridDSFile.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(6).Value & " " & r.Cells(3).Value & " " & r.Cells(4).Value))
        End Using
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub CameraPageIsCapturedWithTheChosenSizeAndTurn()
        Dim Folder = Open(Parcel)
        ' Both settings start at 0, so the later read-back of "1 1" can only come from the
        ' dialog's OK.
        Registry.SetValue(CamKey, "Camera_ImageSize", 0)
        Registry.SetValue(CamKey, "Camera_Rotation", 0)
        Using f As New frmScan_HoSo
            f.Show()
            NewScanDossier(f, "HS003")
            ' The document type at index 1 gives the "02_CMND" file-name prefix.
            f.lstLoaiGiayTo.SelectedIndex = 1
            OnDialog(Of dlgCamConfig)(Sub(d)
                                          d.cmbImgSize.SelectedIndex = 1
                                          d.cmbGocXoay.SelectedIndex = 1
                                          d.OK_Button.PerformClick()
                                      End Sub)
            f.mnuUseCamera.Checked = True
            ' Checking mnuUseCamera opens an owned frmCamera, and the test requires it to be ready
            ' before scanning.
            Assert.True(f.OwnedForms.OfType(Of frmCamera).Single().CameraReady)
            f.btnScan.PerformClick()
        End Using
        Dim Img = Path.Combine(Folder, "HS_SCAN", "HS003", "02_CMND_B01_T01.jpg")
        Using s = File.OpenRead(Img), b As New Bitmap(s)
            ' The saved image has the size that results from the size and rotation chosen in the
            ' dialog.
            Assert.Equal(New Size(1260, 1782), b.Size)
        End Using
        Assert.Equal("02_CMND", Value("SELECT LOAI_GIAY_TO FROM HS_FILE_SCAN WHERE MA_HO_SO='HS003'"))
        Assert.Equal("1 1", Registry.GetValue(CamKey, "Camera_ImageSize", -1) & " " & Registry.GetValue(CamKey, "Camera_Rotation", -1))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub CameraDialogCancelledKeepsTheSavedChoice()
        Registry.SetValue(CamKey, "Camera_ImageSize", 0)
        Registry.SetValue(CamKey, "Camera_Rotation", 0)
        ' This test does not call Open, so it starts the message watch itself.
        WatchMessages()
        Using d As New dlgCamConfig
            OnDialog(Of dlgCamConfig)(Sub(x)
                                          x.cmbImgSize.SelectedIndex = 4
                                          x.cmbGocXoay.SelectedIndex = 3
                                          x.Cancel_Button.PerformClick()
                                      End Sub)
            ' Cancel leaves both registry values at 0. It also leaves the dialog with an empty
            ' image size and no camera.
            Assert.Equal(DialogResult.Cancel, d.ShowDialog())
            Assert.Equal("0 0", Registry.GetValue(CamKey, "Camera_ImageSize", -1) & " " & Registry.GetValue(CamKey, "Camera_Rotation", -1))
            Assert.True(d.ImgSize.IsEmpty And d.SelectedCamera Is Nothing)
        End Using
    End Sub

    <Fact>
    Public Sub NewScanDossierIsChecked()
        Dim Folder = Open(Parcel)
        Directory.CreateDirectory(Path.Combine(Folder, "HS_SCAN", "OLD"))
        Using f As New frmScan_HoSo
            f.Show()
            ' Creating a dossier without a code only flags the box, and scanning stays disabled.
            f.btnTaoHS.PerformClick()
            Assert.Equal("Nhập mã hồ sơ", f.ErrorProvider1.GetError(f.txtMaHS))
            Assert.False(f.btnScan.Enabled)
            ' An existing folder only raises a warning. The dossier is still created, as its
            ' HS_MaHS_SCAN row with parcel 12 shows.
            NewScanDossier(f, "OLD")
            Assert.Equal("Cảnh báo: Thư mục chứa HS đã tồn tại", f.ErrorProvider1.GetError(f.txtMaHS))
            ' Changing the code after the dossier was created blocks scanning, so no HS_FILE_SCAN
            ' row is written.
            f.txtMaHS.Text = "NEW"
            f.btnScan.PerformClick()
            Assert.Equal("Bạn đã thay đổi mã hồ sơ, bạn cần tạo hồ sơ mới", f.ErrorProvider1.GetError(f.txtMaHS))
        End Using
        Assert.Null(Value("SELECT ID FROM HS_FILE_SCAN"))
        Assert.Equal(12, Value("SELECT SO_THUA FROM HS_MaHS_SCAN WHERE MA_HO_SO='OLD'"))
    End Sub
#End Region
End Class

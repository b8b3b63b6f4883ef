' Connects the map window's menus, search box and side panels to map display, legend and database
' operations. Most edit commands first check that MapFunct is 0, meaning no interactive mode is
' active, and check the number of objects selected in MapView1. Only then do they call the editing
' helpers. LoadMapData rebuilds the legend from scratch from the database and its coordinate
' system. ReloadMapData keeps the existing legend entries and only reloads their data, either for
' every entry or for one named layer. The label panel and LoadMapData share DS_ToBD_HienNhan, a
' comma list that starts with -9 and names the map sheets whose parcel labels are shown.
Option Compare Text

Imports PBasic
Imports PCSS
Imports PClient
Imports PView
Imports PDBPipe
Imports GMService
Imports MapViewLib
Imports GDO

Partial Public Class frmMapWindow
    Inherits System.Windows.Forms.Form

#Region "MENU - Diem Mia"
    ''' <summary>
    ''' Builds two legend entries from one in-memory recordset read from the text file. The first
    ''' draws red point symbols titled "Điểm Mia". The second is a text layer titled "Tên Điểm Mia",
    ''' produced from the same records. Any entries with these titles are removed first, so loading
    ''' another file replaces the previous points instead of stacking a second copy.
    ''' </summary>
    Private Sub Map_Add_DiemMia(ByVal TextFile As String)
        Dim oLegendEntry As PView.LegendEntry
        Dim oPointsRS As GDO.GRecordset
        Dim oProp As PClient.GMProperty
        Dim oTextPipe As GMService.GraphicsTextPipe
        Try
            ' Errors from the removals are ignored, so the load still goes ahead when an entry
            ' with that title cannot be removed, for example on the first load.
            Try
                MapView1.Legend.LegendEntries.Remove("Điểm Mia")
                MapView1.Legend.LegendEntries.Remove("Tên Điểm Mia")
            Catch ex As Exception
            End Try
            oPointsRS = Get_InMem_PointsRec(TextFile)
            oLegendEntry = New PView.LegendEntry
            oProp = New PClient.GMProperty
            oProp.Name = "Title"
            oProp.Value = "Điểm Mia"
            With oLegendEntry
                .GeometryFieldName = TD_GEOMETRY_FN
                .InputRecordset = oPointsRS
                .Style = GetSymbolStyle(220, RGB(255, 0, 0))
                .PropertySet.Append(oProp)
                .Locatable = True
                .DisplayMode = 1
            End With
            MapView1.Legend.LegendEntries.Append(oLegendEntry, 1)
            oLegendEntry.LoadData()
            ' The text pipe reads the same recordset as the point entry and writes label geometry
            ' into the field named TextGeometry of its OutputRecordset. The second legend entry
            ' below is bound to that output.
            oTextPipe = New GMService.GraphicsTextPipe
            With oTextPipe
                .Alignment = 8
                .PointPlacementMode = 2
                ' The bracketed field reference makes each label show the TenDiem value of its own
                ' point record.
                .StringContent = "[TenDiem]"
                .InputGeometryFieldName = TD_GEOMETRY_FN
                .InputRecordset = oPointsRS
                .OutputGeometryFieldName = "TextGeometry"
            End With
            oLegendEntry = New PView.LegendEntry
            oProp = New PClient.GMProperty
            oProp.Name = "Title"
            oProp.Value = "Tên Điểm Mia"
            With oLegendEntry
                .GeometryFieldName = oTextPipe.OutputGeometryFieldName
                .InputRecordset = oTextPipe.OutputRecordset
                .Style = GetTextStyle("Tahoma", 400, RGB(200, 0, 200))
                .PropertySet.Append(oProp)
                .DisplayMode = 1
                ' Unlike the point entry, the labels are not locatable, so locating on the map
                ' picks up the point symbols and not their text.
                .Locatable = False
            End With
            MapView1.Legend.LegendEntries.Append(oLegendEntry, 1)
            oLegendEntry.LoadData()
        Catch ex As Exception
            ExceptionHandler(ex, True)
        End Try
    End Sub

    ''' <summary>
    ''' When the item is checked, the user is asked for the point file; cancelling the dialog
    ''' unchecks the item again so the check mark matches what is drawn. When the item is unchecked,
    ''' both point layers are removed by their titles.
    ''' </summary>
    Private Sub mnuFileDiemMia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileDiemMia.Click
        If mnuFileDiemMia.Checked = True Then
            Dim fileDM As New OpenFileDialog
            With fileDM
                .DefaultExt = ".txt"
                .Filter = "Text File (*.txt)|*.txt"
                .FileName = ""
                .Title = "Chọn file điểm mia (cấu trúc mỗi hàng: Tên,X,Y)"
                .CheckFileExists = True
                If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    Map_Add_DiemMia(.FileName)
                Else
                    mnuFileDiemMia.Checked = False
                End If
            End With
        Else
            Try
                MapView1.Legend.LegendEntries.Remove("Điểm Mia")
                MapView1.Legend.LegendEntries.Remove("Tên Điểm Mia")
            Catch ex As Exception
            End Try
        End If
    End Sub
#End Region

#Region " FORM NHAN THUA "
    ''' <summary>
    ''' Keeps the three-state master box in step with the sheet list. No selection gives Unchecked,
    ''' every item selected gives Checked, and anything else gives Indeterminate; for example, 3 of
    ''' 5 sheets selected shows Indeterminate.
    ''' </summary>
    Private Sub chkLstNhanThua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLstNhanThua.Click
        If chkLstNhanThua.SelectedItems.Count = 0 Then
            chkNhanThua.CheckState = CheckState.Unchecked
        ElseIf chkLstNhanThua.SelectedItems.Count = chkLstNhanThua.Items.Count Then
            chkNhanThua.CheckState = CheckState.Checked
        Else
            chkNhanThua.CheckState = CheckState.Indeterminate
        End If
    End Sub

    ''' <summary>
    ''' Applies the master box to every sheet at once. In WinForms Checked is also true for
    ''' Indeterminate, so clicking in that state selects all sheets.
    ''' </summary>
    Private Sub chkNhanThua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNhanThua.Click
        Dim i As Integer
        Dim bSel As Boolean
        Try
            bSel = chkNhanThua.Checked
            For i = 0 To chkLstNhanThua.Items.Count - 1
                chkLstNhanThua.SetSelected(i, bSel)
            Next
        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub

    Private Sub btnNhanThua_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNhanThua_Cancel.Click
        Try
            grpNhanThua.Visible = False
            MapView1.Focus()
        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub

    ''' <summary>
    ''' Opening the editor loads the current label template with LF turned into CRLF, which the
    ''' multi-line TextBox needs to show line breaks. It also grows the panel from 431 to 524 pixels
    ''' to make room for the editor.
    ''' </summary>
    Private Sub chkEditDisplayLable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEditDisplayLable.CheckedChanged
        If chkEditDisplayLable.Checked = True Then
            txtDisplayLableStr.Text = NhanThua_Def.Replace(vbLf, vbCrLf)
            grpNhanThua.Height = 524
            txtDisplayLableStr.Visible = True
        Else
            grpNhanThua.Height = 431
            txtDisplayLableStr.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Hides the panel, saves the sheet choice and any edited label template, then redraws parcel
    ''' labels for the chosen sheets.
    ''' </summary>
    Private Sub btnNhanThua_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNhanThua_OK.Click
        Dim i As Integer
        Try
            grpNhanThua.Visible = False
            'Xac dinh to BD de hien nhan, luu kieu: -9,1,2,3
            DS_ToBD_HienNhan = "-9"
            ' The leading "-9" means every real sheet number is preceded by a comma. Selected list
            ' items 0 and 2, for example, produce "-9,1,3", the form LoadMapData searches for with
            ' ",n,".
            For i = 0 To chkLstNhanThua.Items.Count - 1
                If chkLstNhanThua.GetSelected(i) = True Then
                    DS_ToBD_HienNhan = DS_ToBD_HienNhan & "," & (i + 1).ToString
                End If
            Next
            'Xem co edit nhan thua khong?
            If chkEditDisplayLable.Checked Then
                ' Unchecking fires CheckedChanged, which shrinks the panel and hides the editor.
                ' The text stays in the box and is read just below.
                chkEditDisplayLable.Checked = False
                txtDisplayLableStr.Text = txtDisplayLableStr.Text.Trim
                ' Clearing the editor restores the built-in template of parcel number, sheet
                ' number, land use, area and owner.
                If txtDisplayLableStr.Text = "" Then
                    NhanThua_Def = "[SO_THUA]([SO_BDDC])-[MUC_DICH_SD]" & vbLf & "DT: [DIEN_TICH_BD]" & vbLf & "[TEN_CHU]"
                Else
                    ' Converts back to bare LF line breaks, the form in which the template is kept
                    ' and written to the current user's registry.
                    NhanThua_Def = txtDisplayLableStr.Text.Replace(vbCrLf, vbLf)
                End If
                'Save Regedit
                Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\Software\FENRIMEXGeomatic\DangKyDatDai\", "NhanThua_Def", NhanThua_Def)
            End If
            'Bat dau hien nhan Thua
            Map_Add_RanhThua_Text(DS_ToBD_HienNhan)
            MapView1.Focus()
        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Switches the main menus and toolbar on or off together and shows or hides the map. The
    ''' database commands pass False when reconnecting fails, so no map command runs without an open
    ''' database.
    ''' </summary>
    Private Sub ActiveFunctions(ByVal EnableControls As Boolean)
        mnuView.Enabled = EnableControls
        mnuEdit.Enabled = EnableControls
        mnuHoSo.Enabled = EnableControls
        ToolBar01.Enabled = EnableControls
        MapView1.Visible = EnableControls
    End Sub

    Private Sub mnuFit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuFit.Click
        Map_Fit()
    End Sub

    Private Sub txtSoThuaSrch_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles txtSoToSrch.Enter, txtSoThuaSrch.Enter, txtTenChuSrch.Enter
        ' sender is typed as Object, so SelectAll is resolved at run time on whichever of the
        ' three search text boxes was entered.
        sender.SelectAll()
    End Sub

    ''' <summary>
    ''' Enter starts a search. In mode 0 both boxes must be numeric and are converted to sheet and
    ''' parcel numbers; otherwise nothing happens. Any other mode passes the raw text of both boxes
    ''' to Search_ViTri_ThuaCu.
    ''' </summary>
    Private Sub txtSoTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSoToSrch.KeyDown, txtSoThuaSrch.KeyDown
        If e.KeyCode = Keys.Enter Then
            If cmbPPTimThua.SelectedIndex = 0 Then
                If IsNumeric(txtSoToSrch.Text) And IsNumeric(txtSoThuaSrch.Text) Then SearchThuaDat(CInt(txtSoToSrch.Text), CInt(txtSoThuaSrch.Text))
            ElseIf cmbPPTimThua.SelectedIndex > 0 Then '(Case: Goong w oat,...)
                Search_ViTri_ThuaCu((txtSoToSrch.Text), (txtSoThuaSrch.Text))
            End If
        End If
    End Sub

    Private Sub txtTenChu_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTenChuSrch.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The owner-name search runs only when the trimmed text is not empty, and receives the
            ' trimmed value.
            If txtTenChuSrch.Text.Trim <> "" Then SearchThuaDat(txtTenChuSrch.Text.Trim)
        End If
    End Sub

    ''' <summary>
    ''' Shows the chosen search result. The list holds clsThuaData items in mode 0 and
    ''' clsViTri_ThuaCu items otherwise, so the cast depends on cmbPPTimThua still being in the mode
    ''' that filled the list.
    ''' </summary>
    Private Sub cmbDSThua_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDSThua.SelectedIndexChanged
        Try
            ' The index is -1 after the list is cleared, and then there is nothing to show.
            If cmbDSThua.SelectedIndex < 0 Then Exit Sub
            MapView1.MapViewSelectedObjects.Clear()
            If cmbPPTimThua.SelectedIndex = 0 Then 'Tim nhanh,.. ThuaDat
                With CType(cmbDSThua.Items(cmbDSThua.SelectedIndex), clsThuaData)
                    ZoomTo_ThuaDat(.ID)
                End With
            ElseIf cmbPPTimThua.SelectedIndex > 0 Then 'Tim Goong W oat,.. Theo ViTri
                With CType(cmbDSThua.Items(cmbDSThua.SelectedIndex), clsViTri_ThuaCu)
                    'Khong dung ZoomToFeature
                    objGeo_Hilight.RemoveAllGeometries()
                    objGeo_Hilight.AppendGeometry(.objText, objHilight_TextStyle)
                    MapView1.Center(CType(.objText, _DGMTextPointGeometry).Origin.X, CType(.objText, _DGMTextPointGeometry).Origin.Y, 0)
                    MapView1.Refresh(True)
                End With
            End If
            If cmbDSThua.Items.Count > 0 Then
                ' Shows the position within the results; for example, the third of 7 results reads
                ' "(3/7)".
                txtSLThua.Text = "(" & (cmbDSThua.SelectedIndex + 1).ToString & "/" & cmbDSThua.Items.Count.ToString & ")"
            Else
                txtSLThua.Text = "(0 thửa)"
            End If
        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub

    Private Sub txtSLThua_Click(ByVal sender As Object, ByVal e As EventArgs) Handles txtSLThua.Click
        ' Each click on the counter steps to the next result and stops at the last one. The change
        ' of index runs cmbDSThua_SelectedIndexChanged, which zooms to that result.
        If cmbDSThua.SelectedIndex < cmbDSThua.Items.Count - 1 Then
            cmbDSThua.SelectedIndex = cmbDSThua.SelectedIndex + 1
            MapView1.Focus()
        End If
    End Sub

    Private Sub txtSLThua_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtSLThua.MouseDown
        Try
            ' A right-click discards the whole result list and its highlight.
            If e.Button = Windows.Forms.MouseButtons.Right Then
                objGeo_Hilight.RemoveAllGeometries()
                cmbDSThua.Items.Clear()
                txtSLThua.Text = "(0 thửa)"
            End If
        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub

    Private Sub mnuChangeTL_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuChangeTL.Click
        Dim strTL As String
        Try
            ' The prompt starts with the current scale rounded to an integer. A cancelled InputBox
            ' returns an empty string, which fails IsNumeric and leaves the scale unchanged.
            strTL = InputBox("Xác định tỉ lệ bản đồ 1:", "Thay đổi tỉ lệ bản đồ", MapView1.DisplayScale.ToString("0"), -1, -1)
            If IsNumeric(strTL) Then
                MapView1.DisplayScale = CDbl(strTL)
                MapView1.Refresh(False)
                txtMapScale.Text = "TL: " & MapView1.DisplayScale.ToString("0")
            End If
        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub

    Private Sub mnuMainExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Puts the database path on the clipboard and shows it, replacing any earlier clipboard
    ''' contents.
    ''' </summary>
    Private Sub mnuDBFileShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDBFileShow.Click
        Clipboard.Clear()
        Clipboard.SetText(DataBase_FileName)
        MsgBox(DataBase_FileName & vbCrLf & "(Đường dẫn đã được copy vào clipboard)", MsgBoxStyle.Information, "File dữ liệu đang dùng")
    End Sub

    Private Sub mnuHienNhanThua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHienNhanThua.Click
        grpNhanThua.Visible = True
    End Sub

    Private Sub mnuRefreshDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefreshDB.Click
        ' A full reload is refused while an interactive mode is active, that is, while MapFunct is
        ' not 0.
        If MapFunct = 0 Then
            ReloadMapData(True, "")
        Else
            MsgBox("Bạn cần thoát khỏi chức năng hiện tại trước.", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Serves both split menu items. The last argument is True only when the plain split item was
    ''' clicked, which is how EM_ChiaTach_Thua tells the two apart. The selection is 1-based, so
    ''' Item(1) is the only selected parcel, passed by its ID field and its bookmark.
    ''' </summary>
    Private Sub mnuChiaThua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChiaThua.Click, mnuChiaThuaPhucTap.Click
        If MapFunct = 0 Then
            If MapView1.MapViewSelectedObjects.Count() = 1 Then
                EM_ChiaTach_Thua(MapView1.MapViewSelectedObjects.Item(1).Recordset.GFields("ID").value, MapView1.MapViewSelectedObjects.Item(1).BookMark, sender Is mnuChiaThua)
            Else
                MsgBox("Bạn phải chọn đúng 1 thửa đất cần chia tách trước", MsgBoxStyle.Exclamation)
            End If
        Else
            MsgBox("Bạn cần thoát khỏi chức năng hiện tại trước.", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub mnuGopThua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGopThua.Click
        If MapFunct = 0 Then
            ' Merging needs at least two selected parcels; selecting them is left to Ctrl-click on
            ' the map.
            If MapView1.MapViewSelectedObjects.Count() > 1 Then
                Gop_Thua_Dat()
            Else
                MsgBox("Bạn phải chọn các thửa đất liền kề trước (dùng phím Ctrl)", MsgBoxStyle.Exclamation)
            End If
        Else
            MsgBox("Bạn cần thoát khỏi chức năng hiện tại trước.", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub mnuEditThuocTinh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditThuocTinh.Click
        If MapFunct = 0 Then
            If MapView1.MapViewSelectedObjects.Count() = 1 Then
                Edit_ThuocTinh_TD()
            Else
                MsgBox("Bạn phải chọn trước 1 thửa đất cần thay đổi thông tin", MsgBoxStyle.Exclamation)
            End If
        Else
            MsgBox("Bạn cần thoát khỏi chức năng hiện tại trước.", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub mnuThongKe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuThongKe.Click
        ' Opens the statistics form as a modal dialog and disposes of it once it closes.
        Dim objfrm As New frmThongKe
        objfrm.ShowDialog()
        objfrm.Dispose()
    End Sub

#Region " FORM DOI LOAI THUA "
    Private Sub mnuDoiLoaiThua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDoiLoaiThua.Click
        If MapFunct = 0 Then
            If MapView1.MapViewSelectedObjects.Count() > 0 Then
                lblDoiLT_GC.Text = "Đổi " & MapView1.MapViewSelectedObjects.Count().ToString & " thửa đất đang chọn sang loại:"
                ' Entering MAPFUNC_CHANGETYPE blocks the other commands gated on MapFunct until OK
                ' or Cancel sets it back to 0 through btnDoiLT_Cancel_Click.
                MapFunct = MAPFUNC_CHANGETYPE
                grpDoiLoaiThua.Visible = True
            Else
                MsgBox("Bạn phải chọn trước các thửa đất cần đổi loại", MsgBoxStyle.Exclamation)
            End If
        Else
            MsgBox("Bạn cần thoát khỏi chức năng hiện tại trước.", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Gives every selected object the LANDTYPE of the chosen list entry (its index: 0 parcel, 1 road,
    ''' 2 watercourse). Nothing changes if one of them would then share its sheet and parcel numbers.
    ''' </summary>
    Private Sub btnDoiLT_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDoiLT_OK.Click
        Dim i As Integer
        Dim LoaiMoi As Integer = cmbDoiLT_DSLoai.SelectedIndex
        Dim IDs As New List(Of Integer)
        Try
            ' First pass: only checks, and writes nothing, so one duplicate aborts the whole
            ' change with every parcel untouched. The selection is 1-based and the list 0-based,
            ' so the ID just added is IDs(i - 1). FindFirst moves objRanhThuaRS to that record so
            ' its sheet and parcel numbers can be checked.
            For i = 1 To MapView1.MapViewSelectedObjects.Count
                IDs.Add(MapView1.MapViewSelectedObjects.Item(i).Recordset.GFields("ID").Value)
                objRanhThuaRS.FindFirst("ID=" & IDs(i - 1).ToString)
                If Trung_ToThua(FVal(objRanhThuaRS.Fields("SO_BDDC"), 0), FVal(objRanhThuaRS.Fields("SO_THUA"), 0), IDs(i - 1).ToString, LoaiMoi) Then
                    MsgBox("Số tờ, số thửa bị trùng. Bạn cần xác định lại." & vbCrLf & "Bạn có thể chọn giá trị 0 cho các thửa tạm.", MsgBoxStyle.Exclamation)
                    ' Leaving here keeps the panel open and MapFunct set, so the user can pick
                    ' another type or cancel.
                    Exit Sub
                End If
            Next
            ' Second pass: for each parcel, the change is logged with its old sheet and parcel
            ' numbers before LANDTYPE is overwritten.
            For Each ID As Integer In IDs
                objRanhThuaRS.FindFirst("ID=" & ID.ToString)
                LOG_BIENDONG(ID, FVal(objRanhThuaRS.Fields("SO_BDDC"), 0), FVal(objRanhThuaRS.Fields("SO_THUA"), 0), LOAI_BD.CHUYEN_LOP, "Đổi loại thửa sang " & cmbDoiLT_DSLoai.Text)
                objRanhThuaRS.Edit()
                objRanhThuaRS.Fields("LANDTYPE").Value = LoaiMoi
                objRanhThuaRS.Update()
                ' Only parcels count as neighbours, so the touching parcels' owner lists change too.
                CapNhat_ChuLanCan(objRanhThuaRS.Fields(TD_GEOMETRY_FN).Value, False)
            Next
            ' Reuses the Cancel handler to hide the panel, reset MapFunct and return focus to the
            ' map, and then redraws every layer.
            btnDoiLT_Cancel_Click(sender, e)
            ReloadMapData(True)
        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub

    Private Sub btnDoiLT_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDoiLT_Cancel.Click
        grpDoiLoaiThua.Visible = False
        MapFunct = 0
        MapView1.Focus()
    End Sub
#End Region

    ''' <summary>
    ''' Rebuilds the whole map view for the currently connected database while a waiting form is
    ''' shown. FitMapView chooses between fitting the map to its contents and refreshing at the
    ''' current view.
    ''' </summary>
    Private Sub LoadMapData(ByVal FitMapView As Boolean)
        Dim i As Integer
        Dim oCoordSysMgr As PCSS.CoordSystemsMgr
        Dim oRS As DAO.Recordset
        Dim SoToMax As Integer
        Dim frmPG As frmWaiting
        Try
            'Form Caption: "Co so du lieu dia chinh - TenXa, TT Huyen - TenHuyen, TT Tinh - TenTinh"
            frmPG = New frmWaiting : frmPG.ShowMe(Me, False, False)
            Me.Text = "Cơ Sở Dữ Liệu Địa Chính - " & dbTenXa & ", " & dbTenHuyen & ", " & dbTenTinh & " - Công Ty GalteTro"
            txtTenChuSrch.Font = Font_ChuSD : cmbDSThua.Font = Font_ChuSD
            frmQL_KKDK.ReLoad()
            MapView1.MapViewSelectedObjects.Clear()
            'Delete ALL LegendEntries in Lengend
            Do While MapView1.Legend.LegendEntries.Count > 0
                MapView1.Legend.LegendEntries.Remove(1)
            Loop
            oCoordSysMgr = New CoordSystemsMgr
            ' The coordinate system is read from the database and copied into the measuring
            ' service, so the map and distance or area measurements use the same system.
            LoadCSFromDB(oCoordSysMgr.CoordSystem)
            oCoordSysMgr.CoordSystem.Clone(objMeasure_Service.CoordSystem)
            MapView1.CoordSystemsMgr = oCoordSysMgr : oCoordSysMgr = Nothing
            ' The highest sheet number sets how many sheets the label panel lists. FVal turns a
            ' null maximum, as when there are no parcels, into 0, which leaves the list empty.
            oRS = objDAO_DB.OpenRecordset("SELECT MAX([SO_BDDC]) As SoToMax FROM RANH_THUA_Vg")
            oRS.MoveLast() : oRS.MoveFirst()
            SoToMax = FVal(oRS.Fields("SoToMax"), 0)
            oRS.Close() : oRS = Nothing
            chkLstNhanThua.Items.Clear()
            ' Sheet numbers are taken to run from 1 to the maximum; for example, SoToMax 4 lists
            ' "Tờ BĐ số 1" to "Tờ BĐ số 4".
            For i = 1 To SoToMax
                chkLstNhanThua.Items.Add("Tờ BĐ số " & i.ToString)
                ' Item i-1 in the list is sheet i. A sheet is preselected only when its number
                ' appears in DS_ToBD_HienNhan as a comma-separated entry after the leading -9 entry.
                If (DS_ToBD_HienNhan & ",").IndexOf("," & i.ToString & ",") > 0 Then
                    chkLstNhanThua.SetSelected(i - 1, True)
                End If
            Next
            lstMapLayers.Items.Clear()
            Map_Add_Layers_FromDB()
            Map_Add_RanhThua_Text(DS_ToBD_HienNhan)
            If FitMapView Then
                Map_Fit()
            Else
                MapView1.Refresh(True)
            End If
            frmPG.Close()
        Catch ex As Exception
            ' On failure the waiting form and the recordset are closed, if they were created,
            ' before the error is reported.
            If frmPG IsNot Nothing Then frmPG.Close()
            If oRS IsNot Nothing Then oRS.Close()
            ExceptionHandler(ex, False)
        End Try
    End Sub

    ''' <summary>
    ''' ReloadAll reloads the database and requeries the parcel recordset, then reloads every
    ''' existing legend entry. Otherwise only the changes are broadcast and the one entry named
    ''' LayerName is reloaded, because map objects do not refresh on their own. Neither path adds or
    ''' removes legend entries; that is left to LoadMapData.
    ''' </summary>
    Public Sub ReloadMapData(ByVal ReloadAll As Boolean, Optional ByVal LayerName As String = "")
        Dim oItem As PView.LegendEntry
        Dim frmP As frmWaiting

        Try
            If ReloadAll = True Then
                frmP = New frmWaiting : frmP.ShowMe(Me, False, False)
                MapView1.MapViewSelectedObjects.Clear()
                objGeoDBConn.ReloadDatabase()
                objRanhThuaRS.Requery()
                For Each oItem In MapView1.Legend.LegendEntries
                    CType(oItem, PView.LegendEntry).LoadData()
                Next
                MapView1.Refresh(False)
                frmP.Close()
            Else
                objGeoDBConn.BroadcastDatabaseChanges()
                MapView1.Legend.LegendEntries.Item(LayerName).LoadData() 'Object ko tu Refresh
                MapView1.Refresh(False)
            End If
        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub

    Private Sub mnuBackupDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBackupDB.Click
        Dim VBsavefileDialog As SaveFileDialog
        Dim frmPG As frmWaiting
        Try
            VBsavefileDialog = New SaveFileDialog
            ' Backup is refused while an interactive mode is active.
            If MapFunct <> 0 Then Exit Sub
            With VBsavefileDialog
                .DefaultExt = "gz"
                .Filter = "gz Files (*.gz)|*.gz"
                ' The suggested name is the database file's base name plus "_" and the date in
                ' yyyyMMdd form, with a .gz extension.
                .FileName = System.IO.Path.GetFileNameWithoutExtension(DataBase_FileName) & "_" & Now.ToString("yyyyMMdd") & ".gz"
                If .ShowDialog(Me) = DialogResult.OK Then
                    frmPG = New frmWaiting : frmPG.ShowMe(Me, False, False)
                    ' The database is closed before it is compressed. It is then reopened whatever
                    ' the outcome of the backup, and the time of a successful backup is stored in
                    ' the registry.
                    CloseDB()
                    If ZipDB(DataBase_FileName, .FileName) Then
                        MsgBox("File dữ liệu đã được lưu thành công.", MsgBoxStyle.Information)
                        Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\Software\FENRIMEXGeomatic\DangKyDatDai\", "LastBackup", Now)
                    Else
                        MsgBox("Không thể đọc hoặc lưu File.", MsgBoxStyle.Critical)
                    End If
                    ' ConnectDB returns 0 on success. The layers still exist, so reloading their
                    ' data is enough; a failed reconnect disables the map commands.
                    If ConnectDB(DataBase_FileName) = 0 Then 'Connect Open file da dong o tren
                        ReloadMapData(True) : ActiveFunctions(True)
                    Else
                        MsgBox("Không thể kết nối với file dữ liệu.", MsgBoxStyle.Critical)
                        ActiveFunctions(False)
                    End If
                    frmPG.Close() : frmPG.Dispose()
                End If
            End With
        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub

    Private Sub mnuDBChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDBChange.Click
        Dim VBopenFileDialog As OpenFileDialog
        Try
            VBopenFileDialog = New OpenFileDialog
            ' Switching is refused while an interactive mode is active.
            If MapFunct <> 0 Then Exit Sub
            With VBopenFileDialog
                .DefaultExt = ".FENRIMEX"
                .Filter = "FENRIMEX CSDL Files (*.FENRIMEX)|*.FENRIMEX"
                .FileName = DataBase_FileName
                If .ShowDialog(Me) = DialogResult.OK Then
                    ' The current database is closed before the chosen file is opened. On success
                    ' the map is fully rebuilt with LoadMapData and fitted, since the new file
                    ' brings its own layers and coordinate system.
                    CloseDB()
                    If ConnectDB(.FileName) = 0 Then
                        LoadMapData(True) : ActiveFunctions(True)
                        ' Records the current time in the same registry value that a successful
                        ' backup writes.
                        Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\Software\FENRIMEXGeomatic\DangKyDatDai\", "LastBackup", Now)
                    Else
                        MsgBox("Không thể kết nối với file dữ liệu.", MsgBoxStyle.Critical)
                        ActiveFunctions(False)
                    End If
                End If
            End With
        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub

End Class

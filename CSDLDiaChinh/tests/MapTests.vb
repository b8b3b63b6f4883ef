Imports PBasic

''' <summary>
''' The map jobs through the main window's own handlers, on a database with five parcels on two sheets,
''' a road and an old-map text layer. Map events are raised as the event control raises them.
''' </summary>
Public Class MapTests
    Private Shared Function Label(ByVal X As Double, ByVal Y As Double, ByVal Text As String) As String
        ' Builds a text-point geometry for the old-map number layer, anchored at (X, Y) with
        ' alignment 8.
        Return Sql(New TextPointGeometryClass With {.Origin = New pointClass With {.X = X, .Y = Y}, .Alignment = 8, .Text = Text})
    End Function

    Private Shared Function Parcel(ByVal X As Double, ByVal Y As Double, ByVal Sheet As Integer, ByVal No As Integer, ByVal Owner As String, ByVal Neighbours As String, ByVal LandType As Integer) As String
        ' Makes a 20 × 20 m parcel with its lower-left corner at (X, Y) and MA_THUA of the form
        ' "MT{sheet}-{no}". Each row ends with a comma, so rows can be concatenated into one
        ' VALUES list.
        Return String.Format("({0}, {1}, {2}, {3}, '{4}', '{5}', 'ONT', 400, 'MT{2}-{3}'),", Sql(Box(X, Y, X + 20, Y + 20)), LandType, Sheet, No, Owner, Neighbours)
    End Function

    ''' <summary>
    ''' Sheet 1 holds three parcels in a row, x 1000–1060 and y 2000–2020. Sheet 2 holds two parcels
    ''' at y 2040–2060. The road, LANDTYPE 1 with sheet 1 and number 0, fills the strip between them
    ''' and ends the statement. The old-map texts "17" and "18" sit at the centres of parcels 1/1
    ''' and 2/2.
    ''' </summary>
    Private Shared ReadOnly Data As String =
        "INSERT INTO RANH_THUA_Vg (Geometry, LANDTYPE, SO_BDDC, SO_THUA, TEN_CHU, TEN_CHU_LAN_CAN, MUC_DICH_SD, DIEN_TICH_BD, MA_THUA) VALUES " &
        Parcel(1000, 2000, 1, 1, "Nguyễn Văn An", "Trần Thị Bình,", 0) &
        Parcel(1020, 2000, 1, 2, "Trần Thị Bình", "Nguyễn Văn An,Lê Văn Cúc,", 0) &
        Parcel(1040, 2000, 1, 3, "Lê Văn Cúc", "Trần Thị Bình,", 0) &
        Parcel(1000, 2040, 2, 1, "Phạm Văn An", "", 0) &
        Parcel(1020, 2040, 2, 2, "Nguyễn Văn An", "", 0) &
        String.Format("({0}, 1, 1, 0, '', '', 'DGT', 1200, '');", Sql(Box(1000, 2020, 1060, 2040))) &
        "INSERT INTO SO_THUA_CU_txt (SoTo, SoThua, Geometry) VALUES ('5', '17', " & Label(1010, 2010, "17") & "), ('5', '18', " & Label(1030, 2050, "18") & ");"

    Private Shared Function OpenMap() As frmMapWindow
        Return TestHelpers.OpenMap(NewDatabase(Data))
    End Function

    Private Shared Function Texts(ByVal e As PView.LegendEntryStandIn) As String()
        ' The texts are sorted so the assertions do not depend on the layer's drawing order.
        Return e.Geometries.Select(Function(g) CStr(g.Text)).OrderBy(Function(t) t).ToArray()
    End Function

    Private Shared Function Centre(ByVal f As frmMapWindow) As Double()
        ' z receives both z values, which are discarded.
        Dim x1, y1, z, x2, y2 As Double
        f.MapView1.GetRange(x1, y1, z, x2, y2, z)
        ' Returns the view's centre x and y, and its width in world units.
        Return {(x1 + x2) / 2, (y1 + y2) / 2, x2 - x1}
    End Function

    <Fact>
    Public Sub MapLoadShowsTheLayersAndTheParcelLabels()
        Using f = OpenMap()
            Dim Titles = f.MapView1.Legend.LegendEntries.Cast(Of PView.LegendEntryStandIn).Select(Function(e) e.Title).ToArray()
            ' The legend order is the drawing order: labels, boundaries, then the two status
            ' layers.
            Assert.Equal({"Nhãn Thửa", "Ranh Thửa", "Những thửa đã KKĐK", "Những thửa chưa KKĐK"}, Titles)
            Assert.Equal({"Những thửa đã KKĐK", "Những thửa chưa KKĐK"}, f.lstMapLayers.Items.Cast(Of String).ToArray())
            ' Six boundaries: the five parcels and the road.
            Assert.Equal(6, Entry(f, "Ranh Thửa").Geometries.Count)
            Assert.Equal(PView.DisplayModeConstants.dgmDisplayMode_Off, Entry(f, "Những thửa chưa KKĐK").DisplayMode)
            ' One item for each distinct sheet number.
            Assert.Equal({"Tờ BĐ số 1", "Tờ BĐ số 2"}, f.chkLstNhanThua.Items.Cast(Of String).ToArray())
            ' Fit shows every parcel, and the status gives the scale.
            Dim c = Centre(f)
            ' All rows together span x 1000–1060, so a fit centres near 1030 and is at least 60
            ' wide.
            Assert.InRange(c(0), 1029.0, 1031.0)
            Assert.True(c(2) >= 60)
            Assert.Equal("TL: " & f.MapView1.DisplayScale.ToString("0"), f.txtMapScale.Text)
        End Using
    End Sub

    <Fact>
    Public Sub LabelsOfTheChosenSheetsWithAnEditedTemplate()
        Using f = OpenMap()
            f.mnuHienNhanThua.PerformClick()
            f.chkLstNhanThua.SetSelected(0, True)
            f.chkEditDisplayLable.Checked = True
            ' Fields in square brackets are filled per parcel, and the template may span lines.
            f.txtDisplayLableStr.Text = "[SO_THUA]/[SO_BDDC] DT: [DIEN_TICH_BD]" & vbCrLf & "[TEN_CHU]"
            f.btnNhanThua_OK.PerformClick()
            Assert.False(f.grpNhanThua.Visible)
            ' Sheet 1's parcels, not its road, each labelled at its centre.
            Assert.Equal({"1/1 DT: 400" & vbLf & "Nguyễn Văn An", "2/1 DT: 400" & vbLf & "Trần Thị Bình", "3/1 DT: 400" & vbLf & "Lê Văn Cúc"}, Texts(Entry(f, "Nhãn Thửa")))
            Dim L = Entry(f, "Nhãn Thửa").Geometries.First(Function(g) g.Text.StartsWith("1/1"))
            ' Parcel 1/1 spans 1000–1020 by 2000–2020, so its centre is (1010, 2010).
            Assert.Equal(New Object() {1010.0, 2010.0, 8}, {L.Origin.X, L.Origin.Y, L.Alignment})
            ' The edited template is saved to the registry with vbLf line ends.
            Assert.Equal("[SO_THUA]/[SO_BDDC] DT: [DIEN_TICH_BD]" & vbLf & "[TEN_CHU]", Microsoft.Win32.Registry.GetValue(Params_Reg_Path, "NhanThua_Def", ""))
            objDAO_DB.Execute("UPDATE RANH_THUA_Vg SET TEN_CHU='An Moi', DIEN_TICH_BD=100.5 WHERE SO_BDDC=1 AND SO_THUA=1")
            f.mnuRefreshDB.PerformClick()
            ' Refresh rereads the table, so the label takes the new owner and area.
            Assert.Contains("1/1 DT: 100.5" & vbLf & "An Moi", Texts(Entry(f, "Nhãn Thửa")))
            ' Loading the map again keeps the chosen sheet ticked.
            Run(f, "LoadMapData", False)
            ' LoadMapData(False) keeps the sheet ticks made before it.
            Assert.True(f.chkLstNhanThua.GetSelected(0))
        End Using
    End Sub

    <Fact>
    Public Sub LabelsShowOnlyWithinTheirScaleRange()
        Using f = OpenMap()
            Dim Labels = Entry(f, "Nhãn Thửa")
            f.MapView1.DisplayScale = 1000
            Assert.True(Labels.IsShownAt(f.MapView1.DisplayScale))
            Run(f, "Map_ZoomOut")
            ' Zooming out leaves scale 1000, and the labels then fall outside their range.
            Assert.True(f.MapView1.DisplayScale > 1000)
            Assert.False(Labels.IsShownAt(f.MapView1.DisplayScale))
        End Using
    End Sub

    <Fact>
    Public Sub LayerSwitchedOnAndOffWithItsCount()
        Using f = OpenMap()
            f.lstMapLayers.SetItemChecked(1, True)
            f.lstMapLayers.SelectedIndex = 1
            ' Ticking the item alone does not switch the layer; selecting it applies the tick.
            Assert.Equal(PView.DisplayModeConstants.dgmDisplayMode_Automatic, Entry(f, "Những thửa chưa KKĐK").DisplayMode)
            Assert.True(Entry(f, "Những thửa chưa KKĐK").Locatable)
            Assert.Equal("Những thửa chưa KKĐK có 5 đối tượng", f.txtStatus.Text)
            f.lstMapLayers.SetItemChecked(1, False)
            ' Clearing the selection first makes re-selecting index 1 a real change, so the
            ' unticked state is applied.
            f.lstMapLayers.SelectedIndex = -1
            f.lstMapLayers.SelectedIndex = 1
            Assert.Equal(PView.DisplayModeConstants.dgmDisplayMode_Off, Entry(f, "Những thửa chưa KKĐK").DisplayMode)
        End Using
    End Sub

    <Fact>
    Public Sub SurveyPointFileSkipsMalformedLines()
        Dim TextFile = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".txt")
        ' Only M1, M2 and M5 are name,x,y lines. The others have no commas, a non-numeric x, or
        ' four fields.
        File.WriteAllLines(TextFile, {"M1,1005,2005", "M2,1025.5,2012", "tên thiếu", "M3,abc,2000", "M4,1,2,3", "M5,1050,2055"})
        Using f = OpenMap()
            OnFileDialog(TextFile)
            f.mnuFileDiemMia.PerformClick()
            Assert.Equal(3, Entry(f, "Điểm Mia").Geometries.Count)
            ' Index 1 is the second valid line, M2.
            Dim M2 = Entry(f, "Điểm Mia").Geometries(1)
            Assert.Equal(New Object() {"PointGeometry", 1025.5, 2012.0}, {M2.Type, M2.Origin.X, M2.Origin.Y})
            Assert.Equal({"M1", "M2", "M5"}, Texts(Entry(f, "Tên Điểm Mia")))
            ' The point-name layer is placed at legend index 1.
            Assert.Equal("Tên Điểm Mia", CType(f.MapView1.Legend.LegendEntries.Item(1), PView.LegendEntryStandIn).Title)
        End Using
    End Sub

    <Fact>
    Public Sub MeasureDistanceWithBackspaceAndRightClickClose()
        Using f = OpenMap()
            f.mnuDoChieuDai.PerformClick()
            ' Distance measuring sets MapFunct to 5.
            Assert.Equal(5, CInt(Field(f, "MapFunct")))
            Click(f, 1000, 1990)
            Click(f, 1030, 1990)
            Click(f, 1030, 1950)
            ' Backspace drops the last point, (1030,1950). The path is then
            ' (1000,1990)→(1030,1990)→(1030,2030): 30 + 40 = 70.
            Sink(f).KeyDown(f.MapView1.Dispatch, 8, 0)
            Click(f, 1030, 2030)
            ' The click with button 2 ends the measurement and turns the button into "Đóng". A
            ' second press closes the panel and resets MapFunct to 0.
            Click(f, 1030, 2030, 2)
            Assert.Equal("70.00", f.txtTongKC.Text)
            Assert.Equal("Đóng", f.btnMeasureOK.Text)
            f.btnMeasureOK.PerformClick()
            Assert.Equal(0, CInt(Field(f, "MapFunct")))
            Assert.False(f.grpDoKCDT.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub MeasureAreaFinishedWithTheButton()
        Using f = OpenMap()
            f.mnuDoDienTich.PerformClick()
            Click(f, 1000, 2000)
            Click(f, 1040, 2000)
            Click(f, 1040, 2030)
            Click(f, 1000, 2030)
            ' The mouse move after the last click does not enter the result. 1200 = 40 × 30 and
            ' 140 = 2 × (40 + 30) are the four clicked corners alone.
            Mouse(f, "MouseMove", 1010, 2010, 0)
            f.btnMeasureOK.PerformClick()
            Assert.Equal("1200.00", f.txtTongDT.Text)
            Assert.Equal("140.00", f.txtTongKC.Text)
            Assert.Equal("Đóng", f.btnMeasureOK.Text)
        End Using
    End Sub

    <Fact>
    Public Sub NavigationByWheelKeysDragAndFit()
        Using f = OpenMap()
            Dim Fitted = f.MapView1.DisplayScale, Start = Centre(f)
            ' A wheel step of 120 zooms in by 1.5 about (1010, 2010), and the scale status
            ' follows.
            Sink(f).WheelRotate(f.MapView1.Dispatch, 0, 120, 0.0, 0.0, 0.0, 1010.0, 2010.0, 0.0)
            Assert.Equal(Fitted / 1.5, f.MapView1.DisplayScale, 6)
            Assert.Equal("TL: " & f.MapView1.DisplayScale.ToString("0"), f.txtMapScale.Text)
            ' Key code 189 zooms back out by the same factor.
            Sink(f).KeyDown(f.MapView1.Dispatch, 189, 0)
            Assert.Equal(Fitted, f.MapView1.DisplayScale, 6)
            ' A left drag moves the map with the mouse: the point under it stays under it.
            Dim wx, wy As Integer
            f.MapView1.WorldToWindow(1010, 2010, 0, wx, wy)
            ' A drag of 40 pixels to the right with button 1. The point under the mouse must move
            ' about 40 pixels, and the drag must select nothing.
            Sink(f).MouseDown(f.MapView1.Dispatch, 1, 0, CDbl(wx), CDbl(wy), 0.0, 1010.0, 2010.0, 0.0)
            Sink(f).MouseMove(f.MapView1.Dispatch, 1, 0, CDbl(wx + 40), CDbl(wy), 0.0, 0.0, 0.0, 0.0)
            Sink(f).MouseUp(f.MapView1.Dispatch, 1, 0, CDbl(wx + 40), CDbl(wy), 0.0, 0.0, 0.0, 0.0)
            Dim nx, ny As Integer
            f.MapView1.WorldToWindow(1010, 2010, 0, nx, ny)
            Assert.InRange(nx, wx + 39, wx + 41)
            Assert.Equal(0, f.MapView1.MapViewSelectedObjects.Count)
            ' Key code 106 fits the map again, back to the exact starting view.
            Sink(f).KeyDown(f.MapView1.Dispatch, 106, 0)
            Assert.Equal(Start, Centre(f))
        End Using
    End Sub

    <Fact>
    Public Sub ReloadShowsAParcelAddedMeanwhile()
        Using f = OpenMap()
            objDAO_DB.Execute("INSERT INTO RANH_THUA_Vg (Geometry, LANDTYPE, SO_BDDC, SO_THUA) VALUES (" & Sql(Box(1060, 2000, 1080, 2020)) & ", 0, 1, 4)")
            f.mnuRefreshDB.PerformClick()
            ' Five parcels, the road and the new parcel. The missing owner fields raise no
            ' message.
            Assert.Equal(7, Entry(f, "Ranh Thửa").Geometries.Count)
            Assert.Empty(Messages)
        End Using
    End Sub

    <Fact>
    Public Sub FindBySheetAndNumberZoomsAndHighlights()
        Using f = OpenMap()
            f.txtSoToSrch.Text = "1" : f.txtSoThuaSrch.Text = "3"
            Run(f, "txtSoTo_KeyDown", f.txtSoToSrch, New KeyEventArgs(Keys.Enter))
            Assert.Equal("(1 thửa)", f.txtSLThua.Text)
            Assert.Equal(1, CType(Field(f, "objGeo_Hilight"), PClient.GeometryEditService).GeometryCount)
            Dim c = Centre(f)
            ' Parcel 1/3 spans 1040–1060 by 2000–2020, so the view centres on (1050, 2010).
            Assert.Equal(1050.0, c(0), 3)
            Assert.Equal(2010.0, c(1), 3)
            ' A sheet number that is not a number is refused and nothing is searched.
            f.txtSoToSrch.Text = "x"
            ' The validating handler rejects "x" with a message, and the search that follows finds
            ' nothing new.
            Run(f, "Number_Validating2", f.txtSoToSrch, New System.ComponentModel.CancelEventArgs())
            Run(f, "txtSoTo_KeyDown", f.txtSoToSrch, New KeyEventArgs(Keys.Enter))
            Assert.Equal({"Kiểm tra lại dữ liệu nhập"}, Messages)
            ' The list still holds the single parcel from the earlier search.
            Assert.Equal(1, f.cmbDSThua.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub FindByOwnerStepsThroughTheResults()
        Using f = OpenMap()
            f.txtTenChuSrch.Text = "Văn An"
            Run(f, "txtTenChu_KeyDown", f.txtTenChuSrch, New KeyEventArgs(Keys.Enter))
            ' "Văn An" matches three owners: parcels 1/1 and 2/2 (Nguyễn Văn An) and 2/1 (Phạm Văn
            ' An).
            Assert.Equal("Tìm được 3 thửa", f.txtStatus.Text)
            Run(f, "txtSLThua_Click", f.txtSLThua, EventArgs.Empty)
            ' A click on the count steps to the next result and centres on it.
            Assert.Equal("(2/3)", f.txtSLThua.Text)
            Assert.Equal(1010.0, Centre(f)(0), 3)
            ' A right mouse-down clears the results.
            Run(f, "txtSLThua_MouseDown", f.txtSLThua, New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0))
            Assert.Equal("(0 thửa)", f.txtSLThua.Text)
        End Using
    End Sub

    <Fact>
    Public Sub OwnerSearchWithCommasFindsByNeighbours()
        Using f = OpenMap()
            f.txtTenChuSrch.Text = "Nguyễn Văn An, Lê Văn Cúc"
            Run(f, "txtTenChu_KeyDown", f.txtTenChuSrch, New KeyEventArgs(Keys.Enter))
            ' A search with commas matches the neighbour list. Only parcel 1/2 lists both names.
            Assert.Equal({"2"}, f.cmbDSThua.Items.Cast(Of clsThuaData).Select(Function(t) t.SoThua.ToString).ToArray())
            f.txtTenChuSrch.Text = "Trần Thị Bình,"
            Run(f, "txtTenChu_KeyDown", f.txtTenChuSrch, New KeyEventArgs(Keys.Enter))
            ' Parcels 1/1 and 1/3 both have "Trần Thị Bình," as their neighbour list.
            Assert.Equal("Tìm được 2 thửa", f.txtStatus.Text)
            f.txtTenChuSrch.Text = "Không Có Ai"
            Run(f, "txtTenChu_KeyDown", f.txtTenChuSrch, New KeyEventArgs(Keys.Enter))
            Assert.Equal("(0 thửa)", f.txtSLThua.Text)
        End Using
    End Sub

    <Fact>
    Public Sub OldMapNumberCentresAndHighlightsItsText()
        Using f = OpenMap()
            ' Index 1 switches the search to old-map numbers. The texts are found by SoTo and
            ' SoThua, and "18" on sheet 5 sits at (1030, 2050).
            f.cmbPPTimThua.SelectedIndex = 1
            f.txtSoToSrch.Text = "5" : f.txtSoThuaSrch.Text = "18"
            Run(f, "txtSoTo_KeyDown", f.txtSoToSrch, New KeyEventArgs(Keys.Enter))
            Assert.Equal("18 (5)", f.cmbDSThua.Text)
            Assert.Equal(1030.0, Centre(f)(0), 3)
            Assert.Equal(2050.0, Centre(f)(1), 3)
            Assert.Equal(1, CType(Field(f, "objGeo_Hilight"), PClient.GeometryEditService).GeometryCount)
        End Using
    End Sub

    <Fact>
    Public Sub ClickSelectsAndCtrlClickAddsToTheSelection()
        Using f = OpenMap()
            Click(f, 1010, 2010)
            Assert.Equal(1, f.MapView1.MapViewSelectedObjects.Count)
            Assert.Equal(1, CInt(Field(f, "curSelSoThua")))
            ' Button 1 with shift value 2 is a Ctrl-click, which adds parcel 1/2 to the selection.
            Click(f, 1030, 2010, 1, 2)
            Assert.Equal(2, f.MapView1.MapViewSelectedObjects.Count)
            Assert.Equal(2, CInt(f.MapView1.MapViewSelectedObjects.Item(2).Recordset.GFields("SO_THUA").Value))
            Click(f, 1030, 2010, 1, 2)
            ' Ctrl-clicking a parcel already selected adds no second copy.
            Assert.Equal(2, f.MapView1.MapViewSelectedObjects.Count)
            ' A plain click replaces the whole selection.
            Click(f, 1050, 2010)
            Assert.Equal(1, f.MapView1.MapViewSelectedObjects.Count)
            ' A click reaches a parcel within the locate tolerance of 4 pixels.
            Dim x1, x2, y, z As Double
            f.MapView1.WindowToWorld(0, 0, x1, y, z)
            f.MapView1.WindowToWorld(1, 0, x2, y, z)
            ' x2 − x1 is the world width of one pixel. A click 3 pixels west of parcel 1/1's edge
            ' still reaches it, and a click 6 pixels west reaches nothing.
            Click(f, 1000 - 3 * (x2 - x1), 2010)
            Assert.Equal(1, CInt(Field(f, "curSelSoThua")))
            Click(f, 1000 - 6 * (x2 - x1), 2010)
            Assert.Equal(0, f.MapView1.MapViewSelectedObjects.Count)
        End Using
    End Sub

    <Fact>
    Public Sub ClickOnAZoneLayerChosenInTheLayerListSelectsTheZone()
        ' Adds a zone row, 1000–1060 by 1980–1995 and outside every parcel, with a display-list
        ' row that makes "Lộ giới" a map layer.
        Using f = TestHelpers.OpenMap(NewDatabase(Data & "INSERT INTO LO_GIOI_VG (Geometry) VALUES (" & Sql(Box(1000, 1980, 1060, 1995)) & ");" &
                "INSERT INTO DM_LOP_HIEN_THI VALUES (4, 'Lộ giới', 'LO_GIOI_VG', 'Geometry', NULL, -1, 'Area', NULL, 15, 255, 0, -1, 12648447, -1);"))
            ' Selecting parcel 1/1 first sets a kept sheet and number, which the zone click must
            ' then reset.
            Click(f, 1010, 2010)
            f.lstMapLayers.SelectedItem = "Lộ giới"
            Click(f, 1030, 1990)
            Assert.Equal(1, f.MapView1.MapViewSelectedObjects.Count)
            ' A zone has no LANDTYPE: it is not a parcel, so no sheet and number are kept.
            Assert.Equal(0, CInt(Field(f, "curSelSoThua")))
            Assert.Empty(Messages)
            Assert.True(f.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ChangeInformationOpensTheSelectedParcel()
        Using f = OpenMap()
            f.mnuEditThuocTinh.PerformClick()
            ' With nothing selected, the command only reports it.
            Assert.Equal({"Bạn phải chọn trước 1 thửa đất cần thay đổi thông tin"}, Messages)
            Click(f, 1030, 2010)
            Dim Shown As String = Nothing
            OnDialog(Of frmThuocTinhTD)(Sub(d)
                                           Shown = d.DataGridView1.Rows(frmThuocTinhTD.TT_ROWS.TEN_CHU).Cells(0).Value
                                           d.Close()
                                       End Sub)
            ' Parcel 1/2 was selected by the click, so the double-click opens its information,
            ' with owner Trần Thị Bình.
            Mouse(f, "DblClick", 1030, 2010)
            Assert.Equal("Trần Thị Bình", Shown)
        End Using
    End Sub

    <Fact>
    Public Sub StatusTextDoubleClickCopiesIt()
        Using f = OpenMap()
            f.txtStatus.Text = "1010.000, 2010.000"
            ' A double-click on the status text copies that text to the clipboard.
            Run(f, "StatusText1_DblClick", f.txtStatus, EventArgs.Empty)
            Assert.Equal("1010.000, 2010.000", Clipboard.GetText())
        End Using
    End Sub
End Class

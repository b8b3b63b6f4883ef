' Drives the map window's mouse interaction, parcel searches and layer setup. A left-button drag
' pans the map. A left click that was not a drag selects an object. The wheel zooms around the
' cursor. Moves and clicks in modes 1 and 5 go to the split and measure handlers. Searches filter
' the parcel-boundary recordset and fill cmbDSThua with result items. Display layers are built as
' pipe chains feeding legend entries, which lstMapLayers then toggles. Text comparison is
' case-insensitive, so field-name and title checks such as "LANDTYPE" or "Ranh Thửa" match
' regardless of case.
Option Compare Text

Partial Public Class frmMapWindow
    Inherits System.Windows.Forms.Form

    Private Const TD_GEOMETRY_FN As String = "Geometry"

    'Các biến dùng cho di chuyển
    ' với biến Have MouseMove xác định xem có đang di chuyển hay không (chuột trái)
    ' Sự kiện Mouse Move
    Private Sub EventControl1_MouseMoveEvent(ByVal sender As Object, ByVal e As AxGMEventControlLib._DGMEventControlEvents_MouseMoveEvent) Handles EventControl1.MouseMoveEvent
        Try
            ' The distance is the sum of the horizontal and vertical offsets from the last anchor.
            ' A move from (100,50) to (108,55) gives 8+5=13, which passes the threshold; a move to
            ' (104,53) gives 7, which does not.
            Dim D As Double = Math.Abs(e.windowX - LastWinX) + Math.Abs(e.windowY - LastWinY)
            If e.button = 1 And D > 10 Then  ' 10 mới dịch chuyển, 0 là ko làm gì hết
                MapView1.MousePointer = 171
                HaveMouseMove = True
                ' The pan follows the pixel offset scaled by the window-to-world unit factors. For
                ' example, a 12-pixel move right with no vertical change pans by 12*UnitWinX and
                ' 0.
                Map_Pan((e.windowX - LastWinX) * UnitWinX, (e.windowY - LastWinY) * UnitWinY, 0)
            End If
            ' The split and measure handlers only see moves made with no button held. A drag
            ' therefore never reaches them.
            If MapFunct = 1 And e.button = 0 Then
                MapSplitMode_MouseMove(e.mapviewDispatch.Dispatch, e.button, e.key, e.windowX, e.windowY, e.windowZ, e.worldX, e.worldY, e.worldZ)
            End If
            If MapFunct = 5 And e.button = 0 Then
                MapMeasure_MouseMove(e.mapviewDispatch.Dispatch, e.button, e.key, e.windowX, e.windowY, e.windowZ, e.worldX, e.worldY, e.worldZ)
            End If
            ' The anchor moves only once the threshold is passed. Small moves therefore add up
            ' until together they exceed 10 pixels, rather than being lost one by one.
            If D > 10 Then
                LastWinX = e.windowX
                LastWinY = e.windowY
            End If
        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub

    Private Sub EventControl1_MouseUpEvent(ByVal sender As Object, ByVal e As AxGMEventControlLib._DGMEventControlEvents_MouseUpEvent) Handles EventControl1.MouseUpEvent
        Try
            ' HaveMouseMove separates a click from the end of a drag. A left release after panning
            ' only restores the pointer and does not select.
            If e.button = 1 AndAlso MapFunct = 0 Then
                MapView1.MousePointer = 126
                If Not HaveMouseMove Then
                    Map_SelectObject(e.worldX, e.worldY, e.key = 2)
                End If
            End If
            ' These checks do not test the button, so any button released without a drag is
            ' forwarded in split or measure mode.
            If MapFunct = 1 And Not HaveMouseMove Then
                MapSplitMode_MouseUp(e.mapviewDispatch.Dispatch, e.button, e.key, e.windowX, e.windowY, e.windowZ, e.worldX, e.worldY, e.worldZ)
            End If
            If MapFunct = 5 And Not HaveMouseMove Then
                MapMeasure_MouseClick(e.mapviewDispatch.Dispatch, e.button, e.key, e.windowX, e.windowY, e.windowZ, e.worldX, e.worldY, e.worldZ)
            End If
        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub


    ' Sự kiện nhấc bánh xe
    Private Sub EventControl1_WheelRotate(ByVal sender As Object, ByVal e As AxGMEventControlLib._DGMEventControlEvents_WheelRotateEvent) Handles EventControl1.WheelRotate
        Try
            ' A zero rotation delta triggers neither zoom.
            If e.rotationDelta > 0 Then Map_Zoomin(e.worldX, e.worldY) ' Phóng to trên chỗ chuột ở
            If e.rotationDelta < 0 Then Map_ZoomOut(e.worldX, e.worldY)   ' Thu nhỏ trên chỗ chuột ở
        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub
    ''' <summary>
    ''' Selects the object located at the world point; with bAppend (Ctrl) the earlier selection is
    ''' kept. The sheet and number of a selected land parcel are kept for the scanned-dossier search.
    ''' </summary>
    Private Sub Map_SelectObject(ByVal X As Double, ByVal Y As Double, ByVal bAppend As Boolean)
        Try
            Dim SmartGeo As PBasic.PointGeometry = New PBasic.PointGeometry
            Dim LocateObject As PView.LocatedObjectsCollection = New PView.LocatedObjectsCollection
            Dim IsMember As Boolean
            SmartGeo.Origin.X = X
            SmartGeo.Origin.Y = Y
            objSmart_Service.PixelTolerance = MapView1.LocateTolerance
            objSmart_Service.Locate(SmartGeo, MapView1.Dispatch, LocateObject)
            If Not bAppend Then MapView1.MapViewSelectedObjects.Clear()
            ' The sheet and parcel number are cleared before the empty-result exit. A click on
            ' empty space therefore leaves no stale parcel for the dossier search.
            curSelSoTo = 0
            curSelSoThua = 0
            If LocateObject.Count = 0 Then Exit Sub
            ' Only the first located object is used. The membership test stops a Ctrl-click on an
            ' already selected object from adding it twice.
            MapView1.MapViewSelectedObjects.IsMember(LocateObject.Item(1), IsMember)
            If Not IsMember Then MapView1.MapViewSelectedObjects.Add(LocateObject.Item(1))
            ' A layer without LANDTYPE (a zone) is selected too; only a land parcel (LANDTYPE 0) sets the sheet and number.
            Dim LandType As Integer = -1
            ' LANDTYPE is looked up by scanning field names instead of indexing. A layer without
            ' that field leaves LandType at -1 instead of throwing.
            For Each objField In LocateObject.Item(1).Recordset.GFields
                If objField.Name = "LANDTYPE" Then LandType = FVal(objField, -1)
            Next
            If LandType = 0 Then
                curSelSoTo = FVal(LocateObject.Item(1).Recordset.GFields("SO_BDDC"), 0)
                curSelSoThua = FVal(LocateObject.Item(1).Recordset.GFields("SO_THUA"), 0)
            End If
        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub

    ' Hàm zoom tới 1 thửa đất có ID của MDB truyền qua
    Sub ZoomTo_ThuaDat(ByVal ID As Integer)
        Try
            Dim X0 As Double, Y0 As Double ' tọa độ điểm dùng để tịnh tiến
            Dim C1 As PBasic.point : C1 = New PBasic.point 'điểm trái dưới
            Dim C2 As PBasic.point : C2 = New PBasic.point 'điểm trên phải
            Dim obj As Object = Nothing

            ' The highlight is cleared before the lookup. An ID with no match therefore still
            ' removes the previous highlight but leaves the view unchanged.
            objGeo_Hilight.RemoveAllGeometries()

            ' FindFirst positions objRanhThuaRS itself, so its current record changes for any
            ' other code using it.
            objRanhThuaRS.FindFirst("ID=" & ID.ToString)
            If Not objRanhThuaRS.NoMatch Then
                ' bôi đậm thửa đang chọn
                objStorage_Service.StorageToGeometry(objRanhThuaRS.Fields(TD_GEOMETRY_FN).Value, obj)
                objGeoMath.GetRange(obj, C1, C2)
                objGeo_Hilight.AppendGeometry(obj, objHilight_Style)
                'Dịch chuyển tới khoảng mới
                X0 = C2.X - C1.X
                Y0 = C2.Y - C1.Y
                C2.X += X0
                C2.Y += Y0
                C1.X -= X0
                C1.Y -= Y0
                ' The four corners are passed in order: lower-left, upper-left, upper-right,
                ' lower-right. One extra zoom-out step follows the rectangle zoom.
                MapView1.ZoomRectangle(C1.X, C1.Y, 0, C1.X, C2.Y, 0, C2.X, C2.Y, 0, C2.X, C1.Y, 0)
                Map_ZoomOut()
            End If
        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub

    Private Sub Search_ViTri_ThuaCu(ByVal SoTo As String, ByVal SoThua As String)
        Dim objRs As DAO.Recordset = Nothing
        Dim geo As Object, Filter As String = ""
        SoTo = SoTo.Trim() : SoThua = SoThua.Trim()
        ' Each condition starts with "AND ", and single quotes are doubled so they stay inside the
        ' SQL literal. If both inputs are blank, no query runs and the combo list keeps its old
        ' items.
        If SoTo <> "" Then Filter &= "AND (SoTo='" & SoTo.Replace("'", "''") & "')"
        If SoThua <> "" Then Filter &= "AND (SoThua='" & SoThua.Replace("'", "''") & "')"
        Try
            If Filter <> "" Then
                ' Substring(4) drops the leading "AND " of the first condition. For example, "AND
                ' (SoTo='3')AND (SoThua='12')" becomes "(SoTo='3')AND (SoThua='12')".
                objRs = objDAO_DB.OpenRecordset("SELECT * FROM SO_THUA_CU_txt WHERE " & Filter.Substring(4) + "Order By SoTo, SoThua", DAO.RecordsetTypeEnum.dbOpenDynaset)
                cmbDSThua.Items.Clear()
                If objRs.EOF = False Or objRs.BOF = False Then
                    ' MoveLast followed by MoveFirst makes DAO fully populate the dynaset before
                    ' it is walked from the start.
                    objRs.MoveLast()
                    objRs.MoveFirst()
                    Do While objRs.EOF = False
                        If Not IsDBNull(objRs.Fields.Item(TD_GEOMETRY_FN).Value) Then
                            objStorage_Service.StorageToGeometry(objRs.Fields.Item(TD_GEOMETRY_FN).Value, geo)
                            ' Only rows whose stored geometry decodes to a text-point geometry
                            ' become list items. Rows with null or other geometry are skipped.
                            If Not (geo Is Nothing) AndAlso geo.Type = "TextPointGeometry" Then
                                cmbDSThua.Items.Add(New clsViTri_ThuaCu(FVal(objRs.Fields("SoTo")), FVal(objRs.Fields("SoThua")), geo))
                            End If
                        End If
                        objRs.MoveNext()
                    Loop
                    If cmbDSThua.Items.Count > 0 Then cmbDSThua.SelectedIndex = 0
                End If
            End If
        Catch
            ' Any failure, including a missing SO_THUA_CU_txt table, is reported as the data
            ' lacking the old-map parcel-number layer. The recordset is still closed.
            MsgBox("Dữ liệu không có lớp số thửa bản đồ cũ!", MsgBoxStyle.Exclamation)
        Finally
            If objRs IsNot Nothing Then objRs.Close()
        End Try
    End Sub

    Sub SearchThuaDat(ByVal SoTo As Integer, ByVal SoThua As Integer)
        ' Matches only land parcels (LANDTYPE 0) with exactly this sheet number and parcel number.
        GetThuaDat_bySearch("(LANDTYPE=0)AND(SO_BDDC=" + SoTo.ToString + ") AND (SO_THUA=" + SoThua.ToString + ") ")
    End Sub
    'Tìm kiếm theo tên chu
    Private Sub SearchThuaDat(ByVal TenChu As String)
        Try
            TenChu = TenChu.Replace("'", "''")
            ' Without a comma, the owner name must end with the text, because the pattern is
            ' '*name' with no trailing wildcard.
            If TenChu.IndexOf(","c) < 0 Then
                GetThuaDat_bySearch("(LANDTYPE=0)AND(TEN_CHU Like '*" + TenChu + "')")
            Else '-------- Tìm các tên chu lân cận ------------
                Dim i As Integer, Filter As String = "(LANDTYPE=0)"
                ' A comma switches to a neighbour-owner search. Each non-blank part must appear
                ' followed by a comma in TEN_CHU_LAN_CAN, and all parts are joined with AND.
                Dim strTenChus() As String = TenChu.Split(",")
                For i = LBound(strTenChus) To UBound(strTenChus)
                    strTenChus(i) = strTenChus(i).Trim
                    If strTenChus(i) <> "" Then
                        ' For example, "An, Binh" gives (LANDTYPE=0)AND(TEN_CHU_LAN_CAN Like
                        ' '*An,*')AND(TEN_CHU_LAN_CAN Like '*Binh,*').
                        Filter &= "AND(TEN_CHU_LAN_CAN Like '*" + strTenChus(i) + ",*')"
                    End If
                Next
                ' Input made only of commas and spaces adds no condition, so no search runs and
                ' the previous results stay.
                If Filter <> "(LANDTYPE=0)" Then GetThuaDat_bySearch(Filter)
            End If
        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub

    Private Sub GetThuaDat_bySearch(ByVal Filter As String)
        Try
            ' In DAO, the Filter set here applies to recordsets opened from objRanhThuaRS
            ' afterwards, not to its own current rows. The filter stays set until the next search
            ' changes it.
            objRanhThuaRS.Filter = Filter
            Dim objRs As DAO.Recordset
            objRs = objRanhThuaRS.OpenRecordset()
            objGeo_Hilight.RemoveAllGeometries()
            cmbDSThua.Items.Clear()
            If objRs.EOF = False Or objRs.BOF = False Then
                ' MoveLast is needed so that RecordCount, shown in the status texts below, holds
                ' the full match count rather than only the rows visited so far.
                objRs.MoveLast()
                objRs.MoveFirst()
                Do While objRs.EOF = False
                    ' Missing sheet, number or ID values become -1. The boolean records whether
                    ' the parcel has a linked dossier ID.
                    cmbDSThua.Items.Add(New clsThuaData( _
                        FVal(objRs.Fields.Item("SO_BDDC"), -1), FVal(objRs.Fields.Item("SO_THUA"), -1), _
                        FVal(objRs.Fields.Item("TEN_CHU")), _
                        Not IsDBNull(objRs.Fields.Item("ID_HS_THUADAT").Value), _
                        FVal(objRs.Fields.Item("ID"), -1)))
                    objRs.MoveNext()
                Loop
                cmbDSThua.SelectedIndex = 0
            End If
            ' With no matches, the combo stays empty and both texts report 0 parcels.
            txtStatus.Text = "Tìm được " & objRs.RecordCount() & " thửa"
            txtSLThua.Text = "(" & objRs.RecordCount() & " thửa)"
            objRs.Close()
        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub

    Private Sub mnuMapLayers_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMapLayers.Click
        grpBoxMapLayers.Visible = mnuMapLayers.Checked
    End Sub

    Private Sub lstMapLayers_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstMapLayers.MouseLeave
        ' Keyboard focus goes back to the map view as soon as the pointer leaves the layer list.
        MapView1.Focus()
    End Sub


    ''' <summary>
    ''' This handler runs for both selection events, so it can run twice for one click. Each step
    ''' only sets state, so a repeat gives the same result.
    ''' </summary>
    Private Sub lstMapLayers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstMapLayers.SelectedIndexChanged, lstMapLayers.SelectedValueChanged
        Dim Idx As Integer = lstMapLayers.SelectedIndex
        If Idx < 0 Then Exit Sub
        Try
            Dim LegendName As String
            ' Only the list's currently selected layer is made locatable. The previously selected
            ' one is switched off for location first. The boundary layer is not in this list and
            ' keeps its own setting.
            If LastLayer_Index >= 0 Then
                LegendName = lstMapLayers.Items(LastLayer_Index).ToString
                MapView1.Legend.LegendEntries.Item(LegendName).Locatable = False
            End If
            LastLayer_Index = Idx
            LegendName = lstMapLayers.Items(Idx).ToString
            ' The check state decides visibility. An unchecked layer is hidden and stays
            ' non-locatable.
            If lstMapLayers.GetItemChecked(Idx) Then
                MapView1.Legend.LegendEntries.Item(LegendName).DisplayMode = PView.DisplayModeConstants.dgmDisplayMode_Automatic
                MapView1.Legend.LegendEntries.Item(LegendName).Locatable = True
                txtStatus.Text = LegendName & " có " & MapView1.Legend.LegendEntries.Item(LegendName).InputRecordset.RecordCount.ToString & " đối tượng"
            Else
                MapView1.Legend.LegendEntries.Item(LegendName).DisplayMode = PView.DisplayModeConstants.dgmDisplayMode_Off
            End If
        Catch ex As Exception
            ExceptionHandler(ex, True)
            txtStatus.Text = "Không có lớp '" & sender.text & "' trong CSDL!"
        End Try
    End Sub
    ' Thêm lớp hiển thị vào bản đồ
    Private Sub Map_Add_Layer(ByVal TableName As String, ByVal GeometryFN As String, ByVal FilterSTR As String, ByVal LegendTitle As String, ByVal DisplayMode As PView.DisplayModeConstants, ByVal Locatable As Boolean, ByVal DisplayStyle As PView.StyleDefinition, Optional ByVal isRanhThua As Boolean = False, Optional ByVal Index As Integer = -1)
        Try
            Dim Pipe As PClient.OriginatingPipe = Nothing
            objGeoDBConn.CreateOriginatingPipe(Pipe)
            With Pipe
                .Filter = FilterSTR
                .GeometryFieldName = GeometryFN
                .Table = TableName
            End With
            ' The boundary layer's output recordset is also kept in objGEO_RanhThua_RS. If several
            ' boundary layers are added, the last one wins.
            If isRanhThua Then objGEO_RanhThua_RS = Pipe.OutputRecordset
            Dim objLegendEntry As PView.LegendEntry = New PView.LegendEntry
            Dim prop As PClient.GMProperty = New PClient.GMProperty
            prop.Name = "Title" : prop.Value = LegendTitle
            With objLegendEntry
                .GeometryFieldName = GeometryFN
                .InputRecordset = Pipe.OutputRecordset
                .Style = DisplayStyle
                .PropertySet.Append(prop)
                .Locatable = Locatable
                .DisplayMode = DisplayMode
            End With
            ' An Index below 1 appends the layer to the end of both the legend and the list.
            ' Otherwise the legend position Index maps to list slot Index-1, since the list is
            ' zero-based.
            If Index < 1 Then
                MapView1.Legend.LegendEntries.Append(objLegendEntry)
                ' The boundary layer is never listed, so it cannot be toggled or unset as the
                ' locatable layer from lstMapLayers.
                If Not isRanhThua Then lstMapLayers.Items.Add(LegendTitle, DisplayMode = PView.DisplayModeConstants.dgmDisplayMode_Automatic)
            Else
                MapView1.Legend.LegendEntries.Append(objLegendEntry, Index)
                If Not isRanhThua Then
                    lstMapLayers.Items.Insert(Index - 1, LegendTitle)
                    lstMapLayers.SetItemChecked(Index - 1, DisplayMode = PView.DisplayModeConstants.dgmDisplayMode_Automatic)
                End If
            End If
            ' Data is loaded only after the entry is in the legend.
            objLegendEntry.LoadData()
        Catch ex As Exception
            ExceptionHandler(ex, True)
        End Try
    End Sub

    ' Nạp các lớp hiển thị từ bảng danh mục lớp trong CSDL
    Private Sub Map_Add_Layers_FromDB()
        Dim i As Integer
        Dim objRs As DAO.Recordset
        Dim RanhThua_Index As Integer = 0
        Try
            objRs = objDAO_DB.OpenRecordset("SELECT * FROM DM_LOP_HIEN_THI ORDER BY STT", DAO.RecordsetTypeEnum.dbOpenDynaset)
            If objRs.EOF = False Or objRs.BOF = False Then
                objRs.MoveLast()
                objRs.MoveFirst()
                i = 1
                Do While objRs.EOF = False
                    ' A missing title counts as "Ranh Thửa", and the comparison ignores case. Such
                    ' rows become the fixed, locatable, always-shown boundary layer, and only
                    ' their style comes from the row.
                    If FVal(objRs.Fields("LayerTitle"), "Ranh Thửa") <> "Ranh Thửa" Then
                        Map_Add_Layer(FVal(objRs.Fields("TableName"), "RANH_THUA_Vg"), FVal(objRs.Fields("GeometryFN"), TD_GEOMETRY_FN), FVal(objRs.Fields("FilterStr"), ""), FVal(objRs.Fields("LayerTitle"), "Ranh Thửa"), IIf(FVal(objRs.Fields("ShowOnStart"), False), PView.DisplayModeConstants.dgmDisplayMode_Automatic, PView.DisplayModeConstants.dgmDisplayMode_Off), False, GetStyle_FromRS(objRs), False, -1)
                    Else
                        Map_Add_Layer("Ranh_Thua_Vg", TD_GEOMETRY_FN, "", "Ranh Thửa", PView.DisplayModeConstants.dgmDisplayMode_Automatic, True, GetStyle_FromRS(objRs), True, -1)
                        RanhThua_Index = i
                    End If
                    ' i counts catalogue rows from 1. When n rows exist and none is the boundary,
                    ' i ends at n+1. For example, three rows give position 4.
                    i += 1
                    objRs.MoveNext()
                Loop
            End If
            objRs.Close()
            ' Chưa có lớp ranh thửa thì thêm lớp mặc định
            If RanhThua_Index = 0 Then
                ' With an empty catalogue, i is still 0, so the default boundary layer goes
                ' through the append branch.
                Map_Add_Layer("Ranh_Thua_Vg", TD_GEOMETRY_FN, "", "Ranh Thửa", PView.DisplayModeConstants.dgmDisplayMode_Automatic, True, GetAreaStyle(15, RGB(180, 180, 180), 0, False, RGB(222, 199, 155), 19), True, i)
            End If
        Catch ex As Exception
            ExceptionHandler(ex, True)
        End Try
    End Sub

    'Hiển thị nhãn thửa đất
    Private Sub Map_Add_RanhThua_Text(ByVal DS_ToBD As String)
        Try
            'Liên kết đến bảng lấy nhãn thửa trong CSDL
            Dim Pipe As PClient.OriginatingPipe = Nothing, Pipe1 As New PPipe.CenterPointPipe, Pipe2 As New GMService.GraphicsTextPipe
            objGeoDBConn.CreateOriginatingPipe(Pipe)
            With Pipe
                ' DS_ToBD is inserted as-is into the IN list, so the caller must supply sheet
                ' numbers already formatted as a list such as "1,2,5".
                .Filter = "(LANDTYPE=0)AND([SO_BDDC] IN (" & DS_ToBD & "))"
                .GeometryFieldName = TD_GEOMETRY_FN
                .Table = "Ranh_Thua_Vg"
            End With

            'Pipe 1
            With Pipe1
                ' The chain runs boundary polygons, then their centre points (CPGeometry), then
                ' label text built from NhanThua_Def and pivoted on each centre (TextGeometry).
                ' The legend draws the last stage.
                .InputGeometryFieldName = Pipe.GeometryFieldName
                .InputRecordset = Pipe.OutputRecordset
                .OutputGeometryFieldName = "CPGeometry"
            End With
            'Pipe 2
            With Pipe2
                .Alignment = GMService.TextAlignConstants.dgmTextAlign_Centre
                .PointPlacementMode = GMService.TextPlacementModeConstants.dgmTXTTRANSFORM_UseCoordinateAsPivot
                .StringContent = NhanThua_Def
                .InputGeometryFieldName = Pipe1.OutputGeometryFieldName
                .InputRecordset = Pipe1.OutputRecordset
                .OutputGeometryFieldName = "TextGeometry"
            End With

            'Tạo lớp mới hiển thị vào đầu tiên
            Dim objLegendEntry As PView.LegendEntry = New PView.LegendEntry
            Dim prop As PClient.GMProperty = New PClient.GMProperty
            prop.Name = "Title" : prop.Value = "Nhãn Thửa"
            With objLegendEntry
                .GeometryFieldName = Pipe2.OutputGeometryFieldName
                .InputRecordset = Pipe2.OutputRecordset
                .Style = GetTextStyle("Tahoma", 400, RGB(32, 64, 128))
                .PropertySet.Append(prop)
                ' In zoom display mode, labels are drawn only while the map scale lies between 1
                ' and 1000.
                .SetDisplayScaleRange(1, 1000)
                .DisplayMode = PView.DisplayModeConstants.dgmDisplayMode_Zoom
                .Locatable = False
            End With
            Try
                ' An existing label layer is removed first, and the error is ignored if none
                ' exists. Repeated calls therefore replace the labels instead of stacking
                ' duplicate layers.
                MapView1.Legend.LegendEntries.Remove("Nhãn Thửa")
            Catch ex As Exception
            End Try
            ' Position 1 places the label layer at the head of the legend's entries.
            MapView1.Legend.LegendEntries.Append(objLegendEntry, 1)
            objLegendEntry.LoadData()

        Catch ex As Exception
            ExceptionHandler(ex, True)
        End Try
    End Sub
End Class

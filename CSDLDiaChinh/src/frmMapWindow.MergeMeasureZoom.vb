' Handles three map-window workflows that share the MapFunct mode flag: merging selected parcels,
' measuring a length or an area by digitizing on the map, and zooming, panning and keyboard
' shortcuts. A merge starts in Gop_Thua_Dat, which builds one geometry from the selection and
' draws it. btnGopThua_OK_Click then writes that geometry onto the parcel picked in the list and
' deletes the others, and GopThua_Exit clears the temporary drawing. Measuring starts in
' Enter_MeasureMode, which sets MapFunct to 5 and creates the digitize and label services. The
' mouse handlers add points and live labels until MapMeasure_CloseGeometry freezes the shape, and
' Exit_MeasureMode releases everything.
Option Compare Text
Option Explicit On
Imports PBasic
Imports PView
Imports PClient
Imports PDBPipe
Imports AdvGeoMath

Imports System.Drawing

Partial Public Class frmMapWindow
    Inherits System.Windows.Forms.Form

    'Goc thua

    '=====================

    Private OUT_TDGOP_Geometry As Object


    ''' <summary>
    ''' One handler serves three buttons; the sender decides which sheet-number box is read and
    ''' which parcel-number box receives the suggested next number.
    ''' </summary>
    Private Sub btnThongTin01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThongTin01.Click, btnThongTin02.Click, btnThongTinGop.Click
        Dim MySQL As String
        Dim rs As DAO.Recordset, MaxSThua As Integer
        Try
            Dim SoTo_String As String = ""
            If sender Is btnThongTin01 Then
                SoTo_String = txtSoTo01.Text
            ElseIf sender Is btnThongTin02 Then
                SoTo_String = txtSoTo02.Text
            ElseIf sender Is btnThongTinGop Then
                SoTo_String = txtSotoGop.Text
            End If
            ' An empty or non-numeric sheet number ends the handler quietly, before any query
            ' runs.
            If IsNumeric(SoTo_String) = False Then Exit Sub
            MySQL = "SELECT MAX(SO_THUA) AS MaxST FROM RANH_THUA_Vg GROUP BY SO_BDDC HAVING SO_BDDC=" & SoTo_String
            rs = objDAO_DB.OpenRecordset(MySQL, DAO.RecordsetTypeEnum.dbOpenDynaset)
            ' When the sheet has no parcels, MaxSThua keeps its initial 0, so the suggested number
            ' is 1.
            If Not (rs.EOF And rs.BOF) Then
                rs.MoveLast()
                rs.MoveFirst()
                ' The highest parcel number on the sheet, for example 57, leads to a suggestion of
                ' 58.
                MaxSThua = FVal(rs.Fields("MaxST"), -1)
            End If
            rs.Close()
            Dim myMess As String
            ' The two split buttons also show the original parcel's sheet and number; the merge
            ' button shows only the sheet's current maximum.
            If sender Is btnThongTin01 Or sender Is btnThongTin02 Then
                myMess = "Thửa gốc có Số tờ = " & OUT_TDGoc_SoTo.ToString & ", Số thửa = " & OUT_TDGoc_SoThua.ToString & vbCrLf & _
                         "Tờ BĐ số " & SoTo_String & " hiện có số thửa lớn nhất là " & MaxSThua.ToString & vbCrLf & _
                         "Bạn có muốn điền số thửa kế tiếp?"
            ElseIf sender Is btnThongTinGop Then
                myMess = "Tờ BĐ số " & SoTo_String & " hiện có số thửa lớn nhất là " & MaxSThua.ToString & vbCrLf & _
                         "Bạn có muốn điền số thửa kế tiếp?"

            End If
            If MsgBox(myMess, MsgBoxStyle.YesNo Or MsgBoxStyle.Information) = MsgBoxResult.Yes Then
                If sender Is btnThongTin01 Then
                    ' The suggestion is written only if the user answers Yes; otherwise the boxes
                    ' keep whatever was typed.
                    txtSoThua01.Text = (MaxSThua + 1).ToString
                ElseIf sender Is btnThongTin02 Then
                    txtSoThua02.Text = (MaxSThua + 1).ToString
                ElseIf sender Is btnThongTinGop Then
                    txtSoThuaGop.Text = (MaxSThua + 1).ToString
                End If

            End If
        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChiaThua_Cancel.Click
        ' EM_ClearValue runs only after the user confirms the cancel.
        If MsgBox("Bạn muốn hủy bỏ việc chia tách thửa đất?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            EM_ClearValue()
        End If
    End Sub
    ''' <summary>
    ''' Merges the selected parcels into one and shows it with its area. The list names the parcels
    ''' whose information the merged parcel may keep. Parcels that do not merge into one piece (not
    ''' adjacent) are refused.
    ''' </summary>
    Private Sub Gop_Thua_Dat()
        Try
            Dim i As Integer
            ' Geos is 0-based while the selection collection is 1-based, so selected item i fills
            ' slot i - 1.
            Dim Geos(MapView1.MapViewSelectedObjects.Count - 1) As Object
            cmbGopThua_DS.Items.Clear()
            For i = 1 To MapView1.MapViewSelectedObjects.Count
                With MapView1.MapViewSelectedObjects.Item(i).Recordset
                    objStorage_Service.StorageToGeometry(.GFields(TD_GEOMETRY_FN).Value, Geos(i - 1))
                    ' Each selected parcel is also listed in the combo so the user can pick the
                    ' one whose row and information survive the merge.
                    cmbGopThua_DS.Items.Add(New clsThuaData(FVal(.GFields("SO_BDDC"), -1), FVal(.GFields("SO_THUA"), -1), _
                        FVal(.GFields("TEN_CHU")), Not IsDBNull(.GFields("ID_HS_THUADAT").Value), FVal(.GFields("ID"), -1)))
                End With
            Next
            ' A Nothing result is treated as a selection that did not form one piece, and the
            ' merge mode is never entered.
            OUT_TDGOP_Geometry = GetMergeredGeometry(Geos)
            If OUT_TDGOP_Geometry Is Nothing Then
                MsgBox("Bạn phải chọn các thửa đất liền kề trước (dùng phím Ctrl)", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            OUT_TDGOP_Area = GeometryArea(OUT_TDGOP_Geometry)
            txtGop_Area.Text = OUT_TDGOP_Area.ToString("#,##0.0")
            DisplayThuaGop(OUT_TDGOP_Geometry)
            ' MapFunct and the visible panel are set only after the merged shape is drawn, so the
            ' merge mode starts with its drawing already in place.
            MapFunct = MAPFUNC_MERGE
            GrpBoxGopThua.Visible = True
            ' Selecting the first entry fires cmbGopThua_DS_SelectedIndexChanged, which pre-fills
            ' the merged sheet and parcel numbers from that parcel.
            cmbGopThua_DS.SelectedIndex = 0
        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the attribute form on the one selected object; its "KKĐK" button goes on to the
    ''' dossier form. The map is reloaded afterwards.
    ''' </summary>
    Private Sub Edit_ThuocTinh_TD()
        Try
            Dim frm As New frmThuocTinhTD
            ' The form works on the recordset of the first (and, from the double-click handler,
            ' only) selected object.
            frm.objThuaDat_RS = MapView1.MapViewSelectedObjects.Item(1).Recordset
            frm.ShowDialog(Me)
            ' The flag is read before Dispose, because the form object is not used after that.
            Dim CallKKDK As Boolean = frm.CallKKDK
            frm.Dispose()
            ' When the dossier form is chosen, the map reload here is skipped.
            If CallKKDK Then
                Nhap_HS_KKDK()
            Else
                ReloadMapData(True)
            End If
        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub

    Private Sub DisplayThuaGop(ByVal objGeometry As Object)
        Try


            Dim objPoint As New PBasic.TextPointGeometry
            ' The style is kept in objTDOut01_Style and the service in objTDCon_DisplaySvc so
            ' GopThua_Exit can remove the drawing later; each call creates a new service.
            objTDOut01_Style = GetAreaStyle(75, RGB(115, 37, 110), PView.StyleSequenceTypeConstants.sstTemporary, True, RGB(230, 75, 220), 19)
            objTDCon_DisplaySvc = New PClient.GeometryEditService
            objTDCon_DisplaySvc.MapView = MapView1.Dispatch
            objTDCon_DisplaySvc.AppendGeometry(objGeometry, objTDOut01_Style)
        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub
    Private Sub GopThua_Exit()
        Try

            ' Resetting MapFunct to 0 lets other tools, such as measuring, start again.
            Me.MapFunct = 0
            GrpBoxGopThua.Visible = False
            Me.MapView1.Focus()

            objTDOut01_Style = Nothing
            OUT_TDGOP_Geometry = Nothing

            ' Geometries are removed before the MapView link is dropped, so the temporary merged
            ' shape leaves the map.
            objTDCon_DisplaySvc.RemoveAllGeometries()
            objTDCon_DisplaySvc.MapView = Nothing
            objTDCon_DisplaySvc = Nothing


        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub
    ''' <summary>
    ''' The parcel chosen here is the one whose information the merged parcel keeps; its numbers
    ''' become the merged parcel's, which the user may retype.
    ''' </summary>
    Private Sub cmbGopThua_DS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbGopThua_DS.SelectedIndexChanged
        ' Items.Clear in Gop_Thua_Dat sets the index to -1 and raises this event, so that case is
        ' skipped.
        If cmbGopThua_DS.SelectedIndex < 0 Then Exit Sub
        With CType(cmbGopThua_DS.SelectedItem, clsThuaData)
            txtSotoGop.Text = .SoTo.ToString
            txtSoThuaGop.Text = .SoThua.ToString
        End With
    End Sub
    ''' <summary>
    ''' Saves the merge: the chosen parcel keeps its row and information and takes the merged
    ''' geometry, the typed numbers and the total area; the other merged parcels are removed.
    ''' </summary>
    Private Sub btnGopThua_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGopThua_OK.Click
        Dim SoTo, SoThua As Integer
        Dim IDs As String = "", DSThua As String = ""
        Try
            ' Doc_SoToThua reads both boxes into SoTo and SoThua; when it returns False the merge
            ' is not saved.
            If Not Doc_SoToThua(txtSotoGop, txtSoThuaGop, SoTo, SoThua) Then Exit Sub
            Dim ThuaGiu As clsThuaData = cmbGopThua_DS.SelectedItem
            For Each Thua As clsThuaData In cmbGopThua_DS.Items
                ' Example: kept parcel ID 12 and another with ID 15 give IDs ",12,15", and
                ' Substring(1) later drops the leading comma to give "12,15".
                IDs &= "," & Thua.ID.ToString
                ' Parcels 5 and 7 on sheet 3 give ", 5(3), 7(3)"; Substring(2) removes the leading
                ' comma and space for the change log.
                DSThua &= ", " & Thua.SoThua.ToString & "(" & Thua.SoTo.ToString & ")"
            Next
            ' Positioning on the kept parcel must come first: the duplicate check reads its
            ' LANDTYPE from the current record, and Edit and Ghi_ThuaDat later write to that same
            ' record.
            objRanhThuaRS.FindFirst("ID=" & ThuaGiu.ID.ToString)
            ' The merged parcels are left out of the check, since they all give way to the result.
            If Trung_ToThua(SoTo, SoThua, IDs.Substring(1), FVal(objRanhThuaRS.Fields("LANDTYPE"), 0)) Then
                MsgBox("Số tờ, số thửa bị trùng. Bạn cần xác định lại." & vbCrLf & "Bạn có thể chọn giá trị 0 cho các thửa tạm.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            ' The change is logged against the kept parcel's ID before its row is rewritten.
            LOG_BIENDONG(ThuaGiu.ID, SoTo, SoThua, LOAI_BD.HINH_THE, "Gộp thửa " & DSThua.Substring(2) & " thành thửa " & SoThua & "(" & SoTo & ")")
            objRanhThuaRS.Edit()
            Ghi_ThuaDat(Nothing, True, OUT_TDGOP_Geometry, SoTo, SoThua)
            ' Deleting happens after the kept row is written, and each other parcel is found by ID
            ' before its row is deleted.
            For Each Thua As clsThuaData In cmbGopThua_DS.Items
                If Thua.ID <> ThuaGiu.ID Then
                    objRanhThuaRS.FindFirst("ID=" & Thua.ID.ToString)
                    objRanhThuaRS.Delete()
                End If
            Next
            ' Neighbour owner data is refreshed around the merged shape, then the temporary
            ' drawing is cleared before the map is reloaded.
            CapNhat_ChuLanCan(OUT_TDGOP_Geometry)
            GopThua_Exit()
            ReloadMapData(True)
        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub
    Private Sub btnGopThua_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGopThua_Cancel.Click
        GopThua_Exit()
    End Sub


    Private Sub mnuMeasure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDoDienTich.Click, mnuDoChieuDai.Click
        ' Measuring can start only when no other map function is active (MapFunct = 0).
        If Me.MapFunct = 0 Then
            Call Enter_MeasureMode(sender Is mnuDoDienTich)
        Else
            MsgBox("Bạn cần thoát khỏi chức năng hiện tại trước.", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ' =================== ENTER & EXIT MODE
    Private Sub Enter_MeasureMode(ByVal DoDienTich As Boolean)
        Try
            ' Mode 5 routes Backspace and Delete to MapMeasure_RemoveLastPoint in the key handler.
            Me.MapFunct = 5

            ' The selection is cleared so that clicks on the map add measure points.
            Me.MapView1.MapViewSelectedObjects.Clear()
            grpDoKCDT.Visible = True
            btnMeasureOK.Text = "Kết Thúc"
            txtTongDT.Text = ""
            txtTongKC.Text = ""
            ObjMeasureText_TextStyle = GetTextStyle("Tahoma", 400, RGB(0, 0, 255))
            objMeaText_DisplaySvc = New GeometryEditService
            objMeaText_DisplaySvc.MapView = Me.MapView1.Dispatch
            ' Two services are used: objMeaText_DisplaySvc holds segment-length labels and the
            ' finished shape, and objDizService holds the shape being digitized.
            objMeaText_DisplaySvc.RemoveAllGeometries()
            objDizService = New GeometryDigitizeService
            objDizService.MapView = Me.MapView1.Dispatch
            objDizService.RemoveAllGeometries()

            objMarkLine_Style = GetLineStyle(70, RGB(255, 0, 128), PView.StyleSequenceTypeConstants.sstTemporary)
            ' A polygon is digitized for an area measure and a polyline for a length; every later
            ' GetGeometry(1) refers to this single geometry.
            objDizService.AppendGeometry(IIf(DoDienTich, New PolygonGeometry, New PolylineGeometry), objMarkLine_Style)
            ' MeasureFinished stays False until MapMeasure_CloseGeometry succeeds; while it is
            ' True, the mouse and remove handlers do nothing.
            MeasureFinished = False
            Me.MapView1.MousePointer = 106
        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub
    Private Sub Exit_MeasureMode()
        Try
            Me.MapFunct = 0

            ObjMeasureText_TextStyle = Nothing
            objMarkLine_Style = Nothing

            ' Both services are emptied before release so that no measure line or label stays on
            ' the map.
            objMeaText_DisplaySvc.RemoveAllGeometries()
            objMeaText_DisplaySvc = Nothing
            objDizService.RemoveAllGeometries()
            objDizService = Nothing
            grpDoKCDT.Visible = False
            Me.MapView1.MousePointer = 126
            Me.MapView1.Focus()
            ' Clearing the last point means the next measure session starts without a segment
            ' label.
            LastMeasurePoint = Nothing
        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub

    ' =================== EVENT HANDLER
    Private Sub MapMeasure_MouseMove(ByVal MapviewDispatch As Object, ByVal Button As Integer, ByVal Key As Integer, ByVal WindowX As Double, ByVal WindowY As Double, ByVal WindowZ As Double, ByVal worldX As Double, ByVal worldY As Double, ByVal worldZ As Double)
        Try
            ' After the shape is closed, moving the mouse only sets the pointer.
            If Me.MeasureFinished Then
                MapviewDispatch.MousePointer = 106
                Exit Sub
            End If

            Dim objPoint As New PBasic.PointGeometry
            Dim SnappedPoint As New PBasic.point

            SnappedPoint.X = worldX : SnappedPoint.Y = worldY : SnappedPoint.Z = worldZ
            txtStatus.Text = worldX.ToString("#0.000") & ", " & worldY.ToString("#0.000")

            Dim PointType As Integer
            Dim GeometryZValue As Object
            Dim GeometryName As Integer = -1
            ' GetSnapedPoint may move SnappedPoint onto nearby geometry; when it snaps, the
            ' pointer reflects the kind of point snapped to.
            If GetSnapedPoint(MapviewDispatch, SnappedPoint, Nothing, 1023, PointType, GeometryZValue, GeometryName) Then
                MapviewDispatch.MousePointer = GetSnapMousePointer(PointType, 106)
            Else
                MapviewDispatch.MousePointer = 106
            End If

            ' The cursor point is appended for a moment so the totals include it, then removed,
            ' and DynamicPoint draws the rubber-band segment instead.
            objDizService.AppendPoint(SnappedPoint)
            If MapMeasure_isGeometryValid() Then MapMeasure_ShowInfo()
            objDizService.RemoveLastPoint()
            objDizService.DynamicPoint(SnappedPoint)

            ' The most recent label is dropped before a new one is drawn for the segment from the
            ' last clicked point to the cursor, so moving the mouse replaces labels instead of
            ' piling them up.
            If objMeaText_DisplaySvc.GeometryCount > 0 Then objMeaText_DisplaySvc.RemoveGeometry(objMeaText_DisplaySvc.GeometryCount)
            If Not LastMeasurePoint Is Nothing Then Me.Display_LineLenght_Text(LastMeasurePoint, SnappedPoint)


        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub
    Private Sub MapMeasure_MouseClick(ByVal MapviewDispatch As Object, ByVal Button As Integer, ByVal Key As Integer, ByVal WindowX As Double, ByVal WindowY As Double, ByVal WindowZ As Double, ByVal worldX As Double, ByVal worldY As Double, ByVal worldZ As Double)
        Try
            If Me.MeasureFinished Then Exit Sub
            ' A right click closes the shape; it then falls through to the Button check below and
            ' adds no point.
            If Button = 2 Then
                MapMeasure_CloseGeometry()
            End If
            If Button <> 1 Then Exit Sub

            Dim objPoint As New PBasic.PointGeometry
            Dim SnappedPoint As New PBasic.point

            SnappedPoint.X = worldX : SnappedPoint.Y = worldY : SnappedPoint.Z = worldZ
            txtStatus.Text = worldX.ToString("#0.000") & ", " & worldY.ToString("#0.000")

            Dim PointType As Integer, GeometryZValue As Object, GeometryName As Integer
            If GetSnapedPoint(MapviewDispatch, SnappedPoint, Nothing, 1023, PointType, GeometryZValue, GeometryName) Then
                MapviewDispatch.MousePointer = GetSnapMousePointer(PointType, 106)
            Else : MapviewDispatch.MousePointer = 106
            End If

            ' Unlike MouseMove, the click commits the point, and LastMeasurePoint becomes the
            ' start of the next segment label.
            objDizService.AppendPoint(SnappedPoint)
            If Not LastMeasurePoint Is Nothing Then Me.Display_LineLenght_Text(LastMeasurePoint, SnappedPoint)
            LastMeasurePoint = SnappedPoint

        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub

    Private Sub MapMeasure_RemoveLastPoint()
        Try
            If Me.MeasureFinished Then Exit Sub

            Dim objGeometry As Object
            objDizService.RemoveLastPoint()

            ' Point lists are 1-based here, so index Count is the new last point, which becomes
            ' the start for later labels.
            objGeometry = objDizService.GetGeometry(1)
            If objGeometry.Points.Count > 0 Then
                Me.LastMeasurePoint = objGeometry.Points.Item(objGeometry.Points.Count())
            Else
                LastMeasurePoint = Nothing
            End If
            ' The label at index GeometryCount - 1 is removed, leaving the last one, which the
            ' next mouse move replaces.
            If objMeaText_DisplaySvc.GeometryCount > 1 Then
                objMeaText_DisplaySvc.RemoveGeometry(objMeaText_DisplaySvc.GeometryCount - 1)
            End If
        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub
    Private Function MapMeasure_CloseGeometry() As Boolean
        Try
            ' When the shape is not yet valid, nothing changes and False lets btnMeasureOK_Click
            ' leave the mode.
            If MapMeasure_isGeometryValid() Then
                MapMeasure_ShowInfo()

                Dim objGeometry As Object
                ' The finished geometry is moved from the digitize service to the display service,
                ' so it stays drawn but can no longer be edited.
                objGeometry = objDizService.GetGeometry(1)
                objDizService.RemoveAllGeometries()
                If objMeaText_DisplaySvc.GeometryCount > 0 Then objMeaText_DisplaySvc.RemoveGeometry(objMeaText_DisplaySvc.GeometryCount)
                objMeaText_DisplaySvc.AppendGeometry(objGeometry, objMarkLine_Style)

                Me.MeasureFinished = True
                btnMeasureOK.Text = "Đóng"
                Return True
            End If
            Return False
        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Function

    ' =================== OTHERS
    Private Function MapMeasure_isGeometryValid() As Boolean
        Try
            Dim objGeometry As Object
            objGeometry = objDizService.GetGeometry(1)
            ' A polygon passes with more than 3 points and a polyline with more than 1; otherwise
            ' the service's own check decides. For example, a polygon with 3 clicked points fails
            ' the count and depends on IsGeometryValid.
            Return ((objGeometry.type = "PolygonGeometry" And objGeometry.Points.Count > 3) _
                 Or (objGeometry.type = "PolylineGeometry" And objGeometry.Points.Count > 1)) _
                 Or objDizService.IsGeometryValid(1)

        Catch ex As Exception
            ExceptionHandler(ex, False)
            Return False
        End Try
    End Function
    Private Sub btnMeasureOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMeasureOK.Click
        ' The first press tries to close the shape and changes the caption; the second press, or a
        ' first press on a shape too short to close, leaves measuring.
        If Me.MeasureFinished Then
            Exit_MeasureMode()
        Else
            If MapMeasure_CloseGeometry() = False Then Exit_MeasureMode()
        End If
    End Sub

    Private Sub MapMeasure_ShowInfo()
        Try
            objMeasure_Service.Geometry = objDizService.GetGeometry(1)
            txtTongDT.Text = objMeasure_Service.Area.ToString("#0.00")
            ' When the length is 0.001 or less, the distance box shows the perimeter instead.
            If objMeasure_Service.Length > 0.001 Then
                txtTongKC.Text = objMeasure_Service.Length.ToString("#0.00")
            Else : txtTongKC.Text = objMeasure_Service.Perimeter.ToString("#0.00")
            End If

        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub
#Region " PHONG TO THU NHO "
    Private Sub Map_Zoomin()
        Try
            ' Zooms in without a position; the overload below zooms at the given world point.
            Me.MapView1.Zoom(False, True, 1, 1, 1, True)
            Me.MapView1.Refresh(False)
            Me.txtMapScale.Text = "TL: " & Me.MapView1.DisplayScale.ToString("0")
        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub
    Private Sub Map_Zoomin(ByVal wX As Double, ByVal wY As Double)
        Try
            Me.MapView1.Zoom(False, False, wX, wY, 0, False)
            Me.MapView1.Refresh(False)
            Me.txtMapScale.Text = "TL: " & Me.MapView1.DisplayScale.ToString("0")
        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub
    Private Sub Map_ZoomOut()
        Try
            ' Same as Map_Zoomin but with the first argument True to zoom out; the scale box is
            ' refreshed after each change.
            Me.MapView1.Zoom(True, True, 1, 1, 1, True)
            Me.MapView1.Refresh(False)
            Me.txtMapScale.Text = "TL: " & Me.MapView1.DisplayScale.ToString("0")
        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub
    ''' <summary>
    ''' Zooms out at the given world point, the same way the matching Map_Zoomin overload zooms in.
    ''' </summary>
    Private Sub Map_ZoomOut(ByVal wX As Double, ByVal wY As Double)
        Try
            Me.MapView1.Zoom(True, False, wX, wY, 0, False)
            Me.MapView1.Refresh(False)
            Me.txtMapScale.Text = "TL: " & Me.MapView1.DisplayScale.ToString("0")
        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub
    Private Sub Map_Pan(ByVal dX As Double, ByVal dY As Double, ByVal dZ As Double)
        Try
            Me.MapView1.Pan(dX, dY, dZ)
        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub
    Private Sub Map_Fit()
        Try
            Me.MapView1.Fit()
            Me.MapView1.Refresh(False)
            Me.txtMapScale.Text = "TL: " & Me.MapView1.DisplayScale.ToString("0")
        Catch
        End Try
    End Sub

#End Region

    Private Sub EventControl1_DblClick(ByVal sender As Object, ByVal e As AxGMEventControlLib._DGMEventControlEvents_DblClickEvent) Handles EventControl1.DblClick
        Try
            ' Only a plain left double-click with exactly one selected object opens the attribute
            ' form.
            If e.key = 0 And e.button = 1 _
                And Me.MapView1.MapViewSelectedObjects.Count = 1 Then
                Edit_ThuocTinh_TD()
            End If
        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub

    Private Sub EventControl1_KeyDownEvent(ByVal sender As Object, ByVal e As AxGMEventControlLib._DGMEventControlEvents_KeyDownEvent) Handles EventControl1.KeyDownEvent
        Try
            Select Case e.keyCode
                Case 8, 46 ' Backspace, Delete
                    ' Backspace or Delete removes a seam-line vertex only in split mode, step 1,
                    ' with a vertex present and the split panel shown; in measure mode it removes
                    ' the last measure point.
                    If Me.MapFunct = 1 And SplitStep = 1 And Seamline_Vertex_Name > 0 _
                        And Me.grpChiaThua.Visible = True Then Call RemoveSeamLineVertex()
                    If Me.MapFunct = 5 Then MapMeasure_RemoveLastPoint()

                Case 27 ' ESC
                ' Zoom in on 187, 107 or 49, which are the plus/equals key, numpad plus and 1.
                Case 187, 107, 49 ' Zoom in
                    Call Map_Zoomin()
                ' Zoom out on 189, 109 or 50, which are the minus key, numpad minus and 2.
                Case 189, 109, 50 ' Zoom Out
                    Call Map_ZoomOut()
                ' Fit the whole map on 106, 51 or 56, which are numpad multiply, 3 and 8.
                Case 106, 51, 56 ' Fit
                    Call Map_Fit()
                Case 66 ' B: BUILD DATABASE
                    ' The database rebuild and certificate shortcuts act only when shiftState is
                    ' exactly 7, so a plain B or G does nothing.
                    If e.shiftState = 7 Then
                        If MsgBox("Chạy Build Database rất lâu! Bao gồm các công đoạn:" & vbCrLf & _
                            "Cập nhật Diện Tích, Chủ lân cận, Vi phạm Lộ giới, Thủy giới." & vbCrLf & _
                            "Bạn có chắc muốn 'Build Databse' không?", _
                        MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                            Database_reBuild(Me)
                            MsgBox("Đã cập nhật xong.", MsgBoxStyle.Information)
                        End If
                    End If
                Case 71 ' G: In GCNQSD
                    If e.shiftState = 7 Then
                        frmXuat_GCN.ShowDialog()
                    End If
            End Select

        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub

    Private Sub EventControl1_MouseDownEvent(ByVal sender As Object, ByVal e As AxGMEventControlLib._DGMEventControlEvents_MouseDownEvent) Handles EventControl1.MouseDownEvent
        Dim W1 As Double, X1 As Double, Y1 As Double, W2 As Double
        Try
            If e.button = 1 Then
                Me.HaveMouseMove = False

                ' World units per pixel are taken from two window points 50 pixels apart; for
                ' example, (50,50) mapping to (1000,2000) and (100,100) to (1010,1990) gives
                ' UnitWinX 0.2 and UnitWinY -0.2.
                Me.MapView1.WindowToWorld(50, 50, X1, Y1, W1)
                ' LastWinX and LastWinY hold world values only briefly here and are then
                ' overwritten with the press position in window pixels.
                Me.MapView1.WindowToWorld(100, 100, Me.LastWinX, Me.LastWinY, W2)
                UnitWinX = (Me.LastWinX - X1) / 50
                UnitWinY = (Me.LastWinY - Y1) / 50
                Me.LastWinX = e.windowX
                Me.LastWinY = e.windowY

            End If
        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub
End Class

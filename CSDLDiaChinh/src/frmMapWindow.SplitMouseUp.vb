' Handles map clicks while a parcel is being split, and saves the two parcels that result. Each
' button-1 click is first snapped to the original parcel, OUT_TDGoc_Geo. Then SplitType and
' SplitStep decide what the click does: it may set an origin point, pick an edge, set base-line
' points or add a seam-line vertex through AddSeamLineVertex. Odd steps take clicks, while the
' steps between show grpLayKC for a typed distance or angle. A button-2 click ends a free-drawn
' seam line through KetThuc_VungChia, which splits the parcel and shows the numbering panel. The
' OK button then writes result 01 over the original row of objRanhThuaRS and adds result 02 as a
' new row.
Option Compare Text

Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Bitmap

Imports PBasic
Imports PClient
Imports PView
Imports PDBPipe

Imports AxMapviewLib.AxGMMapView

Partial Public Class frmMapWindow
    Inherits System.Windows.Forms.Form

#Region "    -Split with line (Chia thua, cat thua)"

    'Cho phuong phap 5

    ' outter parameters
#End Region


    ''' <summary>
    ''' Button 1 acts only while SeamLine_isFinished is False, and button 2 only closes the area.
    ''' Any other button, and any SplitType or SplitStep with no case below, leaves the state
    ''' unchanged. For example, a click at step 2 or 4 in types 1 to 3 is ignored while the distance
    ''' entry is pending.
    ''' </summary>
    Private Sub MapSplitMode_MouseUp(ByVal MapviewDispatch As Object, ByVal Button As Integer, ByVal Key As Integer, ByVal WindowX As Double, ByVal WindowY As Double, ByVal WindowZ As Double, ByVal worldX As Double, ByVal worldY As Double, ByVal worldZ As Double)
        Try
            Dim AddPointSucess As Boolean

            Dim IsSnapped As Boolean
            Dim outSnapGeometry As Object
            Dim outSnapClassID As Integer, outSnapVertexID As Integer

            ' TempPoint holds the clicked world point. It is what gets snapped, stored as an
            ' origin or added as a vertex, except where an intersection point is used instead.
            Dim TempPoint As PBasic.point
            Dim TempLine As LineGeometry

            TempPoint = New PBasic.point
            TempPoint.X = worldX
            TempPoint.Y = worldY
            TempPoint.Z = worldZ

            Dim TextPoint As PBasic.TextPointGeometry
            TextPoint = New PBasic.TextPointGeometry

            ' point1 and point2 receive the line–circle intersections in type 1. The count of
            ' usable ones comes back in IntersCount.
            Dim point1, point2 As PBasic.point
            Dim IntersCount As Integer

            Select Case Button
                Case 1
                    'show point
                    If SeamLine_isFinished = False Then
                        ' The snap target is the original parcel. When snapped, outSnapGeometry
                        ' and outSnapVertexID are read below as a segment from
                        ' Points(outSnapVertexID) to Points(outSnapVertexID + 1).
                        IsSnapped = GetSnapedPoint(MapviewDispatch, TempPoint, OUT_TDGoc_Geo, _
                                                1023, outSnapClassID, outSnapGeometry, outSnapVertexID)
                        ' A boundary is replaced by its exterior ring so the vertex indexes below are
                        ' read from that ring's points.
                        If IsSnapped AndAlso outSnapGeometry.Type = "BoundaryGeometry" Then outSnapGeometry = outSnapGeometry.Exterior
                        Select Case SplitType
                            Case 0
                                'Neu chia thua chi khong luu du lieu thi khong chia
                                If IsSnapped Or SplitByLine = 0 Then
                                    AddPointSucess = AddSeamLineVertex(TempPoint)
                                End If
                            Case 1
                                ' Type 1 uses one origin and a distance. Step 1 sets the origin,
                                ' step 2 waits for the typed distance, and step 3 needs a click on
                                ' a parcel edge.
                                Select Case SplitStep
                                    Case 1
                                        If IsSnapped Then
                                            ' The origin is accepted only on a snapped click. It
                                            ' is marked and labelled on objSeamLineVertexDig, and
                                            ' those marks stay until a vertex is added.
                                            objOrigin01.Origin.X = TempPoint.X
                                            objOrigin01.Origin.Y = TempPoint.Y
                                            objOrigin01.Origin.Z = TempPoint.Z
                                            objSeamLineVertexDig.AppendGeometry(objOrigin01, objMarkNode_Style)

                                            TextPoint.Alignment = 8
                                            TextPoint.Origin.X = TempPoint.X
                                            TextPoint.Origin.Y = TempPoint.Y
                                            TextPoint.Origin.Z = TempPoint.Z
                                            TextPoint.text = "Điểm Gốc"
                                            objSeamLineVertexDig.AppendGeometry(TextPoint, objSeamLineVertexLabel_Style)

                                            SplitStep = SplitStep + 1
                                            lblDirection.Text = "B02. Nhập khoảng cách từ điểm gốc đến đỉnh O"
                                            grpLayKC.Visible = True
                                            txtDistance.Focus()
                                        End If
                                    Case 3
                                        'SpolitType(1)- From 2 Direct
                                        '1.give me a point
                                        If IsSnapped Then
                                            ' Intersects the circle of radius Radius01 around the
                                            ' origin with the clicked edge segment. A count of 0
                                            ' adds nothing, so the user stays at step 3 and may
                                            ' click another edge.
                                            IntersCount = FindLineCircleIntersections(objOrigin01.Origin, Radius01, outSnapGeometry.Points(outSnapVertexID), outSnapGeometry.Points(outSnapVertexID + 1), point1, point2)
                                            If IntersCount > 0 Then
                                                If IntersCount = 1 Then
                                                    AddPointSucess = AddSeamLineVertex(point1)
                                                Else
                                                    ' With two intersections, the one nearer the click
                                                    ' wins. For example, point1 at 3 m and point2 at 7 m
                                                    ' from the click gives point1.
                                                    If Distance2Point(point1, TempPoint) < Distance2Point(point2, TempPoint) Then
                                                        AddPointSucess = AddSeamLineVertex(point1)
                                                    Else
                                                        AddPointSucess = AddSeamLineVertex(point2)
                                                    End If
                                                End If
                                                ' Only an accepted vertex clears the marks and
                                                ' returns to step 1; a rejected one keeps the origin
                                                ' and distance for another try.
                                                If AddPointSucess Then
                                                    objSeamLineVertexDig.RemoveAllGeometries()
                                                    SplitStep = 1
                                                    lblDirection.Text = "B01. Chọn 1 điểm gốc"
                                                End If
                                            End If
                                        End If
                                End Select
                            ' Type 2 uses two origins. Step 1 sets origin 1 and step 3 sets origin
                            ' 2, each followed by a typed distance at the step after it.
                            Case 2
                                Select Case SplitStep
                                    Case 1
                                        If IsSnapped Then
                                            objOrigin01.Origin.X = TempPoint.X
                                            objOrigin01.Origin.Y = TempPoint.Y
                                            objOrigin01.Origin.Z = TempPoint.Z
                                            objSeamLineVertexDig.AppendGeometry(objOrigin01, objMarkNode_Style)

                                            TextPoint.Alignment = 8
                                            TextPoint.Origin.X = TempPoint.X
                                            TextPoint.Origin.Y = TempPoint.Y
                                            TextPoint.Origin.Z = TempPoint.Z
                                            TextPoint.text = "Điểm Gốc 1"
                                            objSeamLineVertexDig.AppendGeometry(TextPoint, objSeamLineVertexLabel_Style)

                                            SplitStep = SplitStep + 1
                                            lblDirection.Text = "B02.Nhập khoảng cách từ điểm gốc 01 đến đỉnh O"
                                            grpLayKC.Visible = True
                                            txtDistance.Focus()
                                        End If
                                    Case 3
                                        If IsSnapped Then
                                            objOrigin02.Origin.X = TempPoint.X
                                            objOrigin02.Origin.Y = TempPoint.Y
                                            objOrigin02.Origin.Z = TempPoint.Z
                                            objSeamLineVertexDig.AppendGeometry(objOrigin02, objMarkNode_Style)

                                            TextPoint.Alignment = 8
                                            TextPoint.Origin.X = TempPoint.X
                                            TextPoint.Origin.Y = TempPoint.Y
                                            TextPoint.Origin.Z = TempPoint.Z
                                            TextPoint.text = "Điểm Gốc 2"
                                            objSeamLineVertexDig.AppendGeometry(TextPoint, objSeamLineVertexLabel_Style)

                                            SplitStep = SplitStep + 1
                                            lblDirection.Text = "B04. Nhập khoảng cách từ điểm gốc 02 đến đỉnh O"
                                            grpLayKC.Visible = True
                                            txtDistance.Focus()
                                        End If
                                    Case 5
                                        ' itsType, itsPoint01 and itsPoint02 are not set in this
                                        ' handler. A positive itsType is required, and then the
                                        ' candidate nearer the click is added.
                                        If itsType > 0 Then
                                            If Distance2Point(itsPoint01, TempPoint) < Distance2Point(itsPoint02, TempPoint) Then
                                                AddPointSucess = AddSeamLineVertex(itsPoint01)
                                            Else
                                                AddPointSucess = AddSeamLineVertex(itsPoint02)
                                            End If
                                            If AddPointSucess Then
                                                objSeamLineVertexDig.RemoveAllGeometries()
                                                SplitStep = 1
                                                lblDirection.Text = "B01. Chọn điểm gốc 01"
                                            End If
                                        End If
                                End Select
                            ' Type 3 uses two parcel edges. Steps 1 and 3 store the clicked edge
                            ' in objLine01 and objLine02, and steps 2 and 4 wait for a typed
                            ' distance from each edge.
                            Case 3
                                Select Case SplitStep
                                    Case 1
                                        If IsSnapped Then
                                            ' The snapped vertex index is taken as the start of
                                            ' the edge and the next point as its end, so the edge
                                            ' is always read in ring order.
                                            objLine01.Start.X = outSnapGeometry.Points(outSnapVertexID).X
                                            objLine01.Start.Y = outSnapGeometry.Points(outSnapVertexID).Y
                                            objLine01.Start.Z = outSnapGeometry.Points(outSnapVertexID).Z

                                            objLine01.End.X = outSnapGeometry.Points(outSnapVertexID + 1).X
                                            objLine01.End.Y = outSnapGeometry.Points(outSnapVertexID + 1).Y
                                            objLine01.End.Z = outSnapGeometry.Points(outSnapVertexID + 1).Z
                                            SplitStep = SplitStep + 1
                                            lblDirection.Text = "B02. Nhập khoảng cách tử đỉnh O đến cạnh thứ 01"
                                            grpLayKC.Visible = True
                                            txtDistance.Focus()
                                        End If
                                    Case 3
                                        If IsSnapped Then
                                            objLine02.Start.X = outSnapGeometry.Points(outSnapVertexID).X
                                            objLine02.Start.Y = outSnapGeometry.Points(outSnapVertexID).Y
                                            objLine02.Start.Z = outSnapGeometry.Points(outSnapVertexID).Z

                                            objLine02.End.X = outSnapGeometry.Points(outSnapVertexID + 1).X
                                            objLine02.End.Y = outSnapGeometry.Points(outSnapVertexID + 1).Y
                                            objLine02.End.Z = outSnapGeometry.Points(outSnapVertexID + 1).Z
                                            SplitStep = SplitStep + 1
                                            lblDirection.Text = "B04. Nhập khoảng cách tử đỉnh O đến cạnh thứ 02"
                                            grpLayKC.Visible = True
                                            txtDistance.Focus()
                                        End If
                                    Case 5
                                        If itsType > 0 Then
                                            ' Unlike type 2, only itsPoint01 is added here,
                                            ' without comparing it to the click.
                                            AddPointSucess = AddSeamLineVertex(itsPoint01)
                                            If AddPointSucess Then
                                                objSeamLineVertexDig.RemoveAllGeometries()
                                                SplitStep = 1
                                                lblDirection.Text = "B01. Chọn 1 cạnh thửa"
                                            End If
                                        End If
                                End Select
                            ' Type 5 builds a base line from two snapped clicks in
                            ' objSplitType05_DigSvc. Step 3 waits for an angle, and step 4 places
                            ' the vertex on the resulting line ObjSplitType05_Line.
                            Case 5
                                Select Case SplitStep
                                    Case 1
                                        If IsSnapped Then
                                            objSplitType05_DigSvc.AppendPoint(TempPoint)
                                            SplitStep = 2
                                        End If
                                    Case 2
                                        If IsSnapped Then
                                            objSplitType05_DigSvc.AppendPoint(TempPoint)
                                            SplitStep = 3
                                            lblDirection.Text = "B02. Hãy nhập giá trị góc"
                                            grpLayKC.Visible = True
                                        End If
                                    Case 4
                                        If IsSnapped Then

                                            ' Only a snapped geometry whose type name starts with
                                            ' "Poly" supplies TempLine, the parcel edge under the
                                            ' click. Any other snap leaves TempLine as Nothing.
                                            If outSnapGeometry.Type.Substring(0, 4) = "Poly" Then
                                                TempLine = New LineGeometry
                                                TempLine.Start = outSnapGeometry.Points.Item(outSnapVertexID)
                                                TempLine.End = outSnapGeometry.Points.Item(outSnapVertexID + 1)
                                            End If
                                        End If

                                        Dim TempIsSnap As Boolean
                                        ' A second snap against ObjSplitType05_Line reuses the out
                                        ' variables, so from here outSnapGeometry refers to that
                                        ' line and no longer to the parcel edge.
                                        TempIsSnap = GetSnapedPoint(MapviewDispatch, TempPoint, ObjSplitType05_Line, 1023, outSnapClassID, outSnapGeometry, outSnapVertexID)
                                        'checking
                                        If TempIsSnap Then
                                            If outSnapGeometry.type = "LineGeometry" Then

                                                ' With a parcel edge, the vertex is where that edge
                                                ' crosses the angled line; without one, the clicked
                                                ' point itself is used.
                                                If TempLine IsNot Nothing Then
                                                    TempPoint = FindLineIntersection(TempLine.Start, TempLine.End, _
                                                            ObjSplitType05_Line.Start, ObjSplitType05_Line.End)
                                                End If

                                                ' On success, the measurement text, marks and base
                                                ' points are all cleared, so the next split starts
                                                ' again from drawing a base line.
                                                If AddSeamLineVertex(TempPoint) Then
                                                    objMeaText_DisplaySvc.RemoveAllGeometries()
                                                    objSeamLineVertexDig.RemoveAllGeometries()
                                                    SplitStep = 1
                                                    lblDirection.Text = "B01. Vẽ cạnh cơ sở"
                                                    objSplitType05_DigSvc.RemoveAllPoints()
                                                End If
                                            End If
                                        End If
                                End Select
                        End Select
                    End If
                Case 2
                    ' Closing is offered only for free drawing (SplitByLine 0) at step 1 with the
                    ' seam line still open.
                    If SplitByLine = 0 And SplitStep = 1 And SeamLine_isFinished = False Then
                        KetThuc_VungChia()
                    End If
            End Select
        Catch ex As Exception
            ' Any error in a step is passed on to ExceptionHandler. Assignments made before the
            ' failing line, such as a new origin, are kept.
            ExceptionHandler(ex, False)
        End Try
    End Sub
    Private Sub KetThuc_VungChia()
        If SplitByLine = 0 And SeamLine_isFinished = False Then
            OUT_objSeamLineGeo = objSeamLine_DisplaySvc.GetGeometry(1)
            ' The seam line needs more than 3 points. With 3 or fewer, nothing happens and no
            ' message is shown.
            If OUT_objSeamLineGeo.Points.Count > 3 Then

                ''Thuc hien lenh tim giao giua Seamline va vung chia
                SpiltGeometry_byArea(OUT_TDGoc_Geo, OUT_objSeamLineGeo, OUT_TD01_Geo, OUT_TD02_Geo, intsPoints)
                'verify
                If OUT_TD01_Geo Is Nothing Or OUT_TD02_Geo Is Nothing Then
                    MsgBox("Vùng chia thửa không hợp lệ. Bạn cần xác định lại", MsgBoxStyle.Exclamation)
                Else
                    objSeamLine_DisplaySvc.DynamicPoint(OUT_objSeamLineGeo.Points(1))
                    Display2OutPolygons()

                    ' Once finished, the MouseUp handler ignores button 1 and button 2 until this
                    ' flag is cleared again.
                    SeamLine_isFinished = True

                    grpChiaThua.Visible = False
                    grpNhapSoThua.Visible = True

                    ' The areas use the format "#.0". For example, 152.36 shows as "152.4", and
                    ' 0.4 shows as ".4" because # drops a leading zero.
                    grpThuaDat01.Text = "Thửa Đất 01, DT=" & OUT_TD01_Area.ToString("#.0")
                    grpThuaDat02.Text = "Thửa Đất 02, DT=" & OUT_TD02_Area.ToString("#.0")

                    MapView1.Focus()

                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds a seam-line vertex from typed X and Y. Z is left at the point's default value, and the
    ''' text is converted to numbers on assignment.
    ''' </summary>
    Private Sub btnCT_ThemDinhXY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCT_ThemDinhXY.Click
        Try
            If IsNumeric(txtToaDoX.Text) = False Or IsNumeric(txtToaDoY.Text) = False Then
                MsgBox("Kiểm tra lại 2 giá trị tọa X,Y", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            Dim InputPoint As PBasic.point
            InputPoint = New PBasic.point
            InputPoint.X = txtToaDoX.Text
            InputPoint.Y = txtToaDoY.Text

            Dim AddSuccess As Boolean
            AddSuccess = AddSeamLineVertex(InputPoint)

            ' A message appears only on success; a refused vertex shows nothing from here.
            If AddSuccess Then
                MsgBox("Đã thêm đỉnh thành công", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub
    ''' <summary>
    ''' Switches back from the numbering panel to the split panel. SeamLine_isFinished is not
    ''' cleared, so map clicks still add no vertices.
    ''' </summary>
    Private Sub cmd_ST_TroLai_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChiaThua_NhapSoThua_Cancel.Click
        Try
            grpNhapSoThua.Visible = False
            grpChiaThua.Visible = True
            MapView1.Focus()
        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub
    ''' <summary>
    ''' Saves the split: the original parcel's row takes result 01 and a new row result 02, each with
    ''' its typed numbers and map area. A result whose "Giữ thông tin từ thửa gốc" box is cleared
    ''' keeps only the original's land type.
    ''' </summary>
    Private Sub btnChiaThuaOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChiaThuaOK.Click
        Dim SoTo01, SoThua01, SoTo02, SoThua02, LandType, i As Integer
        Try
            ' Both number pairs are checked before anything is written. A bad pair shows
            ' Doc_SoToThua's message and stops here.
            If Not Doc_SoToThua(txtSoTo01, txtSoThua01, SoTo01, SoThua01) OrElse Not Doc_SoToThua(txtSoTo02, txtSoThua02, SoTo02, SoThua02) Then Exit Sub
            ' Moves objRanhThuaRS to the original parcel's row, which the snapshot, the edit and
            ' the land type all depend on. FVal gives a land type of 0 when the field yields no
            ' value.
            objRanhThuaRS.FindFirst("ID=" & OUT_TDGoc_ID.ToString)
            LandType = FVal(objRanhThuaRS.Fields("LANDTYPE"), 0)
            ' Row 01 keeps the original's ID, so the original is left out of both checks; the two
            ' results may share only temporary (0) numbers.
            If Trung_ToThua(SoTo01, SoThua01, OUT_TDGoc_ID.ToString, LandType) Or Trung_ToThua(SoTo02, SoThua02, OUT_TDGoc_ID.ToString, LandType) _
               Or (SoTo01 = SoTo02 And SoThua01 = SoThua02 And SoTo01 > 0 And SoThua01 > 0) Then
                MsgBox("Số tờ, số thửa bị trùng. Bạn cần xác định lại." & vbCrLf & "Bạn có thể chọn giá trị 0 cho các thửa tạm.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            ' The change is logged before either row is written, so the log entry exists even if a
            ' later write fails.
            LOG_BIENDONG(OUT_TDGoc_ID, OUT_TDGoc_SoTo, OUT_TDGoc_SoThua, LOAI_BD.HINH_THE, "Chia thửa " & OUT_TDGoc_SoThua & "(" & OUT_TDGoc_SoTo & ") thành " & _
                         SoThua01 & "(" & SoTo01 & "), " & SoThua02 & "(" & SoTo02 & ")")
            ' All field values of the original row are copied first. The Edit below overwrites
            ' that row with result 01, and result 02 is built from this copy.
            Dim TDGoc(objRanhThuaRS.Fields.Count - 1) As Object
            For i = 0 To UBound(TDGoc)
                TDGoc(i) = objRanhThuaRS.Fields(i).Value
            Next
            ' The order matters: Edit puts result 01 into the original row, keeping its ID, and
            ' only then does AddNew start the row for result 02.
            objRanhThuaRS.Edit()
            Ghi_ThuaDat(TDGoc, chkCopyInfo01.Checked, OUT_TD01_Geo, SoTo01, SoThua01)
            objRanhThuaRS.AddNew()
            Ghi_ThuaDat(TDGoc, chkCopyInfo02.Checked, OUT_TD02_Geo, SoTo02, SoThua02)
            ' Both results are passed to CapNhat_ChuLanCan with their new geometries.
            CapNhat_ChuLanCan(OUT_TD01_Geo)
            CapNhat_ChuLanCan(OUT_TD02_Geo)
            ' Clears the split state and reloads the map so the two new parcels replace the
            ' original on screen.
            EM_ClearValue()
            ReloadMapData(True)
        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the row that objRanhThuaRS has in Edit or AddNew and saves it: the original's values
    ''' (all of them with KeepInfo, else only the land type; none when TDGoc is Nothing), then the
    ''' geometry, the numbers and the map area.
    ''' </summary>
    Private Sub Ghi_ThuaDat(ByVal TDGoc() As Object, ByVal KeepInfo As Boolean, ByVal objGeometry As Object, ByVal SoTo As Integer, ByVal SoThua As Integer)
        Dim objGeoBlob As Object = Nothing
        If TDGoc IsNot Nothing Then
            ' TDGoc(i) is matched to Fields(i) by position. This relies on the array having been
            ' filled from the same recordset in the same field order.
            For i As Integer = 0 To UBound(TDGoc)
                Select Case objRanhThuaRS.Fields(i).Name
                    ' ID is never written: an edited row keeps its own ID, and an added row gets
                    ' none from here.
                    Case "ID"
                    Case "LANDTYPE" : objRanhThuaRS.Fields(i).Value = TDGoc(i)
                    ' IIf evaluates both of its arguments, and picks the original value or
                    ' DBNull.Value according to KeepInfo.
                    Case Else : objRanhThuaRS.Fields(i).Value = IIf(KeepInfo, TDGoc(i), DBNull.Value)
                End Select
            Next
        End If
        ' GeometryToStorage fills objGeoBlob, which is then stored in the field named by
        ' TD_GEOMETRY_FN.
        objStorage_Service.GeometryToStorage(objGeometry, objGeoBlob)
        objRanhThuaRS.Fields(TD_GEOMETRY_FN).Value = objGeoBlob
        objRanhThuaRS.Fields("SO_BDDC").Value = SoTo
        objRanhThuaRS.Fields("SO_THUA").Value = SoThua
        ' DIEN_TICH_BD is computed from the same geometry that was just stored, so it always
        ' matches the saved shape.
        objRanhThuaRS.Fields("DIEN_TICH_BD").Value = GeometryArea(objGeometry)
        ' Update commits whichever Edit or AddNew the caller started; without it the row would
        ' stay pending.
        objRanhThuaRS.Update()
    End Sub
    ''' <summary>
    ''' Reads the sheet and parcel numbers typed for a new parcel; False, with the message, unless
    ''' both are whole numbers from 0 (0 marks a temporary parcel).
    ''' </summary>
    Private Function Doc_SoToThua(ByVal txtSoTo As TextBox, ByVal txtSoThua As TextBox, ByRef SoTo As Integer, ByRef SoThua As Integer) As Boolean
        Try
            ' CInt rounds halves to even, so "12.5" gives 12 and "13.5" gives 14. Empty or
            ' non-numeric text throws, and the exception is swallowed below.
            SoTo = CInt(txtSoTo.Text)
            SoThua = CInt(txtSoThua.Text)
            ' Negative values fail this check, so "-1" leads to the message. SoTo may already be
            ' set when SoThua fails, but the caller stops on False anyway.
            If SoTo >= 0 And SoThua >= 0 Then Return True
        Catch
        End Try
        MsgBox("Kiểm tra lại giá trị của Số tờ, Số thửa.", MsgBoxStyle.Critical)
        Return False
    End Function

End Class

' Runs the step-by-step quick parcel-split workflow. The method picked in cmbPhuongPhap becomes
' SplitType, and SplitStep counts the steps within that method; the handlers below share both
' fields. The Next handler reads txtDistance as a distance or an angle for the current step. It
' draws construction geometry (circles, parallel offset lines or a ray) into objSeamLineVertexDig
' and advances SplitStep. The Back handler removes that geometry and rewinds one step. Changing
' the method replays Back enough times to unwind the old method, then resets SplitStep to 1 and
' shows the new method's first prompt.
Option Compare Text

Imports System.Math

Imports PBasic
Imports PClient
Imports PView

Partial Public Class frmMapWindow
    Inherits System.Windows.Forms.Form

#Region "Chia Thửa"
#Region "Chia nhanh"

    'Bắt đầu chia nhanh
    Private Sub cmdTiepTuc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChiaThua_Next.Click
        ' Only some (SplitType, SplitStep) pairs react: type 1 at step 2, types 2 and 3 at steps 2
        ' and 4, and type 5 at step 3. Any other pair falls through unchanged. CDbl throws on
        ' non-numeric text, and the Catch hands that to ExceptionHandler with SplitStep untouched.
        Try
            Select Case SplitType
                Case 1
                    Select Case SplitStep
                        Case 2
                            ' Type 1 (one origin point plus an edge): the radius is kept in
                            ' Radius01 and a circle of that radius around the first origin is
                            ' drawn as a construction mark.
                            Radius01 = CDbl(txtDistance.Text)
                            Dim objCricle01 As PBasic.ArcGeometry = GetCircle(objOrigin01.Origin, Radius01)
                            objSeamLineVertexDig.AppendGeometry(objCricle01, objMarkLine_Style)

                            SplitStep += 1
                            grpLayKC.Visible = False
                            lblDirection.Text = "B03. Chọn cạnh giao hội với vòng tròn"
                            MapView1.Focus()

                    End Select
                Case 2
                    Select Case SplitStep
                        Case 2
                            ' Type 2 (two origin points): Radius01 must survive to step 4, because
                            ' step 4 rebuilds this circle from it instead of reading it back from
                            ' the display layer.
                            Radius01 = CDbl(txtDistance.Text)
                            Dim objCricle01 As PBasic.ArcGeometry = GetCircle(objOrigin01.Origin, Radius01)
                            objSeamLineVertexDig.AppendGeometry(objCricle01, objMarkLine_Style)

                            SplitStep += 1
                            grpLayKC.Visible = False
                            lblDirection.Text = "B03. Chọn điểm gốc thứ 2"
                            MapView1.Focus()

                        Case 4
                            Radius02 = CDbl(txtDistance.Text)
                            Dim objCricle02 As PBasic.ArcGeometry = GetCircle(objOrigin02.Origin, Radius02)
                            objSeamLineVertexDig.AppendGeometry(objCricle02, objMarkLine_Style)

                            ' The first circle is recomputed from objOrigin01 and Radius01, so
                            ' both must still hold their step-2 values.
                            Dim objCricle01 As PBasic.ArcGeometry = GetCircle(objOrigin01.Origin, Radius01)

                            ' The branches below treat itsType 0 as no intersection, 1 as a single
                            ' point in itsPoint01, and 2 as two candidates the user still has to
                            ' choose between.
                            objGeoMath.ArcIntersectArc(objCricle01, objCricle02, itsPoint01, itsPoint02, itsType)

                            If itsType = 0 Then

                                ' The step still advances to 5 on failure. The Back branch for
                                ' step 5 then removes only the second circle and reopens the
                                ' second distance entry.
                                SplitStep += 1
                                grpLayKC.Visible = False
                                btnChiaThua_Back.Focus()
                                lblDirection.Text = "Không tính được giao điểm. Nhấn [Trở Lại] để thay đổi thông số"
                                Exit Sub
                            ElseIf itsType = 1 Then
                                ' A single intersection is added directly. Only when
                                ' AddSeamLineVertex returns True are the marks cleared and the
                                ' workflow restarted at step 1 for the next vertex. On False the
                                ' state stays at step 4.
                                If Me.AddSeamLineVertex(itsPoint01) Then
                                    objSeamLineVertexDig.RemoveAllGeometries()
                                    SplitStep = 1
                                    lblDirection.Text = "B01. Chọn điểm gốc 1"
                                    grpLayKC.Visible = False
                                    MapView1.Focus()
                                End If
                            ElseIf itsType = 2 Then
                                ' With two candidates, step 5 leaves the choice to the user and
                                ' the distance box stays hidden.
                                SplitStep += 1
                                grpLayKC.Visible = False
                                lblDirection.Text = "B05. Chọn giao điểm chính xác"
                                MapView1.Focus()
                            End If
                    End Select

                Case 3
                    Select Case SplitStep
                        Case 2
                            ' Type 3 (two edges): the first edge objLine01 is copied parallel at
                            ' distance Radius01, with objTD_Centroid passed as the reference
                            ' point, and the copy is drawn.
                            Radius01 = CDbl(txtDistance.Text)
                            Dim objCopiedLine As Object
                            objGeoMath.CopyGeometryParallel(objLine01,
                                                            objTD_Centroid,
                                                            Radius01,
                                                            objCopiedLine)

                            objSeamLineVertexDig.AppendGeometry(objCopiedLine, objMarkLine_Style)

                            SplitStep += 1
                            grpLayKC.Visible = False
                            lblDirection.Text = "B03. Chọn cạnh thứ 2"
                            MapView1.Focus()

                        Case 4
                            Radius02 = CDbl(txtDistance.Text)
                            ' Step 4 offsets the second edge and re-derives the first offset from
                            ' objLine01 and Radius01, so both must be unchanged since step 2.
                            Dim objCopiedLine As Object
                            objGeoMath.CopyGeometryParallel(objLine02,
                                                            objTD_Centroid,
                                                            Radius02,
                                                            objCopiedLine)

                            objSeamLineVertexDig.AppendGeometry(objCopiedLine, objMarkLine_Style)

                            Dim ObjCopiedLine2 As Object
                            objGeoMath.CopyGeometryParallel(objLine01,
                                                            objTD_Centroid,
                                                            Radius01,
                                                            ObjCopiedLine2)

                            ' The intersection uses the first two points of each copy (the Points
                            ' collection is indexed from 1). A Nothing result is treated as no
                            ' intersection.
                            itsPoint01 = FindLineIntersection(objCopiedLine.Points(1), objCopiedLine.Points(2), ObjCopiedLine2.Points(1), ObjCopiedLine2.Points(2))

                            If itsPoint01 Is Nothing Then
                                itsType = 0
                                lblDirection.Text = "Không tính được giao điểm. Nhấn [Trở Lại] để thay đổi thông số"
                            Else
                                itsType = 1
                                lblDirection.Text = "B05. Nhắp chuột lên bản đồ để chấp nhận đỉnh"
                            End If

                            ' Unlike type 2, step 5 is reached whether or not a point was found;
                            ' itsType records which (0 or 1).
                            SplitStep += 1
                            grpLayKC.Visible = False

                            MapView1.Focus()
                    End Select

                Case 5
                    If SplitStep = 3 Then
                        ' -1000 lies outside the accepted range, so non-numeric input reaches the
                        ' warning below instead of throwing in CDbl.
                        Dim fNghieng As Double = -1000
                        If IsNumeric(txtDistance.Text) Then fNghieng = CDbl(txtDistance.Text)

                        If fNghieng >= -180 And fNghieng <= 180 Then

                            Dim objProjectPt As PBasic.point = New PBasic.point
                            Dim objPolyLine As PBasic.PolylineGeometry = objSplitType05_DigSvc.GetGeometry(1)

                            Dim iLoop As Integer = objPolyLine.Points.Count

                            ' The entered angle is relative: getAngleFromEndPts on the last and
                            ' second-to-last base points is added to it. For example, entering 90
                            ' on a segment whose angle is 30 gives 120. The base polyline needs at
                            ' least two points, since Points runs from 1 to Count.
                            fNghieng += getAngleFromEndPts(objPolyLine.Points(iLoop).X, objPolyLine.Points(iLoop).Y, objPolyLine.Points(iLoop - 1).X, objPolyLine.Points(iLoop - 1).Y)

                            ' Degrees to radians: 120 becomes 120 / 180 * π ≈ 2.094.
                            fNghieng = fNghieng / 180 * PI

                            ' The ray starts at the last base point and ends 10000 units away
                            ' along the angle. At 90° the end is (X, Y + 10000), because cos is 0
                            ' and sin is 1.
                            ObjSplitType05_Line.Start = objPolyLine.Points(iLoop)
                            ObjSplitType05_Line.End.X = ObjSplitType05_Line.Start.X + 10000 * Math.Cos(fNghieng)
                            ObjSplitType05_Line.End.Y = ObjSplitType05_Line.Start.Y + 10000 * Math.Sin(fNghieng)

                            objSeamLineVertexDig.AppendGeometry(ObjSplitType05_Line, objMarkLine_Style)

                            grpLayKC.Visible = False
                            ' Step 4 is set directly; the Back branch for step 4 clears this ray.
                            SplitStep = 4

                            lblDirection.Text = "B03. Hãy xác định đỉnh O trên đường thẳng"
                            MapView1.Focus()
                        Else
                            ' A rejected angle keeps step 3 and returns focus to the input so it
                            ' can be corrected.
                            MsgBox("Giá trị góc không hợp lệ. Giá trị góc nằm trong khoảng -180 đến 180 độ", MsgBoxStyle.Exclamation, "Giá trị lỗi")
                            txtDistance.Focus()
                        End If

                    End If

            End Select
        Catch ex As Exception
            modDatabase.ExceptionHandler(ex, False)
        End Try
    End Sub

    'Trở lại
    Private Sub cmd_DC_TroLai_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChiaThua_Back.Click
        ' Each branch removes what the current step drew and restores the previous step's prompt
        ' and input visibility. Step 1 only refocuses the map. Type 0 has no steps, so it just
        ' beeps.
        Try
            Select Case SplitType
                Case 0
                    MapView1.Focus()
                    Console.Beep()

                Case 1
                    'Dừng thao tác, trở lại bước trước
                    Select Case SplitStep
                        Case 1
                            MapView1.Focus()
                            Return

                        Case 2
                            ' At step 2 every mark is cleared, so the origin is chosen afresh.
                            objSeamLineVertexDig.RemoveAllGeometries()
                            SplitStep = 1
                            grpLayKC.Visible = False
                            lblDirection.Text = "B01. Chọn 1 điểm gốc"
                            MapView1.Focus()

                        Case 3
                            ' Only the last mark (the circle from step 2) is removed. The
                            ' GeometryCount guard avoids calling RemoveGeometry on an empty layer,
                            ' and GeometryCount is the last index because indexing starts at 1.
                            If objSeamLineVertexDig.GeometryCount > 0 Then objSeamLineVertexDig.RemoveGeometry(objSeamLineVertexDig.GeometryCount)

                            SplitStep = 2
                            lblDirection.Text = "B02. Nhập khoảng cách từ điểm gốc đến đỉnh O"
                            grpLayKC.Visible = True
                            txtDistance.Focus()
                    End Select

                Case 2
                    'Dừng thao tác, trở lại bước trước
                    Select Case SplitStep
                        Case 1
                            MapView1.Focus()
                            Return

                        Case 2
                            objSeamLineVertexDig.RemoveAllGeometries()
                            SplitStep = 1
                            grpLayKC.Visible = False
                            lblDirection.Text = "B01. Chọn điểm gốc thứ 01"
                            MapView1.Focus()

                        Case 3
                            If objSeamLineVertexDig.GeometryCount > 0 Then objSeamLineVertexDig.RemoveGeometry(objSeamLineVertexDig.GeometryCount)

                            SplitStep = 2
                            lblDirection.Text = "B02. Nhập khoảng cách từ điểm gốc 01 đến đỉnh O"
                            grpLayKC.Visible = True
                            txtDistance.Focus()

                        Case 4
                            ' Step 4 removes the last two marks, each removal guarded against an
                            ' empty layer.
                            If objSeamLineVertexDig.GeometryCount > 0 Then objSeamLineVertexDig.RemoveGeometry(objSeamLineVertexDig.GeometryCount)
                            If objSeamLineVertexDig.GeometryCount > 0 Then objSeamLineVertexDig.RemoveGeometry(objSeamLineVertexDig.GeometryCount)

                            SplitStep = 3
                            lblDirection.Text = "B03. Chọn điểm gốc thứ 02"
                            grpLayKC.Visible = False
                            MapView1.Focus()

                        Case 5
                            If objSeamLineVertexDig.GeometryCount > 0 Then objSeamLineVertexDig.RemoveGeometry(objSeamLineVertexDig.GeometryCount)

                            SplitStep = 4
                            lblDirection.Text = "B04. Nhập khoảng cách từ điểm gốc 02 đến đỉnh O"
                            grpLayKC.Visible = True
                            txtDistance.Focus()
                    End Select

                Case 3
                    'Dừng thao tác, trở lại bước trước
                    Select Case SplitStep
                        Case 1
                            MapView1.Focus()
                            Return

                        Case 2
                            ' Nothing is removed here, because type 3 draws no offset until the
                            ' first distance is accepted.
                            SplitStep = 1
                            grpLayKC.Visible = False
                            lblDirection.Text = "B01. Chọn cạnh thửa thứ 01"
                            MapView1.Focus()

                        Case 3
                            If objSeamLineVertexDig.GeometryCount > 0 Then objSeamLineVertexDig.RemoveGeometry(objSeamLineVertexDig.GeometryCount)

                            SplitStep = 2
                            lblDirection.Text = "B02. nhập khoảng cách từ đỉnh O đến cạnh thứ 01"
                            grpLayKC.Visible = True
                            txtDistance.Focus()

                        Case 4
                            ' Likewise nothing is removed, since the second offset appears only
                            ' after step 4's distance is accepted.
                            SplitStep = 3
                            lblDirection.Text = "B03. Chọn cạnh thửa thứ 02"
                            grpLayKC.Visible = False
                            MapView1.Focus()

                        Case 5
                            If objSeamLineVertexDig.GeometryCount > 0 Then objSeamLineVertexDig.RemoveGeometry(objSeamLineVertexDig.GeometryCount)

                            SplitStep = 4
                            lblDirection.Text = "B04. Nhập khoảng cách từ đỉnh O đến cạnh thứ 02"
                            grpLayKC.Visible = True
                            txtDistance.Focus()
                    End Select

                Case 5
                    Select Case SplitStep
                        Case 1
                            MapView1.Focus()
                            Return

                        Case 2
                            ' Type 5 steps 2 and 3 undo the last digitised point of the base edge
                            ' rather than a construction mark.
                            objSplitType05_DigSvc.RemoveLastPoint()
                            SplitStep = 1
                            MapView1.Focus()

                        Case 3
                            objSplitType05_DigSvc.RemoveLastPoint()
                            grpLayKC.Visible = False
                            lblDirection.Text = "B01. Vẽ cạnh cơ sở"
                            SplitStep = 2
                            MapView1.Focus()

                        Case 4
                            ' Every mark is cleared, including the ray from step 3, and angle
                            ' entry reopens.
                            objSeamLineVertexDig.RemoveAllGeometries()
                            lblDirection.Text = "B02. Hãy nhập giá trị góc"
                            grpLayKC.Visible = True
                            txtDistance.Focus()
                            SplitStep = 3
                    End Select
            End Select

        Catch ex As Exception
            modDatabase.ExceptionHandler(ex, False)
        End Try
    End Sub

    ''' <summary>
    ''' The old method is unwound by calling the Back handler while SplitType still holds the old
    ''' value. The call counts match each method's deepest step: type 2 at step 5 needs four calls
    ''' (5→4→3→2→1). Extra calls at step 1 only refocus the map, so they are harmless.
    ''' </summary>
    Private Sub cmbPhuongPhap_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPhuongPhap.SelectedIndexChanged
        Try
            ' A cleared selection (index -1) changes nothing, which also keeps SplitType from
            ' becoming -1.
            If cmbPhuongPhap.SelectedIndex < 0 Then Exit Sub

            Select Case SplitType
                Case 0
                    ' The seam is a polygon when splitting by area, so it is read late-bound.
                    Dim lLoop As Object = objSeamLine_DisplaySvc.GetGeometry(1)
                    ' The seam is passed to DynamicPoint at its last point; an empty seam is
                    ' skipped.
                    If lLoop.Points.Count > 0 Then objSeamLine_DisplaySvc.DynamicPoint(lLoop.Points.Item(lLoop.Points.Count))
                    lLoop = Nothing

                Case 1
                    cmd_DC_TroLai_Click(Nothing, Nothing)
                    cmd_DC_TroLai_Click(Nothing, Nothing)

                Case 2
                    'Dừng thao tác, trở lại bước trước
                    cmd_DC_TroLai_Click(Nothing, Nothing)
                    cmd_DC_TroLai_Click(Nothing, Nothing)
                    cmd_DC_TroLai_Click(Nothing, Nothing)
                    cmd_DC_TroLai_Click(Nothing, Nothing)

                Case 3
                    'Dừng thao tác, trở lại bước trước
                    cmd_DC_TroLai_Click(Nothing, Nothing)
                    cmd_DC_TroLai_Click(Nothing, Nothing)
                    cmd_DC_TroLai_Click(Nothing, Nothing)
                    cmd_DC_TroLai_Click(Nothing, Nothing)

                Case 4
                    grpXY.Visible = False

                Case 5
                    cmd_DC_TroLai_Click(Nothing, Nothing)
                    cmd_DC_TroLai_Click(Nothing, Nothing)
                    cmd_DC_TroLai_Click(Nothing, Nothing)

                    ' Type 5 also drops its base-edge polyline and restores the distance labels it
                    ' replaced with angle labels.
                    objSplitType05_DigSvc.RemoveAllGeometries()
                    grpLayKC.Text = "Nhập khoảng cách"
                    lblDonVi.Text = "m"
            End Select

            SplitType = cmbPhuongPhap.SelectedIndex
            SplitStep = 1

            Select Case SplitType
                Case 0
                    lblDirection.Text = "Hãy xác định đỉnh O trực tiếp trên bản đồ"
                    MapView1.Focus()

                Case 1
                    lblDirection.Text = "B01. Chọn 1 điểm gốc"
                    MapView1.Focus()

                Case 2
                    lblDirection.Text = "B01. Chọn điểm gốc thứ 01"
                    MapView1.Focus()

                Case 3
                    lblDirection.Text = "B01. Chọn cạnh thửa thứ 01"
                    MapView1.Focus()

                Case 4
                    grpXY.Visible = True
                    lblDirection.Text = "Nhập giá trị X,Y và nhấn 'Thêm Đỉnh'"
                    txtToaDoX.Focus()

                Case 5
                    lblDirection.Text = "B01. Vẽ cạnh cơ sở"
                    ' An empty polyline is appended as the base edge. It is the geometry the Next
                    ' handler later reads via GetGeometry(1).
                    objSplitType05_DigSvc.AppendGeometry(New PBasic.PolylineGeometry, GetLineStyle(35, RGB(255, 0, 255), 0), GetSymbolStyle(200, RGB(255, 0, 255)))

                    ' The shared input group is relabelled for degrees; the type-5 unwind above
                    ' puts the distance labels back.
                    grpLayKC.Text = "Nhập góc cố định"
                    lblDonVi.Text = "độ"

                    MapView1.Focus()
            End Select

        Catch ex As Exception
            modDatabase.ExceptionHandler(ex, False)
        End Try
    End Sub
#End Region
#End Region

End Class

Option Compare Text
Option Strict Off
Option Explicit On
Imports AdvGeoMath
Imports System.collections
Imports System.Math
Imports System.Drawing
Partial Public Class frmMapWindow
    Inherits System.Windows.Forms.Form
#Region "Biến Khai Báo Chung"
#End Region
#Region "Cấu hình các kiểu thể hiện"
#End Region
    Private OUT_objSeamLineGeo As Object	'Seamline Đầu ra
#Region "Các biến đầu ra"
    Private OUT_TDGoc_Geo As Object	'Đối tượng thửa đất gốc
    Private OUT_TD01_Geo As Object	'Đối tượng hình học cuả thửa kết quả 01
    Private OUT_TD02_Geo As Object	'Đối tượng hình học cuả thửa kết quả 02
#End Region
#Region "Khai báo hàm dùng chung"
    ''' <summary>
    ''' Builds styles and map services for one split session; byLine True splits by a polyline,
    ''' False by a polygon. EM_ClearValue undoes it.
    ''' </summary>
    Private Sub EM_Initvalue(ByVal byLine As Boolean)
        Try
            SplitByLine = byLine 'False = theo đa giác
            Seamline_Vertex_Name = 0
            'Định nghĩa các kiểu thể hiện
            objTD_Boundary_Style = GetAreaStyle(100, RGB(128, 255, 128), , False, 0)
            objTD_Vertex_Style = GetSymbolStyle(200, RGB(255, 0, 0))
            Dim Color As Integer
            ' RGB packs the channels into one integer, so the label swatch uses FromArgb with the
            ' same three values; change both together so the swatch matches the map fill.
            Color = RGB(128, 128, 255)
            lblThuaDat01_Color.BackColor = System.Drawing.Color.FromArgb(128, 128, 255)
            objTDOut01_Style = GetAreaStyle(35, Color, , True, Color)
            Color = RGB(255, 0, 128)
            lblThuaDat02_Color.BackColor = System.Drawing.Color.FromArgb(255, 0, 128)
            objTDOut02_Style = GetAreaStyle(35, Color, , True, Color)
            objTDOutLabel_Style = GetTextStyle("Tahoma", 500, RGB(0, 0, 0))
            objMarkNode_Style = GetSymbolStyle(300, RGB(255, 0, 255))
            objMarkLine_Style = GetLineStyle(15, RGB(255, 0, 0))
            objSeamLineVertexLabel_Style = GetTextStyle("Tahoma", 300, RGB(0, 0, 255))
            ObjMeasureText_TextStyle = GetTextStyle("Tahoma", 300, RGB(255, 0, 0))
            ObjSplitType05_TextStyle = GetTextStyle("Tahoma", 450, RGB(0, 0, 255))
            SeamLine_isFinished = False
            'Khởi tạo các đối tượng mapSvc
            objTDGoc_DisplaySvc = New PClient.GeometryEditService
            objTDGoc_DisplaySvc.MapView = MapView1.Dispatch
            objSeamLine_DisplaySvc = New PClient.GeometryDigitizeService
            objSeamLine_DisplaySvc.MapView = MapView1.Dispatch
            objSplitType05_DigSvc = New PClient.GeometryDigitizeService
            objSplitType05_DigSvc.MapView = MapView1.Dispatch
            objSeamLineNote_DisplaySvc = New PClient.GeometryEditService
            objSeamLineNote_DisplaySvc.MapView = MapView1.Dispatch
            objMeaText_DisplaySvc = New PClient.GeometryEditService
            objMeaText_DisplaySvc.MapView = MapView1.Dispatch
            objTDCon_DisplaySvc = New PClient.GeometryEditService
            objTDCon_DisplaySvc.MapView = MapView1.Dispatch
            objSeamLineVertexDig = New PClient.GeometryEditService
            objSeamLineVertexDig.MapView = MapView1.Dispatch

            'Khởi tạo seamline  
            Dim Geo_seamline As Object
            If Me.SplitByLine Then
                Geo_seamline = New PBasic.PolylineGeometry
            Else : Geo_seamline = New PBasic.PolygonGeometry
            End If
            'Khoi tao objSplitType05_Line: ko cho vao 2 line xong lai vao chua xong
            ObjSplitType05_Line = New PBasic.LineGeometry
            ' This must be the first geometry in objSeamLine_DisplaySvc, because AddSeamLineVertex
            ' reads it back with GetGeometry(1).
            objSeamLine_DisplaySvc.AppendGeometry(Geo_seamline, GetLineStyle(35, RGB(0, 0, 255)), GetSymbolStyle(200, RGB(0, 0, 255)))
            SeamLine_isFinished = False
            cmbPhuongPhap.Items.Clear()
            cmbPhuongPhap.Items.Add("Chọn trực tiếp trên bản đồ")
            cmbPhuongPhap.Items.Add("Cách 1 điểm gốc, nằm trên 1 cạnh")
            cmbPhuongPhap.Items.Add("Cách 2 điểm gốc")
            cmbPhuongPhap.Items.Add("Cách 2 cạnh cắt nhau")
            cmbPhuongPhap.Items.Add("Nhập tọa độ X,Y trực tiếp")
            cmbPhuongPhap.Items.Add("Xác định theo Cạnh-Góc-Cạnh")
            cmbPhuongPhap.SelectedIndex = 0
            grpChiaThua.Visible = True
            ' Both output parcels start with the original sheet and parcel numbers; the copy boxes
            ' start checked to match.
            txtSoTo01.Text = Me.OUT_TDGoc_SoTo.ToString
            txtSoThua01.Text = OUT_TDGoc_SoThua.ToString
            txtSoTo02.Text = txtSoTo01.Text
            txtSoThua02.Text = txtSoThua01.Text
            chkCopyInfo01.Checked = True
            chkCopyInfo02.Checked = True
            MapFunct = 1
        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub
    ''' <summary>
    ''' Starts splitting parcel ThuaID: its geometry, numbers and area become the split's original,
    ''' drawn with its vertices, and the split panel opens.
    ''' </summary>
    Private Sub EM_ChiaTach_Thua(ByVal ThuaID As Integer, ByVal BookMark As Object, ByVal byLine As Boolean)
        Try
            objRanhThuaRS.FindFirst("ID=" & ThuaID.ToString)
            If objRanhThuaRS.NoMatch Then Exit Sub
            OUT_TDGoc_ID = ThuaID
            OUT_TDGoc_BookMark = BookMark
            OUT_TDGoc_SoTo = FVal(objRanhThuaRS.Fields("SO_BDDC"), 0)
            OUT_TDGoc_SoThua = FVal(objRanhThuaRS.Fields("SO_THUA"), 0)
            objStorage_Service.StorageToGeometry(objRanhThuaRS.Fields(TD_GEOMETRY_FN).Value, OUT_TDGoc_Geo)
            TDGoc_Area = GeometryArea(OUT_TDGoc_Geo)
            objTD_Centroid = getCentroid(OUT_TDGoc_Geo)
            MapView1.MapViewSelectedObjects.Clear()
            EM_Initvalue(byLine)
            objTDGoc_DisplaySvc.AppendGeometry(OUT_TDGoc_Geo, objTD_Boundary_Style)
            Dim i As Integer
            For i = 1 To OUT_TDGoc_Geo.Points.Count
                Dim Vertex As New PBasic.PointGeometry
                Vertex.Origin = OUT_TDGoc_Geo.Points.Item(i)
                objTDGoc_DisplaySvc.AppendGeometry(Vertex, objTD_Vertex_Style)
            Next
            MapView1.Focus()
        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub
    ''' <summary>
    ''' Each service is emptied before it is released so its geometries leave the map. If a service
    ''' is already Nothing, the exception goes to the handler and the steps after it are skipped.
    ''' </summary>
    Private Sub EM_ClearValue()
        Try
            objTD_Boundary_Style = Nothing
            objTD_Vertex_Style = Nothing
            objTDOut01_Style = Nothing
            objTDOut02_Style = Nothing
            objTDOutLabel_Style = Nothing
            objMarkNode_Style = Nothing
            objMarkLine_Style = Nothing
            objSeamLineVertexLabel_Style = Nothing
            ObjSplitType05_TextStyle = Nothing
            ObjSplitType05_Line = Nothing
            ObjMeasureText_TextStyle = Nothing
            objTDGoc_DisplaySvc.RemoveAllGeometries()
            objTDGoc_DisplaySvc = Nothing
            objSeamLine_DisplaySvc.RemoveAllGeometries()
            objSeamLine_DisplaySvc = Nothing
            objSeamLineNote_DisplaySvc.RemoveAllGeometries()
            objSeamLineNote_DisplaySvc = Nothing
            objMeaText_DisplaySvc.RemoveAllGeometries()
            objMeaText_DisplaySvc = Nothing
            objTDCon_DisplaySvc.RemoveAllGeometries()
            objTDCon_DisplaySvc = Nothing
            objSeamLineVertexDig.RemoveAllGeometries()
            objSeamLineVertexDig = Nothing
            objSplitType05_DigSvc.RemoveAllGeometries()
            objSplitType05_DigSvc = Nothing
            OUT_TD01_Geo = Nothing
            OUT_TD02_Geo = Nothing
            OUT_objSeamLineGeo = Nothing
            OUT_TDGoc_Geo = Nothing
            cmbPhuongPhap.Items.Clear()
            grpChiaThua.Visible = False
            grpNhapSoThua.Visible = False
            MapFunct = 0
            MapView1.MousePointer = 126
            MapView1.Focus()
        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub
    Private Sub AddSeamLineVertexLable(ByVal objPoint As PBasic.point, _
        ByVal VertexLable As String, ByVal Color As Integer)
        Dim geo As PBasic.TextPointGeometry
        Try
            geo = New PBasic.TextPointGeometryClass
            'Initialize point
            geo.Origin.X = objPoint.X
            geo.Origin.Y = objPoint.Y
            geo.Origin.Z = objPoint.Z
            geo.text = VertexLable
            geo.Alignment = 8
            objSeamLineNote_DisplaySvc.AppendGeometry(geo, objSeamLineVertexLabel_Style)
        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub
    ''' <summary>
    ''' Adds one clicked vertex to the dividing line and returns False when it is rejected. In line
    ''' mode the parcel is split as soon as the line has two points, so the second accepted vertex
    ''' finishes the split.
    ''' </summary>
    Private Function AddSeamLineVertex(ByVal aPoint As PBasic.point) As Boolean
        Dim objSeamLine As PBasic.LineGeometry	'Đường Chia thửa
        Dim OutPolygon As PBasic.PolygonGeometry
        Dim tempPoint As PBasic.point
        Try
            objSeamLine = New PBasic.LineGeometry
            OutPolygon = New PBasic.PolygonGeometry
            tempPoint = New PBasic.point
            'Điều kiện vẽ đường chia thửa ConOff
            'Kiểm tra điểm vẽ thêm nằm trong thửa đất gốc
            Dim index As Integer
            If Me.SplitByLine Then
                'Kiểm tra xem điểm đỉnh của đường được xác đinh có nằm nằm
                'trên cạnh của thưa đất hay không nếu không thì phủ định
                index = objGeoMath.PointInPolygon(aPoint, OUT_TDGoc_Geo.points)
                ' Index 1 is the seamline geometry appended first in EM_Initvalue; this service
                ' holds only that geometry, and indexing is one-based.
                OUT_objSeamLineGeo = objSeamLine_DisplaySvc.GetGeometry(1)
                ' A point count of zero means this is the first vertex of the line.
                If ((OUT_objSeamLineGeo.Points.Count = 0) And (Not index = 0)) Then
                    MsgBox("Đỉnh đầu và cuối của đường chia thửa phải nằm trên " & vbCrLf & _
                     "cạnh của thửa đất. Bạn cần xác định lại.", MsgBoxStyle.Exclamation)
                    Return False
                Else
                    If index = -1 Then
                        MsgBox("Đỉnh vừa xác định không nằm trong thửa đất. Bạn cần xác định lại.", MsgBoxStyle.Exclamation)
                        Return False
                    End If
                End If
            End If
            'Điều chỉnh thể hiện mốc đường
            'Chuẩn bị sẵn sàng ghi nhận mốc tiếp theo đế tạo thành đường chia thửa
            objTDCon_DisplaySvc.RemoveAllGeometries()
            SeamLine_isFinished = False
            'Thêm đỉnh thứ n +1  
            objSeamLine_DisplaySvc.AppendPoint(aPoint)
            'Thêm đỉnh vào đa giác
            Seamline_Vertex_Name += 1
            'Thege hieu tên của đỉnh   
            AddSeamLineVertexLable(aPoint, "C" & Seamline_Vertex_Name, RGB(0, 0, 255))
            'Chỉ kiểm tra sự cắt nhau của đường và poly khi đường có ít nhất 2 điểm
            If Me.SplitByLine Then
                ' Read again after AppendPoint so the count includes the vertex just added.
                OUT_objSeamLineGeo = objSeamLine_DisplaySvc.GetGeometry(1)
                'Kiểm tra đường đã cắt xuyên qua polygon theo đúng quy định chưa
                'nếu đúng rồi thì thôi ta xác định luôn thửa đất thứ nhất thứ 2
                If OUT_objSeamLineGeo.Points.Count > 1 Then
                    ' If the split throws, the vertex stays, SeamLine_isFinished stays False and
                    ' the function still returns True, so the user can keep adding vertices.
                    Try
                        'Xác định các mảnh thửa đất được chia ra
                        'Thực hiện lệnh chia đôi đối tượng đa giác theo đường
                        Call objGeoMath.BreakPolygonGeometryWithLinear(OUT_TDGoc_Geo, OUT_objSeamLineGeo, OUT_TD01_Geo, OUT_TD02_Geo)
                        'Thể hiện đối tượng mới

                        Call Display2OutPolygons()

                        'Xong seamline  rồi
                        SeamLine_isFinished = True
                        ' Once the split succeeds, the method panel is replaced by the panel for
                        ' sheet and parcel numbers.
                        grpChiaThua.Visible = False
                        grpNhapSoThua.Visible = True

                        ' The areas come from Display2OutPolygons, so it must run first. With
                        ' "#.0", 1234.56 shows as 1234.6.
                        grpThuaDat01.Text = "Thửa Đất 01, DT=" & OUT_TD01_Area.ToString("#.0")
                        grpThuaDat02.Text = "Thửa Đất 02, DT=" & OUT_TD02_Area.ToString("#.0")
                        MapView1.Focus()
                    Catch ex As Exception

                    End Try
                Else
                    Return True
                End If
            End If
            Return True
        Catch ex As Exception
            ExceptionHandler(ex, False)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Undoes AddSeamLineVertex: it drops the last vertex, its label and any split result, so the
    ''' line counts as unfinished again.
    ''' </summary>
    Private Sub RemoveSeamLineVertex()
        Try
            objTDCon_DisplaySvc.RemoveAllGeometries()
            SeamLine_isFinished = False
            'Xóa điểm cuối
            objSeamLine_DisplaySvc.RemoveLastPoint()
            'Xóa nhãn của điểm cuối
            If objSeamLineNote_DisplaySvc.GeometryCount > 0 Then
                objSeamLineNote_DisplaySvc.RemoveGeometry(objSeamLineNote_DisplaySvc.GeometryCount)
            End If
            ' The counter never drops below 0, so after an undo the next vertex reuses the freed
            ' number, e.g. removing C3 makes the next label C3 again.
            If Seamline_Vertex_Name > 0 Then
                Seamline_Vertex_Name -= 1
            End If
        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub
    ''' <summary>
    ''' Puts the 2D length at the segment midpoint, ignoring Z; e.g. (0,0) to (3,4) gives "5.00m".
    ''' </summary>
    Private Sub Display_LineLenght_Text(ByVal aPoint1 As PBasic.point, ByVal aPoint2 As PBasic.point)
        Dim aTextGeo As PBasic.TextPointGeometry        'Doi tuong text
        Try
            'Thêm text thể hiện độ dài đoạn thẳng
            aTextGeo = New PBasic.TextPointGeometry
            aTextGeo.Alignment = 8
            aTextGeo.Origin.X = (aPoint1.X + aPoint2.X) / 2
            aTextGeo.Origin.Y = (aPoint1.Y + aPoint2.Y) / 2
            aTextGeo.Origin.Z = (aPoint1.Z + aPoint2.Z) / 2
            aTextGeo.text = Sqrt((aPoint1.X - aPoint2.X) ^ 2 + (aPoint1.Y - aPoint2.Y) ^ 2).ToString("0.00") & "m"
            objMeaText_DisplaySvc.AppendGeometry(aTextGeo, ObjMeasureText_TextStyle)
        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub
    ''' <summary>
    ''' Draws both result parcels with their styles and labels and stores their areas in
    ''' OUT_TD01_Area and OUT_TD02_Area, which the caller shows in the group titles.
    ''' </summary>
    Private Sub Display2OutPolygons()
        Dim objCentroid01 As PBasic.point			'Marls diểm trọng tâm đầu ra 01
        Dim objCentroid02 As PBasic.point			'Marls diểm trọng tâm đầu ra 02
        Dim objTextGeo As PBasic.TextPointGeometry	'Đối tượng TEXT trung chuyển
        Try
            'Tính trọng tâm của các đa giác đầu ra
            objTextGeo = New PBasic.TextPointGeometry
            ' Centroids are taken before the areas so that each label sits at its parcel's
            ' centroid.
            objCentroid01 = getCentroid(OUT_TD01_Geo, Me.SplitByLine)
            objCentroid02 = getCentroid(OUT_TD02_Geo, Me.SplitByLine)
            If (DBKey.Length <= 20 Or Not DBKey = RDBKey) Then objGeoDBConn.Disconnect()
            OUT_TD01_Area = GeometryArea(OUT_TD01_Geo)
            OUT_TD02_Area = GeometryArea(OUT_TD02_Geo)
            objTDCon_DisplaySvc.AppendGeometry(OUT_TD01_Geo, objTDOut01_Style)
            objTDCon_DisplaySvc.AppendGeometry(OUT_TD02_Geo, objTDOut02_Style)
            'Thể hiện số hiệu thửa đất
            'Thẻ hiện nhãn chính
            objTextGeo.Alignment = 0
            objTextGeo.Origin.X = objCentroid01.X
            objTextGeo.Origin.Y = objCentroid01.Y
            objTextGeo.Origin.Z = objCentroid01.Z
            ' "#,##0.0" groups thousands using the current culture, e.g. 1234.56 becomes
            ' "1,234.6".
            objTextGeo.text = " Thửa-01" & vbLf & "DT:" & OUT_TD01_Area.ToString("#,##0.0") & " m2"
            objTDCon_DisplaySvc.AppendGeometry(objTextGeo, objTDOutLabel_Style)
            objTextGeo.Alignment = 0
            objTextGeo.Origin.X = objCentroid02.X
            objTextGeo.Origin.Y = objCentroid02.Y
            objTextGeo.Origin.Z = objCentroid02.Z
            objTextGeo.text = " Thửa-02" & vbLf & "DT:" & OUT_TD02_Area.ToString("#,##0.0") & " m2"
            objTDCon_DisplaySvc.AppendGeometry(objTextGeo, objTDOutLabel_Style)
        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub
#End Region
End Class

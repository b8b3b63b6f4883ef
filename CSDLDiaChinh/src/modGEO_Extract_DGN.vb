' Draws the content of a parcel extract sheet into a DGN drawing through clsDGN_File: nearby
' waterway outlines and names, short stubs of neighbouring parcel boundaries with their labels,
' area labels, numbered vertex markers with coordinate tables, the parcel's number, area and
' land-type label, the owner name and a north arrow. Sizes come from module-level settings that
' readINIConfig must load first, and each size is multiplied by the caller's scale. Record
' geometry is converted with StorageToGeometry and unpacked from polygon, boundary (exterior ring)
' or collection shapes. Ve_ThuaLanCan fills the CoRau flags that Dat_NhanDinh later reads to
' decide whether to mirror a vertex label. Dat_NhanDinh fills the BangToaDo array that the three
' table routines print.
Option Compare Text
Option Explicit On
Imports PClient
Imports PBasic
Imports PView
Imports GDO
Imports MicroStationDGN

Module modGEO_Extract_DGN
    ''' <summary>
    ''' Sheet box settings loaded by readINIConfig; of these, only BOX_HEIGHT is read by the drawing
    ''' code below, as the height of the edge-length table.
    ''' </summary>
    Public BOX_LOWLEFT_X As Double
    Public BOX_LOWLEFT_Y As Double
    Public BOX_WIDTH As Double
    Public BOX_HEIGHT As Double

    ''' <summary>
    ''' Vertex label offset, vertex dot radius and vertex label text height, in sheet units; each is
    ''' multiplied by scale where it is used.
    ''' </summary>
    Public KC_NodeLable As Double
    Public Node_Rad As Double
    Public Node_LblHeight As Double

    ''' <summary>
    ''' Text heights for the parcel label, the neighbour labels and the waterway names, multiplied
    ''' by scale at each use.
    ''' </summary>
    Public NhanThua_Height As Double
    Public NhanThuaGR_Height As Double
    Public NhanTVGT_Height As Double

    ''' <summary>
    ''' Max_Distance caps how far a neighbour boundary stub runs along its polygon, and Min_Distance
    ''' is the shortest leftover worth adding as a partial segment (see Get_GRLine).
    ''' </summary>
    Public Buf_Distance As Double
    Public Max_Distance As Double
    Public Min_Distance As Double

    ''' <summary>
    ''' Loads every module setting from one INI section. A missing key returns the default "ERR",
    ''' which CDbl cannot convert, so the Catch shows a message and returns False. Settings read
    ''' before the failing key keep their new values. CDbl follows the current culture's decimal
    ''' separator.
    ''' </summary>
    Public Function readINIConfig(ByVal INIFN As String, ByVal SectionName As String) As Boolean
        Try
            BOX_LOWLEFT_X = CDbl(INIRead(INIFN, SectionName, "BOX_LOWLEFT_X", "ERR"))
            BOX_LOWLEFT_Y = CDbl(INIRead(INIFN, SectionName, "BOX_LOWLEFT_Y", "ERR"))
            BOX_WIDTH = CDbl(INIRead(INIFN, SectionName, "BOX_WIDTH", "ERR"))
            BOX_HEIGHT = CDbl(INIRead(INIFN, SectionName, "BOX_HEIGHT", "ERR"))

            KC_NodeLable = CDbl(INIRead(INIFN, SectionName, "KC_NodeLable", "ERR"))
            Node_Rad = CDbl(INIRead(INIFN, SectionName, "Node_Rad", "ERR"))
            Node_LblHeight = CDbl(INIRead(INIFN, SectionName, "Node_LblHeight", "ERR"))

            NhanThua_Height = CDbl(INIRead(INIFN, SectionName, "NhanThua_Height", "ERR"))
            NhanThuaGR_Height = CDbl(INIRead(INIFN, SectionName, "NhanThuaGR_Height", "ERR"))
            NhanTVGT_Height = CDbl(INIRead(INIFN, SectionName, "NhanTVGT_Height", "ERR"))

            Buf_Distance = CDbl(INIRead(INIFN, SectionName, "Buf_Distance", "ERR"))
            Max_Distance = CDbl(INIRead(INIFN, SectionName, "Max_Distance", "ERR"))
            Min_Distance = CDbl(INIRead(INIFN, SectionName, "Min_Distance", "ERR"))

            readINIConfig = True
        Catch ex As Exception
            MsgBox("Đọc INI File lỗi" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Reading INI FIle Error")
            readINIConfig = False
        End Try
    End Function
#Region "Vẽ giao thông thủy đi qua hoặc giáp thửa đất"
    ''' <summary>
    ''' Collects, from every waterway record, the pieces of its outline that do not run along the
    ''' parcel or the outer rectangle, and draws them only after all records are read, so that a
    ''' piece shared by two records is dropped as a duplicate. Name labels, in contrast, are placed
    ''' per polygon while the records are read.
    ''' </summary>
    Public Sub Ve_GTTV_LanCan(ByVal objThuaPoly As Points, ByVal objOutRect As Points, ByVal objGTTV_RS As GRecordset, _
                          ByVal Geometry_FName As String, ByVal TenGTTV_FName As String, ByVal scale As Double, _
                          ByVal objDGN As clsDGN_File, ByVal level As Integer, _
                          ByVal color As Integer, ByVal style As Integer)
        Dim Lines As New Collection
        Dim GTTV_Line As Points
        Dim objGTTV
        Dim TenGTTV_Str As String = ""
        ' Both EOF and BOF mean an empty recordset, so nothing is drawn.
        If objGTTV_RS.EOF And objGTTV_RS.BOF Then Exit Sub
        objGTTV_RS.MoveLast()
        objGTTV_RS.MoveFirst()
        Do While Not objGTTV_RS.EOF
            objStorage_Service.StorageToGeometry(objGTTV_RS.GFields.Item(Geometry_FName).Value, objGTTV)
            ' With an empty field name the label stays "", and GetLines_1Vung_GTTV then places no
            ' text.
            If TenGTTV_FName <> "" Then
                TenGTTV_Str = UNICODEtoTCVN3(FVal(objGTTV_RS.GFields.Item(TenGTTV_FName)))
            End If
            GetLines_1Vung_GTTV(objThuaPoly, objOutRect, objGTTV, TenGTTV_Str, scale, objDGN, level, color, style, Lines)
            objGTTV_RS.MoveNext()
        Loop
        For Each GTTV_Line In Lines
            objDGN.DrawLines(Convert_GeoPoints_to_Point3Ds(GTTV_Line), color, 0, style, level)
        Next
    End Sub
    ''' <summary>
    ''' Sends one geometry into the line collection. A boundary contributes its exterior ring only,
    ''' and a collection is walked recursively item by item. Any other geometry type is ignored.
    ''' </summary>
    Private Sub GetLines_1Vung_GTTV(ByVal objThuaPoly As Points, ByVal objOutRect As Points, _
                                    ByVal objGeometry As Object, ByVal TextNhan As String, ByVal scale As Double, _
                                    ByVal objDGN As clsDGN_File, ByVal level As Integer, ByVal color As Integer, _
                                    ByVal style As Integer, ByRef Lines As Object)
        Dim i As Integer
        If objGeometry.Type = "PolygonGeometry" Then
            GetLines_ofPolygon(objGeometry.Points, objThuaPoly, objOutRect, Lines)
            If TextNhan <> "" Then
                Dat_TextGTTV(objGeometry.Points, TextNhan, scale, objDGN, level, color)
            End If
        ElseIf objGeometry.Type = "BoundaryGeometry" Then
            GetLines_ofPolygon(objGeometry.Exterior.Points, objThuaPoly, objOutRect, Lines)
            If TextNhan <> "" Then
                Dat_TextGTTV(objGeometry.Exterior.Points, TextNhan, scale, objDGN, level, color)
            End If
        ElseIf objGeometry.Type = "GeometryCollection" Then
            For i = 1 To objGeometry.count
                GetLines_1Vung_GTTV(objThuaPoly, objOutRect, objGeometry.Item(i), _
                                    TextNhan, scale, objDGN, level, color, style, Lines)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Walks the polygon edges and groups consecutive edges that lie on neither the parcel nor the
    ''' outer rectangle into one polyline. An edge on either one closes the open run. For example,
    ''' with edges A-B, B-C off both and C-D on the parcel, one line A-B-C is stored.
    ''' </summary>
    Private Sub GetLines_ofPolygon(ByVal objGTTVPoly As Points, ByVal objThuaPoly As Points, _
                                   ByVal objOutRect As Points, _
                                   ByRef Lines As Collection)
        Dim flgGTTV_Nam_Ngoai_Thua As Boolean = False
        Dim Line As Points = Nothing
        For i = 1 To objGTTVPoly.Count - 1
            ' OrElse skips the second test as soon as the edge is found on the parcel.
            If LineOnPolygon(objThuaPoly, objGTTVPoly.Item(i), objGTTVPoly.Item(i + 1)) OrElse _
               LineOnPolygon(objOutRect, objGTTVPoly.Item(i), objGTTVPoly.Item(i + 1)) Then
                If flgGTTV_Nam_Ngoai_Thua Then
                    AddLine2Coll(Line, Lines)
                    flgGTTV_Nam_Ngoai_Thua = False
                End If
            Else
                If flgGTTV_Nam_Ngoai_Thua Then
                    Line.Add(objGTTVPoly.Item(i + 1))
                Else
                    Line = New PointsClass
                    Line.Add(objGTTVPoly.Item(i))
                    Line.Add(objGTTVPoly.Item(i + 1))
                    flgGTTV_Nam_Ngoai_Thua = True
                End If
            End If
        Next
        ' Stores a run that is still open when the last edge is reached.
        If flgGTTV_Nam_Ngoai_Thua Then
            AddLine2Coll(Line, Lines)
        End If
    End Sub
    ''' <summary>
    ''' Places the name at the polygon centroid, rotated to the direction of the polygon's longest
    ''' edge.
    ''' </summary>
    Private Sub Dat_TextGTTV(ByVal objGTTVPoly As Points, ByVal TextNhan As String, ByVal scale As Double, _
                             ByVal objDGN As clsDGN_File, ByVal level As Integer, ByVal color As Integer)
        Dim txtAng, LineLen, MaxLen, Xcen, YCen As Double
        MaxLen = 0
        For i = 1 To objGTTVPoly.Count - 1
            LineLen = LineLenght(objGTTVPoly.Item(i), objGTTVPoly.Item(i + 1))
            If LineLen > MaxLen Then
                MaxLen = LineLen
                txtAng = getAngleFromEndPts(objGTTVPoly.Item(i).X, objGTTVPoly.Item(i).Y, objGTTVPoly.Item(i + 1).X, objGTTVPoly.Item(i + 1).Y)
            End If
        Next
        ' Angles in (90, 270] are turned by 180 so the text lies along the same line but faces the
        ' other way; for example 200 becomes 20.
        If 90 < txtAng And txtAng <= 270 Then
            txtAng -= 180
        End If
        getCentroid(objGTTVPoly, Xcen, YCen)
        objDGN.PlaceText(TextNhan, Pxy(Xcen, YCen), txtAng, color, level, 0, "#160", NhanTVGT_Height * scale, NhanTVGT_Height * scale, False, False, False, MsdTextJustification.msdTextJustificationCenterCenter)
    End Sub
#End Region
#Region "Vẽ viền và nhãn giáp ranh"
    ''' <summary>
    ''' For each neighbour record, adds to Lines the stubs of its outline that leave the parcel and
    ''' labels it on the side facing away from the parcel centroid. All stubs are then drawn, and
    ''' CoRau(i) is set for each parcel vertex where a stub begins. CoRau must have room for index
    ''' objThuaPoly.Count.
    ''' </summary>
    Public Sub Ve_ThuaLanCan(ByVal objThuaPoly As Points, ByRef CoRau() As Boolean, ByVal objGR_RS As GRecordset, _
                             ByVal So_To As String, ByVal scale As Double, _
                             ByVal objDGN As clsDGN_File)
        Dim i As Integer
        Dim objGiapRanh = Nothing
        Dim GRPoints As Points
        Dim Lines As New Collection
        Dim GR_Geometry As PolygonGeometry = Nothing
        Dim SoThuaLanCan As String
        Dim TenChu As String
        Dim bNhanThua As Boolean
        Dim Xcen, YCen As Double
        Dim level As Integer = 14
        If objGR_RS.EOF And objGR_RS.BOF Then Exit Sub

        getCentroid(objThuaPoly, Xcen, YCen)
        objGR_RS.MoveLast()
        objGR_RS.MoveFirst()
        Do While Not objGR_RS.EOF
            objStorage_Service.StorageToGeometry(objGR_RS.GFields.Item("OL_Geometry").Value, objGiapRanh)

            ' With a sheet number given, the label is the neighbour's parcel number, underlined,
            ' and its own sheet number is appended in brackets when it differs; for example So_To
            ' "12", SO_BDDC "13" and SO_THUA "45" give "45(13)". Without one, the owner name is
            ' used, converted to TCVN3 and not underlined.
            If So_To <> "" Then
                SoThuaLanCan = FVal(objGR_RS.GFields.Item("SO_BDDC"))
                If SoThuaLanCan <> So_To Then
                    TenChu = FVal(objGR_RS.GFields.Item("SO_THUA")) & "(" & SoThuaLanCan & ")"
                Else
                    TenChu = FVal(objGR_RS.GFields.Item("SO_THUA"))
                End If
                bNhanThua = True
            Else
                TenChu = UNICODEtoTCVN3(FVal(objGR_RS.GFields.Item("TEN_CHU")))
                bNhanThua = False
            End If
            If objGiapRanh.Type = "PolygonGeometry" Then
                GR_Geometry = objGiapRanh
                Process_ThuaGR(objThuaPoly, GR_Geometry.Points, Lines, scale)
                Dat_NhanGiapRanh(GR_Geometry.Points, Xcen, YCen, TenChu, bNhanThua, CStr(scale), objDGN)
            ElseIf objGiapRanh.Type = "BoundaryGeometry" Then
                GR_Geometry = objGiapRanh.Exterior
                Process_ThuaGR(objThuaPoly, GR_Geometry.Points, Lines, scale)
                Dat_NhanGiapRanh(GR_Geometry.Points, Xcen, YCen, TenChu, bNhanThua, CStr(scale), objDGN)
            ElseIf objGiapRanh.Type = "GeometryCollection" Then
                For i = 1 To objGiapRanh.count
                    If objGiapRanh.item(i).Type = "PolygonGeometry" Then
                        GR_Geometry = objGiapRanh.item(i)
                        Process_ThuaGR(objThuaPoly, GR_Geometry.Points, Lines, scale)
                        Dat_NhanGiapRanh(GR_Geometry.Points, Xcen, YCen, TenChu, bNhanThua, CStr(scale), objDGN)
                    Else
                        If objGiapRanh.item(i).Type = "BoundaryGeometry" Then
                            GR_Geometry = objGiapRanh.item(i).Exterior
                            Process_ThuaGR(objThuaPoly, GR_Geometry.Points, Lines, scale)
                            Dat_NhanGiapRanh(GR_Geometry.Points, Xcen, YCen, TenChu, bNhanThua, CStr(scale), objDGN)
                        End If
                    End If
                Next
            End If
            objGR_RS.MoveNext()
        Loop
        ' Flags are cleared first, so a vertex is marked only by the stubs of this call.
        For i = 1 To objThuaPoly.Count
            CoRau(i) = False
        Next
        For Each GRPoints In Lines
            objDGN.DrawLines(Convert_GeoPoints_to_Point3Ds(GRPoints), _
                                4, 0, 0, level)
            For i = 1 To objThuaPoly.Count
                ' A vertex is flagged only if it equals the stub's first point, which Get_GRLine
                ' always takes from the neighbour polygon itself.
                If objGeoMath.PointsAreEqual(objThuaPoly.Item(i), GRPoints.Item(1)) Then
                    CoRau(i) = True
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Places a neighbour label at that neighbour's centroid. The direction from the parcel
    ''' centroid to it is split into 45-degree bands, and each band picks the justification passed
    ''' to PlaceText; for example 100 degrees gives 7. Angles from 157.5 to 247.5 all give 13, and
    ''' those at or below 22.5 or above 337.5 fall to 1.
    ''' </summary>
    Private Sub Dat_NhanGiapRanh(ByVal objGRPoly As Points, ByVal Xcen As Double, ByVal YCen As Double, _
                                 ByVal Text As String, ByVal UnderLine As Boolean, ByVal scale As String, _
                                 ByVal objDGN As clsDGN_File)
        Dim Xo, Yo, GR_Angle, AppendSpace As Double
        Dim textRange As Range3d
        Dim JustPoint As Integer
        Dim level As Integer = 14
        AppendSpace = 0.7
        If Text = "" Then Exit Sub
        getCentroid(objGRPoly, Xo, Yo)
        GR_Angle = getAngleFromEndPts(Xcen, YCen, Xo, Yo)
        If 22.5 < GR_Angle And GR_Angle <= 67.5 Then
            JustPoint = 1
        ElseIf 67.5 < GR_Angle And GR_Angle <= 112.5 Then
            JustPoint = 7
        ElseIf 112.5 < GR_Angle And GR_Angle <= 157.5 Then
            JustPoint = 13
        ElseIf 157.5 < GR_Angle And GR_Angle <= 202.5 Then
            JustPoint = 13
        ElseIf 202.5 < GR_Angle And GR_Angle <= 247.5 Then
            JustPoint = 13
        ElseIf 247.5 < GR_Angle And GR_Angle <= 292.5 Then
            JustPoint = 7
        ElseIf 292.5 < GR_Angle And GR_Angle <= 337.5 Then
            JustPoint = 1
        Else
            JustPoint = 1
        End If
        ' Drops the underline half a text height plus 0.7 below the label point; height 2 at scale
        ' 1 gives 1.7.
        AppendSpace = (AppendSpace + NhanThuaGR_Height / 2) * CDbl(scale)
        textRange = objDGN.PlaceText(Text, Pxy(Xo, Yo), 0, 0, level, 0, "#160", _
                                     NhanThuaGR_Height * CDbl(scale), NhanThuaGR_Height * CDbl(scale), _
                                     False, False, False, JustPoint).Range
        If UnderLine Then
            ' The underline spans the placed text's X range, so it matches the real text width.
            objDGN.DrawLine(Pxy(textRange.Low.X, Yo - AppendSpace), Pxy(textRange.High.X, Yo - AppendSpace), 0, 0, 0, level)
        End If
    End Sub

    ''' <summary>
    ''' Tests each neighbour vertex against the parcel and reacts when the status changes between
    ''' consecutive vertices. If the new status is 0, a stub is traced backward from the new vertex;
    ''' if the old status was 0, it is traced forward from the previous vertex. Stubs with fewer
    ''' than two points are skipped, and duplicates are refused by AddLine2Coll.
    ''' </summary>
    Private Sub Process_ThuaGR(ByVal objThuaPoly As Points, ByVal objGRPoly As Points, _
                               ByRef Lines As Collection, ByVal scale As Double)
        Dim IsinPoly As Integer
        Dim CurInPoly As Integer
        Dim GR_Line As Points
        IsinPoly = objGeoMath.PointInPolygon(objGRPoly.Item(1), objThuaPoly)
        For i = 2 To objGRPoly.Count
            CurInPoly = objGeoMath.PointInPolygon(objGRPoly.Item(i), objThuaPoly)
            If CurInPoly <> IsinPoly Then
                If CurInPoly = 0 Then
                    GR_Line = Get_GRLine(objGRPoly, i, -1, scale)
                    If GR_Line.Count > 1 Then
                        AddLine2Coll(GR_Line, Lines)
                    End If
                ElseIf IsinPoly = 0 Then
                    GR_Line = Get_GRLine(objGRPoly, i - 1, 1, scale)
                    If GR_Line.Count > 1 Then
                        AddLine2Coll(GR_Line, Lines)
                    End If
                End If
            End If
            ' The status carries over, so each change is seen once per edge.
            IsinPoly = CurInPoly
        Next
    End Sub
    ''' <summary>
    ''' Builds a stub starting at StartIndex and walking the ring in direction Huong (+1 or -1).
    ''' Whole edges are added while the total stays within Max_Distance*scale. Then, if the
    ''' remaining gap exceeds Min_Distance*scale, a point that far along the next edge ends the
    ''' stub. With max 5, min 1 and edges 2, 1.5, 3, the total reaches 3.5 and a point 1.5 into the
    ''' third edge is added. With edges 2, 2, 3, the gap of 1 is not added.
    ''' </summary>
    Private Function Get_GRLine(ByVal objGRPoly As Points, ByVal StartIndex As Integer, _
                                ByVal Huong As Integer, ByVal scale As Double) As Points
        Dim GR_Line As Points
        Dim endIndex, startIND As Integer
        Dim linelen, TotalLenght As Double
        Dim PonLine As New pointClass
        GR_Line = New PointsClass
        TotalLenght = 0
        GR_Line.Add(objGRPoly.Item(StartIndex))
        startIND = StartIndex
        endIndex = startIND + Huong
        ' Indices wrap so that Count and 1 name the same vertex: stepping below 1 goes to Count-1,
        ' and stepping to Count goes to 1.
        If endIndex = 0 Then endIndex = objGRPoly.Count - 1
        If endIndex = objGRPoly.Count Then endIndex = 1
        linelen = LineLenght(objGRPoly.Item(startIND), objGRPoly.Item(endIndex))
        Do While TotalLenght + linelen <= Max_Distance * scale
            TotalLenght = TotalLenght + linelen
            GR_Line.Add(objGRPoly.Item(endIndex))
            startIND = endIndex
            endIndex = startIND + Huong
            If endIndex = 0 Then endIndex = objGRPoly.Count - 1
            If endIndex = objGRPoly.Count Then endIndex = 1
            linelen = LineLenght(objGRPoly.Item(startIND), objGRPoly.Item(endIndex))
        Loop
        If TotalLenght + linelen > Max_Distance * scale And (Max_Distance * scale - TotalLenght) > Min_Distance * scale Then
            Get_PointOnLine(objGRPoly.Item(startIND).X, objGRPoly.Item(startIND).Y, objGRPoly.Item(endIndex).X, objGRPoly.Item(endIndex).Y, _
                            Max_Distance * scale - TotalLenght, PonLine.X, PonLine.Y)
            GR_Line.Add(PonLine)
        End If
        Return GR_Line
    End Function
    ''' <summary>
    ''' Adds a line only when LinesAreEqual finds no match already in the collection, so shared
    ''' boundaries are drawn once.
    ''' </summary>
    Private Sub AddLine2Coll(ByVal Line As Points, ByVal LinesColl As Collection)
        For Each ln As Points In LinesColl
            If LinesAreEqual(ln, Line) Then Exit Sub
        Next
        LinesColl.Add(Line)
    End Sub
#End Region
#Region "Vẽ nhãn diện tích lô đất"
    ''' <summary>
    ''' Places an area label for every polygon in every record of the recordset, reading geometry
    ''' from the named field.
    ''' </summary>
    Public Sub Ve_NhanDTLG(ByVal objRS As GRecordset, ByVal GeoFieldName As String, ByVal scale As Double, ByVal objDGN As clsDGN_File)
        Dim objArea

        If objRS.EOF And objRS.BOF Then Exit Sub
        objRS.MoveLast()
        objRS.MoveFirst()
        Do While Not objRS.EOF
            objStorage_Service.StorageToGeometry(objRS.GFields.Item(GeoFieldName).Value, objArea)
            Ve_NhanDTLG_1Poly(objArea, scale, objDGN)
            objRS.MoveNext()
        Loop
    End Sub
    ''' <summary>
    ''' Polygons and boundary exteriors get a label, collections are searched recursively, and other
    ''' types get none.
    ''' </summary>
    Private Sub Ve_NhanDTLG_1Poly(ByVal objGeometry As Object, ByVal scale As Double, ByVal objDGN As clsDGN_File)
        Dim i As Integer
        If objGeometry.Type = "PolygonGeometry" Then
            Ve_NhanDienTich_Poly(objGeometry, scale, objDGN)
        ElseIf objGeometry.Type = "BoundaryGeometry" Then
            Ve_NhanDienTich_Poly(objGeometry.Exterior, scale, objDGN)
        ElseIf objGeometry.Type = "GeometryCollection" Then
            For i = 1 To objGeometry.Count
                Ve_NhanDTLG_1Poly(objGeometry.Item(i), scale, objDGN)
            Next
        End If


    End Sub
    ''' <summary>
    ''' Labels the polygon with its area to one decimal, using a comma as the separator and wrapping
    ''' it in brackets; 123.456 becomes "(123,5)". ToString follows the current culture, so Replace
    ''' only has an effect where that culture writes a dot.
    ''' </summary>
    Private Sub Ve_NhanDienTich_Poly(ByVal objPoly As PolygonGeometry, ByVal scale As Double, ByVal objDGN As clsDGN_File)
        Dim level As Integer = 50
        Dim ThuaArea As Double
        Dim polyCen As point
        Dim TextNhan As String
        ThuaArea = GeometryArea(objPoly)
        polyCen = getCentroid(objPoly)
        ' Falls back to the first vertex when no centroid is returned.
        If polyCen Is Nothing Then polyCen = objPoly.Points.Item(1)
        TextNhan = "(" & ThuaArea.ToString("0.0").Replace("."c, ","c) & ")"
        objDGN.PlaceText(TextNhan, Pxy(polyCen.X, polyCen.Y), 0, 0, level, 0, "#160", _
                         NhanThua_Height * CDbl(scale), NhanThua_Height * CDbl(scale), _
                         False, False, False, MsdTextJustification.msdTextJustificationCenterCenter)
    End Sub
#End Region
#Region "Vẽ bảng tọa độ và nhãn đỉnh thửa đất"
    ''' <summary>
    ''' One row of the coordinate table. Len is the length of the edge to the next vertex in
    ''' labelling order, and -1 marks the closing row that repeats the start vertex.
    ''' </summary>
    Public Structure BangToaDo
        Dim No As String
        Dim X As Double
        Dim Y As Double
        Dim Len As Double
    End Structure

    ''' <summary>
    ''' Numbers and marks each vertex of the closed ring Ps, starting at STT_BD, and appends
    ''' Ps.Count rows to arrBangTD after its current last index, leaving index 0 unused. The walk
    ''' starts at the topmost vertex and visits Count-1 distinct vertices. A final row repeats the
    ''' start with Len -1. For a closed square (Count 5) and an array of length 1, rows 1-4 are
    ''' numbered 1-4 and row 5 reads "1".
    ''' </summary>
    Public Sub Dat_NhanDinh(ByVal objDGN As clsDGN_File, ByVal Ps As Points, ByVal CoRau() As Boolean, ByVal STT_BD As Integer, ByRef arrBangTD() As BangToaDo, ByVal scale As Double)
        Dim Ylbl As Double
        Dim NodeNo_Lbl As Integer
        Dim IsInside As Integer
        Dim lblPoint As AdvGeoMath.point
        Dim curAng, curAng1, Lbl_Angle, x_node, y_node As Double
        Dim StartIND, i, Huong, DirectID, Arr_Ind, STT_Node As Integer
        Dim level As Integer = 11
        'Kiểm tra Huong quay và mảng bảng tọa độ

        lblPoint = New AdvGeoMath.pointClass
        STT_Node = arrBangTD.Length - 1
        ReDim Preserve arrBangTD(STT_Node + Ps.Count)

        'Xác định điểm phát sinh nhãn
        y_node = Ps.Item(1).Y
        StartIND = 1
        ' Only indices 1 to Count-1 are checked, so the repeated closing point is never chosen,
        ' and ties keep the first vertex.
        For i = 1 To Ps.Count - 1
            If Ps.Item(i).Y > y_node Then
                y_node = Ps.Item(i).Y
                StartIND = i
            End If
        Next
        If StartIND = 1 Or StartIND = Ps.Count Then
            StartIND = 1
            ' Walks toward the neighbour further right, which from the topmost vertex runs
            ' clockwise; the neighbours of vertex 1 are 2 and Count-1.
            Huong = IIf(Ps.Item(2).X > Ps.Item(Ps.Count - 1).X, 1, -1)
        Else
            Huong = IIf(Ps.Item(StartIND + 1).X > Ps.Item(StartIND - 1).X, 1, -1)
        End If
        'vẽ từng điểm trên mảng
        i = StartIND
        NodeNo_Lbl = 1
        Do
            'Xác định góc quay của đoạn thẳng tạo trạm
            Arr_Ind = IIf(i - Huong = 0, Ps.Count - 1, i - Huong)
            DirectID = IIf(i + Huong = 0, Ps.Count - 1, i + Huong)

            curAng = getAngleFromEndPts(Ps.Item(i).X, Ps.Item(i).Y, Ps.Item(Arr_Ind).X, Ps.Item(Arr_Ind).Y)  'Góc hướng đỉnh
            curAng1 = getAngleFromEndPts(Ps.Item(i).X, Ps.Item(i).Y, Ps.Item(DirectID).X, Ps.Item(DirectID).Y)  'Góc hướng đỉnh
            ' Sorts the two edge directions so that curAng <= curAng1 before they are averaged.
            If curAng1 < curAng Then
                Ylbl = curAng1
                curAng1 = curAng
                curAng = Ylbl
            End If
            ' The mean bisects the wedge between the two edges. If that wedge is under 180
            ' degrees, the label is turned to the opposite side, then the angle is brought into
            ' (-180, 180]. With edges at 0 and 90, the mean 45 becomes -135.
            Ylbl = (curAng1 + curAng) / 2
            If curAng1 - curAng < 180 Then Ylbl -= 180
            If Ylbl > 180 Then Ylbl -= 360
            Lbl_Angle = Ylbl * (Math.PI / 180)
            x_node = Ps.Item(i).X + KC_NodeLable * scale * Math.Cos(Lbl_Angle)
            y_node = Ps.Item(i).Y + KC_NodeLable * scale * Math.Sin(Lbl_Angle)
            ' At vertices where a neighbour stub starts, a result of -1 from the point test moves
            ' the label to the mirrored position through the vertex.
            If CoRau IsNot Nothing Then
                If CoRau(i) = True Then
                    lblPoint.X = x_node
                    lblPoint.Y = y_node
                    IsInside = objGeoMath.PointInPolygon(lblPoint, Ps)
                    If IsInside = -1 Then
                        x_node = Ps.Item(i).X - KC_NodeLable * scale * Math.Cos(Lbl_Angle)
                        y_node = Ps.Item(i).Y - KC_NodeLable * scale * Math.Sin(Lbl_Angle)
                    End If
                End If
            End If
            ' Label number and table number are both NodeNo_Lbl + STT_BD - 1, so the drawing and
            ' the table match.
            objDGN.PlaceText((NodeNo_Lbl + STT_BD - 1).ToString, Pxy(x_node, y_node), 0, 3, level, 0, "#160", _
                             Node_LblHeight * scale, Node_LblHeight * scale, _
                             False, False, False, MsdTextJustification.msdTextJustificationCenterCenter)
            objDGN.DrawEllipse(GPoint2MPoint(Ps.Item(i)), Node_Rad * scale, Node_Rad * scale, 0, _
                               MsdFillMode.msdFillModeFilled, 3, 0, 0, level)

            arrBangTD(NodeNo_Lbl + STT_Node).No = (NodeNo_Lbl + STT_BD - 1).ToString
            arrBangTD(NodeNo_Lbl + STT_Node).X = Ps.Item(i).X
            arrBangTD(NodeNo_Lbl + STT_Node).Y = Ps.Item(i).Y
            arrBangTD(NodeNo_Lbl + STT_Node).Len = LineLenght(Ps.Item(i), Ps.Item(DirectID))
            i = i + Huong
            If i = Ps.Count Then
                i = 1
            ElseIf i = 0 Then
                i = Ps.Count - 1
            End If
            NodeNo_Lbl = NodeNo_Lbl + 1
        Loop Until i = StartIND
        ' The closing row lies at STT_Node + Ps.Count, one past the rows written in the loop.
        arrBangTD(Ps.Count + STT_Node).No = STT_BD.ToString
        arrBangTD(Ps.Count + STT_Node).X = Ps.Item(StartIND).X
        arrBangTD(Ps.Count + STT_Node).Y = Ps.Item(StartIND).Y
        arrBangTD(Ps.Count + STT_Node).Len = -1
    End Sub
    ''' <summary>
    ''' Draws a 56-unit-wide coordinate table above (Xo, Yo). It is 52 units tall for up to 16 rows
    ''' and rows*2.5+12 beyond that; 20 rows give 62. Index 0 of the array is not printed.
    ''' </summary>
    Public Sub Ve_BangToaDo_GCN(ByVal arrBangTD() As BangToaDo, ByVal Xo As Double, ByVal Yo As Double, ByVal scale As Double, ByVal objDGN As clsDGN_File)
        Dim i, BoxNum As Integer
        Dim endY As Double
        Dim level As Integer = 11
        Dim textel As Element
        BoxNum = arrBangTD.Length - 1
        If BoxNum > 16 Then
            endY = Yo + (BoxNum * 2.5 + 12) * scale
        Else
            endY = Yo + 52 * scale
        End If
        objDGN.DrawShape(Get_Rectangle(Xo, Yo, endY - Yo, 56 * scale), MsdFillMode.msdFillModeNotFilled, 0, 0, 0, level)
        objDGN.DrawLine(Pxy(Xo + 10 * scale, Yo), Pxy(Xo + 10 * scale, endY), 0, 0, 0, level)
        objDGN.DrawLine(Pxy(Xo + 28 * scale, Yo), Pxy(Xo + 28 * scale, endY - (5 * scale)), 0, 0, 0, level)
        objDGN.DrawLine(Pxy(Xo + 46 * scale, Yo), Pxy(Xo + 46 * scale, endY), 0, 0, 0, level)
        objDGN.DrawLine(Pxy(Xo, endY - (10 * scale)), Pxy(Xo + 56 * scale, endY - (10 * scale)), 0, 0, 0, level)
        objDGN.DrawLine(Pxy(Xo + 10 * scale, endY - (5 * scale)), Pxy(Xo + 46 * scale, endY - (5 * scale)), 0, 0, 0, level)

        ' The first PlaceText sets the text parameters, and the remaining headings and cells are
        ' placed through the overload that takes this element.
        textel = objDGN.PlaceText("Sè hiÖu", Pxy(Xo + 5 * scale, endY - (3 * scale)), 0, 0, level, 0, "#160", 2 * scale, 2 * scale, False, False, False, MsdTextJustification.msdTextJustificationCenterCenter)
        objDGN.PlaceText(textel, "®Ønh thöa", Pxy(Xo + 5 * scale, endY - (7 * scale)), 0)
        objDGN.PlaceText(textel, "HÖ to¹ ®é VN-2000", Pxy(Xo + 28 * scale, endY - (2.5 * scale)), 0)
        objDGN.PlaceText(textel, "X(m)", Pxy(Xo + 19 * scale, endY - (7.5 * scale)), 0)
        objDGN.PlaceText(textel, "Y(m)", Pxy(Xo + 37 * scale, endY - (7.5 * scale)), 0)
        objDGN.PlaceText(textel, "ChiÒu dµi", Pxy(Xo + 51 * scale, endY - (3 * scale)), 0)
        objDGN.PlaceText(textel, "(m)", Pxy(Xo + 51 * scale, endY - (7 * scale)), 0)
        ' Rows step 2.5 units down from 9.5 below the top edge.
        endY -= 9.5 * scale
        For i = 1 To BoxNum
            objDGN.PlaceText(textel, arrBangTD(i).No, Pxy(Xo + 5 * scale, endY - (i * 2.5) * scale), 0)
            ' The column headed X(m) is filled from the stored Y value, and the one headed Y(m)
            ' from X.
            objDGN.PlaceText(textel, arrBangTD(i).Y.ToString("0.00"), Pxy(Xo + 19 * scale, endY - (i * 2.5) * scale), 0)
            objDGN.PlaceText(textel, arrBangTD(i).X.ToString("0.00"), Pxy(Xo + 37 * scale, endY - (i * 2.5) * scale), 0)
            ' Edge lengths sit 1.25 lower, between the two rows they join. The closing row's -1
            ' prints nothing.
            If arrBangTD(i).Len > 0 Then
                objDGN.PlaceText(textel, arrBangTD(i).Len.ToString("0.00"), Pxy(Xo + 51 * scale, endY - ((i * 2.5 + 1.25) * scale)), 0)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Draws a fixed 30-unit-wide edge-length table, BOX_HEIGHT tall, with a 6-unit header and
    ''' ruled rows every 2.5; BOX_HEIGHT 50 gives 17 rules. Each row with a positive length lists
    ''' "from - to" vertex numbers.
    ''' </summary>
    Public Sub Ve_BangToaDo_TLHSTD(ByVal arrBangTD() As BangToaDo, ByVal Xo As Double, ByVal Yo As Double, ByVal scale As Double, ByVal objDGN As clsDGN_File)
        Dim LineNum, i, BoxNum As Integer
        Dim endY As Double
        Dim level As Integer = 11
        Dim textel As Element
        endY = Yo + BOX_HEIGHT * scale
        objDGN.DrawShape(Get_Rectangle(Xo, Yo, BOX_HEIGHT * scale, 30 * scale), MsdFillMode.msdFillModeNotFilled, 0, 0, 0, level)
        objDGN.DrawLine(Pxy(Xo + 10 * scale, Yo), Pxy(Xo + 10 * scale, endY), 0, 0, 0, level)
        objDGN.DrawLine(Pxy(Xo, endY - (6 * scale)), Pxy(Xo + 30 * scale, endY - (6 * scale)), 0, 0, 0, level)
        textel = objDGN.PlaceText("C¹nh", Pxy(Xo + 5 * scale, endY - (3 * scale)), 0, 0, level, 0, "#160", 2 * scale, 2 * scale, False, False, False, MsdTextJustification.msdTextJustificationCenterCenter)
        objDGN.PlaceText(textel, "ChiÒu dµi (m)", Pxy(Xo + 20 * scale, endY - (3 * scale)), 0)
        endY = Yo + BOX_HEIGHT * scale - 6 * scale
        LineNum = CInt(Int((BOX_HEIGHT - 6) / 2.5))
        For i = 1 To LineNum
            objDGN.DrawLine(Pxy(Xo, endY - (i * 2.5 * scale)), Pxy(Xo + 30 * scale, endY - (i * 2.5 * scale)), 0, 0, 1, level)
        Next
        BoxNum = arrBangTD.Length - 1
        endY = Yo + BOX_HEIGHT * scale - 4.65 * scale
        ' The row i+1 is read only when Len > 0. In arrays built by Dat_NhanDinh, the last row has
        ' -1, so the read stays inside the array.
        For i = 1 To BoxNum
            If arrBangTD(i).Len > 0 Then
                objDGN.PlaceText(textel, arrBangTD(i).No & " - " & arrBangTD(i + 1).No, Pxy(Xo + 5 * scale, endY - (i * 2.5 * scale)), 0)
                objDGN.PlaceText(textel, arrBangTD(i).Len.ToString("0.00"), Pxy(Xo + 20 * scale, endY - (i * 2.5 * scale)), 0)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Fills a fixed form, capped at 88 rows, in three column blocks that begin at rows 2, 21 and
    ''' 55. Each block first repeats the previous row at its top, so rows 20 and 54 appear twice and
    ''' row 1 appears only there. Rows then step 3.5 units down. Edge lengths are placed 1.75 above
    ''' the row that follows the edge.
    ''' </summary>
    Public Sub Ve_BangToaDo_HSKT(ByVal arrBangTD() As BangToaDo, ByVal scale As Double, ByVal Xdelta As Double, ByVal Ydelta As Double, ByVal objDGN As clsDGN_File)
        Dim i, BoxNum As Integer
        Dim level As Integer = 11
        Dim textel As Element
        Dim x_gh, y_gh, tempY As Double
        BoxNum = arrBangTD.Length - 1
        If BoxNum > 88 Then BoxNum = 88
        For i = 2 To BoxNum
            ' At i = 2 the repeated row lands at 134*scale + Ydelta and row 2 at 130.5*scale. The
            ' later blocks start their repeated row at 363*scale.
            If i = 2 Then
                x_gh = 167 * scale + Xdelta
                tempY = 134 * scale + Ydelta + i * 3.5 * scale
            ElseIf i = 21 Then
                x_gh = 28 * scale + Xdelta
                tempY = 363 * scale + Ydelta + i * 3.5 * scale
            ElseIf i = 55 Then
                x_gh = 168 * scale + Xdelta
                tempY = 363 * scale + Ydelta + i * 3.5 * scale
            End If
            If i = 2 Or i = 21 Or i = 55 Then
                y_gh = tempY - i * 3.5 * scale
                textel = objDGN.PlaceText(arrBangTD(i - 1).No, Pxy(x_gh, y_gh), 0, 0, level, 0, "#160", 2.2 * scale, 2.2 * scale, False, False, False, MsdTextJustification.msdTextJustificationCenterCenter)
                objDGN.PlaceText(textel, arrBangTD(i - 1).Y.ToString("0.000"), Pxy(x_gh + 27.5 * scale, y_gh), 0)
                objDGN.PlaceText(textel, arrBangTD(i - 1).X.ToString("0.000"), Pxy(x_gh + 62.5 * scale, y_gh), 0)
                tempY -= 3.5 * scale
            End If

            y_gh = tempY - i * 3.5 * scale
            objDGN.PlaceText(textel, arrBangTD(i).No, Pxy(x_gh, y_gh), 0)
            objDGN.PlaceText(textel, arrBangTD(i).Y.ToString("0.000"), Pxy(x_gh + 27.5 * scale, y_gh), 0)
            objDGN.PlaceText(textel, arrBangTD(i).X.ToString("0.000"), Pxy(x_gh + 62.5 * scale, y_gh), 0)
            If arrBangTD(i - 1).Len > 0 Then
                objDGN.PlaceText(textel, arrBangTD(i - 1).Len.ToString("0.0"), Pxy(x_gh + 95 * scale, y_gh + 1.75 * scale), 0)
            End If
        Next
    End Sub
#End Region
#Region "Ghi và nhãn số hiệu, diện tích thửa đất (nhãn 10)"
    ''' <summary>
    ''' Builds the parcel label as a fraction at the centroid: area text below the line,
    ''' left-justified at the centroid, and parcel number centred above it. The line and the
    ''' land-type text to its left are sized from whichever of the two texts is wider.
    ''' </summary>
    Public Sub Dat_NhanThua(ByVal objThuaPoly As Points, ByVal SoThua As String, ByVal Loaidat As String, ByVal DienTich As String, ByVal scale As Double, ByVal objDGN As clsDGN_File)
        Dim Xcen, YCen As Double
        Dim SoThuaPosition, DienTichPos As MicroStationDGN.Point3d
        Dim SoThuaRange, DienTichRange As MicroStationDGN.Range3d
        Dim level As Integer = 13
        SoThuaPosition = New MicroStationDGN.Point3d
        getCentroid(objThuaPoly, Xcen, YCen)
        DienTichPos.X = Xcen
        DienTichPos.Y = YCen - 0.5 * scale
        DienTichRange = objDGN.PlaceText(DienTich, DienTichPos, 0, 0, level, 0, "#160", NhanThua_Height * scale, NhanThua_Height * scale, _
                             False, False, False, MsdTextJustification.msdTextJustificationLeftTop).Range

        ' Centres the number over the area text's actual width.
        SoThuaPosition.X = (DienTichRange.Low.X + DienTichRange.High.X) / 2
        SoThuaPosition.Y = YCen + 0.5 * scale
        SoThuaRange = objDGN.PlaceText(SoThua, SoThuaPosition, 0, 0, level, 0, "#160", NhanThua_Height * scale, NhanThua_Height * scale, _
                             False, False, False, MsdTextJustification.msdTextJustificationCenterBottom).Range
        ' Since the number is centred on the area text, the range starting further left is the
        ' wider one, and that range sets the line span.
        If DienTichRange.Low.X > SoThuaRange.Low.X Then DienTichRange = SoThuaRange
        objDGN.DrawLine(Pxy(DienTichRange.Low.X, YCen), Pxy(DienTichRange.High.X, YCen), 0, 0, 0, level)
        ' The land type ends 1.5 units left of the line, right-justified and vertically centred on
        ' it.
        SoThuaPosition.X = DienTichRange.Low.X - 1.5 * scale
        SoThuaPosition.Y = YCen
        objDGN.PlaceText(Loaidat, SoThuaPosition, 0, 0, level, 0, "#160", NhanThua_Height * scale, NhanThua_Height * scale, _
                             False, False, False, MsdTextJustification.msdTextJustificationRightCenter)
    End Sub
    ''' <summary>
    ''' Places the owner name centred on the parcel centroid.
    ''' </summary>
    Public Sub Dat_TenChu(ByVal objThuaPoly As Points, ByVal TenChu As String, ByVal scale As Double, ByVal objDGN As clsDGN_File)
        Dim Xcen, YCen As Double
        Dim Chu_Pos As MicroStationDGN.Point3d
        Dim level As Integer = 13
        Chu_Pos = New MicroStationDGN.Point3d
        getCentroid(objThuaPoly, Xcen, YCen)
        Chu_Pos.X = Xcen
        Chu_Pos.Y = YCen
        objDGN.PlaceText(TenChu, Chu_Pos, 0, 0, level, 0, "#160", NhanThua_Height * scale, NhanThua_Height * scale, _
                             False, False, False, MsdTextJustification.msdTextJustificationCenterCenter)


    End Sub
#End Region
#Region "Vẽ mũi tên hướng Bắc"
    ''' <summary>
    ''' Draws a north arrow: a 20-unit vertical line up from (Xo, Yo), a filled triangle 3 units
    ''' wide and 4 tall on its top end, and the letter B at its midpoint.
    ''' </summary>
    Public Sub Ve_MuiTenHuongBac(ByVal Xo As Double, ByVal Yo As Double, ByVal scale As Double, ByVal objDGN As clsDGN_File)
        Dim level As Integer = 3
        Dim MTB(1) As MicroStationDGN.Point3d
        Dim mqTamGiac(3) As MicroStationDGN.Point3d
        Dim mqTamGiac_R(3) As MicroStationDGN.Point3d
        Dim mqBac(4) As MicroStationDGN.Point3d
        MTB(0).X = Xo
        MTB(0).Y = Yo
        MTB(1).X = MTB(0).X
        MTB(1).Y = MTB(0).Y + 20 * scale

        objDGN.DrawLine(MTB(0), MTB(1), 0, 0, 0, level)
        mqTamGiac(0).X = MTB(0).X - 1.5 * scale
        mqTamGiac(0).Y = MTB(1).Y

        mqTamGiac(1).X = mqTamGiac(0).X + 1.5 * scale
        mqTamGiac(1).Y = mqTamGiac(0).Y + 4 * scale

        mqTamGiac(2).X = mqTamGiac(0).X + 3 * scale
        mqTamGiac(2).Y = mqTamGiac(0).Y

        ' Repeating the first corner closes the triangle shape.
        mqTamGiac(3) = mqTamGiac(0)

        objDGN.DrawShape(mqTamGiac, MsdFillMode.msdFillModeFilled, 0, 0, 0, level)
        objDGN.PlaceText("B", Pxy(MTB(0).X, MTB(0).Y + 10 * scale), 0, 0, level, 0, "#160", 3 * scale, 3 * scale, _
                             True, False, False, MsdTextJustification.msdTextJustificationCenterCenter)

    End Sub
#End Region



End Module

Imports PBasic

''' <summary>
''' The editing jobs (split, merge, change type) through the main window's own handlers, on three 10 m
''' square parcels of sheet 1: A (0..10) and B (10..20) side by side, C apart at 40..50.
''' </summary>
Public Class EditTests
    ''' <summary>
    ''' A and B touch along x=10, so each lists the other's owner with a trailing comma. C touches
    ''' neither and has NULL. All three have an area of 100.
    ''' </summary>
    Private Shared ReadOnly Data As String =
        "INSERT INTO RANH_THUA_Vg (Geometry, LANDTYPE, SO_BDDC, SO_THUA, TEN_CHU, TEN_CHU_LAN_CAN, MUC_DICH_SD, DIEN_TICH_BD) VALUES " &
        "(" & Sql(Box(0, 0, 10, 10)) & ", 0, 1, 1, 'An', 'Bình,', 'ONT', 100), (" & Sql(Box(10, 0, 20, 10)) & ", 0, 1, 2, 'Bình', 'An,', 'CLN', 100), (" & Sql(Box(40, 0, 50, 10)) & ", 0, 1, 3, 'Cúc', NULL, 'LUC', 100);"

    Private Shared Function OpenMap() As frmMapWindow
        Return TestHelpers.OpenMap(NewDatabase(Data))
    End Function

    ''' <summary>
    ''' Enters a distance and moves the split method to its next step.
    ''' </summary>
    Private Shared Sub Typed(ByVal f As frmMapWindow, ByVal Text As String)
        f.txtDistance.Text = Text
        f.btnChiaThua_Next.PerformClick()
    End Sub

    ''' <summary>
    ''' Enters a vertex by its X and Y coordinates.
    ''' </summary>
    Private Shared Sub TypedXY(ByVal f As frmMapWindow, ByVal X As String, ByVal Y As String)
        f.txtToaDoX.Text = X : f.txtToaDoY.Text = Y
        f.btnCT_ThemDinhXY.PerformClick()
    End Sub

    ''' <summary>
    ''' The group captions show the area of each of the two split results.
    ''' </summary>
    Private Shared Function Areas(ByVal f As frmMapWindow) As String()
        Return {f.grpThuaDat01.Text, f.grpThuaDat02.Text}
    End Function

    ''' <summary>
    ''' Only LANDTYPE 0 rows are listed, so a parcel changed to a road drops out. Rows joins the
    ''' columns of each row with '|'.
    ''' </summary>
    Private Const Parcels = "SELECT ID, SO_BDDC, SO_THUA, DIEN_TICH_BD, TEN_CHU, MUC_DICH_SD, TEN_CHU_LAN_CAN FROM RANH_THUA_Vg WHERE LANDTYPE=0 ORDER BY SO_THUA"
    Private Const Logs = "SELECT ID_THUABD, LOAI_BD, NOI_DUNG FROM LOG_BIEN_DONG"

    <Fact>
    Public Sub SplitByALineAcrossTheParcelSavesTwoParcelsWithTheTypedNumbers()
        Using f = OpenMap()
            ' Clicking inside A at (5,5) selects it. The split line then runs from (4,0) to
            ' (4,10), giving 4×10 = 40 and 6×10 = 60.
            Click(f, 5, 5)
            f.mnuChiaThua.PerformClick()
            Click(f, 4, 0)
            Click(f, 4, 10)
            Assert.True(f.grpNhapSoThua.Visible)
            Assert.Equal({"Thửa Đất 01, DT=40.0", "Thửa Đất 02, DT=60.0"}, Areas(f))
            ' Result 02 gets number 4. With copy unchecked it receives no owner or land type.
            f.txtSoThua02.Text = "4"
            f.chkCopyInfo02.Checked = False
            f.btnChiaThuaOK.PerformClick()
            ' Result 01 keeps the original's row and information, result 02 only its numbers; the
            ' neighbours' owner lists follow.
            Assert.Equal({"1|1|1|40|An|ONT|", "2|1|2|100|Bình|CLN|", "3|1|3|100|Cúc|LUC|", "4|1|4|60|||An,Bình,"}, Rows(Parcels))
            ' The log row uses the kept row's ID 1, with LOAI_BD 0 for a split.
            Assert.Equal({"1|0|Chia thửa 1(1) thành 1(1), 4(1)"}, Rows(Logs))
            ' The parcel layer now holds four parcels.
            Assert.Equal(4, Entry(f, "Ranh Thửa").Geometries.Count)
            Assert.False(f.grpNhapSoThua.Visible)
            ' MapFunct back at 0 shows the map has left split mode.
            Assert.Equal(0, CInt(Field(f, "MapFunct")))
            Assert.Empty(Messages)
        End Using
    End Sub

    <Fact>
    Public Sub MergeOfTwoAdjacentParcelsKeepsTheChosenParcelsInformation()
        Using f = OpenMap()
            Click(f, 5, 5)
            ' B is added to the selection, and the merged area is shown as 100 + 100 = 200.
            Click(f, 15, 5, 1, 2)
            f.mnuGopThua.PerformClick()
            Assert.True(f.GrpBoxGopThua.Visible)
            Assert.Equal("200.0", f.txtGop_Area.Text)
            Assert.Equal("1", f.txtSoThuaGop.Text)
            ' Choosing the second entry takes B's numbers. The merged parcel keeps B's row ID 2,
            ' owner and type, and A's row is gone.
            f.cmbGopThua_DS.SelectedIndex = 1
            Assert.Equal({"1", "2"}, {f.txtSotoGop.Text, f.txtSoThuaGop.Text})
            f.btnGopThua_OK.PerformClick()
            Assert.Equal({"2|1|2|200|Bình|CLN|", "3|1|3|100|Cúc|LUC|"}, Rows(Parcels))
            Assert.Equal({"2|0|Gộp thửa 1(1), 2(1) thành thửa 2(1)"}, Rows(Logs))
            Assert.Equal(2, Entry(f, "Ranh Thửa").Geometries.Count)
            Assert.False(f.GrpBoxGopThua.Visible)
            Assert.Equal(0, CInt(Field(f, "MapFunct")))
        End Using
    End Sub

    <Fact>
    Public Sub ParcelChangedToARoadLeavesTheParcelLayers()
        Using f = OpenMap()
            Click(f, 5, 5)
            ' The change-type panel names the count of selected parcels. Index 1 gives LANDTYPE 1,
            ' logged as LOAI_BD 2.
            f.mnuDoiLoaiThua.PerformClick()
            Assert.True(f.grpDoiLoaiThua.Visible)
            Assert.Equal("Đổi 1 thửa đất đang chọn sang loại:", f.lblDoiLT_GC.Text)
            f.cmbDoiLT_DSLoai.SelectedIndex = 1
            f.btnDoiLT_OK.PerformClick()
            Assert.Equal({"1|1"}, Rows("SELECT ID, LANDTYPE FROM RANH_THUA_Vg WHERE SO_THUA=1"))
            ' B no longer has a parcel neighbour.
            Assert.Equal({"2|1|2|100|Bình|CLN|", "3|1|3|100|Cúc|LUC|"}, Rows(Parcels))
            Assert.Equal({"1|2|Đổi loại thửa sang Đường giao thông"}, Rows(Logs))
            ' After the change, this layer holds two geometries.
            Assert.Equal(2, Entry(f, "Những thửa chưa KKĐK").Geometries.Count)
            Assert.False(f.grpDoiLoaiThua.Visible)
            Assert.Equal(0, CInt(Field(f, "MapFunct")))
            ' With nothing selected the panel does not open.
            f.mnuDoiLoaiThua.PerformClick()
            Assert.Equal({"Bạn phải chọn trước các thửa đất cần đổi loại"}, Messages)
        End Using
    End Sub

    ''' <summary>
    ''' Each method's first vertex, with the second typed at (6,0): methods 0-4 give (6,10) and the
    ''' side-angle method (10,10). Result 01 lies left of the line's first segment.
    ''' </summary>
    <Theory>
    <InlineData(0, "40.0", "60.0")>
    <InlineData(1, "40.0", "60.0")>
    <InlineData(2, "40.0", "60.0")>
    <InlineData(3, "40.0", "60.0")>
    <InlineData(4, "40.0", "60.0")>
    <InlineData(5, "20.0", "80.0")>
    Public Sub EachSplitMethodPlacesItsVertex(ByVal Method As Integer, ByVal Area01 As String, ByVal Area02 As String)
        ' Whatever the method, the line ends at (6,0). Left of the first segment is east of it in
        ' every case. For (6,10)-(6,0) that is 4×10 = 40. For (10,10)-(6,0) it is the triangle
        ' ½×4×10 = 20, leaving 80.
        Using f = OpenMap()
            Click(f, 5, 5)
            f.mnuChiaThua.PerformClick()
            f.cmbPhuongPhap.SelectedIndex = Method
            Select Case Method
                Case 0 ' picked on the edge
                    Click(f, 6, 10)
                Case 1 ' 6 m from the corner (0,10), on the top edge
                    Click(f, 0, 10) : Typed(f, "6") : Click(f, 3, 10)
                Case 2 ' 6 m from (0,10) and 4 m from (10,10): the circles touch
                    ' The two radii add up to the 10 m between the centres, so the circles meet
                    ' only at (6,10).
                    Click(f, 0, 10) : Typed(f, "6") : Click(f, 10, 10) : Typed(f, "4")
                Case 3 ' 0 m from the top edge and 6 m from the left edge
                    Click(f, 5, 10) : Typed(f, "0") : Click(f, 0, 5) : Typed(f, "6") : Click(f, 6, 10)
                Case 4
                    TypedXY(f, "6", "10")
                Case 5 ' base edge (0,10)-(0,0), then 45 degrees from it: the ray to (10,10)
                    Click(f, 0, 10) : Click(f, 0, 0) : Typed(f, "-45") : Click(f, 10, 10)
            End Select
            f.cmbPhuongPhap.SelectedIndex = 4
            TypedXY(f, "6", "0")
            Assert.Equal({"Thửa Đất 01, DT=" & Area01, "Thửa Đất 02, DT=" & Area02}, Areas(f))
            Assert.DoesNotContain(Messages, Function(m) m.Contains("THOÁT"))
        End Using
    End Sub

    <Fact>
    Public Sub ArcIntersectionNoneThenTwoPointsChosenByClick()
        Using f = OpenMap()
            Click(f, 5, 5)
            f.mnuChiaThua.PerformClick()
            f.cmbPhuongPhap.SelectedIndex = 2
            ' Radii of 2 and 2 around points 10 m apart cannot meet, so no vertex is made and Back
            ' returns to the distance panel.
            Click(f, 0, 0) : Typed(f, "2") : Click(f, 10, 0) : Typed(f, "2")
            Assert.Equal("Không tính được giao điểm. Nhấn [Trở Lại] để thay đổi thông số", f.lblDirection.Text)
            f.btnChiaThua_Back.PerformClick()
            Assert.True(f.grpLayKC.Visible)
            ' Radii sqrt(136) and 2 from (0,0) and (10,0) meet at (6,10) and (6,-10) when the second is sqrt(116).
            f.btnChiaThua_Back.PerformClick() : f.btnChiaThua_Back.PerformClick()
            ' The "R" format keeps the full double value, so the typed radii give the points
            ' exactly.
            Typed(f, Math.Sqrt(136).ToString("R")) : Click(f, 10, 0) : Typed(f, Math.Sqrt(116).ToString("R"))
            Assert.Equal("B05. Chọn giao điểm chính xác", f.lblDirection.Text)
            ' The click at (6,9) chooses the nearer of the two points, (6,10).
            Click(f, 6, 9)
            f.cmbPhuongPhap.SelectedIndex = 4
            TypedXY(f, "6", "0")
            Assert.Equal({"Thửa Đất 01, DT=40.0", "Thửa Đất 02, DT=60.0"}, Areas(f))
        End Using
    End Sub

    <Fact>
    Public Sub SplitChecksRefuseBadVerticesAndNumbers()
        Using f = OpenMap()
            ' Split refuses both no selection and two selections. With A selected, the typed
            ' vertices go through a bad X, an inside point (5,5), a good (6,10), an outside point
            ' (30,5) and a good (6,0).
            f.mnuChiaThua.PerformClick()
            Click(f, 5, 5) : Click(f, 15, 5, 1, 2)
            f.mnuChiaThua.PerformClick()
            Click(f, 5, 5)
            f.mnuChiaThua.PerformClick()
            f.cmbPhuongPhap.SelectedIndex = 4
            TypedXY(f, "x", "1")
            TypedXY(f, "5", "5")
            TypedXY(f, "6", "10")
            TypedXY(f, "30", "5")
            TypedXY(f, "6", "0")
            Assert.Equal({"Bạn phải chọn đúng 1 thửa đất cần chia tách trước", "Bạn phải chọn đúng 1 thửa đất cần chia tách trước",
                          "Kiểm tra lại 2 giá trị tọa X,Y", "Đỉnh đầu và cuối của đường chia thửa phải nằm trên " & vbCrLf & "cạnh của thửa đất. Bạn cần xác định lại.",
                          "Đã thêm đỉnh thành công", "Đỉnh vừa xác định không nằm trong thửa đất. Bạn cần xác định lại.", "Đã thêm đỉnh thành công"}, Messages)
            Messages.Clear()
            ' 2 belongs to B and is refused, and -4 is invalid. 1 is refused too, because result
            ' 01 keeps A's number.
            f.txtSoThua02.Text = "2"
            f.btnChiaThuaOK.PerformClick()
            f.txtSoThua02.Text = "-4"
            f.btnChiaThuaOK.PerformClick()
            f.txtSoThua02.Text = "1"
            f.btnChiaThuaOK.PerformClick()
            Assert.Equal({"Số tờ, số thửa bị trùng. Bạn cần xác định lại." & vbCrLf & "Bạn có thể chọn giá trị 0 cho các thửa tạm.",
                          "Kiểm tra lại giá trị của Số tờ, Số thửa.",
                          "Số tờ, số thửa bị trùng. Bạn cần xác định lại." & vbCrLf & "Bạn có thể chọn giá trị 0 cho các thửa tạm."}, Messages)
            ' Back to the method panel, then cancelled: nothing is saved.
            f.btnChiaThua_NhapSoThua_Cancel.PerformClick()
            Assert.True(f.grpChiaThua.Visible)
            f.btnChiaThua_Cancel.PerformClick()
            Assert.False(f.grpChiaThua.Visible)
            Assert.Equal(0, CInt(Field(f, "MapFunct")))
            Assert.Equal(3, Rows(Parcels).Length)
            Assert.Empty(Rows(Logs))
        End Using
    End Sub

    <Fact>
    Public Sub SplitByAnAreaNeedsTheAreaToCrossTheParcel()
        Using f = OpenMap()
            Click(f, 5, 5)
            f.mnuChiaThuaPhucTap.PerformClick()
            ' An area at x 30..35 misses A entirely, so it is refused once it is ended.
            For Each p In {(30.0, 0.0), (35.0, 0.0), (35.0, 5.0), (30.0, 5.0)}
                Click(f, p.Item1, p.Item2)
            Next
            Click(f, 30, 5, 2)
            Assert.Equal({"Vùng chia thửa không hợp lệ. Bạn cần xác định lại"}, Messages)
            For i = 1 To 4
                ' These key presses remove the refused vertices so a new area can be drawn.
                Sink(f).KeyDown(f.MapView1.Dispatch, 8, 0)
            Next
            ' The area covers A's part from x=4 to 10, which is 6×10 = 60 as result 01. The
            ' remaining 40 is result 02.
            For Each p In {(4.0, -5.0), (15.0, -5.0), (15.0, 15.0), (4.0, 15.0)}
                Click(f, p.Item1, p.Item2)
            Next
            Click(f, 4, 15, 2)
            Assert.Equal({"Thửa Đất 01, DT=60.0", "Thửa Đất 02, DT=40.0"}, Areas(f))
        End Using
    End Sub

    <Fact>
    Public Sub MergeRefusedForParcelsApartOrTakenNumbers()
        Using f = OpenMap()
            ' Merge is refused for A alone, for A with C, and for C with B. That gives three
            ' identical messages, and the panel never opens.
            Click(f, 5, 5)
            f.mnuGopThua.PerformClick()
            Click(f, 45, 5, 1, 2)
            f.mnuGopThua.PerformClick()
            Assert.False(f.GrpBoxGopThua.Visible)
            Assert.Equal(0, CInt(Field(f, "MapFunct")))
            Click(f, 15, 5, 1, 2)
            f.mnuGopThua.PerformClick()
            Assert.Equal(Enumerable.Repeat("Bạn phải chọn các thửa đất liền kề trước (dùng phím Ctrl)", 3), Messages)
            Click(f, 5, 5)
            Click(f, 15, 5, 1, 2)
            f.mnuGopThua.PerformClick()
            ' 3 belongs to C, so the merged number is refused, and Cancel saves nothing.
            f.txtSoThuaGop.Text = "3"
            f.btnGopThua_OK.PerformClick()
            Assert.Equal("Số tờ, số thửa bị trùng. Bạn cần xác định lại." & vbCrLf & "Bạn có thể chọn giá trị 0 cho các thửa tạm.", Messages.Last())
            f.btnGopThua_Cancel.PerformClick()
            Assert.False(f.GrpBoxGopThua.Visible)
            Assert.Equal(3, Rows(Parcels).Length)
            Assert.Empty(Rows(Logs))
        End Using
    End Sub

    <Fact>
    Public Sub PointOnSegmentWithinTheTolerance()
        ' The ring is the closed triangle (0,0), (10,0), (10,10). A point 0.005 off the edge x=10
        ' counts as on it, and Node comes out as 2. A point 0.02 off the bottom edge does not
        ' count, and neither does (11,0), which lies beyond the segment's end. A line counts as on
        ' the polygon only when it runs along an edge, as (2,0)-(10,0) does.
        InitializeValues()
        Dim Ring As New PointsClass
        For Each c In {(0.0, 0.0), (10.0, 0.0), (10.0, 10.0), (0.0, 0.0)}
            Ring.Add(New pointClass With {.X = c.Item1, .Y = c.Item2})
        Next
        Dim Node As Integer
        Assert.True(PointOnPolygon(Ring, New pointClass With {.X = 10.005, .Y = 4}, Node))
        Assert.Equal(2, Node)
        Assert.False(PointOnPolygon(Ring, New pointClass With {.X = 5, .Y = 0.02}, Node))
        Assert.False(PointOnPolygon(Ring, New pointClass With {.X = 11, .Y = 0}, Node))
        Assert.False(LineOnPolygon(Ring, New pointClass With {.X = 2, .Y = 0}, New pointClass With {.X = 10, .Y = 5}))
        Assert.True(LineOnPolygon(Ring, New pointClass With {.X = 2, .Y = 0}, New pointClass With {.X = 10, .Y = 0}))
    End Sub
End Class

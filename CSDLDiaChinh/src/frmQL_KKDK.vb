' Builds a list of land users in one grid and, from it, fills two parcel grids. One parcel grid
' shows parcels whose records link to a listed user by ID. The other shows parcels with no record
' whose owner name matches a listed user's name. Adding or removing a user, or closing the parcel
' record dialog, re-runs both parcel queries. Rows are built as string arrays indexed by the two
' column enums, so the enum values must match the grids' column order. Option Compare Text makes
' the string equality tests in this file case-insensitive.
Option Compare Text

Public Class frmQL_KKDK
    Public frmBanDo As frmMapWindow
    ''' <summary>
    ''' Column positions in the user grid; ID holds the HS_NHAN_KHAU key that the parcel queries
    ''' filter on.
    ''' </summary>
    Public Enum CHUSD_COL
        ID = 0
        STT = 1
        Ten = 2
        DienThoai = 3
        NgaySinh = 4
        CMND = 5
        DiaChi = 6
    End Enum
    ''' <summary>
    ''' Column positions in both parcel grids; RanhID holds the RANH_THUA_vg ID used for map
    ''' zooming.
    ''' </summary>
    Public Enum THUADAT_COL
        RanhID = 0
        STT = 1
        SoTo = 2
        SoThua = 3
        DienTich = 4
        LoaiDat = 5
        TenChu = 6
        DienThoai = 7
        DiaChi = 8
    End Enum
    ''' <summary>
    ''' Writes 1, 2, 3… into the STT column, skipping the grid's placeholder new row, so after
    ''' deleting the middle of three rows the rest read 1 and 2.
    ''' </summary>
    Private Sub Auto_RowNumber(ByVal objGrid As DataGridView, ByVal STTCol As Integer)
        Dim rowsCount As Integer = 1
        For Each objRow As DataGridViewRow In objGrid.Rows
            If objRow.IsNewRow Then
            Else
                objRow.Cells(STTCol).Value = rowsCount.ToString
                rowsCount = rowsCount + 1
            End If
        Next
    End Sub

    Private Sub btnChuSD_Add_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChuSD_Add.Click
        Dim frmChuSD As New frmChuSD
        ' Seeded with -1; only a positive ID afterwards counts as a chosen user, so cancelling
        ' adds nothing.
        frmChuSD.CHU_ID = -1
        frmChuSD.ShowDialog()
        If frmChuSD.CHU_ID > 0 Then
            Call Load_01ChuSD(frmChuSD.CHU_ID)
        End If
        frmChuSD.Dispose()
        ' Renumbering and both reloads run even when no user was added.
        Call Auto_RowNumber(gridDSChuSD, CHUSD_COL.STT)

        Call Load_DS_ThuaDat_DaKKDK()
        Call Load_DS_ThuaDat_ChuaKKDK()
    End Sub

    Private Sub btnChuSD_Del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChuSD_Del.Click
        If gridDSChuSD.CurrentRow Is Nothing Then Exit Sub
        ' Removing a user also drops their parcels from both lists through the two reloads below.
        gridDSChuSD.Rows.Remove(gridDSChuSD.CurrentRow)
        Call Auto_RowNumber(gridDSChuSD, CHUSD_COL.STT)

        Load_DS_ThuaDat_DaKKDK()
        Load_DS_ThuaDat_ChuaKKDK()
    End Sub

    Private Sub Load_01ChuSD(ByVal ID As Integer, Optional ByVal atRow As Integer = -1)
        Dim i As Integer
        Dim arrTemp(gridDSChuSD.ColumnCount - 1) As String
        Dim objRS As DAO.Recordset

        ' Non-positive IDs are ignored, and an ID already in the grid only raises a warning, so
        ' each user appears once.
        If ID <= 0 Then Exit Sub
        For i = 0 To gridDSChuSD.Rows.Count - 1
            If ID = CInt(gridDSChuSD.Rows(i).Cells(CHUSD_COL.ID).Value) Then
                MsgBox("Chủ sử dụng đã có trong bảng danh sách.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        Next i

        objRS = objDAO_DB.OpenRecordset("SELECT * FROM HS_NHAN_KHAU WHERE ID=" & ID.ToString, DAO.RecordsetTypeEnum.dbOpenDynaset)
        If Not (objRS.EOF And objRS.BOF) Then
            ' The move pair positions on the first record; only that record is read into the row.
            objRS.MoveLast()
            objRS.MoveFirst()
            arrTemp(CHUSD_COL.ID) = objRS.Fields("ID").Value
            arrTemp(CHUSD_COL.Ten) = FVal(objRS.Fields("HoTen"))
            arrTemp(CHUSD_COL.DienThoai) = FVal(objRS.Fields("DienThoai"))
            arrTemp(CHUSD_COL.NgaySinh) = FVal(objRS.Fields("NgaySinh"))
            arrTemp(CHUSD_COL.CMND) = FVal(objRS.Fields("CMND"))
            arrTemp(CHUSD_COL.DiaChi) = DiaChi_NhanKhau(objRS)
            ' A non-negative atRow inserts at that index; the default -1 appends.
            If atRow >= 0 Then
                gridDSChuSD.Rows.Insert(atRow, arrTemp)
            Else
                gridDSChuSD.Rows.Add(arrTemp)
            End If
        End If
        objRS.Close()
    End Sub

    Private Sub Load_DS_ThuaDat_DaKKDK()
        Dim strChuID As String
        Dim i As Integer
        Dim objRS As DAO.Recordset
        Dim strSQL As String

        ' WHERE (False) seeds the OR chain so every user can append "OR(...)" the same way; with
        ' no users listed the query returns no rows.
        strSQL = "SELECT RANH_THUA_vg.SO_BDDC, RANH_THUA_vg.SO_THUA, Dien_Tich_BD, MUC_DICH_SD, TEN_CHU, DIEN_THOAI, DIACHI_CHU, RANH_THUA_vg.ID" _
        & " FROM RANH_THUA_vg INNER JOIN HS_THUADAT ON RANH_THUA_vg.ID_HS_THUADAT = HS_THUADAT.ID" _
        & " WHERE (False) "
        For i = 0 To gridDSChuSD.Rows.Count - 1
            strChuID = gridDSChuSD.Rows(i).Cells(CHUSD_COL.ID).Value
            ' A user matches as first owner, second owner, or inside the comma-wrapped
            ' ID_CHUSD_KHAC list, where ID 7 matches ",3,7,9," through the * wildcards.
            strSQL = strSQL & "OR(ID_CHUSD_01=" & strChuID & ")" _
            & "OR(ID_CHUSD_02=" & strChuID & ")" _
            & "OR(ID_CHUSD_KHAC LIKE '*," & strChuID & ",*')"
        Next i

        objRS = objDAO_DB.OpenRecordset(strSQL, DAO.RecordsetTypeEnum.dbOpenDynaset)
        Call Load_TDRec_2Grid(objRS, gridDSThua_DaKKDK)
        objRS.Close()
    End Sub
    Private Sub Load_DS_ThuaDat_ChuaKKDK()
        Dim strSQL As String
        ' Starts the IN list with a fixed literal so it is never empty, even when no user is
        ' listed.
        Dim strChuName As String = "'(~`;`~)'"
        Dim i As Integer
        Dim objRS As DAO.Recordset

        For i = 0 To gridDSChuSD.Rows.Count - 1
            ' Single quotes are doubled, so O'Hara becomes 'O''Hara' inside the SQL literal.
            strChuName = strChuName & ",'" & Replace(CStr(gridDSChuSD.Rows(i).Cells(CHUSD_COL.Ten).Value), "'", "''") & "'"
        Next

        ' Only parcels without a record (ID_HS_THUADAT IS NULL) are listed, matched by owner name
        ' rather than ID.
        strSQL = "SELECT SO_BDDC, SO_THUA, Dien_Tich_BD, MUC_DICH_SD, TEN_CHU, DIEN_THOAI, DIACHI_CHU, ID" _
        & " FROM RANH_THUA_vg" _
        & " WHERE (ID_HS_THUADAT IS NULL) AND(TEN_CHU IN (" & strChuName & "))"

        objRS = objDAO_DB.OpenRecordset(strSQL, DAO.RecordsetTypeEnum.dbOpenDynaset)
        Call Load_TDRec_2Grid(objRS, gridDSThua_ChuaKKDK)
        objRS.Close()
    End Sub

    Private Sub Load_TDRec_2Grid(ByVal objRS As DAO.Recordset, ByVal aThuaGrid As DataGridView)
        Dim strSoTo, strSoThua As String
        Dim i, selRow As Integer
        Dim selRowObj As DataGridViewRow
        Dim arrTemp(aThuaGrid.ColumnCount - 1) As String

        strSoTo = ""
        strSoThua = ""
        ' The current row's sheet and parcel numbers are saved before the grid is cleared, so the
        ' same parcel can be reselected after the reload.
        selRowObj = aThuaGrid.CurrentRow
        If selRowObj IsNot Nothing Then
            strSoTo = selRowObj.Cells(THUADAT_COL.SoTo).Value
            strSoThua = selRowObj.Cells(THUADAT_COL.SoThua).Value
        End If
        selRowObj = Nothing

        aThuaGrid.Rows.Clear()
        i = 1
        If Not (objRS.EOF And objRS.BOF) Then
            objRS.MoveLast()
            objRS.MoveFirst()
            While Not objRS.EOF
                arrTemp(THUADAT_COL.RanhID) = objRS.Fields("ID").Value
                ' STT is numbered from 1 in record order.
                arrTemp(THUADAT_COL.STT) = i.ToString
                arrTemp(THUADAT_COL.SoTo) = FVal(objRS.Fields("SO_BDDC"))
                arrTemp(THUADAT_COL.SoThua) = FVal(objRS.Fields("SO_THUA"))
                arrTemp(THUADAT_COL.DienTich) = FVal(objRS.Fields("Dien_Tich_BD"))
                arrTemp(THUADAT_COL.LoaiDat) = FVal(objRS.Fields("MUC_DICH_SD"))
                arrTemp(THUADAT_COL.TenChu) = FVal(objRS.Fields("TEN_CHU"))
                arrTemp(THUADAT_COL.DienThoai) = FVal(objRS.Fields("DIEN_THOAI"))
                arrTemp(THUADAT_COL.DiaChi) = FVal(objRS.Fields("DIACHI_CHU"))
                selRow = aThuaGrid.Rows.Add(arrTemp)

                ' If several rows match the saved numbers, the last one added ends up as the
                ' current cell.
                If arrTemp(THUADAT_COL.SoTo) = strSoTo And arrTemp(THUADAT_COL.SoThua) = strSoThua Then
                    aThuaGrid.CurrentCell = aThuaGrid.Rows(selRow).Cells(THUADAT_COL.STT)
                End If
                objRS.MoveNext()
                i = i + 1
            End While
        End If
    End Sub

    Private Sub btn_CapNhatKKDK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_CapNhatKKDK.Click, btnNhapKKDK.Click
        ' The clicked button picks the grid: the update button uses the linked parcels, the entry
        ' button the unlinked ones.
        Call Call_HS_KKDK_FORM(IIf(sender Is btn_CapNhatKKDK, gridDSThua_DaKKDK, gridDSThua_ChuaKKDK))
    End Sub

    Private Sub gridDSThua_DaKKDK_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridDSThua_DaKKDK.CellDoubleClick, gridDSThua_ChuaKKDK.CellDoubleClick
        ' sender is whichever parcel grid was double-clicked.
        Call Call_HS_KKDK_FORM(sender)
    End Sub

    Private Sub Call_HS_KKDK_FORM(ByVal aGrid As DataGridView)
        If aGrid.CurrentRow Is Nothing Then Exit Sub

        Dim frmTD As New frmHoSoTD
        ' CInt requires the sheet and parcel cells to hold numbers; the dialog is modal, so the
        ' reloads below see its saved changes.
        frmTD.in_SoTo = CInt(aGrid.CurrentRow.Cells(THUADAT_COL.SoTo).Value)
        frmTD.in_SoThua = CInt(aGrid.CurrentRow.Cells(THUADAT_COL.SoThua).Value)
        frmTD.ShowDialog(Me)
        frmTD.Dispose()

        Call Load_DS_ThuaDat_DaKKDK()
        Call Load_DS_ThuaDat_ChuaKKDK()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub BtnShowThua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXemThua01.Click, btnXemThua02.Click
        Dim aGrid As DataGridView = IIf(sender Is btnXemThua01, gridDSThua_DaKKDK, gridDSThua_ChuaKKDK)
        If aGrid.CurrentRow Is Nothing Then Exit Sub
        ' frmBanDo must be assigned before this runs; the map zooms to the parcel and this form
        ' then closes.
        frmBanDo.ZoomTo_ThuaDat(CInt(aGrid.CurrentRow.Cells(THUADAT_COL.RanhID).Value))
        Me.Close()
    End Sub

    ''' <summary>
    ''' Empties all three grids and applies the shared Font_ChuSD font to each.
    ''' </summary>
    Public Sub ReLoad()
        gridDSChuSD.Rows.Clear()
        gridDSThua_ChuaKKDK.Rows.Clear()
        gridDSThua_DaKKDK.Rows.Clear()

        'Load setting for Grids Font
        gridDSChuSD.DefaultCellStyle.Font = Font_ChuSD
        gridDSThua_ChuaKKDK.DefaultCellStyle.Font = Font_ChuSD
        gridDSThua_DaKKDK.DefaultCellStyle.Font = Font_ChuSD
    End Sub
End Class

' Shows the attributes of one land parcel, read from the current record of objThuaDat_RS, as a
' one-column grid of fourteen rows, and writes the edited values back to that record. Each row
' keeps its recordset field name and its loaded value in hidden columns. Load fills both, btnOK
' compares the visible text with the loaded value to find what changed, and only changed fields
' are written. A checkbox marks a parcel as declared but without a registration dossier, stored as
' 0 or null in ID_HS_THUADAT. objThuaDat_RS must be set before the form loads, and each of the
' three buttons closes the form.
Option Compare Text

Public Class frmThuocTinhTD
#Region "Cach dung:"
    'objThuaDat_RS cho biet thua dat
    'CallKKDK de biet nguoi dung chon nhap thua tu form dang ky dat dai

    'TT_COLS.ORG_VAL cua ROW KKDK chua thong tin va trang thai KKDK ban dau
    'Neu nguoi dung chon KKDK, gia tri mat dinh la 0

    Public objThuaDat_RS As GDO.GRecordset
    Public CallKKDK As Boolean
#End Region

#Region "Columns & Rows"
#Region "Columns"
    ''' <summary>
    ''' Grid column indexes. Only USER_VAL is shown and edited; FIELD_NAME names the recordset field
    ''' for the row and ORG_VAL holds the value shown at load, the baseline that btnOK compares
    ''' against.
    ''' </summary>
    Public Enum TT_COLS
        USER_VAL = 0
        FIELD_NAME = 1
        ORG_VAL = 2
    End Enum
    ''' <summary>
    ''' Highest row index, not a count: the grid gets MaxOfRow + 1 = 14 rows and every loop runs 0
    ''' To MaxOfRow.
    ''' </summary>
    Private Const MaxOfRow = 13
#End Region

#Region "Rows"
    ''' <summary>
    ''' Each value is a grid row index, so the on-screen order follows these numbers, not the order
    ''' of the header and field-name assignments in Load.
    ''' </summary>
    Public Enum TT_ROWS
        KKDK = 0
        MA_THUA = 1
        SO_BDDC = 2
        SO_THUA = 3
        SO_THUA_TAM = 4
        DIEN_TICH_BD = 5
        MUC_DICH_SD = 6
        TEN_CHU = 7
        DIEN_THOAI = 8
        DIACHI_CHU = 9
        DT_VP_LOGIOI = 10
        DT_VP_THUYGIOI = 11
        XU_DONG = 12
        GHI_CHU = 13
    End Enum
#End Region
#End Region

#Region "Form Events"
    Private Sub frmThuocTinhTD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            With DataGridView1
                .DefaultCellStyle.Font = Font_ChuSD

                'Khoi tao cac cot
                .ColumnCount = 3
                ' The 177 pixels left over cover the 175-pixel row header set below plus a small
                ' margin; Resize applies the same formula.
                .Columns(TT_COLS.USER_VAL).Width = .Width - 177
                .Columns(TT_COLS.FIELD_NAME).Visible = False
                .Columns(TT_COLS.ORG_VAL).Visible = False

                'Row Header
                .RowHeadersWidth = 175

                'them rows
                .RowCount = MaxOfRow + 1
                ' Mono begins editing the first cell as the rows are added (EditOnEnter), before its text is set below;
                ' that edit is ended here, so its empty box is not written over the text when the current cell leaves it.
                .EndEdit()

                'Set Header Text
                .Rows(TT_ROWS.MA_THUA).HeaderCell.Value = "Mã Thửa"
                .Rows(TT_ROWS.SO_BDDC).HeaderCell.Value = "Số Tờ"
                .Rows(TT_ROWS.SO_THUA).HeaderCell.Value = "Số Thửa"
                .Rows(TT_ROWS.SO_THUA_TAM).HeaderCell.Value = "Số Thửa Tạm"
                .Rows(TT_ROWS.DIEN_TICH_BD).HeaderCell.Value = "Diện Tích Bản Đồ"
                .Rows(TT_ROWS.MUC_DICH_SD).HeaderCell.Value = "Loại Đất"
                .Rows(TT_ROWS.TEN_CHU).HeaderCell.Value = "Tên Chủ"
                .Rows(TT_ROWS.DIEN_THOAI).HeaderCell.Value = "Điện Thoại"
                .Rows(TT_ROWS.DIACHI_CHU).HeaderCell.Value = "Địa Chỉ Chủ"
                .Rows(TT_ROWS.DT_VP_LOGIOI).HeaderCell.Value = "DT Vi Phạm Lộ Giới"
                .Rows(TT_ROWS.DT_VP_THUYGIOI).HeaderCell.Value = "DT Vi Phạm Thủy Giới"
                .Rows(TT_ROWS.KKDK).HeaderCell.Value = "Hồ sơ KKĐK"
                .Rows(TT_ROWS.XU_DONG).HeaderCell.Value = "Xứ Đồng"
                .Rows(TT_ROWS.GHI_CHU).HeaderCell.Value = "Ghi Chú"

                'Set Field Name
                .Rows(TT_ROWS.MA_THUA).Cells(TT_COLS.FIELD_NAME).Value = "MA_THUA"
                .Rows(TT_ROWS.SO_BDDC).Cells(TT_COLS.FIELD_NAME).Value = "SO_BDDC"
                .Rows(TT_ROWS.SO_THUA).Cells(TT_COLS.FIELD_NAME).Value = "SO_THUA"
                .Rows(TT_ROWS.SO_THUA_TAM).Cells(TT_COLS.FIELD_NAME).Value = "SO_THUA_TAM"
                .Rows(TT_ROWS.DIEN_TICH_BD).Cells(TT_COLS.FIELD_NAME).Value = "DIEN_TICH_BD"
                .Rows(TT_ROWS.MUC_DICH_SD).Cells(TT_COLS.FIELD_NAME).Value = "MUC_DICH_SD"
                .Rows(TT_ROWS.TEN_CHU).Cells(TT_COLS.FIELD_NAME).Value = "TEN_CHU"
                .Rows(TT_ROWS.DIEN_THOAI).Cells(TT_COLS.FIELD_NAME).Value = "DIEN_THOAI"
                .Rows(TT_ROWS.DIACHI_CHU).Cells(TT_COLS.FIELD_NAME).Value = "DIACHI_CHU"
                .Rows(TT_ROWS.DT_VP_LOGIOI).Cells(TT_COLS.FIELD_NAME).Value = "DT_VP_LOGIOI"
                .Rows(TT_ROWS.DT_VP_THUYGIOI).Cells(TT_COLS.FIELD_NAME).Value = "DT_VP_THUYGIOI"
                .Rows(TT_ROWS.KKDK).Cells(TT_COLS.FIELD_NAME).Value = "ID_HS_THUADAT"
                .Rows(TT_ROWS.XU_DONG).Cells(TT_COLS.FIELD_NAME).Value = "XU_DONG"
                .Rows(TT_ROWS.GHI_CHU).Cells(TT_COLS.FIELD_NAME).Value = "GHI_CHU"

                ' FVal is given -1 as its default. A dossier id above 0 means the parcel is
                ' registered, and then every row and the checkbox are locked.
                Dim bDaKKDK As Boolean = FVal(objThuaDat_RS.GFields.Item("ID_HS_THUADAT"), -1) > 0
                Dim NoHoSoTam As Boolean = FVal(objThuaDat_RS.GFields.Item("ID_HS_THUADAT_TAM"), -1) > 0

                chkDaKKDK.Enabled = Not bDaKKDK
                ' Unlike bDaKKDK this also accepts 0, the value the checkbox writes for "declared,
                ' dossier not yet entered". It is the baseline btnOK uses to detect a checkbox
                ' change.
                DaKKDK_Chua_Nhap_HS = FVal(objThuaDat_RS.GFields.Item("ID_HS_THUADAT"), -1) >= 0
                chkDaKKDK.Checked = DaKKDK_Chua_Nhap_HS

                'Doc du lieu tu Database
                For RowIndex = 0 To MaxOfRow
                    ' Each row reads the field named in its own hidden FIELD_NAME cell, so adding
                    ' a row only needs an enum value, a header and a field name.
                    .Rows(RowIndex).Cells(TT_COLS.USER_VAL).Value = FVal(objThuaDat_RS.GFields.Item(.Rows(RowIndex).Cells(TT_COLS.FIELD_NAME).Value), "").ToString
                    .Rows(RowIndex).Cells(TT_COLS.ORG_VAL).Value = .Rows(RowIndex).Cells(TT_COLS.USER_VAL).Value
                    'set readonly
                    .Rows(RowIndex).ReadOnly = bDaKKDK
                Next

                'Set KKDK Value 
                .Rows(TT_ROWS.KKDK).Cells(TT_COLS.USER_VAL).Value = IIf(bDaKKDK, "Đã được KKĐK", IIf(NoHoSoTam, "Chưa KKĐK, có HS Tạm", "Chưa KKĐK"))
                .Rows(TT_ROWS.KKDK).Cells(TT_COLS.ORG_VAL).Value = .Rows(TT_ROWS.KKDK).Cells(TT_COLS.USER_VAL).Value
                .Rows(TT_ROWS.KKDK).ReadOnly = True

                'format cell chua dientich
                FormatCell_Dientich(TT_ROWS.DIEN_TICH_BD)
                FormatCell_Dientich(TT_ROWS.DT_VP_LOGIOI)
                FormatCell_Dientich(TT_ROWS.DT_VP_THUYGIOI)

                ' These two rows are unlocked last, after the loop and FormatCell_Dientich, so
                ' they stay editable even for a registered parcel.
                .Rows(TT_ROWS.GHI_CHU).ReadOnly = False
                .Rows(TT_ROWS.DIEN_THOAI).ReadOnly = False
            End With

        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub

    Private Sub DataGridView1_RowHeaderMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.RowHeaderMouseDoubleClick
        ' Only a double-click on the Số Thửa header, while that row is editable, offers the next
        ' free parcel number.
        If e.RowIndex = TT_ROWS.SO_THUA And Not DataGridView1.Rows(TT_ROWS.SO_THUA).ReadOnly Then
            Dim sSo_To_BD As String = GetCellVal(DataGridView1.Rows(TT_ROWS.SO_BDDC).Cells(TT_COLS.USER_VAL).Value, "")

            If Not IsNumeric(sSo_To_BD) Then Exit Sub

            'Tim thua dat co so thua lon nhat
            Dim rsTT1 As DAO.Recordset = objDAO_DB.OpenRecordset("SELECT MAX(SO_THUA) AS MaxST FROM RANH_THUA_Vg GROUP BY SO_BDDC HAVING SO_BDDC=" & sSo_To_BD, DAO.RecordsetTypeEnum.dbOpenDynaset)
            Dim intMaxST As Integer
            If Not (rsTT1.EOF And rsTT1.BOF) Then
                rsTT1.MoveLast()
                rsTT1.MoveFirst()
                intMaxST = FVal(rsTT1.Fields.Item("MaxST"), -1)
            End If
            rsTT1.Close()

            Dim sMsg As String = "Tờ BĐ số " & sSo_To_BD & " hiện có số thửa lớn nhất là " & intMaxST.ToString & _
                    vbCrLf & "Bạn có muốn điền số thửa kế tiếp?"

            If MsgBox(sMsg, MsgBoxStyle.Information Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                DataGridView1.Rows(TT_ROWS.SO_THUA).Cells(TT_COLS.USER_VAL).Value = (intMaxST + 1).ToString
                ' Moving the current cell off the row and back ends any edit open on Số Thửa, so
                ' the editor's old text does not overwrite the value just set.
                DataGridView1.CurrentCell = DataGridView1.Rows(TT_ROWS.SO_BDDC).Cells(TT_COLS.USER_VAL)
                DataGridView1.CurrentCell = DataGridView1.Rows(TT_ROWS.SO_THUA).Cells(TT_COLS.USER_VAL)
            Else
                Exit Sub
            End If

        End If
    End Sub

    ''' <summary>
    ''' Shows an area cell with one decimal, for example "125" becomes "125.0" and "" becomes "0.0",
    ''' and stores that text as ORG_VAL so the reformatting alone is not seen as a change.
    ''' Non-numeric text makes CDbl throw; the handler then leaves the text, the baseline and the
    ''' editability unchanged.
    ''' </summary>
    Private Sub FormatCell_Dientich(ByVal row As Integer)
        Try
            With DataGridView1
                'Format
                If .Rows(row).Cells(TT_COLS.USER_VAL).Value = "" Then
                    .Rows(row).Cells(TT_COLS.USER_VAL).Value = "0.0"
                Else
                    .Rows(row).Cells(TT_COLS.USER_VAL).Value = CDbl(.Rows(row).Cells(TT_COLS.USER_VAL).Value).ToString("#0.0")
                End If

                'Set Original value
                .Rows(row).Cells(TT_COLS.ORG_VAL).Value = .Rows(row).Cells(TT_COLS.USER_VAL).Value

                'Readonly
                .Rows(row).ReadOnly = True

            End With

        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try


    End Sub

    Private Sub frmThuocTinhTD_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Try
            ' Any exception is ignored, for instance when the form resizes before Load has created
            ' the columns.
            DataGridView1.Columns(TT_COLS.USER_VAL).Width = DataGridView1.Width - 177
        Catch
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Closes without saving anything and clears CallKKDK.
        CallKKDK = False
        Me.Close()
    End Sub

    Private Sub btnKKDK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnKKDK.Click
        ' Closes without saving and sets CallKKDK so the choice of the registration form can be
        ' read from this form afterwards.
        CallKKDK = True
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            'Biến cho biết có sự thay đổi bất kỳ nào không?
            Dim bThayDoi As Boolean = False
            Dim bDoiSTT As Boolean = False
            Dim bDoiSoTo As Boolean = False
            Dim TTTD_Updated As String

            For RowIndex = 0 To MaxOfRow
                ' Trimming is written back into the cell, so Nothing or null becomes "" and "5 "
                ' becomes "5" before the comparison and before any value is saved.
                DataGridView1.Rows(RowIndex).Cells(TT_COLS.USER_VAL).Value = GetCellVal(DataGridView1.Rows(RowIndex).Cells(TT_COLS.USER_VAL).Value, "")

                ' Option Compare Text makes this comparison ignore case, so changing only the
                ' letter case of a value is not counted as a change. Changed field names are
                ' joined into TTTD_Updated, for example "SO_THUA, TEN_CHU, ", for the log text.
                If DataGridView1.Rows(RowIndex).Cells(TT_COLS.ORG_VAL).Value <> DataGridView1.Rows(RowIndex).Cells(TT_COLS.USER_VAL).Value Then
                    TTTD_Updated &= DataGridView1.Rows(RowIndex).Cells(TT_COLS.FIELD_NAME).Value & ", "

                    bThayDoi = True
                    If RowIndex = TT_ROWS.TEN_CHU Then bDoiSTT = True
                    If RowIndex = TT_ROWS.SO_BDDC Or RowIndex = TT_ROWS.SO_THUA Then bDoiSoTo = True
                End If
            Next

            ' KKĐK thay đổi xảy ra nhưng không có thay đổi nào khác
            If chkDaKKDK.Enabled And chkDaKKDK.Checked <> DaKKDK_Chua_Nhap_HS Then bThayDoi = True

            ' With no changed cell and no checkbox change, the form closes without editing the
            ' record or writing a log entry.
            If bThayDoi = False Then
                Me.Close()
                Exit Sub
            End If

            Dim LandType As Integer
            LandType = FVal(objThuaDat_RS.GFields.Item("LANDTYPE"), 0)

            'Kiểm tra trùng
            If bDoiSoTo Then
                Try
                    ' Both numbers must parse as integers of 0 or more. Empty or non-numeric text
                    ' makes Integer.Parse throw, and the Catch shows the same message; the form
                    ' stays open either way.
                    If Integer.Parse(CStr(DataGridView1.Rows(TT_ROWS.SO_BDDC).Cells(TT_COLS.USER_VAL).Value)) < 0 Or Integer.Parse(CStr(DataGridView1.Rows(TT_ROWS.SO_THUA).Cells(TT_COLS.USER_VAL).Value)) < 0 Then
                        MsgBox("Kiểm tra lại giá trị của Số tờ, Số thửa.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If

                Catch
                    MsgBox("Kiểm tra lại giá trị của Số tờ, Số thửa.", MsgBoxStyle.Critical)
                    Exit Sub
                End Try

                ' A changed sheet or parcel number is rejected if Trung_ToThua reports the pair as
                ' already taken for this LandType.
                If Trung_ToThua(CInt(DataGridView1.Rows(TT_ROWS.SO_BDDC).Cells(TT_COLS.USER_VAL).Value), _
                                CInt(DataGridView1.Rows(TT_ROWS.SO_THUA).Cells(TT_COLS.USER_VAL).Value), "0", LandType) Then

                    MsgBox("Số tờ, số thửa bị trùng. Bạn cần xác định lại." & _
                           vbCrLf & "Bạn có thể chọn giá trị 0 cho các thửa tạm.", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            End If

            ' The log entry gets the record id, the new sheet and parcel numbers ("0" when empty)
            ' and the list of changed fields.
            LOG_BIENDONG(objThuaDat_RS.GFields.Item("ID").Value, _
                         GetCellVal(DataGridView1.Rows(TT_ROWS.SO_BDDC).Cells(TT_COLS.USER_VAL).Value, "0"), _
                         GetCellVal(DataGridView1.Rows(TT_ROWS.SO_THUA).Cells(TT_COLS.USER_VAL).Value, "0"), _
                         LOAI_BD.THUOC_TINH, "Thay đổi thuộc tính " & TTTD_Updated)

            ' Only rows whose text differs from the loaded value are written, so unchanged fields
            ' keep their stored types and values.
            objThuaDat_RS.Edit()
            For RowIndex = 0 To MaxOfRow

                'Chi thay doi nhung dong bien doi
                If DataGridView1.Rows(RowIndex).Cells(TT_COLS.ORG_VAL).Value <> DataGridView1.Rows(RowIndex).Cells(TT_COLS.USER_VAL).Value Then
                    ' A cleared cell is stored as null rather than as an empty string.
                    If DataGridView1.Rows(RowIndex).Cells(TT_COLS.USER_VAL).Value <> "" Then
                        objThuaDat_RS.GFields.Item(DataGridView1.Rows(RowIndex).Cells(TT_COLS.FIELD_NAME).Value).Value = DataGridView1.Rows(RowIndex).Cells(TT_COLS.USER_VAL).Value
                    Else
                        objThuaDat_RS.GFields.Item(DataGridView1.Rows(RowIndex).Cells(TT_COLS.FIELD_NAME).Value).Value = DBNull.Value
                    End If
                End If
            Next

            ' A changed checkbox writes 0 when checked and null when cleared. The checkbox is
            ' disabled for registered parcels, so a dossier id above 0 is never overwritten here.
            If chkDaKKDK.Enabled And chkDaKKDK.Checked <> DaKKDK_Chua_Nhap_HS Then
                objThuaDat_RS.GFields.Item("ID_HS_THUADAT").Value = IIf(chkDaKKDK.Checked, 0, DBNull.Value)
            End If


            'cap nhat tt chu thua
            objThuaDat_RS.Update()

            ' Neighbouring owner data is refreshed from this parcel's geometry only when the owner
            ' name changed and LandType is 0.
            If bDoiSTT And LandType = 0 Then
                'Cap nhat chu lan can theo TEN_CHU
                CapNhat_ChuLanCan(objThuaDat_RS.GFields.Item("Geometry").Value, False)
            End If

            Me.Close()
        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try

    End Sub
#End Region

#Region "ModUtils"
    ''' <summary>
    ''' Normalises grid text before btnOK compares it and supplies the "0" fallback for the sheet
    ''' and parcel numbers written to the log.
    ''' </summary>
    Private Function GetCellVal(ByVal Value As Object, ByVal DefValue As Object) As String
        ' Nothing, a null or "" yields the default as a string. Any other value is trimmed text.
        If (Value Is Nothing) OrElse IsDBNull(Value) OrElse Value.ToString = "" Then
            GetCellVal = CStr(DefValue)
        Else
            GetCellVal = Value.ToString.Trim
        End If
    End Function
#End Region

    ''' <summary>
    ''' True when ID_HS_THUADAT was 0 or more at load. It sets the initial checkbox state and is the
    ''' value btnOK compares the checkbox against.
    ''' </summary>
    Private DaKKDK_Chua_Nhap_HS As Boolean
End Class

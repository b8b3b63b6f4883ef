' Finds scanned record sets either by map sheet and lot number or by part of their code, lists
' each set's image files, and shows the chosen image in a companion viewer form. Picking a search
' result sets Ma_Ho_So, which loads that set's files into gridDSFile and cmbDSFiles and its linked
' lots into txtDSThua. The grid, the combo box and the prev/next buttons keep each other in step,
' and each of them drives the same viewer. Rotations reported back by the viewer are saved to
' HS_FILE_SCAN, and the update and remove buttons add or delete (sheet, lot) links in HS_MaHS_SCAN
' for the current code. Option Compare Text makes every string comparison in this class ignore
' case.
Option Compare Text
Option Explicit On
Imports VB = Microsoft.VisualBasic
Public Class frmQLHoSo_Scan

    ''' <summary>
    ''' Column indexes of gridDSFile, also used as slot indexes of ArrFileInfo in Load_DSFile, so
    ''' the member order must match the grid's column order.
    ''' </summary>
    Public Enum DSFILE_COL As Integer
        ID = 0
        STT
        TenFile
        Ban
        Trang
        Loai
        FullPath
        GocXoay
    End Enum

    ''' <summary>
    ''' Code of the set now on show; Load_DSFile reads it, so it must be set before that call.
    ''' </summary>
    Public MaHS As String
    ''' <summary>
    ''' Created once with this form and reused for every image; WithEvents lets AfterRotation be
    ''' handled here.
    ''' </summary>
    Private WithEvents objfrmImage As New frmXemHS_Quet
    ''' <summary>
    ''' Database folder with a trailing backslash; stored paths that begin with ".\" are resolved
    ''' against it, so ".\a.jpg" becomes this folder followed by "a.jpg".
    ''' </summary>
    Private DBFolder As String = IO.Path.GetDirectoryName(DataBase_FileName) & "\"

    ''' <summary>
    ''' Empties both result lists, both file lists and the code and parcel boxes, and blanks the
    ''' viewer; used before each new search.
    ''' </summary>
    Private Sub ClearView()
        lstDSHoSo.Items.Clear()
        cmbDSHoSo.Items.Clear()


        gridDSFile.Rows.Clear()
        cmbDSFiles.Items.Clear()

        txtMaHSScan.Text = ""
        txtDSThua.Text = ""

        txtSThuaCN.Text = ""
        txtSToCN.Text = ""
        objfrmImage.ShowImage("", 0)

    End Sub
    Public Property Ma_Ho_So() As String
        Get
            Ma_Ho_So = MaHS
        End Get
        Set(ByVal Value As String)
            ' Returns early when the box already shows this code, ignoring case, so the echo from
            ' syncing lstDSHoSo and cmbDSHoSo does not load the same set twice.
            If txtMaHSScan.Text = Value Then Exit Property
            MaHS = Value
            txtMaHSScan.Text = Value
            Me.Text = "Xem Ảnh Quét Từ Hồ Sơ Lưu - Mã HS: " & Value
            Load_DSFile()
            txtDSThua.Text = Load_DSThua(Value)
            Panel_CapNhat.Visible = True
            txtSThuaCN.Text = "" : txtSToCN.Text = ""
        End Set
    End Property
    ''' <summary>
    ''' Fills the sheet and lot boxes and runs the sheet/lot search; btnTimToThua is passed as
    ''' sender because the handler branches on which button it received.
    ''' </summary>
    Public Sub TimHoSo(ByVal SoTo As Integer, ByVal SoThua As Integer)
        txtSoTo.Text = SoTo.ToString
        txtSoThua.Text = SoThua.ToString
        TimHoSo(btnTimToThua, Nothing)
    End Sub

#Region "DỮ LIỆU HỒ SƠ QUÉT"
    '************Dữ liêu hồ sơ quét********************
    Private Sub Load_DSFile()
        Try

            Dim RS As DAO.Recordset
            ' Doubling single quotes keeps a code that contains an apostrophe inside the SQL
            ' string literal.
            RS = objDAO_DB.OpenRecordset("SELECT * FROM HS_FILE_SCAN WHERE MA_HO_SO='" & Replace(MaHS, "'", "''") & "' ORDER BY FILE_NAME", DAO.RecordsetTypeEnum.dbOpenDynaset)
            ' One slot per grid column; the array is reused for every row and each slot is
            ' overwritten before the row is built.
            Dim ArrFileInfo(gridDSFile.ColumnCount - 1) As String
            Dim i As Integer

            gridDSFile.Rows.Clear() : cmbDSFiles.Items.Clear()
            i = 1
            ' An empty recordset has both EOF and BOF set; the jump skips the loop so the grid and
            ' combo stay empty and nothing is selected.
            If RS.EOF And RS.BOF Then GoTo EndFnct
            RS.MoveLast()
            RS.MoveFirst()
            Do While Not RS.EOF

                'Tải thông tin file vào bảng xem
                ArrFileInfo(DSFILE_COL.ID) = CStr(RS.Fields("ID").Value)
                ' STT is the 1-based position in FILE_NAME order, not the database ID.
                ArrFileInfo(DSFILE_COL.STT) = i.ToString
                ArrFileInfo(DSFILE_COL.TenFile) = CStr(FVal(RS.Fields("FILE_NAME")))
                ArrFileInfo(DSFILE_COL.Ban) = CStr(FVal(RS.Fields("BAN")))
                ArrFileInfo(DSFILE_COL.Trang) = CStr(FVal(RS.Fields("TRANG")))
                ArrFileInfo(DSFILE_COL.Loai) = CStr(FVal(RS.Fields("LOAI_GIAY_TO")))
                ArrFileInfo(DSFILE_COL.FullPath) = CStr(FVal(RS.Fields("FULL_PATH")))
                ArrFileInfo(DSFILE_COL.GocXoay) = CStr(FVal(RS.Fields("GOC_XOAY"), 0))
                ' Combo items are added in the same order as grid rows, so combo index i and grid
                ' row i always name the same file; the selection handlers and AfterRotation depend
                ' on this.
                cmbDSFiles.Items.Add(New clsImageFileItem(ArrFileInfo(DSFILE_COL.TenFile), ArrFileInfo(DSFILE_COL.FullPath), CInt(ArrFileInfo(DSFILE_COL.GocXoay))))
                ' Filled before it is added: Mono enters the first row's cell (CellEnter) while adding it.
                Dim FileRow As New DataGridViewRow : FileRow.CreateCells(gridDSFile, ArrFileInfo)
                gridDSFile.Rows.Add(FileRow)
                RS.MoveNext()
                i = i + 1
            Loop
EndFnct:
            RS.Close()

            ' Selecting the first file raises cmbDSFiles_SelectedIndexChanged, which shows its
            ' image and moves the grid cell to it.
            If cmbDSFiles.Items.Count > 0 Then cmbDSFiles.SelectedIndex = 0
        Catch ex As Exception
            ExceptionHandler(ex, False)

        End Try
    End Sub
    ''' <summary>
    ''' Builds a "lot(sheet)" list for the code, ordered by sheet then lot; rows (sheet 5, lot 12)
    ''' and (sheet 5, lot 30) give "12(5), 30(5)". It also fills TxtNgayLap and returns "" when
    ''' there are no rows or on error.
    ''' </summary>
    Private Function Load_DSThua(ByVal MaHS As String) As String
        Try

            Dim RS As DAO.Recordset
            Dim strDSThua As String = ""
            RS = objDAO_DB.OpenRecordset("SELECT * FROM HS_MaHS_SCAN WHERE MA_HO_SO='" & Replace(MaHS, "'", "''") & "' ORDER BY SO_TO, SO_THUA", DAO.RecordsetTypeEnum.dbOpenDynaset)

            ' Cleared first so a code with no rows does not keep the previous set's date.
            TxtNgayLap.Text = ""
            If RS.EOF And RS.BOF Then GoTo EndFnct
            RS.MoveLast()
            RS.MoveFirst()

            ' Only the first row's date, in sheet/lot order, is shown.
            TxtNgayLap.Text = Format(FVal(RS.Fields("NGAY_LAP"), ""), "dd/MM/yyyy")

            Do While Not RS.EOF
                strDSThua = strDSThua & ", " & FVal(RS.Fields("SO_THUA"), 0).ToString & "(" & FVal(RS.Fields("SO_TO"), 0).ToString & ")"

                RS.MoveNext()
            Loop
EndFnct:
            RS.Close()

            ' Every entry is written with a leading ", ", so dropping the first two characters
            ' removes the extra separator.
            If strDSThua.Length > 0 Then strDSThua = strDSThua.Substring(2)
            Return strDSThua
        Catch ex As Exception
            ExceptionHandler(ex, False)
            Return ""
        End Try
    End Function
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
#End Region

#Region "XEM HỒ SƠ ĐƠN LẺ"
    '************XEM HỒ SƠ ĐƠN LẺ**************
    Private Sub gridDSFile_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridDSFile.CellEnter
        Dim FilePath As String
        If gridDSFile.CurrentRow Is Nothing Then Exit Sub
        ' On first use the viewer is shown as an owned window, 5 pixels to the right of this form.
        If Not objfrmImage.Visible Then objfrmImage.Show(Me) : objfrmImage.Left = Me.Left + Me.Width + 5
        FilePath = CStr(gridDSFile.CurrentRow.Cells(DSFILE_COL.FullPath).Value)
        If FilePath.StartsWith(".\") Then FilePath = DBFolder & FilePath.Substring(2)
        objfrmImage.ShowImage(FilePath, CInt(gridDSFile.CurrentRow.Cells(DSFILE_COL.GocXoay).Value))
        ' Setting the combo index raises its handler, which sets CurrentCell back to this row; the
        ' combo index is then unchanged, so no further event follows and the loop stops.
        cmbDSFiles.SelectedIndex = gridDSFile.CurrentRow.Index
    End Sub
    Private Sub cmbDSFiles_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDSFiles.SelectedIndexChanged
        If cmbDSFiles.SelectedIndex < 0 Then Exit Sub
        If Not objfrmImage.Visible Then objfrmImage.Show(Me) : objfrmImage.Left = Me.Left + Me.Width + 5
        Dim FilePath As String
        Dim ImageItem As clsImageFileItem
        ' The rotation comes from the combo item, which AfterRotation keeps in step with the grid
        ' and database.
        ImageItem = CType(cmbDSFiles.Items(cmbDSFiles.SelectedIndex), clsImageFileItem)
        FilePath = CStr(ImageItem.FullPath)
        If FilePath.StartsWith(".\") Then FilePath = DBFolder & FilePath.Substring(2)
        objfrmImage.ShowImage(FilePath, CInt(ImageItem.GocXoay))
        ' Moving the grid cell raises CellEnter, which sets the combo back to the same index, so
        ' the exchange ends there.
        gridDSFile.CurrentCell = gridDSFile.Rows(cmbDSFiles.SelectedIndex).Cells(DSFILE_COL.TenFile)
    End Sub
#End Region

#Region "CHỈNH SỬA LAYOUT CỦA FORM"
    Public WriteOnly Property SearchMode() As Boolean
        Set(ByVal Value As Boolean)
            chkTimHoSo.Checked = Value
            SearchView(Value)
        End Set
    End Property
    ''' <summary>
    ''' Changes the form height by 125 pixels from its current size, so the calls must alternate
    ''' between True and False or the form keeps growing or shrinking; grpView is moved below the
    ''' search group or up to the top to fill the rest.
    ''' </summary>
    Private Sub SearchView(ByVal DisplaySearch As Boolean)
        If DisplaySearch Then
            grpSearch.Visible = True : Me.Height = Me.Height + 125
            grpView.Location = New Point(5, 138) : grpView.Size = New Size(Me.Width - 26, Me.Height - 222)
        Else
            grpSearch.Visible = False : Me.Height = Me.Height - 125
            grpView.Location = New Point(5, 19) : grpView.Size = New Size(Me.Width - 26, Me.Height - 102)
        End If
    End Sub
    Private Sub chkTimHoSo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTimHoSo.Click
        SearchView(chkTimHoSo.Checked)
    End Sub
    ''' <summary>
    ''' Compact mode saves the current size in restoreSize, hides everything except the small
    ''' grpThuNho strip, and fixes the form at 535 by 93; full mode restores that saved size, so it
    ''' relies on an earlier compact call.
    ''' </summary>
    Private Sub SwitchView(ByVal CompactMode As Boolean)
        If CompactMode Then
            restoreSize = Me.Size
            chkTimHoSo.Visible = False : grpSearch.Visible = False : grpView.Visible = False
            btnClose.Visible = False : btnScan.Visible = False : btnNote.Visible = False
            btnCompactMode.Visible = False : objfrmImage.Text = ""
            Me.MinimumSize = New Size(10, 10) : Me.FormBorderStyle = FormBorderStyle.FixedToolWindow
            Me.Size = New Size(535, 93) : grpThuNho.Visible = True : grpThuNho.Location = New Point(4, -3)
            ' Calling the Move handler directly docks the viewer under the strip at once, without
            ' waiting for the user to move the form.
            Call frmQLHoSo_Scan_Move(Me, Nothing)
        Else
            Me.FormBorderStyle = FormBorderStyle.Sizable : Me.Size = restoreSize
            Me.MinimumSize = New Size(420, 300) : chkTimHoSo.Visible = True : grpSearch.Visible = True : grpView.Visible = True
            btnClose.Visible = True : btnScan.Visible = True : btnNote.Visible = True
            btnCompactMode.Visible = True : grpThuNho.Visible = False : objfrmImage.Text = "Ảnh Của Tài Liệu Đã Quét"
            If objfrmImage.Visible Then objfrmImage.Location = New Point(Me.Left + Me.Width + 5, 0)
        End If
    End Sub
    Private Sub btnFullMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFullMode.Click
        Call SwitchView(False)
    End Sub
    Private Sub btnCompactMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCompactMode.Click
        Call SwitchView(True)
    End Sub
    Private Sub frmQLHoSo_Scan_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
        ' Only in compact mode: the viewer sits just below the strip and stretches to the bottom
        ' of the working area of the screen it is on.
        If grpThuNho.Visible And objfrmImage.Visible Then
            objfrmImage.Location = New Point(Me.Left - 3, Me.Top + Me.Height + 1)
            objfrmImage.Height = Screen.GetWorkingArea(objfrmImage.Location).Height - objfrmImage.Top
        End If
    End Sub
    ''' <summary>
    ''' Shared by the list and the combo, with late-bound access through sender. Each one sets the
    ''' other to the same index, which raises this handler once more; the index checks and the
    ''' Ma_Ho_So early return stop it there.
    ''' </summary>
    Private Sub lstDSHoSo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDSHoSo.SelectedIndexChanged, lstDSHoSo.SelectedIndexChanged
        Dim SearchIndex As Integer = sender.SelectedIndex
        Dim SearchText As String
        If SearchIndex < 0 Then Exit Sub
        If lstDSHoSo.SelectedIndex <> SearchIndex Then lstDSHoSo.SelectedIndex = SearchIndex
        If cmbDSHoSo.SelectedIndex <> SearchIndex Then cmbDSHoSo.SelectedIndex = SearchIndex
        SearchText = sender.Items(SearchIndex)
        ' Items read "CODE ~ date", so the text before the first space is the code; a bare code
        ' inserted by the sheet/lot search has no space and is taken whole.
        Me.Ma_Ho_So = SearchText.Split(" "c)(0)
    End Sub
#End Region

#Region "XỬ LÝ TÌM KIẾM"
    '***************Thêm phần tìm kiếm hồ sơ*****************
    '***************TÌM KIẾM HỒ SƠ***************************
    Private Sub txtMaHS_Srch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaHS_Srch.KeyDown, txtMaHS_Srch_cp.KeyDown
        ' The _cp boxes are copies shown in the compact strip, so Enter searches from either
        ' layout.
        If e.KeyCode = Keys.Enter Then Call TimHoSo(btnTimMaHS, Nothing)
    End Sub
    Private Sub txtSoTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSoTo.KeyDown, txtSoThua.KeyDown, txtSoTo_cp.KeyDown, txtSoThua_cp.KeyDown
        If e.KeyCode = Keys.Enter Then Call TimHoSo(btnTimToThua, Nothing)
    End Sub
    Private Sub txtSoThua_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSoThua.TextChanged, txtSoThua_cp.TextChanged
        ' Mirrors the text into whichever box differs; the inequality checks stop each assignment
        ' from triggering endless TextChanged echoes.
        If txtSoThua.Text <> sender.Text Then txtSoThua.Text = sender.Text
        If txtSoThua_cp.Text <> sender.Text Then txtSoThua_cp.Text = sender.Text
    End Sub
    Private Sub txtsoto_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSoTo.TextChanged, txtSoTo_cp.TextChanged
        If txtSoTo.Text <> sender.Text Then txtSoTo.Text = sender.Text
        If txtSoTo_cp.Text <> sender.Text Then txtSoTo_cp.Text = sender.Text
    End Sub
    Private Sub txtmahs_srch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaHS_Srch.TextChanged, txtMaHS_Srch_cp.TextChanged
        If txtMaHS_Srch.Text <> sender.Text Then txtMaHS_Srch.Text = sender.Text
        If txtMaHS_Srch_cp.Text <> sender.Text Then txtMaHS_Srch_cp.Text = sender.Text
    End Sub
    ''' <summary>
    ''' The sheet/lot button matches exact numbers, and the code button matches any code containing
    ''' the text, using the * wildcards of DAO's SQL. Results are ordered by date, then code.
    ''' </summary>
    Private Sub TimHoSo(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTimToThua.Click, btnTimMaHS.Click
        Dim sSql As String
        Dim MaHS, sNgayLap As String
        Try


            If sender Is btnTimToThua Then
                ' Both numbers are placed straight into the SQL, so both must pass IsNumeric
                ' before the query is built.
                If Not (IsNumeric(txtSoTo.Text) And IsNumeric(txtSoThua.Text)) Then
                    MsgBox("Số tờ bản đồ, số thửa không hợp lệ.", MsgBoxStyle.Exclamation, "Dữ Liệu Không Hợp Lệ")
                    Exit Sub
                End If

                sSql = "SELECT DISTINCT MA_HO_SO, NGAY_LAP FROM HS_MaHS_SCAN WHERE (SO_TO=" & txtSoTo.Text & ") AND (SO_THUA=" & txtSoThua.Text & ") Order by NGAY_LAP, MA_HO_SO"
            ElseIf sender Is btnTimMaHS Then
                ' Writing the trimmed text back also updates the _cp copy through TextChanged.
                txtMaHS_Srch.Text = txtMaHS_Srch.Text.Trim

                If txtMaHS_Srch.Text = "" Then
                    MsgBox("Nhập mã hồ sơ cần tìm.", MsgBoxStyle.Exclamation, "Dữ Liệu Không Hợp Lệ")
                    Exit Sub
                End If
                sSql = "SELECT DISTINCT MA_HO_SO, NGAY_LAP FROM HS_MaHS_SCAN WHERE (MA_HO_SO LIKE '*" & Replace(txtMaHS_Srch.Text, "'", "''") & "*') Order by NGAY_LAP, MA_HO_SO"
            End If

            ' Cleared only after input checks pass, so invalid input leaves the earlier results on
            ' show.
            Call ClearView()

            Dim RS As DAO.Recordset
            RS = objDAO_DB.OpenRecordset(sSql, DAO.RecordsetTypeEnum.dbOpenDynaset)
            If RS.EOF And RS.BOF Then GoTo EndFnct
            RS.MoveLast() : RS.MoveFirst()
            Do While Not RS.EOF
                MaHS = CStr(FVal(RS.Fields("MA_HO_SO")))
                ' A null NGAY_LAP shows as nothing after the "~".
                If IsDBNull(RS.Fields("NGAY_LAP").Value) Then sNgayLap = "" Else sNgayLap = Format(RS.Fields("NGAY_LAP").Value, "dd/MM/yyyy")
                lstDSHoSo.Items.Add(MaHS & " ~ " & sNgayLap)
                cmbDSHoSo.Items.Add(MaHS & " ~ " & sNgayLap)

                RS.MoveNext()
            Loop
EndFnct:
            RS.Close()

            ' Also looks up the code linked to this parcel on the map through HS_THUADAT; only the
            ' first matching row is read.
            If sender Is btnTimToThua Then
                'Check if matching MAHS_SCAN is present:
                sSql = "SELECT HS_THUADAT.MaHS_SCAN FROM RANH_THUA_Vg, HS_THUADAT WHERE (RANH_THUA_Vg.ID_HS_THUADAT = HS_THUADAT.ID)AND(RANH_THUA_Vg.SO_BDDC=" & txtSoTo.Text & " )AND(RANH_THUA_Vg.SO_THUA=" & txtSoThua.Text & ")"
                RS = objDAO_DB.OpenRecordset(sSql, DAO.RecordsetTypeEnum.dbOpenDynaset)
                MaHS = ""
                If Not (RS.EOF And RS.BOF) Then
                    RS.MoveLast()
                    RS.MoveFirst()
                    MaHS = CStr(FVal(RS.Fields("MaHS_SCAN"), ""))
                End If
                RS.Close()
                If MaHS <> "" Then
                    ' FindString matches by prefix and ignores case; adding " ~ " keeps code HS1
                    ' from matching HS10.
                    Dim FoundIndex As Integer = lstDSHoSo.FindString(MaHS & " ~ ")
                    If FoundIndex >= 0 Then
                        lstDSHoSo.SelectedIndex = FoundIndex : cmbDSHoSo.SelectedIndex = FoundIndex
                    Else
                        ' A linked code that is not among the scan results is inserted bare at the
                        ' top of both lists and selected.
                        lstDSHoSo.Items.Insert(0, MaHS) : lstDSHoSo.SelectedIndex = 0
                        cmbDSHoSo.Items.Insert(0, MaHS) : cmbDSHoSo.SelectedIndex = 0
                    End If
                Else
                    If lstDSHoSo.Items.Count > 0 Then lstDSHoSo.SelectedIndex = 0 : cmbDSHoSo.SelectedIndex = 0
                End If

            ElseIf sender Is btnTimMaHS Then
                If lstDSHoSo.Items.Count > 0 Then lstDSHoSo.SelectedIndex = 0 : cmbDSHoSo.SelectedIndex = 0
            End If

        Catch ex As Exception
            ExceptionHandler(ex, False)
            Exit Sub
        End Try
    End Sub
#End Region

#Region "XỬ LÝ CẬP NHẬT, LOẠI BỎ"
    '***************Xử lý cập nhật, loại bỏ mahs************
    Private Sub btnScan_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnScan.Click
        ' Both this form and the viewer are hidden while the modal scan dialog runs, owned by this
        ' form's owner, then this form is shown again; the file list is not reloaded afterwards.
        Me.Hide()
        objfrmImage.Hide()
        Dim scanForm As frmScan_HoSo
        scanForm = New frmScan_HoSo()
        scanForm.ShowDialog(Me.Owner)
        scanForm.Dispose()
        Me.Show()
    End Sub
    ''' <summary>
    ''' Links a sheet and lot to the code, doing nothing if the exact link already exists. Otherwise
    ''' it reuses the code's 0/0 row if there is one, or adds a row, then puts the new entry at the
    ''' front of txtDSThua: adding sheet 7, lot 3 to "12(5)" gives "3(7), 12(5)".
    ''' </summary>
    Private Sub UpdateMaHS(ByVal MaHS As String, ByVal SoTo As String, ByVal SoThua As String)
        Dim RS As DAO.Recordset
        RS = objDAO_DB.OpenRecordset("SELECT * FROM HS_MaHS_SCAN", DAO.RecordsetTypeEnum.dbOpenDynaset)

        RS.FindFirst("(So_To=" & SoTo & ") AND (So_Thua=" & SoThua & ") AND (MA_HO_SO='" & Replace(MaHS, "'", "''") & "')")

        If RS.NoMatch Then
            RS.FindFirst("(So_To=0) AND (So_Thua=0) AND (MA_HO_SO='" & Replace(MaHS, "'", "''") & "')")
            If RS.NoMatch Then
                RS.AddNew()
            Else
                RS.Edit()
                ' The 0/0 row is being turned into a real link, so its "0(0)" text is removed from
                ' the display.
                txtDSThua.Text = txtDSThua.Text.Replace("0(0)", "")
            End If

            Dim NgayLap As Object
            NgayLap = VN2Date(TxtNgayLap.Text)
            ' VN2Date returning Nothing is stored as NULL, so a blank date box adds a link with no
            ' date.
            If NgayLap Is Nothing Then NgayLap = DBNull.Value
            Call Set_DBField(RS.Fields("MA_HO_SO"), MaHS)
            Call Set_DBField(RS.Fields("SO_TO"), CInt(SoTo))
            Call Set_DBField(RS.Fields("SO_THUA"), CInt(SoThua))
            Call Set_DBField(RS.Fields("NGAY_LAP"), NgayLap)
            RS.Update()

            txtDSThua.Text = SoThua & "(" & SoTo & "), " & txtDSThua.Text
        End If

        RS.Close()
    End Sub
    ''' <summary>
    ''' Writes the date in TxtNgayLap to every row of the current code; a date VN2Date cannot read
    ''' shows an error and changes nothing.
    ''' </summary>
    Private Sub UpdateNgayLap()
        Dim NgayLap As Object = VN2Date(TxtNgayLap.Text)
        If NgayLap Is Nothing Then MsgBox("Ngày tháng không hợp lệ", MsgBoxStyle.Critical, "Lỗi Dữ Liệu") : Exit Sub
        Dim RS As DAO.Recordset
        RS = objDAO_DB.OpenRecordset("SELECT * FROM HS_MaHS_SCAN WHERE (MA_HO_SO='" & Replace(txtMaHSScan.Text, "'", "''") & "')", DAO.RecordsetTypeEnum.dbOpenDynaset)
        If Not (RS.EOF And RS.BOF) Then
            RS.MoveLast()
            RS.MoveFirst()
            Do While Not RS.EOF
                RS.Edit()
                Call Set_DBField(RS.Fields("NGAY_LAP"), NgayLap)
                RS.Update()
                RS.MoveNext()
            Loop
        End If
        RS.Close()

        MsgBox("Đã cập nhật ngày lập hồ sơ cho bộ hồ sơ hiện tại", MsgBoxStyle.Information, "Cập Nhật Thành Công")
    End Sub
    Private Sub btnCN_NgayLap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCN_NgayLap.Click
        Call UpdateNgayLap()
    End Sub
    Private Sub btnCapNhat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCapNhat.Click
        ' Works only when a record set is loaded.
        If txtMaHSScan.Text = "" Then Exit Sub

        ' OrElse makes the CInt checks run only when both boxes are numeric; both numbers must
        ' then be at least 1.
        If Not (IsNumeric(txtSThuaCN.Text) And IsNumeric(txtSToCN.Text)) OrElse (CInt(txtSThuaCN.Text) <= 0 Or CInt(txtSToCN.Text) <= 0) Then
            MsgBox("Số tờ bản đồ, số thửa phải là số nguyên dương.", MsgBoxStyle.Exclamation, "Nhập Dữ Liệu Đúng")
            Exit Sub
        End If

        Call UpdateMaHS(txtMaHSScan.Text, txtSToCN.Text, txtSThuaCN.Text)
    End Sub
    Private Sub btnLoaiBo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLoaiBo.Click
        If txtMaHSScan.Text = "" Then Exit Sub

        ' Trimmed so the text matches the "lot(sheet)" entries built in Load_DSThua and
        ' UpdateMaHS.
        txtSToCN.Text = txtSToCN.Text.Trim
        txtSThuaCN.Text = txtSThuaCN.Text.Trim

        If Not (IsNumeric(txtSThuaCN.Text) And IsNumeric(txtSToCN.Text)) OrElse (CInt(txtSThuaCN.Text) <= 0 Or CInt(txtSToCN.Text) <= 0) Then
            MsgBox("Số tờ bản đồ, số thửa phải là số nguyên dương.", MsgBoxStyle.Exclamation, "Nhập Dữ Liệu Đúng")
            Exit Sub
        End If

        ' Deletes only the row with this code, sheet and lot.
        objDAO_DB.Execute("DELETE * FROM HS_MaHS_SCAN WHERE (MA_HO_SO='" & Replace(txtMaHSScan.Text, "'", "''") & "')AND(SO_TO=" & txtSToCN.Text & ")AND(SO_THUA=" & txtSThuaCN.Text & ")")

        ' The three replacements cover an entry at the front followed by ", ", an entry after ",
        ' ", and an entry standing alone; removing 12(5) from "12(5), 30(5)" leaves "30(5)".
        txtDSThua.Text = txtDSThua.Text.Replace(txtSThuaCN.Text & "(" & txtSToCN.Text & "), ", "")
        txtDSThua.Text = txtDSThua.Text.Replace(", " & txtSThuaCN.Text & "(" & txtSToCN.Text & ")", "")
        txtDSThua.Text = txtDSThua.Text.Replace(txtSThuaCN.Text & "(" & txtSToCN.Text & ")", "")
    End Sub
    Private Sub frmQLHoSo_Scan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F1 jumps to the lot box only while the update panel is showing.
        If Panel_CapNhat.Visible And (e.KeyCode = Keys.F1) Then txtSThuaCN.Focus()
    End Sub
    Private Sub txtSThuaCN_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSThuaCN.Enter, txtSToCN.Enter
        sender.SelectAll()
    End Sub
    Private Sub btnNote_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNote.Click
        MsgBox("Mã hồ sơ, số tờ, số thửa ở đây chỉ dùng để tìm kiếm, tra cứu và quản lý hồ sơ quét." & " " & _
               "Mã hồ sơ, số tờ, số thửa ở đây không có mối liên kết nào với ranh thửa trên bản đồ, cũng như hồ sơ thông tin KKĐK của thửa đất." & " " & _
               "Nếu muốn tạo liên kết giữa một thửa đất trên bản đồ với một bộ hồ sơ quét, bạn cần phải nhập chính xác mã hồ sơ vào bảng thông tin KKĐK của thửa đất đó.", MsgBoxStyle.Information, "Lưu Ý")
    End Sub

#End Region

    Private restoreSize As System.Drawing.Size

    Private Sub btnImagePrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImagePrev.Click
        ' Changing the index raises the combo handler, which shows the image and moves the grid;
        ' the bounds check stops at the first and last file.
        If cmbDSFiles.SelectedIndex > 0 Then cmbDSFiles.SelectedIndex -= 1
    End Sub

    Private Sub btnImageNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImageNext.Click
        If cmbDSFiles.SelectedIndex < cmbDSFiles.Items.Count - 1 Then cmbDSFiles.SelectedIndex += 1
    End Sub

    Private Sub TxtNgayLap_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNgayLap.GotFocus
        TxtNgayLap.SelectAll()
    End Sub
    Private Sub TxtNgayLap_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNgayLap.KeyDown
        If e.KeyCode = Keys.Enter Then Call UpdateNgayLap()
    End Sub

    ''' <summary>
    ''' Saves the viewer's new rotation in the grid cell, the combo item through late binding, and
    ''' the HS_FILE_SCAN row with this ID, so the next load opens the image already rotated. It uses
    ''' the current grid row and the combo index as the same file.
    ''' </summary>
    Private Sub objfrmImage_AfterRotation(ByVal sender As Object, ByVal Rotation As Integer) Handles objfrmImage.AfterRotation
        gridDSFile.CurrentRow.Cells(DSFILE_COL.GocXoay).Value = Rotation
        cmbDSFiles.Items(cmbDSFiles.SelectedIndex).GocXoay = Rotation
        'Sau khi xoay, lưu lại giá trị xoay vào CSDL, để sau lần xem tiếp theo, vẫn giữ nguyên
        objDAO_DB.Execute("UPDATE HS_FILE_SCAN SET GOC_XOAY=" & CStr(Rotation) & " WHERE ID=" & gridDSFile.CurrentRow.Cells(DSFILE_COL.ID).Value)
    End Sub
End Class

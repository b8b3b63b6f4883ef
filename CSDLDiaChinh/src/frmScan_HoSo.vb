' Scanning workstation that files scanned or camera-captured page images of one dossier into a
' folder under the database directory and records each page in the HS_FILE_SCAN table. The user
' first commits a dossier code with HoSo_Moi, which creates the folder and resets every
' document-type entry; RunScan then builds a unique file name, acquires the image by TWAIN or the
' camera form, and AfterScan logs the row, previews it and advances the page number. The selected
' clsGiayTo item, the two page/copy spinners and txtFileName are kept in step through the
' DocChanging flag. Camera and preview choices persist in the current user's registry between
' sessions.
Option Compare Text
Imports CSDLDiaChinh.modGeoUtils
Imports CSDLDiaChinh.modDatabase
Imports Microsoft.Win32
Public Class frmScan_HoSo

    ''' <summary>
    ''' Full path of the most recent image; used for preview and by the single-step undo in
    ''' mnuDeletePage_Click, which clears it afterwards.
    ''' </summary>
    Dim lastFile As String
    Dim frmImageView As New frmXemHS_Quet

    Dim objFiles_RS As DAO.Recordset
    Dim objHSScan_RS As DAO.Recordset

    Dim HaveSoThua As Boolean
    ''' <summary>
    ''' Images taken since the current dossier was committed; the undo does nothing while it is
    ''' zero.
    ''' </summary>
    Dim ImageCount As Long

    ''' <summary>
    ''' Dossier code committed by HoSo_Moi; RunScan refuses to scan when the text box no longer
    ''' matches it (compared case-insensitively because of Option Compare Text).
    ''' </summary>
    Dim curMaHS As String
    ''' <summary>
    ''' Database directory with a trailing backslash, so "HS_SCAN\" and relative paths can be
    ''' appended directly.
    ''' </summary>
    Dim DBFolder As String = System.IO.Path.GetDirectoryName(CSDLDiaChinh.DataBase_FileName) & "\"
    Dim WithEvents objCamera As frmCamera
    ''' <summary>
    ''' Set while the spinners are loaded from the selected item, so their ValueChanged handlers do
    ''' not write those values back into it.
    ''' </summary>
    Dim DocChanging As Boolean = False
    Private Sub KhoiTao()
        lstLoaiGiayTo.Items.Clear()
        Dim LG As clsGiayTo = New clsGiayTo("1. Đơn kê khai đăng kí", "01_DKKDK")
        lstLoaiGiayTo.Items.Add(LG)

        LG = New clsGiayTo("2. Chứng minh nhân dân", "02_CMND")
        lstLoaiGiayTo.Items.Add(LG)

        LG = New clsGiayTo("3. Sổ hộ khẩu", "03_HoKhau")
        lstLoaiGiayTo.Items.Add(LG)

        LG = New clsGiayTo("4. Giấy chứng nhận QSDD", "04_GCN")
        lstLoaiGiayTo.Items.Add(LG)

        LG = New clsGiayTo("5. Giấy xác nhận nguồn gốc đất", "05_NguonGoc")
        lstLoaiGiayTo.Items.Add(LG)

        LG = New clsGiayTo("6. Đơn thay đổi mục đích sử dụng đất", "06_MDSD")
        lstLoaiGiayTo.Items.Add(LG)

        LG = New clsGiayTo("7. Biên lai nộp thuế", "07_Thue")
        lstLoaiGiayTo.Items.Add(LG)

        LG = New clsGiayTo("8. Hợp đồng mua bán & cho tặng", "08_HopDong")
        lstLoaiGiayTo.Items.Add(LG)

        LG = New clsGiayTo("9. Giấy tờ khác", "09_LoaiKhac")
        lstLoaiGiayTo.Items.Add(LG)

        ' WHERE FALSE opens an empty dynaset used only for appending, so MoveLast during undo
        ' reaches the last row added in this session.
        objFiles_RS = objDAO_DB.OpenRecordset("SELECT * FROM HS_FILE_SCAN WHERE FALSE", _
        DAO.RecordsetTypeEnum.dbOpenDynaset)
        objHSScan_RS = objDAO_DB.OpenRecordset("SELECT * FROM HS_MaHS_SCAN", _
            DAO.RecordsetTypeEnum.dbOpenDynaset)
        curMaHS = ""
        ImageCount = 0
        ' Assigning the stored value raises CheckedChanged, which creates the camera form when it
        ' is true. If the registry key itself is absent, GetValue returns Nothing rather than the
        ' default, and that converts to False.
        mnuUseCamera.Checked = Registry.GetValue("HKEY_CURRENT_USER\Software\TorlaZo\DangKyDatDai\", "Use_Camera_Scanner", False)

        mnuPreview.Checked = Registry.GetValue("HKEY_CURRENT_USER\Software\TorlaZo\DangKyDatDai\", "Scan_Preview", True)
    End Sub

    Private Sub Log_Database(ByVal ImageFile As String)
        ' With nothing selected the page is filed under the last entry, the catch-all document
        ' type.
        If lstLoaiGiayTo.SelectedIndex < 0 Then lstLoaiGiayTo.SelectedIndex = lstLoaiGiayTo.Items.Count - 1
        If Not (DBKey.Length > 20 And DBKey = RDBKey) Then
            objDAO_DB.Close()
        End If
        Dim LG As clsGiayTo
        LG = CType(lstLoaiGiayTo.Items(lstLoaiGiayTo.SelectedIndex), clsGiayTo)
        Me.objFiles_RS.AddNew()
        ' The path is stored relative to the database folder; String.Replace is ordinal and
        ' case-sensitive, so a path differing from DBFolder only in case is stored absolute.
        Set_DBField(Me.objFiles_RS.Fields("FULL_PATH"), ImageFile.Replace(DBFolder, ".\"))
        Set_DBField(Me.objFiles_RS.Fields("FILE_NAME"), IO.Path.GetFileNameWithoutExtension(ImageFile))
        Set_DBField(Me.objFiles_RS.Fields("MA_HO_SO"), curMaHS)
        Set_DBField(Me.objFiles_RS.Fields("LOAI_GIAY_TO"), LG.Ma_File)
        Set_DBField(Me.objFiles_RS.Fields("BAN"), Me.numBan.Value.ToString)
        Set_DBField(Me.objFiles_RS.Fields("TRANG"), Me.numTrang.Value.ToString)
        Me.objFiles_RS.Update(1, False)

    End Sub

    Private Sub HoSo_Moi()
        ' Controls are disabled first and stay disabled if validation below fails, so no scan can
        ' run without a committed code.
        ControlStatus(False)
        ErrorProvider1.Clear()
        txtMaHS.Text = txtMaHS.Text.Trim
        If txtMaHS.Text = "" Then
            ErrorProvider1.SetError(txtMaHS, "Nhập mã hồ sơ")
            lblStatus.Text = "Hãy nhập mã hồ sơ"
            Exit Sub
        End If
        ' An existing folder only raises a warning; the dossier still opens and later files get
        ' unique names from CheckFileName.
        If System.IO.Directory.Exists(DBFolder & "HS_SCAN\" & txtMaHS.Text) Then
            ErrorProvider1.SetError(txtMaHS, "Cảnh báo: Thư mục chứa HS đã tồn tại")
            lblStatus.Text = "Cảnh báo: Thư mục chứa hồ sơ đã tồn tại"
        Else
            IO.Directory.CreateDirectory(DBFolder & "HS_SCAN\" & txtMaHS.Text)
            lblStatus.Text = "Thư mục chức HS đã được tạo"
        End If
        Dim I As Integer
        For I = 0 To Me.lstLoaiGiayTo.Items.Count - 1
            ' Late-bound call on each item, returning every document type to its starting copy and
            ' page state for the new dossier.
            lstLoaiGiayTo.Items(I).reset()
        Next
        Me.HaveSoThua = False
        curMaHS = txtMaHS.Text
        ImageCount = 0
        Dim DSTh As New frmScan_DSThua(curMaHS)

        DSTh.ShowDialog(Me)

        ControlStatus(True)

        ' Setting -1 then 0 forces SelectedIndexChanged even if index 0 was already selected,
        ' reloading the spinners and file name from the reset item.
        lstLoaiGiayTo.SelectedIndex = -1
        lstLoaiGiayTo.SelectedIndex = 0
        lstLoaiGiayTo.Focus()
    End Sub
    Private Sub RunScan()
        Dim HasError As Boolean = False
        ErrorProvider1.Clear()
        If txtMaHS.Text <> curMaHS Then
            ErrorProvider1.SetError(txtMaHS, "Bạn đã thay đổi mã hồ sơ, bạn cần tạo hồ sơ mới")
            HasError = True
        End If

        If curMaHS = "" Then
            ErrorProvider1.SetError(txtMaHS, "Nhập mã hồ sơ")
            HasError = True
        End If
        If HasError Then
            lblStatus.Text = "Lỗi: Xem lại dữ kiện nhập (những chỗ có dấu (!))"
            Exit Sub
        End If
        ' The returned name has no extension; each branch appends ".jpg" itself.
        Dim sFileName As String = CheckFileName(DBFolder & "HS_SCAN\" & curMaHS & "\" & txtFileName.Text, ".JPG")
        If Not mnuUseCamera.Checked Then
            ' The TWAIN path is synchronous: the form is disabled only around the ScanImages call
            ' and AfterScan runs immediately.
            Me.Enabled = False
            TwainOperations.Save_ImdFileName = sFileName
            Dim scanImages = TwainOperations.ScanImages(ScannerInfo, ".jpg", True)
            If scanImages.Count > 0 Then
                AfterScan(sFileName & ".jpg")
            Else
                lblStatus.Text = "KHÔNG Scan được file"
                If ScannerInfo = "" Then
                    MsgBox("Không tìm thấy máy Scanner!", MsgBoxStyle.Critical, "Không có Scanner")
                End If
            End If
            Me.Enabled = True
        Else 'dung camera
            If Not objCamera Is Nothing AndAlso objCamera.CameraReady Then
                Me.Enabled = False
                ' The camera path is asynchronous: the form stays disabled until objCamera raises
                ' CaptureEnd.
                objCamera.CaptureImage(sFileName & ".jpg")
            Else
                lblStatus.Text = "KHÔNG Scan được file"
                MsgBox("Không tìm thấy Camera!", MsgBoxStyle.Critical, "Không có Camera")
            End If
        End If
        lstLoaiGiayTo.Focus()
    End Sub
    ''' <summary>
    ''' Completes a camera capture started in RunScan, logging the file and re-enabling the form.
    ''' </summary>
    Private Sub objCamera_CaptureEnd(ByVal sender As Object, ByVal ImageFile As String) Handles objCamera.CaptureEnd
        AfterScan(ImageFile)
        Me.Enabled = True
    End Sub
    Private Sub AfterScan(ByVal ImageFileName As String)
        ImageCount += 1
        Log_Database(ImageFileName)
        lastFile = ImageFileName

        lblStatus.Text = "File đã được Scan thành công"
        If mnuPreview.Checked Then
            frmImageView.ShowImage(lastFile, 0)
        End If
        ' Raising the page number fires numTrang_ValueChanged, which stores it on the selected
        ' item and rebuilds txtFileName for the next page.
        If numTrang.Value < numTrang.Maximum Then
            numTrang.Value += 1
        End If
    End Sub
    Private Sub mnuDeletePage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDeletePage.Click
        If ImageCount > 0 Then
            ImageCount -= 1
            If mnuPreview.Checked Then
                frmImageView.ShowImage("", 0)
            End If

            If numTrang.Value > 1 Then
                numTrang.Value -= 1
            End If
            ' Only the latest image can be undone; after deletion lastFile is empty, so a second
            ' press adjusts the count and page but deletes no file.
            If lastFile <> "" Then
                Me.objFiles_RS.MoveLast(0)
                ' The row is removed only if the last appended row still points to the same
                ' relative path, guarding against deleting a different record.
                If FVal(objFiles_RS.Fields("FULL_PATH"), "\/\") = lastFile.Replace(DBFolder, ".\") Then Me.objFiles_RS.Delete()
                IO.File.Delete(lastFile)
                lastFile = ""
            End If
            lblStatus.Text = "File đã được xóa khỏi danh sách"
        End If
    End Sub
    ''' <summary>
    ''' Returns a base name with no extension that is free on disk. Example: if X.JPG and X_(1).JPG
    ''' exist, the loop stops at I = 2 and returns X_(2).
    ''' </summary>
    Private Function CheckFileName(ByVal FN As String, ByVal Fext As String) As String
        If IO.File.Exists(FN & Fext) Then
            Dim I As Integer = 1
            While IO.File.Exists(FN & "_(" & I & ")" & Fext)
                I += 1
            End While
            Return FN & "_(" & I & ")"
        Else
            Return FN
        End If
    End Function
    ''' <summary>
    ''' Saves the two menu flags, then releases the camera, viewer and recordsets; each close runs
    ''' in its own Try so one failure does not stop the rest.
    ''' </summary>
    Private Sub frmScan_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Registry.SetValue("HKEY_CURRENT_USER\Software\TorlaZo\DangKyDatDai\", "Use_Camera_Scanner", mnuUseCamera.Checked)

        Registry.SetValue("HKEY_CURRENT_USER\Software\TorlaZo\DangKyDatDai\", "Scan_Preview", mnuPreview.Checked)
        If Not objCamera Is Nothing Then
            If objCamera.Visible Then objCamera.Close()
            objCamera.Dispose()
            objCamera = Nothing
        End If
        Try
            frmImageView.Close()
        Catch : End Try
        Try
            objFiles_RS.Close()
        Catch : End Try
        Try
            objHSScan_RS.Close()
        Catch : End Try
    End Sub

    Private Sub frmScan_Hoso_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F1
                txtMaHS.Focus()
                txtMaHS.SelectionStart = txtMaHS.Text.Length
            Case Keys.F2
                If grpGiayTo.Enabled Then lstLoaiGiayTo.Focus()
            Case Keys.F3
                ' Calls the click handlers directly, so the shortcuts respect the same enabled
                ' state as the group box.
                If grpGiayTo.Enabled Then btnBanSo_Click(Nothing, Nothing)
            Case Keys.F4
                If btnScan.Enabled Then RunScan()
            Case Keys.F5
                If grpGiayTo.Enabled Then btnDSThua_Click(Nothing, Nothing)
        End Select
    End Sub


    Private Sub frmScan_Hoso_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Left = 30
        KhoiTao()
    End Sub

    Private Sub Btthoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub Btscan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScan.Click
        RunScan()
    End Sub
    Private Sub Bthsm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTaoHS.Click
        HoSo_Moi()
    End Sub

    Private Sub LbTTT_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstLoaiGiayTo.SelectedIndexChanged
        Dim I As Integer = lstLoaiGiayTo.SelectedIndex
        If I < 0 Then Exit Sub
        Dim LG As clsGiayTo = CType(lstLoaiGiayTo.Items(I), clsGiayTo)
        ' Guards the three assignments below from feeding back into the item through the
        ' ValueChanged handlers.
        DocChanging = True

        numTrang.Value = LG.TrangSo
        numBan.Value = LG.STT
        txtFileName.Text = LG.FileName
        DocChanging = False
    End Sub

    Private Sub numTrang_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numTrang.ValueChanged
        If DocChanging Then Exit Sub
        Dim I As Integer = lstLoaiGiayTo.SelectedIndex
        If I < 0 Then Exit Sub
        ' Late-bound property set on the selected clsGiayTo; reading FileName afterwards gives the
        ' name for the new page.
        lstLoaiGiayTo.Items(I).TrangSo = numTrang.Value
        txtFileName.Text = lstLoaiGiayTo.Items(I).FileName
    End Sub
    Private Sub numBan_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numBan.ValueChanged, numTrang.ValueChanged
        If DocChanging Then Exit Sub
        Dim I As Integer = lstLoaiGiayTo.SelectedIndex
        If I < 0 Then Exit Sub
        lstLoaiGiayTo.Items(I).STT = numBan.Value
        txtFileName.Text = lstLoaiGiayTo.Items(I).FileName
    End Sub

    Private Sub btnBanSo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBanSo.Click
        ' Starts a new copy of the current document: copy number up by one (capped at the spinner
        ' maximum) and page reset to 1.
        If numBan.Value < numBan.Maximum Then numBan.Value += 1
        numTrang.Value = 1
    End Sub
    Private Sub ControlStatus(ByVal Status As Boolean)
        grpGiayTo.Enabled = Status
        btnScan.Enabled = Status
    End Sub
    Private Sub tbMaHS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaHS.KeyDown
        If e.KeyCode = Keys.Enter Then
            HoSo_Moi()
        End If
    End Sub


    Private Sub chkViewer_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPreview.CheckedChanged
        If mnuPreview.Checked Then
            frmImageView.Show(Me)
            ' The viewer is placed 10 pixels to the right of this form.
            frmImageView.Left = Me.Left + Me.Width + 10
            If lastFile <> "" Then frmImageView.ShowImage(lastFile, 0)
        Else
            frmImageView.Hide()
        End If
    End Sub


    Private Sub btnDSThua_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDSThua.Click
        Dim DSTh As New frmScan_DSThua(curMaHS)
        DSTh.ShowDialog(Me)
    End Sub

    Private Sub mnuUseCamera_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuUseCamera.CheckedChanged
        ' Any existing camera form is always discarded first, so toggling recreates it from
        ' scratch.
        If Not objCamera Is Nothing Then
            If objCamera.Visible Then objCamera.Close()
            objCamera.Dispose()
            objCamera = Nothing
        End If
        If mnuUseCamera.Checked Then
            objCamera = New frmCamera
            If objCamera.CameraReady Then
                objCamera.Left = Me.Left + Me.Width
                objCamera.Top = Me.Top
                objCamera.Show(Me)
            Else
                objCamera.Dispose()
                objCamera = Nothing
                ' Unchecking re-enters this handler with the box cleared; objCamera is already
                ' Nothing then, so that pass does nothing.
                mnuUseCamera.Checked = False
            End If
        End If

    End Sub

    Private Sub mnuStorageFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStorageFolder.Click
        ' Copies the storage root to the clipboard as well as showing it.
        Clipboard.Clear()
        Clipboard.SetText(DBFolder & "HS_SCAN" & "\")
        MsgBox(DBFolder & "HS_SCAN" & "\" & vbNewLine & "(Đường dẫn đã được copy vào clipboard)", _
            MsgBoxStyle.Information, "Nơi Lưu Các File Ảnh Quét")
    End Sub
End Class

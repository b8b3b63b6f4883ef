' Fills a Word change-request form from the selected land users and the old-certificate text
' boxes, and checks the parcel entry fields before use. In_DonBien_Dong reads up to two user
' records from HS_NHAN_KHAU through objDAO_DB and writes them into template bookmarks. It saves
' the filled document beside the database file, in a folder named after the map sheet and parcel
' numbers. KiemTra_DuLieu marks each invalid control through ErrorProvider1 and returns whether
' all checks passed. Option Compare Text makes every "=" and "<>" string comparison here
' case-insensitive.
Option Compare Text

Imports System.IO
Imports DAO

Partial Public Class frmHoSoTD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens Word by late binding and starts a new document from the page-one template. It fills
    ''' bookmarks from the first two rows of gridDSChuSD and the old-certificate boxes, saves, then
    ''' leaves Word open and in front of the user.
    ''' </summary>
    Private Sub In_DonBien_Dong()
        Dim sSQL As String
        Dim rs As DAO.Recordset
        Dim strOdoc As String
        Dim str_Path As String
        Dim wapp As Object
        Dim wdoc As Object
        Dim wbm As Object


        ' The template and output folders both sit under the folder of the database file.
        str_Path = IO.Path.GetDirectoryName(DataBase_FileName)

        wapp = CreateObject("Word.Application")
        Try
            ' If the template cannot be opened, Word is quit so no hidden instance is left
            ' running, and the procedure stops.
            wdoc = wapp.Documents.Add(str_Path & "\Config\Template\Don_Bien_Dong_Trang01.dot")
            wapp.Visible = True
        Catch
            wapp.Quit()
            MsgBox("Không thể truy cập file " & str_Path & "\Config\Template\Don_Bien_Dong_Trang01.dot", MsgBoxStyle.Exclamation)
            Exit Sub
        End Try
        'Điền dữ liệu
        Try
            wbm = wdoc.Bookmarks

            If gridDSChuSD.Rows.Count > 0 Then


                ' The user ID is taken from cell 0 of the row. A non-numeric value makes CLng
                ' throw, which lands in the outer Catch below.
                sSQL = "SELECT * FROM HS_NHAN_KHAU WHERE ID=" & CLng(gridDSChuSD.Rows(0).Cells(0).Value)
                rs = objDAO_DB.OpenRecordset(sSQL, DAO.RecordsetTypeEnum.dbOpenDynaset)
                If Not (rs.EOF And rs.BOF) Then
                    rs.MoveLast()
                    rs.MoveFirst()
                    ' With household ownership checked and GioiTinh "Nữ", the prefix is "Hộ Bà: ".
                    ' Any other gender value gives "Ông: ".
                    strOdoc = IIf(radSHGiaDinh.Checked, "Hộ ", "") & IIf(FVal(rs.Fields("GioiTinh")) = "Nữ", "Bà: ", "Ông: ")
                    ' InsertAfter appends the text at the end of each bookmark's range, so the
                    ' bookmark names must exist in the template.
                    wbm.Item("ChuSD01").Range.InsertAfter(strOdoc & FVal(rs.Fields("HoTen")))
                    wbm.Item("GioiTinh01").Range.InsertAfter(FVal(rs.Fields("GioiTinh")))
                    wbm.Item("NamSinh01").Range.InsertAfter(FVal(rs.Fields("NgaySinh")))
                    wbm.Item("CMND01").Range.InsertAfter(FVal(rs.Fields("CMND")))
                    wbm.Item("NgayCap01").Range.InsertAfter(FVal(rs.Fields("NgayCap_CMND")))
                    wbm.Item("NoiCap01").Range.InsertAfter(FVal(rs.Fields("NoiCap_CMND")))
                    wbm.Item("DiaChi01").Range.InsertAfter(DiaChi_NhanKhau(rs))

                End If
                rs.Close()
                rs = Nothing

                ' With only one user, the second block gets a fixed "none" line and its other
                ' bookmarks stay empty.
                If gridDSChuSD.Rows.Count < 2 Then

                    wbm.Item("ChuSD02").Range.InsertAfter("Chủ sử dụng 02: (KHÔNG CÓ)")
                Else

                    sSQL = "SELECT * FROM HS_NHAN_KHAU WHERE ID=" & CLng(gridDSChuSD.Rows(1).Cells(0).Value)
                    rs = objDAO_DB.OpenRecordset(sSQL, DAO.RecordsetTypeEnum.dbOpenDynaset)
                    If Not (rs.EOF And rs.BOF) Then
                        rs.MoveLast()
                        rs.MoveFirst()
                        ' Here the test is against "Nam", so any value other than "Nam" gives "Bà:
                        ' ". The household prefix for the second user is "Và ".
                        strOdoc = IIf(radSHGiaDinh.Checked, "Và ", "") & IIf(FVal(rs.Fields("GioiTinh")) = "Nam", "Ông: ", "Bà: ")
                        wbm.Item("ChuSD02").Range.InsertAfter(strOdoc & FVal(rs.Fields("HoTen")))
                        wbm.Item("GioiTinh02").Range.InsertAfter(FVal(rs.Fields("GioiTinh")))
                        wbm.Item("NamSinh02").Range.InsertAfter(FVal(rs.Fields("NgaySinh")))
                        wbm.Item("CMND02").Range.InsertAfter(FVal(rs.Fields("CMND")))
                        wbm.Item("NgayCap02").Range.InsertAfter(FVal(rs.Fields("NgayCap_CMND")))
                        wbm.Item("NoiCap02").Range.InsertAfter(FVal(rs.Fields("NoiCap_CMND")))
                        wbm.Item("DiaChi02").Range.InsertAfter(DiaChi_NhanKhau(rs))

                    End If
                    rs.Close()
                    rs = Nothing

                End If
            End If

            ' The old-certificate values are written whether or not any users are listed.
            wbm.Item("SoVaoSo_Cu").Range.InsertAfter(txtGCNcu_SoVS.Text.Trim)
            wbm.Item("SoSeri_Cu").Range.InsertAfter(txtGCNcu_SoPH.Text.Trim)
            wbm.Item("NgayCap_cu").Range.InsertAfter(txtGCNcu_NgayKy.Text.Trim)

            'ghi vao file
            wbm = Nothing
            Try
                ' Output goes to Don_KKDK under the database folder, which is created when absent.
                If Not Directory.Exists(str_Path & "\Don_KKDK\") Then Directory.CreateDirectory(str_Path & "\Don_KKDK\")
                ' For example, map sheet 5 and parcel 12 give "DonBD_(005)_0012.doc". A
                ' non-integer sheet or parcel text also makes CInt throw, and that reaches the
                ' same save-failure message.
                wdoc.SaveAs(str_Path & "\Don_KKDK\" & "DonBD_(" & CInt(txtSoTo.Text).ToString("000") & ")_" & CInt(txtSoThua.Text).ToString("0000") & ".doc")
            Catch
                MsgBox("Không thể lưu file. Có thể do file cùng tên đang được mở.", MsgBoxStyle.Exclamation)
            End Try
            ' The document is not closed, so the user can review or edit it in Word.
            wapp.Activate()
        Catch
            ' The open recordset, if any, is closed before the message. After a normal Close, rs
            ' has already been set to Nothing.
            If rs IsNot Nothing Then rs.Close()
            MsgBox("File Mẫu không đúng chuẩn nên gây lỗi khi xuất dữ liệu", MsgBoxStyle.Exclamation)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Every check runs, even after an earlier failure, so all bad fields are flagged at once. Each
    ''' passing check clears that control's old error mark. Returns True only when no check failed.
    ''' </summary>
    Private Function KiemTra_DuLieu() As Boolean
        Dim bIsError As Boolean
        bIsError = False


        ' OrElse stops before CInt when the text is not numeric. Zero and negative values are
        ' rejected.
        If Not IsNumeric(txtSoTo.Text) OrElse CInt(txtSoTo.Text) <= 0 Then
            bIsError = True
            ErrorProvider1.SetError(txtSoTo, "Số tờ bản đồ không hợp lệ")
        Else
            ErrorProvider1.SetError(txtSoTo, "")
        End If
        If Not IsNumeric(txtSoThua.Text) OrElse CInt(txtSoThua.Text) <= 0 Then
            bIsError = True
            ErrorProvider1.SetError(txtSoThua, "Số thửa không hợp lệ")
        Else
            ErrorProvider1.SetError(txtSoThua, "")
        End If

        If cmbXuDong.Text = "" Then
            bIsError = True
            ErrorProvider1.SetError(cmbXuDong, "Xứ đồng không được để trống")
        Else
            ErrorProvider1.SetError(cmbXuDong, "")
        End If
        ' Total area is checked only while the box is editable. OrElse inside the parentheses
        ' keeps CDbl from seeing non-numeric text.
        If Not txtTongDT.ReadOnly And (Not IsNumeric(txtTongDT.Text) OrElse CDbl(txtTongDT.Text) <= 0) Then
            bIsError = True
            ErrorProvider1.SetError(txtTongDT, "Diện tích thửa đất không hợp lệ")
        Else
            ErrorProvider1.SetError(txtTongDT, "")
        End If

        If cmbLoaiDat01.SelectedIndex < 0 Then
            bIsError = True
            ErrorProvider1.SetError(cmbLoaiDat01, "Loại đất 01 không thể để trống")
        Else
            ErrorProvider1.SetError(cmbLoaiDat01, "")
        End If
        If chkVuotHD.Checked Then
            If IsNumeric(txtDienTich03.Text) Then

                ' The exceeding-limit area must be positive and strictly below the total. With a
                ' total of 500, 500 fails and 499 passes.
                If CDbl(txtDienTich03.Text) <= 0 OrElse Not IsNumeric(txtTongDT.Text) OrElse (CDbl(txtDienTich03.Text) >= CDbl(txtTongDT.Text)) Then
                    bIsError = True
                    ErrorProvider1.SetError(txtDienTich03, "Diện tích không hợp lệ")
                Else
                    ErrorProvider1.SetError(txtDienTich03, "")
                End If
            Else
                bIsError = True
                ErrorProvider1.SetError(txtDienTich03, "Diện tích không hợp lệ")
            End If
        Else
            ErrorProvider1.SetError(txtDienTich03, "")
        End If

        ' Area 01 must be a positive number, unless its box is read-only.
        If Not txtDienTich01.ReadOnly Then
            If Not IsNumeric(txtDienTich01.Text) OrElse CDbl(txtDienTich01.Text) <= 0 Then
                bIsError = True
                ErrorProvider1.SetError(txtDienTich01, "Diện tích 01 không hợp lệ")


            Else
                ErrorProvider1.SetError(txtDienTich01, "")

            End If
        Else
            ErrorProvider1.SetError(txtDienTich01, "")
        End If
        ' "Lâu dài" (permanent) is accepted in any letter case. Any other term must be non-empty
        ' and accepted by Sua_NgayThang.
        If txtThoiHan01.Text = "Lâu dài" Then
            ErrorProvider1.SetError(txtThoiHan01, "")
        ElseIf txtThoiHan01.Text = "" OrElse Not Sua_NgayThang(txtThoiHan01.Text) Then
            bIsError = True
            ErrorProvider1.SetError(txtThoiHan01, "Ngày tháng không hợp lệ")
        Else
            ErrorProvider1.SetError(txtThoiHan01, "")
        End If
        If cmbNguonGoc01.SelectedIndex < 0 Then
            bIsError = True
            ErrorProvider1.SetError(cmbNguonGoc01, "Nguồn gốc 01 không thể để trống")
        Else
            ErrorProvider1.SetError(cmbNguonGoc01, "")
        End If
        ' The second-use checks run only while that group is shown. An unselected second land type
        ' is set to index 0, and the checks below apply only to indexes above 0.
        If (grpMDSD02.Visible) Then
            If cmbLoaiDat02.SelectedIndex < 0 Then
                cmbLoaiDat02.SelectedIndex = 0
            End If
            ' When a second land type is chosen and area 01 is numeric, area 02 must be a positive
            ' number.
            If cmbLoaiDat02.SelectedIndex > 0 AndAlso IsNumeric(txtDienTich01.Text) Then
                If Not IsNumeric(txtDienTich02.Text) OrElse CDbl(txtDienTich02.Text) <= 0 _
                     Then
                    bIsError = True
                    ErrorProvider1.SetError(txtDienTich01, "Diện tích 01 không hợp lệ")


                End If
            End If
            ' The second term follows the same rule as the first, but only when a second land type
            ' is chosen.
            If cmbLoaiDat02.SelectedIndex > 0 And txtThoiHan02.Text <> "Lâu dài" Then
                If txtThoiHan02.Text = "" OrElse Not Sua_NgayThang(txtThoiHan02.Text) Then
                    bIsError = True
                    ErrorProvider1.SetError(txtThoiHan02, "Ngày tháng không hợp lệ")
                Else
                    ErrorProvider1.SetError(txtThoiHan02, "")
                End If
            Else
                ErrorProvider1.SetError(txtThoiHan02, "")
            End If
            ' A chosen second land type also needs a second origin.
            If cmbLoaiDat02.SelectedIndex > 0 AndAlso cmbNguonGoc02.SelectedIndex < 0 Then
                bIsError = True
                ErrorProvider1.SetError(cmbNguonGoc02, "Nguồn gốc 02 không thể để trống")
            Else
                ErrorProvider1.SetError(cmbNguonGoc02, "")
            End If
        End If

        ' At least one land user must be listed in the grid.
        If gridDSChuSD.Rows.Count < 1 Then
            bIsError = True
            ErrorProvider1.SetError(gridDSChuSD, "Chủ sử dụng không thể để trống")
        Else
            ErrorProvider1.SetError(gridDSChuSD, "")
        End If

        'kiem tra giay chung nhan cu

        txtGCNcu_SoTo.Text = txtGCNcu_SoTo.Text.Trim
        ' Old sheet and parcel numbers are only trimmed, and the trimmed text is written back to
        ' the boxes. Neither is validated.
        txtGCNcu_SoThua.Text = txtGCNcu_SoThua.Text.Trim

        'kiem tra dien tich cu
        txtGCNcu_DienTich.Text = txtGCNcu_DienTich.Text.Trim
        ' The old area may be left empty. If given, it must be a number above zero.
        If txtGCNcu_DienTich.Text <> "" AndAlso (Not IsNumeric(txtGCNcu_DienTich.Text) OrElse CDbl(txtGCNcu_DienTich.Text) <= 0) Then
            bIsError = True
            ErrorProvider1.SetError(txtGCNcu_DienTich, "Giá trị diện tích không hợp lệ")
        Else
            ErrorProvider1.SetError(txtGCNcu_DienTich, "")
        End If

        'kiem tra tho cu
        txtGCNcu_ThoCu.Text = txtGCNcu_ThoCu.Text.Trim
        ' The old residential area may be empty or zero, but not negative or non-numeric.
        If txtGCNcu_ThoCu.Text <> "" AndAlso (Not IsNumeric(txtGCNcu_ThoCu.Text) OrElse CDbl(txtGCNcu_ThoCu.Text) < 0) Then
            bIsError = True
            ErrorProvider1.SetError(txtGCNcu_ThoCu, "Giá trị diện tích không hợp lệ")
        Else
            ErrorProvider1.SetError(txtGCNcu_ThoCu, "")
        End If

        ' The status label is set only on failure. A passing run leaves its earlier text and
        ' colour unchanged.
        If bIsError Then
            lblStatus.Text = "Dữ liệu nhập có lỗi, xem lại các chỗ có dấu ""(!)"" "
            lblStatus.ForeColor = Color.Red
        End If
        KiemTra_DuLieu = Not bIsError
        Exit Function
    End Function
End Class

' Fills a Word application form from one or two land-user records and the form's certificate
' fields, then saves it as a .doc file. Word is started through late-bound COM, and a new document
' is created from a .dot template in the Config\Template folder beside the database file. Owner
' records are read from HS_NHAN_KHAU using the IDs in the first cell of the first two grid rows.
' Every bookmark in the document is visited, and text is inserted according to the bookmark's
' name. The recordsets are then closed, the document is saved in the Don_KKDK folder, and Word is
' brought to the front. Text comparison applies to the bookmark-name Select Case and the gender
' tests, so both are case-insensitive.
Option Compare Text

Partial Public Class frmHoSoTD
    Inherits System.Windows.Forms.Form

    Private Sub In_DonCap_Doi()
        Dim strDonGoc As String
        ' The template and the output folders are both located relative to the directory that
        ' holds the database file.
        Dim strfDuongDB As String = System.IO.Path.GetDirectoryName(modDatabase.DataBase_FileName)
        Dim i As Integer
        Dim tbChuSD, tbChuSD02 As DAO.Recordset
        Dim DocTrang As Object
        Dim VitriFR As Object
        ' Word is created before the Try so that a failure to open the template can still call
        ' Quit on it.
        Dim objWord As Object = CreateObject("Word.Application")
        Try
            ' Documents.Add with a template path creates a new untitled document based on that
            ' template, so the .dot file itself is not changed.
            DocTrang = objWord.Documents.Add(strfDuongDB & "\Config\Template\Don_Cap_Doi_Trang01.dot")
            objWord.Visible = True
        Catch ex As Exception
            MsgBox("Không thể truy cập file " & strfDuongDB & "\Config\Template\Don_Cap_Doi_Trang01.dot", MsgBoxStyle.Exclamation)
            objWord.Quit()
            Exit Sub
        End Try
        Try
            ' CLng throws on an empty or non-numeric cell; the outer Catch handles that error.
            tbChuSD = objDAO_DB.OpenRecordset("SELECT * FROM HS_NHAN_KHAU WHERE ID=" & CLng(Me.gridDSChuSD.Rows(0).Cells(0).Value), DAO.RecordsetTypeEnum.dbOpenDynaset)
            If Not (tbChuSD.EOF And tbChuSD.BOF) Then
                ' In DAO, moving to the last record and back to the first fully populates the
                ' recordset, and it leaves the first record current for the field reads below.
                ' This is skipped when the recordset is empty.
                tbChuSD.MoveLast()
                tbChuSD.MoveFirst()
            End If
            ' A second owner is optional. Nothing marks its absence, and every "02" bookmark
            ' checks for it.
            If Me.gridDSChuSD.Rows.Count < 2 Then
                tbChuSD02 = Nothing
            Else
                tbChuSD02 = objDAO_DB.OpenRecordset("SELECT * FROM HS_NHAN_KHAU WHERE ID=" & CLng(Me.gridDSChuSD.Rows(1).Cells(0).Value), DAO.RecordsetTypeEnum.dbOpenDynaset)
                If Not (tbChuSD02.EOF And tbChuSD02.BOF) Then
                    tbChuSD02.MoveLast()
                    tbChuSD02.MoveFirst()
                End If
            End If

            VitriFR = DocTrang.Bookmarks
            ' Bookmarks are 1-based, and the For bounds are read once when the loop starts.
            For i = 1 To VitriFR.Count
                ' Names that match no case fall to Case Else and get no text.
                Select Case DocTrang.Bookmarks.Item(i).name
                    Case "ChuSD01"
                        ' If the household option is checked and GioiTinh is "Nữ", the result is
                        ' "Hộ Bà: " followed by the upper-cased name. Any other gender value gives
                        ' "Ông: ".
                        strDonGoc = IIf(radSHGiaDinh.Checked = True, "Hộ ", "") & IIf(FVal(tbChuSD.Fields("GioiTinh")) = "Nữ", "Bà: ", "Ông: ")
                        VitriFR.Item(i).Range.InsertAfter(strDonGoc & UCase(FVal(tbChuSD.Fields("HoTen"))))
                    Case "GioiTinh01"
                        VitriFR.Item(i).Range.InsertAfter(FVal(tbChuSD.Fields("GioiTinh")))
                    Case "NamSinh01"
                        VitriFR.Item(i).Range.InsertAfter(FVal(tbChuSD.Fields("NgaySinh")))
                    Case "CMND01"
                        VitriFR.Item(i).Range.InsertAfter(FVal(tbChuSD.Fields("CMND")))
                    Case "NgayCap01"
                        VitriFR.Item(i).Range.InsertAfter(FVal(tbChuSD.Fields("NgayCap_CMND")))
                    Case "NoiCap01"
                        VitriFR.Item(i).Range.InsertAfter(FVal(tbChuSD.Fields("NoiCap_CMND")))
                    Case "DiaChi01"
                        VitriFR.Item(i).Range.InsertAfter(DiaChi_NhanKhau(tbChuSD))
                        '---------------------------------------------------------------------------------------
                    Case "ChuSD02"
                        ' With one owner, only this bookmark gets text, a fixed placeholder; the
                        ' other "02" bookmarks stay empty.
                        If tbChuSD02 Is Nothing Then
                            VitriFR.Item(i).Range.InsertAfter("Chủ sử dụng 02: (KHÔNG CÓ)")
                        Else
                            ' The household prefix here is "Và ". Any gender other than "Nam"
                            ' yields "Bà: ".
                            strDonGoc = IIf(radSHGiaDinh.Checked = True, "Và ", "") & IIf(FVal(tbChuSD02.Fields("GioiTinh")) = "Nam", "Ông: ", "Bà: ")
                            VitriFR.Item(i).Range.InsertAfter(strDonGoc & UCase(FVal(tbChuSD02.Fields("HoTen"))))
                        End If

                    Case "GioiTinh02"
                        If Not tbChuSD02 Is Nothing Then
                            VitriFR.Item(i).Range.InsertAfter(FVal(tbChuSD02.Fields("GioiTinh")))
                        End If
                    Case "NamSinh02"
                        If Not tbChuSD02 Is Nothing Then
                            VitriFR.Item(i).Range.InsertAfter(FVal(tbChuSD02.Fields("NgaySinh")))
                        End If
                    Case "CMND02"
                        If Not tbChuSD02 Is Nothing Then
                            VitriFR.Item(i).Range.InsertAfter(FVal(tbChuSD02.Fields("CMND")))
                        End If
                    Case "NgayCap02"
                        If Not tbChuSD02 Is Nothing Then
                            VitriFR.Item(i).Range.InsertAfter(FVal(tbChuSD02.Fields("NgayCap_CMND")))
                        End If
                    Case "NoiCap02"
                        If Not tbChuSD02 Is Nothing Then
                            VitriFR.Item(i).Range.InsertAfter(FVal(tbChuSD02.Fields("NoiCap_CMND")))
                        End If
                    Case "DiaChi02"
                        If Not tbChuSD02 Is Nothing Then
                            VitriFR.Item(i).Range.InsertAfter(DiaChi_NhanKhau(tbChuSD02))
                        End If
                        '------------------------------------------------------------------------------------------------
                    Case "SoVaoSo_Cu"
                        ' The old-certificate values come straight from the text boxes, trimmed.
                        VitriFR.Item(i).Range.InsertAfter(Me.txtGCNcu_SoVS.Text.Trim)
                    Case "SoSeri_Cu"
                        VitriFR.Item(i).Range.InsertAfter(Me.txtGCNcu_SoPH.Text.Trim)
                    Case "NgayCap_cu"
                        VitriFR.Item(i).Range.InsertAfter(Me.txtGCNcu_NgayKy.Text.Trim)
                    Case "SoThua_Cu"
                        VitriFR.Item(i).Range.InsertAfter(Me.txtGCNcu_SoThua.Text.Trim)
                    Case "SoTo_Cu"
                        VitriFR.Item(i).Range.InsertAfter(Me.txtGCNcu_SoTo.Text.Trim)
                    Case "TongDienTich_Cu"
                        ' A dot is replaced by a comma, so "125.5" becomes "125,5".
                        VitriFR.Item(i).Range.InsertAfter(Me.txtGCNcu_DienTich.Text.Trim.Replace("."c, ","c))
                    Case "DienTichThoCu_Cu"
                        VitriFR.Item(i).Range.InsertAfter(Me.txtGCNcu_ThoCu.Text.Trim)
                    Case "SoThua_Moi"
                        ' The new-parcel values are inserted without trimming.
                        VitriFR.Item(i).Range.InsertAfter(Me.txtSoThua.Text)
                    Case "SoTo_Moi"
                        VitriFR.Item(i).Range.InsertAfter(Me.txtSoTo.Text)
                    Case "TongDienTich_Moi"
                        VitriFR.Item(i).Range.InsertAfter(Me.txtTongDT.Text.Replace("."c, ","c))
                    Case Else
                End Select
            Next i
            VitriFR = Nothing

            ' The recordsets are closed before saving because they are not needed after the
            ' bookmark pass.
            tbChuSD.Close()
            tbChuSD = Nothing
            If Not tbChuSD02 Is Nothing Then tbChuSD02.Close()
            tbChuSD02 = Nothing

            'Tạo folder nếu chưa tồn tại
            Try
                If Not System.IO.Directory.Exists(strfDuongDB & "\Don_KKDK\") Then System.IO.Directory.CreateDirectory(strfDuongDB & "\Don_KKDK\")
                ' With sheet "7" and parcel "42", the file name is Thua_(007)_0042.doc. Any
                ' failure in this block, including non-numeric sheet or parcel text in CInt, shows
                ' the same save message.
                DocTrang.SaveAs(strfDuongDB & "\Don_KKDK\" & "Thua_(" & CInt(txtSoTo.Text).ToString("000") & ")_" & CInt(txtSoThua.Text).ToString("0000") & ".doc")
            Catch
                MsgBox("Không thể lưu file. Có thể do file cùng tên đang được mở.", MsgBoxStyle.Exclamation)
            End Try

            ' Activate brings Word to the front, with the filled document left open for the user.
            objWord.Activate()
        Catch
            ' Word stays open with a partly filled document; only the recordsets are closed here.
            MsgBox("File Mẫu không đúng chuẩn nên gây lỗi khi xuất dữ liệu", MsgBoxStyle.Exclamation)
            If Not tbChuSD Is Nothing Then tbChuSD.Close()
            If Not tbChuSD02 Is Nothing Then tbChuSD02.Close()
            Exit Sub
        End Try
    End Sub
End Class

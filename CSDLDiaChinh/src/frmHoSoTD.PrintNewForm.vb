' Fills a Word template for a new-issue application with the first one or two people listed in
' gridDSChuSD and the parcel fields on the form, then saves the result. Word is started by late
' binding, and a new document is created from the template. Two DAO recordsets are read by the ID
' in the first cell of grid rows 0 and 1. Each template bookmark is matched by name and text is
' inserted after it. The recordsets are then closed, and the document is saved under a name built
' from the sheet and parcel numbers, with Word left open for the user. Option Compare Text makes
' the bookmark-name and gender comparisons case-insensitive.
Option Compare Text

Imports System.IO

Partial Public Class frmHoSoTD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs at least one grid row whose first cell converts with CLng; otherwise the outer Catch
    ''' shows the template-error message.
    ''' </summary>
    Private Sub In_DonCap_Moi()
        Dim strAppPath As String
        strAppPath = Path.GetDirectoryName(DataBase_FileName)
        Dim i As Integer

        Dim rsNK As DAO.Recordset = Nothing
        Dim rsNK2 As DAO.Recordset = Nothing

        Dim objWord_1 As Object
        Dim srtTemp As String

        Dim objWordApp As Object
        ' Word starts before the Try, so a missing template calls Quit(False) to close it without
        ' saving anything.
        objWordApp = CreateObject("Word.Application")

        Try
            objWord_1 = objWordApp.Documents.Add(strAppPath & "\Config\Template\Don_Cap_Moi_Trang01.dot")
            objWordApp.Visible = True
        Catch ex As Exception
            MsgBox("Không thể truy cập file " & strAppPath & "\Config\Template\Don_Cap_Moi_Trang01.dot", MsgBoxStyle.Exclamation)
            objWordApp.Quit(False)
            Exit Sub
        End Try
        '============ MỞ CÁC DATABASE CẦN ĐƯA DỮ LIỆU VÀO
        Try
            rsNK = objDAO_DB.OpenRecordset("SELECT * FROM HS_NHAN_KHAU WHERE ID=" & CLng(gridDSChuSD.Rows(0).Cells(0).Value), DAO.RecordsetTypeEnum.dbOpenDynaset)
            ' An empty result leaves the cursor at EOF, and the field reads below then raise an
            ' error that lands in the outer Catch.
            If rsNK.EOF And rsNK.BOF Then
            Else : rsNK.MoveLast() : rsNK.MoveFirst()
            End If

            ' With a single owner rsNK2 stays Nothing, so ChuSD02 gets the "(KHÔNG CÓ)" text and
            ' the other 02 bookmarks stay blank.
            If gridDSChuSD.Rows.Count < 2 Then
                rsNK2 = Nothing
            Else
                rsNK2 = objDAO_DB.OpenRecordset("SELECT * FROM HS_NHAN_KHAU WHERE ID=" & CLng(gridDSChuSD.Rows(1).Cells(0).Value), DAO.RecordsetTypeEnum.dbOpenDynaset)
                If rsNK2.EOF And rsNK2.BOF Then

                Else : rsNK2.MoveLast() : rsNK2.MoveFirst()
                End If
            End If

            With objWord_1.Bookmarks
                ' Word's Bookmarks collection is indexed from 1, so the loop runs from 1 to Count.
                For i = 1 To .Count
                    Select Case objWord_1.Bookmarks.Item(i).name
                        Case "ChuSD01"
                            ' For household ownership the prefix is "Hộ ". Gender "Nữ" gives "Bà:
                            ' ", and any other value, including blank, gives "Ông: ".
                            srtTemp = IIf(radSHGiaDinh.Checked, "Hộ ", "") & IIf(FVal(rsNK.Fields("GioiTinh")) = "Nữ", "Bà: ", "Ông: ")
                            .Item(i).Range.InsertAfter(srtTemp & UCase(FVal(rsNK.Fields("HoTen"))))
                        Case "GioiTinh01"
                            .Item(i).Range.InsertAfter(FVal(rsNK.Fields("GioiTinh")))
                        Case "NamSinh01"
                            .Item(i).Range.InsertAfter(FVal(rsNK.Fields("NgaySinh")))
                        Case "CMND01"
                            .Item(i).Range.InsertAfter(FVal(rsNK.Fields("CMND")))
                        Case "NgayCap01"
                            .Item(i).Range.InsertAfter(FVal(rsNK.Fields("NgayCap_CMND")))
                        Case "NoiCap01"
                            .Item(i).Range.InsertAfter(FVal(rsNK.Fields("NoiCap_CMND")))
                        Case "DiaChi01"
                            .Item(i).Range.InsertAfter(DiaChi_NhanKhau(rsNK))
                        Case "ChuSD02"
                            If rsNK2 Is Nothing Then
                                .Item(i).Range.InsertAfter("Chủ sử dụng 02: (KHÔNG CÓ)")
                            Else
                                ' Unlike owner 01, the test here is for "Nam", so a blank gender
                                ' gives "Bà: ". For household ownership the prefix is "Và ".
                                srtTemp = IIf(radSHGiaDinh.Checked, "Và ", "") & IIf(FVal(rsNK2.Fields("GioiTinh")) = "Nam", "Ông: ", "Bà: ")
                                .Item(i).Range.InsertAfter(srtTemp & UCase(FVal(rsNK2.Fields("HoTen"))))
                            End If
                        Case "GioiTinh02"
                            If Not rsNK2 Is Nothing Then
                                .Item(i).Range.InsertAfter(FVal(rsNK2.Fields("GioiTinh")))
                            End If
                        Case "NamSinh02"
                            If Not rsNK2 Is Nothing Then
                                .Item(i).Range.InsertAfter(FVal(rsNK2.Fields("NgaySinh")))
                            End If
                        Case "CMND02"
                            If Not rsNK2 Is Nothing Then
                                .Item(i).Range.InsertAfter(FVal(rsNK2.Fields("CMND")))
                            End If
                        Case "NgayCap02"
                            If Not rsNK2 Is Nothing Then
                                .Item(i).Range.InsertAfter(FVal(rsNK2.Fields("NgayCap_CMND")))
                            End If
                        Case "NoiCap02"
                            If Not rsNK2 Is Nothing Then
                                .Item(i).Range.InsertAfter(FVal(rsNK2.Fields("NoiCap_CMND")))
                            End If
                        Case "DiaChi02"
                            If Not rsNK2 Is Nothing Then
                                .Item(i).Range.InsertAfter(DiaChi_NhanKhau(rsNK2))
                            End If
                        Case "SoThua"
                            .Item(i).Range.InsertAfter(txtSoThua.Text)
                        Case "SoTo"
                            .Item(i).Range.InsertAfter(txtSoTo.Text)
                        Case "DiaChi_ThuaDat"
                            ' Joins the text from cmbXuDong with the commune, district and
                            ' province names held in the db variables.
                            .Item(i).Range.InsertAfter(cmbXuDong.Text & ", " & dbTenXa & ", " & dbTenHuyen & ", " & dbTenTinh)
                        Case "TongDienTich"
                            ' Swaps the decimal point for a comma, e.g. "123.5" becomes "123,5".
                            ' DienTichRieng below gets the same total.
                            .Item(i).Range.InsertAfter(txtTongDT.Text.Replace("."c, ","c))
                        Case "DienTichRieng"
                            .Item(i).Range.InsertAfter(txtTongDT.Text.Replace("."c, ","c))
                    End Select
                Next
            End With

            ' The recordsets are closed before saving, so a save failure leaves nothing open in
            ' DAO.
            rsNK.Close()
            rsNK = Nothing
            If Not rsNK2 Is Nothing Then rsNK2.Close()
            rsNK2 = Nothing
            Try
                If Not Directory.Exists(strAppPath & "\Don_KKDK\") Then
                    Directory.CreateDirectory(strAppPath & "\Don_KKDK\")
                End If
                ' Sheet 5 and parcel 42 give Thua_(005)_0042.doc. Non-numeric sheet or parcel text
                ' makes CInt throw, and that error shows the file-in-use message.
                objWord_1.SaveAs(strAppPath & "\Don_KKDK\" & "Thua_(" & CInt(txtSoTo.Text).ToString("000") & ")_" & CInt(txtSoThua.Text).ToString("0000") & ".doc")
            Catch
                MsgBox("Không thể lưu file. Có thể do file cùng tên đang được mở.", MsgBoxStyle.Exclamation)
            End Try

            ' Brings Word forward whether or not the save succeeded.
            objWordApp.Activate()

        Catch
            ' Only the recordsets are closed here; the Word instance and the partly filled
            ' document stay open.
            If Not rsNK Is Nothing Then rsNK.Close()
            If Not rsNK2 Is Nothing Then rsNK2.Close()
            MsgBox("File Mẫu không đúng chuẩn nên gây lỗi khi xuất dữ liệu", MsgBoxStyle.Exclamation)
        End Try
    End Sub

End Class

''' <summary>
''' Exports certificate records to drawing files while the form is disabled. When the new-data
''' option is checked, the XUAT_GCN table is emptied and refilled from records whose COMMAND_NOTE is
''' YC_XUAT_GCN. A temporary frmTrichLuc_HSTD then exports the rows with DA_XUAT false, and it is
''' disposed even on failure. Errors are logged and reported, and the form is re-enabled and closed
''' either way.
''' </summary>
Public Class frmXuat_GCN

    Private Sub btnXuatGCN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXuatGCN.Click
        Try
            Enabled = False
            If radLamDuLieuMoi.Checked Then
                objDAO_DB.Execute("Delete * FROM XUAT_GCN")
                ChuyenHSDK_Sang_XUAT_GCN("HSTD.COMMAND_NOTE='YC_XUAT_GCN'")
            End If
            Dim frm As New frmTrichLuc_HSTD
            Try
                frm.Export_GCN("DA_XUAT=FALSE")
            Finally
                frm.Dispose()
            End Try
        Catch ex As Exception
            ExceptionHandler(ex, True)
            MsgBox("Có lỗi khi trích lục GCN sang file DGN." & vbCrLf & _
                   "Có thể do thiếu thư viện thông số, hoặc thông số không đúng," & vbCrLf & _
                   "Hoặc môi trường Microstation (yêu cầu ver 8.x) không phù hợp." & vbCrLf & vbCrLf & _
                   "CHƯƠNG TRÌNH VẪN TIẾP TỤC HOẠT ĐỘNG BÌNH THƯỜNG", MsgBoxStyle.Information)
        End Try

        ' Runs after success or error, so the disabled form always closes (Mono ignores Close on a disabled form).
        Enabled = True
        Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Close()
    End Sub
End Class

' Menu and button handlers of frmHoSoTD. Picking an entry in cmbDSThuaEdited fills the SoTo and
' SoThua boxes and calls Load_ThuaDat. The new and changed print commands first save with
' Update_Hoso(True) and print only when it returns True. GCN output needs a non-blank txtMaVach,
' then saves, refills XUAT_GCN for the current parcel and exports through a temporary
' frmTrichLuc_HSTD. The scan commands share the frmHSQuet viewer and create a new one once the old
' one is disposed.
Option Compare Text
Option Strict Off
Option Explicit On

Partial Class frmHoSoTD
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
#End Region

	Private Sub cmbDSThuaEdited_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDSThuaEdited.SelectedIndexChanged
		Dim idxSelect As Integer = cmbDSThuaEdited.SelectedIndex
		' SelectedIndex is -1 when nothing is selected, so no item is read in that case.
		If idxSelect < 0 Then Exit Sub
		' With Option Strict Off, the Object item is converted at run time, so every entry in this
		' list must be a clsSoTo_Thua.
		Dim selItem As clsSoTo_Thua = cmbDSThuaEdited.Items(idxSelect)
		txtSoTo.Text = selItem.SoTo
		txtSoThua.Text = selItem.SoThua
		Load_ThuaDat(selItem.SoTo, selItem.SoThua)
	End Sub

    Private Sub mnuInCapMoi_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuInCapMoi.Click
        Dim old_indon_val As Boolean = chkIndon.Checked
        chkIndon.Checked = False    'Do in giay if nen phai uncheck
        If Me.Update_Hoso(True) Then
            Me.In_DonCap_Moi()
        End If
        ' Puts back the user's setting whether the save succeeded or not.
        chkIndon.Checked = old_indon_val
    End Sub

	''' <summary>
	''' Follows the same save-then-print steps as mnuInCapMoi_Click, but calls In_DonCap_Doi.
	''' </summary>
	Private Sub mnuInCapDoi_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuInCapDoi.Click
        Dim old_indon_val As Boolean = chkIndon.Checked
        chkIndon.Checked = False    'Do in giay if nen phai uncheck
        If Me.Update_Hoso(True) Then
            Me.In_DonCap_Doi()
        End If
        chkIndon.Checked = old_indon_val
    End Sub

	Private Sub mnuInBienDong_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuInBienDong.Click
		' Unlike the two handlers above, this prints without saving first and leaves chkIndon
		' unchanged.
		In_DonBien_Dong()
	End Sub
	
	Private Sub mnuInGCN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuInGCN.Click
		If txtMaVach.Text.Trim = "" Then
			MsgBox("Mã hồ sơ (Mã vạch) không được phép để trống khi in GCN.", MsgBoxStyle.Exclamation, "Chưa có mã vạch")
			txtMaVach.Focus()
			Exit Sub
		End If
        If Update_Hoso(True) Then
            '---------------------------------------------------------------
            'Thuc hien truyen su kieu thong tin sang bang XUAT_GCN de Microstation tu dong ghep thong tin vao file trich luc
            Try
                ' Empties the table so that it holds only the rows copied next.
                objDAO_DB.Execute("Delete * FROM XUAT_GCN")
                ' Val reads the leading number, so "12a" gives 12 and "" gives 0. The invariant
                ' culture keeps the text locale-independent, for example "HSTD.SO_BDDC=5 AND
                ' HSTD.SO_THUA=12".
                Call ChuyenHSDK_Sang_XUAT_GCN("HSTD.SO_BDDC=" & Val(txtSoTo.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & " AND HSTD.SO_THUA=" & Val(txtSoThua.Text).ToString(System.Globalization.CultureInfo.InvariantCulture))
                Dim frm As New frmTrichLuc_HSTD
                Try
                    Call frm.Export_GCN("")
                Finally
                    frm.Dispose()
                End Try
            Catch ex As Exception
                ' Any failure while clearing, copying or exporting is reported here, and the
                ' handler then returns normally.
                Call ExceptionHandler(ex, True)
                MsgBox("Có lỗi khi trích lục GCN sang file DGN." & vbCrLf & _
                        "Có thể do thiếu thư viện thông số, hoặc thông số không đúng," & vbCrLf & _
                        "Hoặc môi trường Microstation (yêu cầu ver 8.x) không phù hợp." & vbCrLf & vbCrLf & _
                        "CHƯƠNG TRÌNH VẪN TIẾP TỤC HOẠT ĐỘNG BÌNH THƯỜNG", MsgBoxStyle.Information)
            End Try
            '---------------------------------------------------------------
        End If
	End Sub
	
	Private Sub btnXemHSScan_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnXemHSScan.Click
		If cmbMaHSScan.Text.Trim = "" Then Exit Sub
		If frmHSQuet.IsDisposed Then frmHSQuet = New frmQLHoSo_Scan
		If Not frmHSQuet.Visible Then
            frmHSQuet.Show(Owner)
            frmHSQuet.SearchMode = True

        Else
            frmHSQuet.Focus()
        End If
        ' CInt rounds the Val result, so "12.6" gives 13.
        frmHSQuet.TimHoSo(CInt(Val(txtSoTo.Text)), CInt(Val(txtSoThua.Text)))
        frmHSQuet.Ma_Ho_So = cmbMaHSScan.Text.Trim

    End Sub

    Private Sub mnuQuetHoSo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuQuetHoSo.Click
        Dim frm As New frmScan_HoSo
        ' A form shown with ShowDialog is not disposed on close, so it is disposed explicitly on
        ' the next line.
        frm.ShowDialog(Me)
        frm.Dispose()
    End Sub

    Private Sub mnuQLHS_Scan_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuQLHS_Scan.Click
        ' A closed viewer is disposed, so a new instance is needed to show it again.
        If frmHSQuet Is Nothing OrElse frmHSQuet.IsDisposed Then frmHSQuet = New frmQLHoSo_Scan
        ' SearchMode is set in both branches; only a hidden viewer is shown, and a visible one
        ' just gets focus.
        If frmHSQuet.Visible Then
            frmHSQuet.SearchMode = True
            frmHSQuet.Focus()
        Else
            frmHSQuet.Show(Owner)
            frmHSQuet.SearchMode = True
        End If
    End Sub

    ''' <summary>
    ''' The values run from 0 to 6 in declaration order, starting with ID and ending with DiaChi.
    ''' </summary>
    Public Enum CHUSD_COL As Integer
        ID = 0
        STT = 1
        Ten = 2
        DienThoai = 3
        NgaySinh = 4
        CMND = 5
        DiaChi = 6
    End Enum

End Class

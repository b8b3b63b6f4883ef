' On load the form counts land parcels for each map sheet, fills the grid with one row per sheet
' and a final totals row, and builds a tab-separated copy of the same rows. That text is kept in
' CopyStr, and the Copy button puts it on the clipboard, so the copied text is whatever the most
' recent load built.
Imports CSDLDiaChinh.modDatabase

Public Class frmThongKe
    Private CopyStr As String

    Private Sub FORM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Tong As Integer = 0
        Dim TongKKDK As Integer = 0
        Dim ListStr(3) As String
        DataGridView1.Rows.Clear()

        ' The header and each row are tab-separated and end with CRLF, so the copied text can be
        ' pasted as a table.
        CopyStr = "Tờ Bản Đồ" & vbTab & "Số Lượng Thửa" & vbTab & "Số Thửa Lớn Nhất" & vbTab & "Đã KKĐK" & vbCrLf

        Dim RS As DAO.Recordset

        ' Only parcels with LANDTYPE 0 are counted. The IIF adds 1 for each parcel whose
        ' ID_HS_THUADAT is not null, which gives the registered count for that sheet.
        RS = objDAO_DB.OpenRecordset("SELECT SO_BDDC, Count(*) AS SOTHUA, Max(SO_THUA) AS SOTHUAMAX, " & _
                                    " SUM(IIF([ID_HS_THUADAT] IS NULL,0,1)) as TONG_KKDK" & _
                                    " FROM RANH_THUA_vg WHERE LANDTYPE=0 GROUP BY SO_BDDC ORDER BY SO_BDDC", DAO.RecordsetTypeEnum.dbOpenDynaset)
        ' An empty result leaves the grid with only the totals row, showing 0 and 0.
        If RS.EOF = True And RS.BOF = True Then
            'Không có thửa nào
        Else
            RS.MoveLast()
            RS.MoveFirst()
            Do Until RS.EOF
                Tong += RS.Fields("SOTHUA").Value
                TongKKDK += RS.Fields("TONG_KKDK").Value
                ListStr(0) = FVal(RS.Fields("SO_BDDC"))
                ListStr(1) = RS.Fields("SOTHUA").Value.ToString
                ListStr(2) = RS.Fields("SOTHUAMAX").Value.ToString
                ListStr(3) = RS.Fields("TONG_KKDK").Value.ToString
                CopyStr &= ListStr(0) & vbTab & ListStr(1) & vbTab & ListStr(2) & vbTab & ListStr(3) & vbCrLf
                DataGridView1.Rows.Add(ListStr)
                RS.MoveNext()
            Loop
        End If
        RS.Close()

        ' The totals row adds up the parcel and registered counts over all sheets. For example,
        ' sheets of 10 and 5 parcels with 4 and 2 registered give 15 and 6. A maximum is not
        ' summed, so that column shows N/A.
        ListStr(0) = "Tổng"
        ListStr(1) = Tong.ToString
        ListStr(2) = "N/A"
        ListStr(3) = TongKKDK.ToString
        DataGridView1.Rows.Add(ListStr)
        CopyStr &= ListStr(0) & vbTab & ListStr(1) & vbTab & ListStr(2) & vbTab & ListStr(3) & vbCrLf
    End Sub

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        Clipboard.SetText(CopyStr)
        MsgBox("Đã copy vào Clipboard", MsgBoxStyle.Information)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
End Class

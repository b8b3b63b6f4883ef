' Keeps a list of saved statistics queries, each with a name, SQL text and column-name text, and
' exports a query's results through exportExcel. Load opens one dynaset over DS_QUERY_TK that
' every handler then shares, so it must run before selection, add or delete, and FormClosing
' closes it. The list holds clsQuery items carrying name and ID. Selecting one locates its row by
' ID and copies its fields into the text boxes, which add and export then read.
Option Compare Text

Public Class frmTKExcel
    Private objQuery_RS As DAO.Recordset
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmTKExcel_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        objQuery_RS.Close()
    End Sub


    Private Sub frmTKExcel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        objQuery_RS = objDAO_DB.OpenRecordset("DS_QUERY_TK", dao.RecordsetTypeEnum.dbOpenDynaset)

        lstDanhSach.BeginUpdate()
        lstDanhSach.Items.Clear()
        ' EOF and BOF both true means the table is empty, so nothing is listed; MoveLast then
        ' MoveFirst walks the whole dynaset before the loop starts.
        If Not (objQuery_RS.EOF And objQuery_RS.BOF) Then
            objQuery_RS.MoveLast()
            objQuery_RS.MoveFirst()
            Do Until objQuery_RS.EOF
                lstDanhSach.Items.Add(New clsQuery(FVal(objQuery_RS.Fields("Ten")), objQuery_RS.Fields("ID").Value))
                objQuery_RS.MoveNext()
            Loop
        End If
        lstDanhSach.EndUpdate()
    End Sub


    Private Sub lstDanhSach_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstDanhSach.SelectedIndexChanged
        If lstDanhSach.SelectedIndex < 0 Then Exit Sub
        Dim theItem As clsQuery = lstDanhSach.Items.Item(lstDanhSach.SelectedIndex)
        objQuery_RS.FindFirst("ID=" & theItem.ID.ToString)
        ' An ID no longer in the recordset clears all three boxes instead of leaving the previous
        ' entry's text.
        If objQuery_RS.NoMatch Then
            txtTenTK.Text = ""
            txtQuery.Text = ""
            txtTenCot.Text = ""
        Else
            txtTenTK.Text = FVal(objQuery_RS.Fields("TEN"))
            txtQuery.Text = FVal(objQuery_RS.Fields("QUERY"))
            txtTenCot.Text = FVal(objQuery_RS.Fields("TEN_COT"))
        End If

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If lstDanhSach.SelectedIndex < 0 Then Exit Sub
        If MsgBox("Bạn chắc muốn xóa câu thống kê?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Dim theItem As clsQuery = lstDanhSach.Items.Item(lstDanhSach.SelectedIndex)
        objQuery_RS.FindFirst("ID=" & theItem.ID.ToString)
        If Not objQuery_RS.NoMatch Then
            objQuery_RS.Delete()
        End If
        ' The list item is removed even when no row matched, which keeps the list in step with the
        ' table.
        lstDanhSach.Items.RemoveAt(lstDanhSach.SelectedIndex)
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        txtTenTK.Text = txtTenTK.Text.Trim
        txtQuery.Text = txtQuery.Text.Trim
        txtTenCot.Text = txtTenCot.Text.Trim
        If txtTenTK.Text = "" Then
            MsgBox("Tên Thống Kê không được để trống", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If txtQuery.Text = "" Then
            MsgBox("Câu Lệnh Thống Kê không được để trống", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        objQuery_RS.AddNew()
        objQuery_RS.Fields("TEN").Value = txtTenTK.Text
        objQuery_RS.Fields("QUERY").Value = txtQuery.Text
        objQuery_RS.Fields("TEN_COT").Value = txtTenCot.Text
        ' The ID is read while the new row is still the edit buffer, before Update saves it.
        Dim iID As Integer = objQuery_RS.Fields("ID").Value
        objQuery_RS.Update(dao.UpdateTypeEnum.dbUpdateRegular, False)
        ' Selecting the new item raises SelectedIndexChanged, which reloads the boxes from the
        ' saved row.
        lstDanhSach.SelectedIndex = lstDanhSach.Items.Add(New clsQuery(txtTenTK.Text, iID))
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Dim objTempRS As DAO.Recordset = Nothing
        Try
            objTempRS = objDAO_DB.OpenRecordset(txtQuery.Text, dao.RecordsetTypeEnum.dbOpenDynaset)
            exportExcel(objTempRS, txtTenCot.Text, txtTenTK.Text)
        Catch
            MsgBox("Không truy vấn dữ liệu được. Hãy kiểm tra lại nội dung câu lệnh.", MsgBoxStyle.Exclamation)
        Finally
            If objTempRS IsNot Nothing Then objTempRS.Close()
        End Try
    End Sub
End Class

''' <summary>
''' Edits the list of parcels (SO_THUA, SO_TO) and one NGAY_LAP date recorded in HS_MaHS_SCAN for a
''' single MA_HO_SO. The list is loaded from the table when the form is built and rewritten in full
''' when the form closes. In between, each entry lives only as list text of the form "SoThua
''' (SoTo)", which PhanTach_ToThua parses back into numbers on save.
''' </summary>
Public Class frmScan_DSThua
    ''' <summary>
    ''' MA_HO_SO key for every query; quotes are doubled before it goes into SQL text.
    ''' </summary>
    Dim MaHS As String
    Public Sub New(ByVal Ma_Ho_So As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        MaHS = Ma_Ho_So
        Load_DSThua()
    End Sub

    Private Sub Load_DSThua()
        Dim rs As DAO.Recordset
        Dim FDBS As String, FDS As String
        lstDS_Thua.Items.Clear()
        rs = objDAO_DB.OpenRecordset("SELECT * FROM HS_MaHS_SCAN WHERE MA_HO_SO='" & Replace(MaHS, "'", "''") & "' Order by SO_TO, SO_THUA")
        If Not (rs.EOF And rs.BOF) Then
            rs.MoveLast()
            rs.MoveFirst()
            ' The date is read from the first row only, since Save_DSThua writes the same date to
            ' every row.
            TxtNgayLap.Text = Format(FVal(rs.Fields("NGAY_LAP"), ""), "dd/MM/yyyy")
            While Not rs.EOF
                FDBS = FVal(rs.Fields("SO_THUA"), 0)
                FDS = FVal(rs.Fields("SO_TO"), 0)
                ' Rows where both numbers are zero are the placeholder written for an empty list,
                ' so they are not shown.
                If CDbl(FDS) > 0 Or CDbl(FDBS) > 0 Then
                    lstDS_Thua.Items.Add(FDBS.ToString & " (" & FDS.ToString & ")")
                End If
                rs.MoveNext()
            End While
        End If
        rs.Close()
    End Sub

    Private Sub Save_DSThua()
        ' An empty list is saved as one 0/0 row so the record and its date still exist;
        ' Load_DSThua hides that row again.
        If lstDS_Thua.Items.Count = 0 Then
            lstDS_Thua.Items.Add("0(0)")
        End If
        ' Save replaces rather than merges: all rows for this key are deleted, then every list
        ' entry is inserted.
        objDAO_DB.Execute("DELETE * FROM HS_MaHS_SCAN WHERE MA_HO_SO='" & Replace(MaHS, "'", "''") & "'")
        Dim i As Integer
        Dim rs As DAO.Recordset, SoThua1 As Integer, SoTo1 As Integer
        Dim Ngay5 As Object
        ' The condition matches no rows, giving an empty recordset that is used only to append new
        ' records.
        rs = objDAO_DB.OpenRecordset("SELECT * FROM HS_MaHS_SCAN WHERE FALSE")

        Ngay5 = VN2Date(TxtNgayLap.Text)
        ' A date text that does not convert is stored as a database null.
        If Ngay5 Is Nothing Then Ngay5 = DBNull.Value
        For i = 0 To lstDS_Thua.Items.Count - 1
            PhanTach_ToThua(lstDS_Thua.Items.Item(i), SoTo1, SoThua1)
            rs.AddNew()
            Set_DBField(rs.Fields("MA_HO_SO"), MaHS)
            Set_DBField(rs.Fields("SO_TO"), SoTo1)
            Set_DBField(rs.Fields("SO_THUA"), SoThua1)
            Set_DBField(rs.Fields("NGAY_LAP"), Ngay5)
            rs.Update(, False)
        Next
        rs.Close()
    End Sub
    ''' <summary>
    ''' Example: "12 (5)" becomes "12 (5", "(" is at index 3, so SoThua = 12 and SoTo = 5. The
    ''' placeholder "0(0)" gives 0 and 0.
    ''' </summary>
    Private Sub PhanTach_ToThua(ByVal S As String, ByRef SoTo As Integer, ByRef SoThua As Integer)
        S = S.Replace(")", "") ' loại bỏ dấu )
        Dim PosNgoacDong As Integer = S.IndexOf("("c)
        SoThua = CInt(S.Substring(0, PosNgoacDong))
        SoTo = CInt(S.Substring(PosNgoacDong + 1))
    End Sub
    Private Sub frmScan_DSThua_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Save_DSThua()
    End Sub

    Private Sub frmScan_DSThua_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip1.SetToolTip(lstDS_Thua, "Nhập (Số Thửa)(khoảng trắng)(Số Tờ)(Enter) để thêm vào." & vbCrLf & _
                                        "Chọn thửa, nhấn Del để xóa bớt thửa khỏi DS." & vbCrLf & _
                                        "Nhấn ESC khi nhập xong")
        ToolTip1.SetToolTip(txtSoToThua, "Nhập (Số Thửa)(khoảng trắng)(Số Tờ)(Enter) để thêm vào." & vbCrLf & _
                                        "Chọn thửa, nhấn Del để xóa bớt thửa khỏi DS." & vbCrLf & _
                                        "Nhấn ESC khi nhập xong")
    End Sub

    Private Sub txtSoToThua_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSoToThua.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim S As String, P As Integer, SoThua As String, SoTo As String, N As Integer
            S = txtSoToThua.Text
            ' The text is split at the first space; a leading space (P = 0) leaves SoThua unset,
            ' so validation below rejects it.
            P = S.IndexOf(" "c)
            If P > 0 Then
                SoThua = S.Substring(0, P).Trim
                SoTo = S.Substring(P + 1).Trim
            End If
            ' NumberStyles.None accepts only plain digits, so signs, decimals and extra separators
            ' fail; N is a scratch value.
            If P < 0 Or Not (Integer.TryParse(SoTo, System.Globalization.NumberStyles.None, System.Globalization.CultureInfo.InvariantCulture, N) And Integer.TryParse(SoThua, System.Globalization.NumberStyles.None, System.Globalization.CultureInfo.InvariantCulture, N)) Then
                MsgBox("Số thửa, số tờ phải là số nguyên dương." & vbCrLf & _
                       " Số thửa trước, Số tờ sau và cách nhau một khoảng trắng.", MsgBoxStyle.Exclamation, "Lỗi Nhập Liệu")
            Else
                ' Input "12 5" is stored as "12 (5)"; an entry that is already in the list is
                ' selected instead of added twice.
                P = lstDS_Thua.FindStringExact(SoThua & " (" & SoTo & ")")
                If P < 0 Then
                    lstDS_Thua.Items.Add(SoThua & " (" & SoTo & ")")
                Else
                    lstDS_Thua.SelectedIndex = P
                End If
            End If
            ' Selecting the text lets the next entry be typed straight over it.
            txtSoToThua.SelectAll()
        End If
    End Sub

    Private Sub lstDS_Thua_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstDS_Thua.KeyDown
        Dim I As Integer
        I = lstDS_Thua.SelectedIndex
        If I >= 0 And e.KeyCode = Keys.Delete Then
            lstDS_Thua.Items.RemoveAt(I)
            ' Keeping the same index lets repeated Delete presses remove items one after another;
            ' after the last item is removed, nothing is selected.
            If I < lstDS_Thua.Items.Count Then lstDS_Thua.SelectedIndex = I
        End If
    End Sub

    Private Sub frmScan_DSThua_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Closing triggers FormClosing, which saves the list.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        MsgBox("Nhập (Số Thửa)(khoảng trắng)(Số Tờ)(Enter) để thêm vào." & vbCrLf & _
               "Chọn thửa, nhấn Del để xóa bớt thửa khỏi DS." & vbCrLf & _
               "Nhấn ESC khi nhập xong", MsgBoxStyle.Information, "Hướng Dẫn Nhanh")
    End Sub

    Private Sub TxtNgayLap_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNgayLap.GotFocus
        TxtNgayLap.SelectAll()
    End Sub

    Private Sub TxtNgayLap_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNgayLap.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the date box ends editing, and the close saves the list.
            Me.Close()
        End If
    End Sub
End Class

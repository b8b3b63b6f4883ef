' Handles the map window's start-up, closing, input checks and the menu commands that open dossier
' and extract dialogs for a land parcel. The Load handler prepares the map view, the highlight
' service and the search and edit panels, then connects the database and enables or disables the
' map functions. The dossier commands choose a parcel from the single selected map object, or else
' from the search result list. After the dialogs that edit dossiers close, the two dossier-status
' map layers are reloaded so the map reflects the changes. Shared form state such as MapFunct,
' objGeo_Hilight and curSelSoTo/curSelSoThua links these handlers.
Option Compare Text
Option Explicit On

Imports MapviewLib
Imports AxGMEventControlLib
Imports System.IO
Imports GMService
Imports PClient
Imports Microsoft.Win32
Imports PView
Imports GDO


Partial Public Class frmMapWindow
    Inherits System.Windows.Forms.Form

    Private Sub Nhap_HS_KKDK()
        Dim otf As frmHoSoTD

        Dim curSoTo As Integer = 0
        Dim curSoThua As Integer = 0

        ' A single selected map object takes priority over the search list; with neither, the
        ' sheet and parcel numbers stay 0 and the dialog still opens.
        If MapView1.MapViewSelectedObjects.Count = 1 Then
            Dim objRs As GRecordset
            objRs = MapView1.MapViewSelectedObjects.Item(1).Recordset
            ' A LANDTYPE of 0 marks a land-use parcel; any other value, including the -1 passed to
            ' FVal as its second argument, shows the warning and stops before the dialog opens.
            If FVal(objRs.GFields("LANDTYPE"), -1) = 0 Then
                curSoTo = FVal(objRs.GFields("SO_BDDC"), 0)
                curSoThua = FVal(objRs.GFields("SO_THUA"), 0)
            Else
                MsgBox("Không thể KKĐK cho Giao Thông, Sông Suối", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        Else
            If Me.cmbDSThua.SelectedIndex >= 0 Then
                Dim iThua As clsThuaData
                ' The list holds clsThuaData items, so the selected entry gives its sheet and
                ' parcel numbers directly.
                iThua = cmbDSThua.Items(cmbDSThua.SelectedIndex)
                curSoTo = iThua.SoTo
                curSoThua = iThua.SoThua
            End If
        End If

        otf = New frmHoSoTD()
        otf.in_SoTo = curSoTo
        otf.in_SoThua = curSoThua
        otf.ShowDialog(Me)
        otf.Dispose()

        'cap nhat ban do
        ReloadMapData(False, "Những thửa đã KKĐK")
        ' Both layers are reloaded because editing a dossier in the dialog can move a parcel from
        ' one layer to the other.
        ReloadMapData(False, "Những thửa chưa KKĐK")
    End Sub

    Private Sub mnuKKDK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuKKDK.Click
        ' MapFunct is 0 only when no map tool is active, which the Load handler sets at start-up;
        ' other values block the command until the user leaves the current tool.
        If MapFunct = 0 Then
            Nhap_HS_KKDK()
        Else
            MsgBox("Bạn cần thoát khỏi chức năng hiện tại trước.", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' The order matters: the map view and highlight service must exist before LoadMapData and
    ''' ActiveFunctions run, and the database is connected only after every control is configured.
    ''' </summary>
    Private Sub Program_StartSUB(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objEvent As PBasic.EventServer
        Dim tmpLastBackupTime As DateTime

        Try
            InitializeValues()

            objEvent = New PBasic.EventServer
            Me.EventControl1.HesitationTime = 5
            ' The event control passes map view events to objEvent, reporting them only after the
            ' 5-unit hesitation time has passed.
            Call Me.EventControl1.AddMapView(MapView1.Dispatch, objEvent)

            With MapView1
                .Legend = New Legend
                .LocateTolerance = 4
                .BackgroundColor = RGB(255, 255, 255)
                .DefaultZ = 0
                ' The display color is changed only when the current color differs, which avoids
                ' resetting a color that is already right.
                If .HighlightColor <> RGB(0, 255, 255) Then
                    .HighlightedObjects.SetDisplayColor(RGB(0, 255, 255))
                End If
                If .SelectColor <> RGB(0, 255, 0) Then
                    .MapViewSelectedObjects.SetDisplayColor(RGB(0, 255, 0))
                End If

                .MousePointer = 126

                .PreserveMapScaleWhenResizing = True
                .SelectBehavior = 1
                .SelectBehaviorConditions = 1
                .SelectBehaviorZoomFactor = 1
                .ZoomFactor = 1.5
            End With

            MapFunct = 0

            ' objGeo_Hilight draws the search result highlights on this map view; the
            ' search-method handler later clears it with RemoveAllGeometries.
            objGeo_Hilight = New PClient.GeometryEditService
            objGeo_Hilight.MapView = MapView1.Dispatch

            objHilight_Style = GetAreaStyle(70, RGB(255, 0, 0), CType(3, PView.StyleSequenceTypeConstants), False, 0)
            objHilight_TextStyle = GetTextStyle("Tahoma", 600, RGB(255, 0, 0))

            Me.cmbPPTimThua.Items.Clear()
            Me.cmbPPTimThua.Items.Add("Theo BĐĐC mới")
            Me.cmbPPTimThua.Items.Add("Theo bản đồ cũ")
            Me.cmbPPTimThua.SelectedIndex = 0
            ' Mono's ToolStrip sizes a ToolStripTextBox by its text, dropping the designer's widths: the search boxes are held at them.
            For Each objBox In {(txtSoThuaSrch, 60), (txtSoToSrch, 35), (txtTenChuSrch, 150)}
                objBox.Item1.TextBox.MinimumSize = New Size(objBox.Item2, 0)
                objBox.Item1.TextBox.MaximumSize = objBox.Item1.TextBox.MinimumSize
            Next

            Dim curTop As Integer
            ' Every edit panel is placed at the map's top edge so each one opens level with the
            ' map.
            curTop = Me.MapView1.Top
            Me.grpNhapSoThua.Top = curTop
            Me.GrpBoxGopThua.Top = curTop
            Me.grpChiaThua.Top = curTop
            Me.grpNhanThua.Top = curTop
            Me.grpDoiLoaiThua.Top = curTop
            Me.grpDoKCDT.Top = curTop
            Me.cmbDoiLT_DSLoai.Items.Clear()
            Me.cmbDoiLT_DSLoai.Items.Add("Thửa đất sử dụng")
            Me.cmbDoiLT_DSLoai.Items.Add("Đường giao thông")
            Me.cmbDoiLT_DSLoai.Items.Add("Sông suối, thủy lợi")
            Me.cmbDoiLT_DSLoai.SelectedIndex = 0

            Me.Size = Screen.PrimaryScreen.WorkingArea.Size

            ' ConnectDB returns 0 on success; only then are the map data loaded and the map
            ' functions enabled.
            If ConnectDB(modDatabase.DataBase_FileName) = 0 Then
                Call LoadMapData(True)
                Call ActiveFunctions(True)
                tmpLastBackupTime = #1/1/1900#
                Try
                    ' A missing value gives back the sentinel default, and a value that cannot
                    ' convert leaves the sentinel in place because the error is swallowed.
                    tmpLastBackupTime = CType(Registry.GetValue(Params_Reg_Path, "LastBackup", #1/1/1900#), DateTime)
                Catch
                End Try
                ' On the first run the current time is stored, so the 10-day count starts from
                ' then and no warning is shown.
                If tmpLastBackupTime = #1/1/1900# Then
                    Registry.SetValue(Params_Reg_Path, "LastBackup", Now) ' xet ngay sao luu 
                ElseIf Now.Subtract(tmpLastBackupTime).TotalDays > 10 Then
                    MsgBox("Đã hơn 10 ngày bạn đã không Lưu-Dự-Phòng file dữ liệu." + vbNewLine + "Bạn nên chọn chức năng Lưu-Dự-Phòng" + vbNewLine + "để tránh mất dữ liệu khi xảy ra sự cố.", MsgBoxStyle.Exclamation)
                End If
            Else
                ' An empty file name means no database was chosen, so the error message is skipped
                ' but the functions are still disabled.
                If modDatabase.DataBase_FileName <> "" Then
                    MsgBox("Không thể kết nối với file dữ liệu.", MsgBoxStyle.Critical)
                End If
                Call ActiveFunctions(False)
            End If

            Me.WindowState = FormWindowState.Maximized
        Catch ex As Exception
            ' Any start-up exception goes to the shared handler, so the form can open with only
            ' part of its setup done.
            modDatabase.ExceptionHandler(ex, False)
        End Try
    End Sub

    Private Sub frmMapWindow_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only a user close asks for confirmation; closes for other reasons skip the question and
        ' go straight to hiding and closing the database.
        If e.CloseReason = CloseReason.UserClosing Then
            If MsgBox("Bạn muốn thoát chương trình?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then
                e.Cancel = True
                Exit Sub
            End If
        End If
        ' The window is hidden first so it is no longer visible while CloseDB runs.
        Me.Hide()
        CloseDB()
    End Sub

    ' Mono validates every box on closing (Windows only the active one), so each hidden number box would warn.
    Public Overrides Function ValidateChildren() As Boolean
        Return True
    End Function

    Private Sub Number_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDistance.Validating, txtSoThua01.Validating, txtSoTo01.Validating, txtSoThua02.Validating, txtSoTo02.Validating, txtSoThuaGop.Validating, txtSotoGop.Validating
        Dim checkNum As Integer
        ' AndAlso keeps CDbl from running on text that is not numeric; for example "-3" is numeric
        ' but negative, so checkNum is 0.
        If (IsNumeric(sender.text) AndAlso CDbl(sender.text) >= 0) Then checkNum = 1 Else checkNum = 0
        ' In VB And binds tighter than Or, so a blank box passes only when its Tag is "BlankOK";
        ' SplitType 5 turns off the warning entirely. e.Cancel is never set, so focus is not held.
        If (Not (CBool(checkNum) Or (sender.tag = "BlankOK") And (sender.text.trim = ""))) And (Me.SplitType <> 5) Then
            MsgBox("Kiểm tra lại dữ liệu nhập", MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub Number_Validating2(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSoToSrch.Validating, txtSoThuaSrch.Validating
        ' These search boxes are checked only for the first search method; the other method skips
        ' the numeric rule.
        If Me.cmbPPTimThua.SelectedIndex <> 0 Then Exit Sub

        Dim checkNum As Integer
        If (IsNumeric(sender.text) AndAlso CDbl(sender.text) >= 0) Then checkNum = 1 Else checkNum = 0
        If Not (CBool(checkNum) Or (sender.tag = "BlankOK") And (sender.text.trim = "")) Then
            MsgBox("Kiểm tra lại dữ liệu nhập", MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub StatusText1_DblClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStatus.DoubleClick
        ' The text is copied only when it is not empty.
        If txtStatus.Text <> "" Then Clipboard.SetText(txtStatus.Text)
    End Sub

    Private Sub mnuTKExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTKExcel.Click
        frmTKExcel.ShowDialog(Me)
    End Sub

    Private Sub mnuQL_KKDK_ChuSD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuQL_KKDK_ChuSD.Click

        ' The default form instance receives a reference to this window before it opens.
        frmQL_KKDK.frmBanDo = Me
        frmQL_KKDK.ShowDialog(Me)

        'cap nhat ban do
        ReloadMapData(False, "Những thửa đã KKĐK")
        ReloadMapData(False, "Những thửa chưa KKĐK")
    End Sub

    Private Sub mnuQL_HS_Quet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuQL_HS_Quet.Click

        ' The scan dossier window is modeless and reused; it is recreated only when it was never
        ' made or has been closed and disposed.
        If (frmHSQuet Is Nothing) OrElse (frmHSQuet.IsDisposed = True) Then
            frmHSQuet = New frmQLHoSo_Scan()
        End If

        If frmHSQuet.Visible = True Then
            frmHSQuet.Focus()
        Else
            frmHSQuet.Show(Me)
            frmHSQuet.SearchMode = True
        End If

        ' The search runs only when both the selected sheet and parcel numbers are positive,
        ' whether the window was just shown or only focused.
        If (curSelSoTo > 0) And (curSelSoThua > 0) Then
            frmHSQuet.TimHoSo(curSelSoTo, curSelSoThua)
        End If
    End Sub

    Private Sub mnuScanHoSo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuScan_Hoso.Click
        Dim otf As New frmScan_HoSo
        otf.ShowDialog(Me)
        otf.Dispose()
    End Sub

    Private Sub TrichLuc_Thuadat(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuExportDGN.Click
        ' -1000 marks "no parcel"; any number above it is sent as text, otherwise an empty string
        ' is sent.
        Dim curSoTo As Integer = -1000
        Dim curSoThua As Integer = -1000
        If MapView1.MapViewSelectedObjects.Count = 1 Then
            Dim objRs As GRecordset
            objRs = MapView1.MapViewSelectedObjects.Item(1).Recordset
            ' Unlike the dossier command, a selected object that is not a land-use parcel gives no
            ' warning; the dialog opens with empty fields.
            If FVal(objRs.GFields("LANDTYPE"), -1) = 0 Then
                curSoTo = FVal(objRs.GFields("SO_BDDC"), 0)
                curSoThua = FVal(objRs.GFields("SO_THUA"), 0)
            End If
        Else
            If Me.cmbDSThua.SelectedIndex >= 0 Then
                Dim iThua As clsThuaData
                iThua = cmbDSThua.Items(cmbDSThua.SelectedIndex)
                curSoTo = iThua.SoTo
                curSoThua = iThua.SoThua
            End If
        End If

        If curSoTo > -1000 Then
            frmTrichLuc_HSTD.in_SoTo = curSoTo.ToString
        Else : frmTrichLuc_HSTD.in_SoTo = ""
        End If


        If curSoThua > -1000 Then
            frmTrichLuc_HSTD.in_SoThua = curSoThua.ToString
        Else : frmTrichLuc_HSTD.in_SoThua = ""
        End If

        ' The default form instance is shown and not disposed, so the fields set above replace
        ' whatever the last call left.
        frmTrichLuc_HSTD.ShowDialog(Me)
    End Sub

    Private Sub cmbPPTimThua_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPPTimThua.SelectedIndexChanged
        If Me.cmbPPTimThua.SelectedIndex = 0 Then
            Me.lblTim_TenChu.Visible = True
            Me.txtTenChuSrch.Visible = True
        ElseIf Me.cmbPPTimThua.SelectedIndex = 1 Then
            Me.lblTim_TenChu.Visible = False
            Me.txtTenChuSrch.Visible = False
        End If
        ' Any change of search method clears the highlights, the result list and the parcel count,
        ' so results from the old method do not remain.
        objGeo_Hilight.RemoveAllGeometries()
        Me.cmbDSThua.Items.Clear()
        Me.txtSLThua.Text = "(0 thửa)"
    End Sub

    ' Xuat ra file DGN
    Private Sub mnuOutDGN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOutDGN.Click
        MsgBox("Tính năng đang thực hiện", MsgBoxStyle.OkOnly)
    End Sub

End Class

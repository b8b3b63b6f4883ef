Option Compare Text
Imports System
Imports Microsoft.VisualBasic
Imports System.Drawing
Imports PBasic
Imports PView
Imports PClient
Imports GDO
Imports Microsoft.VisualBasic.ControlChars
Imports System.Runtime.InteropServices
Imports System.Globalization.CultureInfo
Imports System.Threading
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMapWindow
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are disposed only on an explicit Dispose call; when called from the
            ' finalizer (disposing False), other managed objects may already be finalized and must
            ' not be touched. The container is Nothing when the form holds no non-visual
            ' components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The Finally block makes the base Form release its window handle and resources even
            ' when disposing the component container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region "Khai báo hàm"

    Dim objGeo_Hilight As PClient.GeometryEditService '--Đối tượng dùng cho việc hilight thửa đất

    Dim objHilight_Style As PView.StyleDefinition
    Dim objHilight_TextStyle As PView.StyleDefinition


#Region "Cấu hình nâng cao"
#End Region


    Dim objGEO_RanhThua_RS As GDO.GRecordset '--Dùng để chứa các thông tin vẽ ranh thửa đất

    ''' <summary>
    ''' Option Compare Text makes = comparisons in this file case-insensitive, so this name matches
    ''' under any casing there.
    ''' </summary>
    Const THUADAT_TABLENAME = "RANH_Thua_Vg"
#Region "Biến chương trình"

    '--Khai báo hằng số chức năng chương trình"

    Const MAPFUNC_VIEW = 0 ' 0 – Phóng to bản đồ
    ''' <summary>
    ''' The codes run from 0 to 5 and must stay distinct, since MapFunct stores exactly one of them.
    ''' </summary>
    Const MAPFUNC_SPLIT = 1 '1 - Bien dao tach thua
    Const MAPFUNC_MERGE = 2 '2 – Bien dao nhap thua
    Const MAPFUNC_EDIT = 3 '3 - Bien dao chinh ly
    Const MAPFUNC_CHANGETYPE = 4 ''4 - doi loai thua
    Const MAPFUNC_MEASURE = 5 '5 - cac tien ich do dem

#Region "Biến chia thửa"
    ''' <summary>
    ''' The six split codes run from 0 to 5 and must stay distinct, since SplitType stores exactly
    ''' one of them.
    ''' </summary>
    Const SplitType00 As Integer = 0 '--Chia thua gốc thành 2 thửa con (Xác định bởi tọa độ XY hoặc bởi kí ức)
    Const SplitType01 As Integer = 1 '--Tách thửa theo Số thửa & Số tờ
    Const SplitType02 As Integer = 2 '--Tách thửa tự do tạo thành 2 thửa 
    Const SplitType03 As Integer = 3 '--lấy khoảng cách
    Const SplitType04 As Integer = 4 '--Chia tách thủ công
    Const SplitType05 As Integer = 5 '--Trường hợp có chia tách bóng mát

    Dim objTD_Centroid As PBasic.point

    ''' <summary>
    ''' Defaults to 0, which equals SplitType00, until a split method is set.
    ''' </summary>
    Dim SplitType As Integer    '--Kiểu chia tách thửa
    ''' <summary>
    ''' Defaults to 0 before any split step has been taken.
    ''' </summary>
    Dim SplitStep As Integer
    Dim SplitByLine As Boolean  '--Có chia tách bằng đường kẻ


    Dim objSeamLine_DisplaySvc As PClient.GeometryDigitizeService '--Đối tượng vẽ đường chia tách
    Dim objSeamLineNote_DisplaySvc As PClient.GeometryEditService '--Đối tượng Hiển thị text đường chia
    Dim objTDGoc_DisplaySvc As PClient.GeometryEditService     '--Đối tượng vẽ thửa tạo thành (thửa gốc)
    Dim objTDCon_DisplaySvc As PClient.GeometryEditService     '--Đối tượng vẽ thửa tạo thành (thửa gốc)
    Dim objMeaText_DisplaySvc As PClient.GeometryEditService   '--Đối tượng vẽ thửa tạo thành (Đo đạc vẽ ký hiệu)

    '--Đối tượng dùng cho chia tách bóng mát
    Dim objSplitType05_DigSvc As PClient.GeometryDigitizeService
    Dim ObjSplitType05_TextStyle As PView.StyleDefinition
    Dim ObjSplitType05_Line As PBasic.LineGeometry


#End Region


#Region "Qui ước các loại style hiển thị"

    '***** QUY ƯỚC MÀU SẮC CÁC LOẠI THỬA ĐẤT *****
    'Thửa đất cũ
    Dim objTD_Vertex_Style As PView.StyleDefinition
    Dim objTD_Boundary_Style As PView.StyleDefinition

    'Thửa đất tách ra
    Dim objTDOut01_Style As PView.StyleDefinition

    'Thửa đất chưa tách ra
    Dim objTDOut02_Style As PView.StyleDefinition
    Dim objTDOutLabel_Style As PView.StyleDefinition

    ''' <summary>
    ''' False until set, so no seam line counts as finished before one is drawn.
    ''' </summary>
    Dim SeamLine_isFinished As Boolean '--Biến cho sự kiện vẽ đường tách xong

    Dim objSeamLineVertexLabel_Style As PView.StyleDefinition

    Dim objMarkLine_Style As PView.StyleDefinition
    Dim objMarkNode_Style As PView.StyleDefinition

    '--Style hiển thị giá trị đo đạc
    Dim ObjMeasureText_TextStyle As PView.StyleDefinition

#End Region

    Dim Seamline_Vertex_Name As Integer '--Số chỉ thị đỉnh đang dùng của lớp thủy hệ


    ''' <summary>
    ''' Field initializers run before the body of New, so this service and the geometries below
    ''' always exist by the time InitializeComponent runs. The undefaulted service and style fields
    ''' stay Nothing until some code assigns them.
    ''' </summary>
    Dim objSeamLineVertexDig As PClient.GeometryEditService = New PClient.GeometryEditService '--Đối tượng dùng cho việc đặt đỉnh cho một đường chia tách

    Dim objOrigin01 As PBasic.PointGeometry = New PointGeometry
    ''' <summary>
    ''' Both radii start at 0 until set.
    ''' </summary>
    Dim Radius01 As Double

    Dim objOrigin02 As PBasic.PointGeometry = New PointGeometry
    Dim Radius02 As Double

    Dim objLine01 As PBasic.LineGeometry = New LineGeometry
    Dim objLine02 As PBasic.LineGeometry = New LineGeometry


    Dim itsPoint01 As PBasic.point
    Dim itsPoint02 As PBasic.point
    Dim itsType As Integer   '//@@type intersection result
    ''' <summary>
    ''' Declared without bounds, so the array is Nothing until ReDim'd; UBound or Length on it
    ''' before then throws.
    ''' </summary>
    Dim intsPoints() As PBasic.point '--Mảng chứa giá trị các điểm giao nhau giữa đường cắt và thửa đất

    Dim TDGoc_Area As Double   '--Diện tích thửa gốc
    '--Biến ngõ vào/ra của hàm TT8_DIVIDER_TOPO
    Dim OUT_TDGoc_ID As Integer
    Dim OUT_TDGoc_SoTo As Integer
    Dim OUT_TDGoc_SoThua As Integer
    Dim OUT_TDGoc_BookMark
    Dim OUT_TD01_Area As Double
    Dim OUT_TD02_Area As Double
    '-- Hằng và biến chia tách thửa
#End Region

#Region "Biến cho chức năng Gộp thửa"
    ''' <summary>
    ''' Both start at 0 before any parcel is chosen for merging. Being Long, they hold the same
    ''' range as the Integer sheet and parcel fields in the split outputs.
    ''' </summary>
    Dim curSelSoThua As Long = 0
    Dim curSelSoTo As Long = 0
    Dim OUT_TDGOP_Area As Double

#End Region

    Dim objDizService As PClient.GeometryDigitizeService
    ''' <summary>
    ''' False until set, so no measurement counts as finished at start.
    ''' </summary>
    Dim MeasureFinished As Boolean
    Dim LastMeasurePoint As PBasic.point 'Biến lưu điểm đo đạc cuối cùng
#End Region

#Region "Thay đổi kích thước bản đồ"
    ''' <summary>
    ''' Holds one of the MAPFUNC_ codes. Its default of 0 equals MAPFUNC_VIEW, so the form starts in
    ''' view mode until a function is chosen.
    ''' </summary>
    Dim MapFunct As Integer '--Chứa mã chức năng Map hiện tại

    ''' <summary>
    ''' These start at 0 before any window position or unit has been recorded.
    ''' </summary>
    Dim LastWinX As Double, LastWinY As Double
    Dim UnitWinX As Double, UnitWinY As Double
    Dim HaveMouseMove As Boolean
#End Region

#Region "Chức năng đổi loại thửa đất"
    ''' <summary>
    ''' Starts at -1 so it cannot equal any valid zero-based list index before a layer has been
    ''' recorded.
    ''' </summary>
    Dim LastLayer_Index As Integer = -1
#End Region

#Region "Bien lien quan Ho so Scan"
    ''' <summary>
    ''' This is a string, so comparisons with it are text comparisons, case-insensitive in this
    ''' file.
    ''' </summary>
    Dim DS_ToBD_HienNhan As String = "-9"
    Dim frmHSQuet As frmQLHoSo_Scan
#End Region

    ''' <summary>
    ''' The WithEvents control fields stay Nothing until InitializeComponent assigns them, and
    ''' Handles-clause handlers attach only at that assignment, so no control may be touched before
    ''' this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class

Option Strict Off
Option Explicit On 
Option Compare Text

Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient

Partial Public Class frmHoSoTD
    Inherits System.Windows.Forms.Form
#Region "Khai bao bien"
    ' Nho 4 bien nay va thu tu ben duoi de su dung tham chieu den XDoTD neu doi SoTo/SoThua
    Public in_SoTo As Integer = 0
    Public in_SoThua As Integer = 0

    ''' <summary>
    ''' Shared, so these arrays belong to the class: their contents outlive one form and are seen by
    ''' every open frmHoSoTD. Both stay Nothing until assigned.
    ''' </summary>
    Private Shared ChuSD_ID() As Integer
    Private Shared DSEditedThua() As clsSoTo_Thua

    'Bien de nho ID HSDC hien dang duoc chon
    Private current_HSGOC_ID As Integer
    Private current_HSTAM_ID As Integer
    Private RanhThua_ID As Integer

    ' Diện tích quy hoạch của thửa đất
    Private DienTichBD As Double

    'Khao bao bien quan ly hoso_scan
    Private frmHSQuet As New frmQLHoSo_Scan

    ''' <summary>
    ''' Both stay Nothing until a recordset is assigned.
    ''' </summary>
    Private objHSScan_RS As DAO.Recordset
    Private objXuDong_RS As DAO.Recordset
    Private LuuSoToThua As String
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

End Class

' Simple value holders for queries, old-parcel labels, land parcels, place names and household
' members, each overriding ToString to give the text shown when the object is listed, plus a
' comparer that orders FileInfo objects by creation time with the newest first. Option Compare
' Text makes the string equality tests here case-insensitive.
Option Compare Text
Imports System.IO

Public Class clsQuery

    Sub New()
        _ID = 0
        _Ten = ""
    End Sub

    Sub New(ByVal TenQuery As String, ByVal ID As Integer)
        _ID = ID
        _Ten = TenQuery
    End Sub

    Private _ID As Integer
    Public Property ID() As Integer
        Get
            Return _ID
        End Get
        Set(ByVal Value As Integer)
            _ID = Value
        End Set
    End Property


    Private _Ten As String
    Public Property TenQuery() As String
        Get
            Return _Ten
        End Get
        Set(ByVal Value As String)
            _Ten = Value
        End Set
    End Property

    ''' <summary>
    ''' Returning the name lets a list control holding these objects show the query name directly.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return _Ten
    End Function

End Class


'Dùng để xác định vị trí của thửa cũ trên bản vẽ
Public Class clsViTri_ThuaCu
    Public objText As PBasic.TextPointGeometry
    Private DisplayText As String

    ''' <summary>
    ''' The label puts the parcel number first and the sheet number in brackets, e.g. SoTo "3" and
    ''' SoThua "12" give "12 (3)"; the geometry is kept only as a reference.
    ''' </summary>
    Public Sub New(ByVal SoTo As String, ByVal SoThua As String, ByVal geoText As PBasic.TextPointGeometry)
        DisplayText = SoThua & " (" & SoTo & ")"
        objText = geoText
    End Sub
    Public Overrides Function ToString() As String
        Return DisplayText
    End Function

End Class
'Dùng để lưu trữ tạm thời các thông tin về thửa đất
Public Class clsThuaData

    Private _dbID As Integer
    Private _SoTo As Integer
    Private _SoThua As Integer
    Private _TenChu As String
    Private _KKDK As Boolean
    Public Sub New()
        _dbID = 0
        _SoTo = 0
        _SoThua = 0
        _TenChu = ""
        _KKDK = False
    End Sub

    Public Sub New(ByVal SoTo As Integer, ByVal SoThua As Integer, ByVal TenChu As String, ByVal KKDK As Boolean, ByVal ID As Integer)
        _dbID = ID
        _SoTo = SoTo
        _SoThua = SoThua
        _TenChu = TenChu
        _KKDK = KKDK
    End Sub

    Public Property ID() As Integer
        Get
            Return _dbID
        End Get
        Set(ByVal Value As Integer)
            _dbID = Value
        End Set
    End Property

    Public Property SoTo() As Integer
        Get
            Return _SoTo
        End Get
        Set(ByVal Value As Integer)
            _SoTo = Value
        End Set
    End Property

    Public Property SoThua() As Integer
        Get
            Return _SoThua
        End Get
        Set(ByVal Value As Integer)
            _SoThua = Value
        End Set
    End Property

    Public Property TenChu() As String
        Get
            Return _TenChu
        End Get
        Set(ByVal Value As String)
            _TenChu = Value
        End Set
    End Property

    Public Property KKDK() As Boolean
        Get
            Return _KKDK
        End Get
        Set(ByVal Value As Boolean)
            _KKDK = Value
        End Set
    End Property

    ''' <summary>
    ''' Parcel number, sheet in brackets, owner, then K when KKDK is set or a dash otherwise, e.g.
    ''' SoTo 3, SoThua 12, owner "X", KKDK True give "12 (3), X, (K)".
    ''' </summary>
    Public Overrides Function ToString() As String
        Return _SoThua.ToString & " (" & _SoTo.ToString & "), " & _TenChu & ", (" & IIf(_KKDK, "K", "-") & ")"
    End Function
End Class



Public Class clsDiaDanh

    Dim _TenDiaDanh As String
    Dim _CapDiaDanh As String

    Public Sub New()
        _TenDiaDanh = ""
        _CapDiaDanh = ""
    End Sub

    Public Sub New(ByVal TenDiaDanh As String, ByVal CapDiaDanh As String)
        _TenDiaDanh = TenDiaDanh
        _CapDiaDanh = CapDiaDanh
    End Sub

    ''' <summary>
    ''' Only the first word becomes the level: "Xa Binh An" gives pos 2, level "Xa" and name "Binh
    ''' An". With no space IndexOf returns -1, so Substring(0) keeps the whole string as the name
    ''' and pos is reset to 0 so the level is empty. A Nothing argument throws.
    ''' </summary>
    Public Sub New(ByVal FullName As String)
        Dim pos As Integer = FullName.IndexOf(" "c)
        _TenDiaDanh = FullName.Substring(pos + 1).Trim
        If pos < 0 Then
            pos = 0
        End If
        _CapDiaDanh = FullName.Substring(0, pos).Trim
    End Sub

    Public Property TenDiaDanh() As String
        Get
            Return _TenDiaDanh
        End Get
        Set(ByVal Value As String)
            _TenDiaDanh = Value
        End Set
    End Property

    Public Property CapDiaDanh() As String
        Get
            Return _CapDiaDanh
        End Get
        Set(ByVal Value As String)
            _CapDiaDanh = Value
        End Set
    End Property

    ''' <summary>
    ''' An empty level gives the bare name; otherwise e.g. "Binh An (Xa)".
    ''' </summary>
    Public Overrides Function ToString() As String
        If _CapDiaDanh = "" Then
            Return _TenDiaDanh
        Else
            Return _TenDiaDanh & " (" & _CapDiaDanh & ")"
        End If
    End Function

    ''' <summary>
    ''' Reverses the one-argument constructor; with an empty level the result starts with a space,
    ''' which that constructor strips again.
    ''' </summary>
    Public Function FullName() As String
        Return _CapDiaDanh & " " & _TenDiaDanh
    End Function

End Class


Public Class clsNhanKhau

    Dim _ID As Integer
    Dim _HoTen As String
    Dim _NgaySinh As String
    Dim _CMND As String

    Public Sub New()
        _ID = 0
        _HoTen = ""
        _NgaySinh = ""
    End Sub

    Public Sub New(ByVal ID As Integer, ByVal HoTen As String, ByVal CMND As String, ByVal NgaySinh As String)
        _ID = ID
        _HoTen = HoTen
        _NgaySinh = NgaySinh
        _CMND= CMND
    End Sub

    ''' <summary>
    ''' Exposes the Integer field as a String, so assignments are converted implicitly and a
    ''' non-numeric value throws an InvalidCastException.
    ''' </summary>
    Public Property ID() As String
        Get
            Return _ID
        End Get
        Set(ByVal Value As String)
            _ID = Value
        End Set
    End Property

    Public Property HoTen() As String
        Get
            Return _HoTen
        End Get
        Set(ByVal Value As String)
            _HoTen = Value
        End Set
    End Property
    Public Property CMND() As String
        Get
            Return _CMND
        End Get
        Set(ByVal Value As String)
            _CMND = Value
        End Set
    End Property

    Public Property NgaySinh() As String
        Get
            Return _NgaySinh
        End Get
        Set(ByVal Value As String)
            _NgaySinh = Value
        End Set
    End Property

    ''' <summary>
    ''' The default constructor leaves _CMND unset, which concatenates as empty text.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return _CMND & ", " & _HoTen & ", " & _NgaySinh
    End Function
End Class


Class FileDateComparer
    Implements IComparer

    ''' <summary>
    ''' The result is inverted against normal ordering: an earlier first file returns 1, so
    ''' Array.Sort or ArrayList.Sort puts the most recently created files first. Arguments that are
    ''' not FileInfo make DirectCast throw an InvalidCastException.
    ''' </summary>
    Function Compare(ByVal info1 As Object, ByVal info2 As Object) As Integer _
    Implements IComparer.Compare

        Dim d1 As Date
        Dim d2 As Date

        Dim f1 As FileInfo = DirectCast(info1, FileInfo)
        Dim f2 As FileInfo = DirectCast(info2, FileInfo)

        d1 = f1.CreationTime
        d2 = f2.CreationTime

        If d1 < d2 Then
            Return 1
        ElseIf d1 > d2 Then
            Return -1
        Else
            Return 0
        End If
    End Function
End Class

' Holds the name, file code, sequence number, page number and optional extra label of one paper
' document, and builds a file name from them. The constructor and Reset put the same starting
' state in place: sequence 1, page 1, no extra label. Text comparison makes the empty-label check
' in FileName case-insensitive.
Option Compare Text

Friend Class clsGiayTo
    Private _TenDOC As String
    Private _STT As Integer
    Private _Trang As Integer
    Private _TTPhu As String
    Private _MaFile As String
    Public Sub New(ByVal TenDoc As String, ByVal Ma_File As String)
        _TenDOC = TenDoc
        _MaFile = Ma_File
        _STT = 1
        _Trang = 1
        _TTPhu = ""
    End Sub
    Public Sub Reset()
        _STT = 1
        _Trang = 1
        _TTPhu = ""
    End Sub

    Public Property Ma_File() As String
        Get
            Return _MaFile
        End Get
        Set(ByVal value As String)
            _MaFile = value
        End Set
    End Property
    Public Property TenGiayTo() As String
        Get
            Return _TenDOC
        End Get
        Set(ByVal Value As String)
            _TenDOC = Value
        End Set
    End Property
    Public Property STT() As Integer
        Get
            Return _STT
        End Get
        Set(ByVal Value As Integer)
            _STT = Value
        End Set
    End Property
    Public Property TrangSo() As Integer
        Get
            Return _Trang
        End Get
        Set(ByVal Value As Integer)
            _Trang = Value
        End Set
    End Property
    Public Property ThongTinPhu() As String
        Get
            Return _TTPhu
        End Get
        Set(ByVal Value As String)
            _TTPhu = Value
        End Set
    End Property
    ''' <summary>
    ''' Anything that shows this object through ToString displays the document name.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return _TenDOC
    End Function
    ''' <summary>
    ''' Numbers are padded to two digits; values of 100 or more simply print wider.
    ''' </summary>
    Public ReadOnly Property FileName() As String
        Get
            ' Nothing also compares equal to "" here. For example, code "ABC" with sequence 3 and
            ' page 12 gives "ABC_B03_T12", and a label "x" gives "ABC_(x)_B03_T12".
            If _TTPhu = "" Then
                Return _MaFile & "_B" & _STT.ToString("00") & "_T" & _Trang.ToString("00")
            Else
                Return _MaFile & "_(" & _TTPhu & ")_B" & _STT.ToString("00") & "_T" & _Trang.ToString("00")
            End If
        End Get
    End Property
End Class

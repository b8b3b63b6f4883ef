' Keeps an image file's name, its full path and an integer GocXoay together. ToString returns only
' the name, so a list that displays these items shows the bare file name while the path stays
' available.
Option Explicit On
#Region " clsImageFileItem "

''' <summary>
''' To hold the file name and the full path together.
''' </summary>
Friend Class clsImageFileItem

#Region " Private varialbles "

Private _FileName As String
Private _FullPath As String
''' <summary>
''' Unlike the name and path, GocXoay can be changed after construction through its property.
''' </summary>
Private _GocXoay as Integer

#End Region

#Region " Constructor "

Public Sub New(ByVal FileName As String, ByVal FullPath As String, ByVal GocXoay As Integer)
    _FileName = FileName
    _FullPath = FullPath
    _GocXoay = GocXoay
End Sub

#End Region

#Region " Property "

    ReadOnly Property FullPath()
        Get
            Return _FullPath
        End Get
    End Property

    Property GocXoay()
        Get
        Return _GocXoay
        End Get
        Set(ByVal Value)
        _GocXoay = Value
        End Set
    End Property

#End Region

#Region " Overridden methods "

''' <summary>
''' Lists and combo boxes call ToString for display text, so they show the file name and not the
''' path.
''' </summary>
Public Overrides Function ToString() As String
    Return _FileName
End Function

#End Region

End Class

#End Region    ' #Class clsImageFileItem

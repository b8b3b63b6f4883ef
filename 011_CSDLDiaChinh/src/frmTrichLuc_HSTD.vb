''' <summary>
''' Trích lục hồ sơ thửa đất: the parcel plan extract and the certificate export to design files.
''' </summary>
Public Class frmTrichLuc_HSTD
    Inherits System.Windows.Forms.Form

    Public in_SoTo As String
    Public in_SoThua As String

    Public Sub Export_GCN(ByVal Filter As String)
        Throw New NotImplementedException
    End Sub
End Class

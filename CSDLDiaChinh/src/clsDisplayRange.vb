' Loads the RANH_THUA_VG table from an Access spatial database into MapView1, fits the view to it
' and returns the fitted view's corner coordinates through the ByRef arguments. The connection is
' opened first and closed only after the range has been read, and any failure returns all-zero
' coordinates.
Imports GDO
Imports MapviewLib
Imports PView
Imports PClient
Public Class clsDisplayRange
    Public Sub GetRanhThua_Range(ByVal DBFile As String, ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double)
        Dim conDGM As New PClient.Connection
        Try
            Dim legenEntr As PView.LegendEntry

            ' A fresh legend replaces whatever the view held, so the range read below reflects
            ' only the entry appended here.
            MapView1.Legend = New PView.Legend
            MapView1.Width = 1000
            MapView1.Height = 1000

            With conDGM
                'Open database CSDL_DatDai
                .Location = DBFile
                .Mode = 0
                .Type = "Access.GDatabase"
                .Name = "CSDL_DatDai"
                .Connect()

            End With

            'Hien thi thua dat
            legenEntr = New PView.LegendEntry
            With legenEntr
                .GeometryFieldName = "Geometry"
                .InputRecordset = conDGM.Database.OpenRecordset("RANH_THUA_VG", 2, 4)
                .Style = GetAreaStyle(30, 0, StyleSequenceTypeConstants.cdoSingle)
                .Locatable = True
                .DisplayMode = 1
            End With
            MapView1.Legend.LegendEntries.Append(legenEntr)

            legenEntr.LoadData()

            MapView1.Fit()
            MapView1.Refresh(True)

            'Lay khu vuc toan quoc
            Dim x3 As Double
            ' GetRange fills six outputs. The third and sixth both land in x3, which is then
            ' dropped, so only x1, y1, x2 and y2 reach the caller.
            MapView1.GetRange(x1, y1, x3, x2, y2, x3)

            conDGM.Disconnect()

        Catch ex As Exception
            ' Any failure, including a failed Connect, leaves all four outputs at zero.
            x1 = 0
            x2 = 0
            y1 = 0
            y2 = 0
            ' Disconnect is retried here with its own exceptions swallowed, since the connection
            ' may never have opened.
            Try
                conDGM.Disconnect()
            Catch
            End Try
        End Try
    End Sub

End Class

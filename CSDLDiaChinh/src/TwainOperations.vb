Option Compare Text
Public Module TwainOperations
    Public Save_ImdFileName As String
    ''' <summary>
    ''' Hàm quét ảnh của các tờ giấy. Trả về một danh sách các đường dẫn đến các files ảnh hợp lệ vừa được quét
    ''' </summary>
    ''' <param name="ScannerInfo">Thông tin về máy scanner</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ScanImages(ByRef ScannerInfo As String, _
                        Optional ByVal ImageType As String = ".jpg", _
                        Optional CloseScannerUIAfterImageTransfer As Boolean = True) As List(Of String)
        Try
            Dim scanner As modScan.TwainHandler = New modScan.TwainHandler
            Try
                Dim result = scanner.SelectSourceAndScan(ImageType, CloseScannerUIAfterImageTransfer, ScannerInfo)
                ' Nothing also compares equal to "", so either value counts as no scanner given. The
                ' chosen source is then written back through ByRef for the caller to reuse.
                If ScannerInfo = "" Then
                    ScannerInfo = scanner.GetScanObj.GetSelectedSourceInfo()
                End If
                Return result
            Finally
                scanner.Close()
                scanner.Dispose()
            End Try
        Catch ex As Exception
            ' Any failure returns an empty list, which callers cannot tell apart from a scan that
            ' produced no images.
            Return New List(Of String)
        End Try
    End Function

    Public Function GetScanSource() As String
        Try
            Dim scanner As modScan.TwainHandler = New modScan.TwainHandler
            Try
                Dim scanobj = scanner.GetScanObj
                scanobj.SelectImageSource()
                Return scanobj.GetSelectedSourceInfo()
            Finally
                scanner.Close()
                scanner.Dispose()
            End Try
        Catch ex As Exception
            ' Failure is reported as an empty string rather than an exception.
            Return ""
        End Try
    End Function

End Module

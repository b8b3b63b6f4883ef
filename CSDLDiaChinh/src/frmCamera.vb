' Runs a camera preview window that saves single frames as JPEG files on request. The constructor
' reads camera settings from a dialog, starts the preview and asks for a first frame, and sets
' CameraReady only if all of that succeeds. CaptureImage records a target file name and requests a
' frame. The FrameCaptureComplete handler scales, rotates and saves that frame, then raises
' CaptureEnd with the path. The pending file name is the state shared between request and handler.
' Closing by the user is blocked, so the form ends only through the Close overload, which also
' releases the capture.
Option Compare Text

Imports CamScanner

Partial Public Class frmCamera
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Try
            ' CameraReady stays False on cancel or on any exception, so the Activated handler then
            ' closes the form.
            CameraReady = False 'Mặc định là Máy ảnh chưa sẵn sàng
            'Gọi bảng cài đặt camera
            Dim Dialog As New dlgCamConfig
            Dialog.ShowDialog()
            ' Returning here leaves CaptureInfo as Nothing, which is why Close checks it before
            ' disposing.
            If Dialog.DialogResult = Windows.Forms.DialogResult.Cancel Then 'Huỷ việc lựa chọn camera
                If Dialog.NoCamera Then
                    MsgBox("Không tìm thấy Camera")
                End If
                Dialog.Dispose()
                Return
            End If
            ImageSize = Dialog.ImgSize
            KieuXoay = Dialog.KieuXoay

            'Xử lý chụp
            CaptureInfo = New Capture(Dialog.SelectedCamera)
            CaptureInfo.PreviewWindow = pnPreview
            CaptureInfo.FrameRate = 5 'Tốc độ nhanh, chậm: 2,3,5
            CaptureInfo.FrameSize = CaptureInfo.VideoCaps.MaxFrameSize
            CaptureInfo.RenderPreview()
            AddHandler CaptureInfo.FrameCaptureComplete, _
              AddressOf ImagCeapture_Finished 'Nhận ảnh khi chụp xong
            ' With the name empty, the handler discards the frame requested on the next line.
            NextImage_FileName = ""
            CaptureInfo.CaptureFrame()

            lblThongBao.Location = pnPreview.Location
            lblThongBao.Size = pnPreview.Size
            Dialog.Dispose()
            CameraReady = True
        Catch ex As Exception
            MsgBox("Có Lỗi khi khởi tạo camera!", MsgBoxStyle.Critical, "Lỗi Camera")
            ExceptionHandler(ex, True)
        End Try


    End Sub

    Private CaptureInfo As Capture
    Private ImageSize As System.Drawing.Size
    Private KieuXoay As Integer
    Private NextImage_FileName As String
    Public CameraReady As Boolean
    Private Sub frmCamera_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' A failed or cancelled setup closes the form the first time it is shown, with a Cancel
        ' result.
        If Not CameraReady Then 'Camera chưa sẵn sàng, đóng form cho xong
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        End If
    End Sub

    Private Sub FormClosing_Handler(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Only user-initiated closes are cancelled; the Close overload below detaches this handler
        ' before it closes the form.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Disposal runs only if the constructor got as far as creating the capture.
    ''' </summary>
    Overloads Sub Close()
        RemoveHandler Me.FormClosing, AddressOf FormClosing_Handler
        If CaptureInfo IsNot Nothing Then
            CaptureInfo.DisposeCapture()
            CaptureInfo.Dispose()
        End If
        MyBase.Close()
    End Sub

    Delegate Sub CaptureEndEventHandler(ByVal sender As Object, ByVal ImageFile As String)
    Public Event CaptureEnd As CaptureEndEventHandler
    Private Sub ImagCeapture_Finished(ByVal Frame As System.Drawing.Bitmap)
        Try
            ' Frames that arrive while no file name is pending, such as the one requested in the
            ' constructor, are ignored.
            If NextImage_FileName = "" Then Exit Sub
            Using NewBMP As New System.Drawing.Bitmap(ImageSize.Width, ImageSize.Height)
                Using DrawArea As System.Drawing.Graphics = _
                  System.Drawing.Graphics.FromImage(NewBMP)
                    With DrawArea
                        .SmoothingMode = Drawing.Drawing2D.SmoothingMode.HighQuality
                        .InterpolationMode = Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
                        .PixelOffsetMode = Drawing.Drawing2D.PixelOffsetMode.HighQuality
                        ' The frame is stretched to fill ImageSize, without keeping its aspect.
                        ' For example, a 1600x1200 frame drawn into 800x600 is halved on each
                        ' side.
                        .DrawImage(Frame, _
                                      New Rectangle(0, 0, ImageSize.Width, ImageSize.Height))
                    End With
                End Using
                'Xoay file ảnh
                NewBMP.RotateFlip(CType(KieuXoay, System.Drawing.RotateFlipType))

                ' Through a stream: Mono's GDI+ takes the path as given (no MONO_IOMAP).
                Using ImageStream As New IO.FileStream(NextImage_FileName, IO.FileMode.Create)
                    ' Rotation runs after scaling, so a quarter-turn RotateFlipType saves an
                    ' 800x600 image as 600x800.
                    NewBMP.Save(ImageStream, System.Drawing.Imaging.ImageFormat.Jpeg)
                End Using
            End Using
            lblThongBao.Visible = False
            ' The label is hidden and the event raised only after the file is written; on an error
            ' both are skipped.
            RaiseEvent CaptureEnd(Me, NextImage_FileName)
        Catch ex As Exception
            MsgBox("Có Lỗi khi lưu file ảnh!", MsgBoxStyle.Critical, "Lỗi Lưu File")
            ExceptionHandler(ex, True)
        End Try
    End Sub

    Public Sub CaptureImage(ByVal FileName As String)

        Try
            lblThongBao.Text = "Đang chụp ảnh, lưu vào file:" & vbCrLf & FileName
            lblThongBao.Visible = True
            ' Refresh paints the notice at once, before the capture request is made.
            lblThongBao.Refresh()

            ' The name is stored before the frame is requested, so the handler can read it when
            ' the frame arrives.
            NextImage_FileName = FileName
            CaptureInfo.CaptureFrame()
        Catch ex As Exception
            MsgBox("Có Lỗi khi chụp ảnh!", MsgBoxStyle.Critical, "Lỗi chụp ảnh")
            ExceptionHandler(ex, True)
        End Try

    End Sub

    Private Sub Form_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        'Resize lại theo tỷ lệ 4:3
        Dim PreSize As Size
        Dim WidthDelta As Integer = Me.Width - pnPreview.Width
        Dim HeightDelta As Integer = Me.Height - pnPreview.Height
        PreSize.Width = pnPreview.Width
        PreSize.Height = pnPreview.Height
        ' The panel is snapped to 4:3 when it is off by more than 2. For example, 640x400 gives
        ' 160 against 133.3, so the height becomes 480. The form's border deltas are then added
        ' back.
        If Math.Abs(PreSize.Width / 4 - PreSize.Height / 3) > 2 Then
            If PreSize.Width / 4 < PreSize.Height / 3 Then
                PreSize.Width = CInt(Math.Round(PreSize.Height / 3 * 4, 0))
            Else
                PreSize.Height = CInt(Math.Round(PreSize.Width / 4 * 3, 0))
            End If
            PreSize.Width += WidthDelta
            PreSize.Height += HeightDelta
            Me.Size = PreSize
        End If
    End Sub
End Class

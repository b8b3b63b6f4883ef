Option Compare Text
Option Explicit On

''' <summary>
''' Form nay dung de hien thi hinh anh cua tai lieu da quet dang ky
''' </summary>
''' <remarks></remarks>
Public Class frmXemHS_Quet
    Private _ImageFile As String
    Public Event AfterRotation(ByVal sender As Object, ByVal Rotation As Integer)

    ''' <summary>
    ''' Untyped, so it is Object. The setter converts with CInt.
    ''' </summary>
    Public Property Rotation()
        Get
            Return imgViewer.Rotation
        End Get
        Set(ByVal value)
            imgViewer.Rotation = CInt(value)
        End Set
    End Property

    Public Sub ShowImage(ByVal ImageFile As String, ByVal Rotation As Integer)
        ' The same path returns at once, so a new Rotation for an unchanged file is ignored.
        If _ImageFile = ImageFile Then Exit Sub
        ' Zoom and position are read before ImagePath changes, so they can be put back when
        ' chkFixedView is checked.
        Dim ImageTopLeft As Point, ImageZoom As Double
        ImageTopLeft = imgViewer.ImageTopLeft
        ImageZoom = imgViewer.Zoom
        imgViewer.Rotation = Rotation
        imgViewer.ImagePath = ImageFile

        If chkFixedView.Checked Then
            imgViewer.Zoom = ImageZoom
            imgViewer.ImageTopLeft = ImageTopLeft
        End If
        ' Stored only after loading, so a failed load can be retried with the same path.
        _ImageFile = ImageFile
    End Sub

    Private Sub frmImageView_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
    End Sub
    Private Sub frmXemHS_Quet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Top = 3 ' it appears that form's Top property is being set after load... so resetting it here.
        ' Matches Top = 3: a 1040 work area gives height 1037, filling rows 3 to 1040.
        Height = Screen.GetWorkingArea(Location).Height - 3
    End Sub
    Private Sub imgViewer_AfterRotation(ByVal sender As Object, ByVal e As FENRIMEXProjects.ImageViewerRotationEventArgs) Handles imgViewer.AfterRotation
        RaiseEvent AfterRotation(Me, e.Rotation)
    End Sub
End Class

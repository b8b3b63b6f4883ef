Namespace FENRIMEXProjects

    ''' <summary>
    ''' Carries the rotation after the Rotation setter has reduced it to 0..359.
    ''' </summary>
    Public Class ImageViewerRotationEventArgs
        Inherits EventArgs
        Public ReadOnly Rotation As Integer
        Public Sub New(ByVal Rotation As Integer)
            Me.Rotation = Rotation
        End Sub
    End Class

    ''' <summary>
    ''' Image viewer of scanned pages: the image at ImagePath is drawn turned by Rotation (degrees),
    ''' at Zoom percent, with its top left corner at ImageTopLeft. The menu turns it and zooms, a
    ''' drag moves it.
    ''' </summary>
    Public Class FENRIMEXImageViewer
        Inherits UserControl

        ''' <summary>
        ''' Raised only by the two turn buttons, after the new angle is stored; setting Rotation
        ''' from code does not raise it.
        ''' </summary>
        Public Event AfterRotation(ByVal sender As Object, ByVal e As ImageViewerRotationEventArgs)

        Private _Image As Image
        Private _ImagePath As String = ""
        Private _Rotation As Integer
        Private _Zoom As Double = 100
        Private _ImageTopLeft As Point
        ''' <summary>
        ''' Last mouse position seen during a drag; each move shifts the image by the distance from
        ''' here, then updates it.
        ''' </summary>
        Private DragFrom As Point
        ''' <summary>
        ''' MenuButton_Click picks the action by each button's index in this panel, so the button
        ''' order in the constructor matters.
        ''' </summary>
        Private WithEvents pnMenu As New FlowLayoutPanel
        Private WithEvents pnView As New Panel

        Public Property BackgroundColor As Color
        Public Property GifAnimation As Boolean
        Public Property GifFPS As Double
        Public Property MenuColor As Color
        ''' <summary>
        ''' Stored in pnMenu itself rather than in a field.
        ''' </summary>
        Public Property MenuPanelColor As Color
            Get
                Return pnMenu.BackColor
            End Get
            Set(ByVal value As Color)
                pnMenu.BackColor = value
            End Set
        End Property
        Public Property NavigationPanelColor As Color
        Public Property NavigationTextColor As Color
        Public Property OpenButton As Boolean
        Public Property PreviewButton As Boolean
        Public Property PreviewPanelColor As Color
        Public Property PreviewText As String
        Public Property PreviewTextColor As Color
        Public Property Scrollbars As Boolean
        Public Property ShowPreview As Boolean
        Public Property TextColor As Color

        Public Sub New()
            pnMenu.Dock = DockStyle.Top
            pnMenu.Height = 30
            ' Turn left, turn right, zoom in, zoom out: small buttons, leaving the rest of the bar to the host form.
            For Each Cmd As String In New String() {"↺", "↻", "+", "-"}
                Dim btn As New Button
                btn.Text = Cmd
                btn.AutoSize = True
                btn.AutoSizeMode = AutoSizeMode.GrowAndShrink
                AddHandler btn.Click, AddressOf MenuButton_Click
                pnMenu.Controls.Add(btn)
            Next
            pnView.Dock = DockStyle.Fill
            ' The fill panel is added before the top bar so the bar docks first and the view gets
            ' only the space below it.
            Controls.Add(pnView)
            Controls.Add(pnMenu)
            ' DoubleBuffered is protected on Control, so it is set through reflection; this stops
            ' flicker from repaints during a drag.
            pnView.GetType().GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(pnView, True, Nothing)
        End Sub

        Public Property Image() As Image
            Get
                Return _Image
            End Get
            Set(ByVal value As Image)
                _Image = value
                pnView.Invalidate()
            End Set
        End Property

        ''' <summary>An empty path clears the image; the file is read without keeping it open.</summary>
        Public Property ImagePath() As String
            Get
                Return _ImagePath
            End Get
            Set(ByVal value As String)
                _ImagePath = value
                If _Image IsNot Nothing Then _Image.Dispose()
                _Image = Nothing
                If value <> "" Then
                    Using fs As New IO.FileStream(value, IO.FileMode.Open, IO.FileAccess.Read)
                        ' Copying into a new Bitmap lets the stream close, because an image from
                        ' FromStream needs its stream for its whole life.
                        _Image = New Bitmap(Image.FromStream(fs))
                    End Using
                End If
                ' A new image starts at 100% and at the corner, but keeps the current rotation.
                _Zoom = 100
                _ImageTopLeft = Point.Empty
                pnView.Invalidate()
            End Set
        End Property

        Public Property Rotation() As Integer
            Get
                Return _Rotation
            End Get
            Set(ByVal value As Integer)
                ' Any integer maps into 0..359, for example -90 gives 270 and 450 gives 90.
                _Rotation = ((value Mod 360) + 360) Mod 360
                pnView.Invalidate()
            End Set
        End Property

        Public Property Zoom() As Double
            Get
                Return _Zoom
            End Get
            Set(ByVal value As Double)
                ' Zero or negative values are ignored, but the view still repaints.
                If value > 0 Then _Zoom = value
                pnView.Invalidate()
            End Set
        End Property

        Public Property ImageTopLeft() As Point
            Get
                Return _ImageTopLeft
            End Get
            Set(ByVal value As Point)
                _ImageTopLeft = value
                pnView.Invalidate()
            End Set
        End Property

        Private Sub MenuButton_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' The index matches the order of the array in the constructor: 0 turn left, 1 turn
            ' right, 2 zoom in, 3 zoom out.
            Select Case pnMenu.Controls.IndexOf(sender)
                Case 0, 1
                    ' Adding 270 turns left by 90 once normalised, for example 0 becomes 270 and
                    ' 90 becomes 0.
                    Rotation = _Rotation + IIf(pnMenu.Controls.IndexOf(sender) = 0, 270, 90)
                    RaiseEvent AfterRotation(Me, New ImageViewerRotationEventArgs(_Rotation))
                ' Each step is 25%, so 100 becomes 125 and then 156.25; zooming out divides by the
                ' same factor.
                Case 2 : Zoom = _Zoom * 1.25
                Case 3 : Zoom = _Zoom / 1.25
            End Select
        End Sub

        Private Sub pnView_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles pnView.Paint
            e.Graphics.Clear(BackgroundColor)
            If _Image Is Nothing Then Exit Sub
            ' W and H are the scaled size before turning, for example 800x600 at 125% gives
            ' 1000x750.
            Dim W As Single = CSng(_Image.Width * _Zoom / 100), H As Single = CSng(_Image.Height * _Zoom / 100)
            ' Only 90 and 270 swap width and height; any other angle uses the unturned size for
            ' the box.
            Dim Turned As Boolean = (_Rotation = 90 Or _Rotation = 270)
            ' The turned image's bounding box starts at ImageTopLeft; drawing is about its centre.
            e.Graphics.TranslateTransform(_ImageTopLeft.X + IIf(Turned, H, W) / 2, _ImageTopLeft.Y + IIf(Turned, W, H) / 2)
            e.Graphics.RotateTransform(_Rotation)
            ' With the origin at the box centre, the image is drawn centred on it and turns about
            ' that point.
            e.Graphics.DrawImage(_Image, -W / 2, -H / 2, W, H)
        End Sub

        Private Sub pnView_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnView.MouseDown
            DragFrom = e.Location
        End Sub

        Private Sub pnView_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnView.MouseMove
            ' Only a left-button drag moves the image; other moves leave DragFrom as it is.
            If e.Button <> MouseButtons.Left Then Exit Sub
            ' Going through the property, not the field, repaints on every move.
            ImageTopLeft = New Point(_ImageTopLeft.X + e.X - DragFrom.X, _ImageTopLeft.Y + e.Y - DragFrom.Y)
            DragFrom = e.Location
        End Sub
    End Class
End Namespace

' Builds a modal camera settings dialog. The constructor lists the video input devices and fills
' the camera, capture-size and rotation lists, preselecting each from an index stored under the
' current user's registry key. OK exposes the chosen Filter, pixel size and rotation index through
' public fields and writes the three indices back to the registry. FormClosing_Handler cancels
' closes whose reason is UserClosing. The overloaded Close and the OK handler detach it first, so
' closes started by code go through.
Option Explicit On

Imports System.Windows.Forms
Imports System.Windows.Forms.Form
Imports Microsoft.Win32
Imports CamScanner
''' <summary>
''' Pairs a capture size with its label. ToString returns the label, so the combo box shows text
''' while OK_Button_Click reads Width and Height from the selected item.
''' </summary>
Public Class KT_Anh
    Public Width As Integer
    Public Height As Integer
    Private Label As String
    Public Sub New(ByVal IWidth As Integer, ByVal IHeight As Integer, ByVal DesText As String)
        Me.Width = IWidth
        Me.Height = IHeight
        Me.Label = DesText
    End Sub
    Public Overrides Function ToString() As String
        Return Me.Label
    End Function
End Class

Public Class dlgCamConfig
    Public NoCamera As Boolean
    Public SelectedCamera As Filter
    Public ImgSize As System.Drawing.Size
    Public KieuXoay As Integer
    Private Devices As Filters
    Public Sub New()
        InitializeComponent()
        'Enumerate all cameras available for filtering
        Try
            Devices = New Filters
            ' NoCamera is set when enumeration finds no devices or throws. The lists are then left
            ' unfilled, and Activated closes the form.
            NoCamera = Devices.VideoInputDevices.Count = 0
        Catch ex As Exception
            NoCamera = True
        End Try

        If Not NoCamera Then
            Dim dev As Filter
            'May chup
            cmbCamera.Items.Clear()
            For Each dev In Devices.VideoInputDevices
                cmbCamera.Items.Add(dev.Name)
            Next
            Dim N As Integer
            ' GetValue yields 0 when the key or value is absent, which selects the first item. A
            ' stored index not below the item count (for example 3 with two cameras) is ignored
            ' and leaves nothing selected.
            N = Registry.GetValue("HKEY_CURRENT_USER\Software\FENRIMEXGeomatic\DangKyDatDai\", "Camera_Device", 0)
            If (N < cmbCamera.Items.Count) Then
                cmbCamera.SelectedIndex = N
            End If

            'Kich thuoc anh chup
            cmbImgSize.Items.Clear()
            ' The MPx figure in each label is Width times Height. For example, 1188 × 840 =
            ' 997,920, shown as 1.0 MPx.
            cmbImgSize.Items.Add(New KT_Anh(1188, 840, "100 DPI (A4, KT ảnh: 840x1188, 1.0 MPx)"))
            cmbImgSize.Items.Add(New KT_Anh(1782, 1260, "150 DPI (A4, KT ảnh: 1260x1782, 2.2 MPx)"))
            cmbImgSize.Items.Add(New KT_Anh(2376, 1680, "200 DPI (A4, KT ảnh: 1680x2376, 4.0 MPx)"))
            cmbImgSize.Items.Add(New KT_Anh(2970, 2100, "250 DPI (A4, KT ảnh: 2100x2970, 6.2 MPx)"))
            cmbImgSize.Items.Add(New KT_Anh(3564, 2520, "300 DPI (A4, KT ảnh: 2520x3564, 9.0 MPx)"))
            N = Registry.GetValue("HKEY_CURRENT_USER\Software\FENRIMEXGeomatic\DangKyDatDai\", "Camera_ImageSize", 0)
            If (N < cmbImgSize.Items.Count) Then
                cmbImgSize.SelectedIndex = N
            End If

            'Rotation
            cmbGocXoay.Items.Clear()
            ' KieuXoay receives the index, not the text: 0 is no rotation, 1 is 90°, 2 is 180° and
            ' 3 is 270°.
            cmbGocXoay.Items.Add("Không xoay")
            cmbGocXoay.Items.Add("Xoay 90 độ")
            cmbGocXoay.Items.Add("Xoay 180 độ")
            cmbGocXoay.Items.Add("Xoay 270 độ")
            N = Registry.GetValue("HKEY_CURRENT_USER\Software\FENRIMEXGeomatic\DangKyDatDai\", "Camera_Rotation", 0)
            If (N < cmbGocXoay.Items.Count) Then
                cmbGocXoay.SelectedIndex = N
            End If
        End If
        AddHandler OK_Button.Click, AddressOf OK_Button_Click
    End Sub
    Private Sub dlgCamConfig_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        'If we don't have a camera then close this form
        If (NoCamera = True) Then
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        End If
    End Sub
    ' Catch all attempts by the user to close the dialog
    Private Sub FormClosing_Handler(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only user-initiated closes such as the title-bar button are blocked. Closes with any
        ' other reason proceed.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
    End Sub
    Public Overloads Sub Close()
        'OK, this allows programatic control to indeed close this form
        RemoveHandler FormClosing, AddressOf FormClosing_Handler
        MyBase.Close()
    End Sub
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' cmbCamera was filled in VideoInputDevices order, so its index selects the matching
        ' Filter. Each list must have a selection before OK is pressed.
        SelectedCamera = Devices.VideoInputDevices(cmbCamera.SelectedIndex)
        Dim KT As KT_Anh = cmbImgSize.SelectedItem
        ImgSize = New System.Drawing.Size(KT.Width, KT.Height)
        KieuXoay = cmbGocXoay.SelectedIndex
        ' These saved indices are what the constructor reads back to preselect the same entries
        ' next time.
        Registry.SetValue("HKEY_CURRENT_USER\Software\FENRIMEXGeomatic\DangKyDatDai\", "Camera_Device", cmbCamera.SelectedIndex)
        Registry.SetValue("HKEY_CURRENT_USER\Software\FENRIMEXGeomatic\DangKyDatDai\", "Camera_ImageSize", cmbImgSize.SelectedIndex)
        Registry.SetValue("HKEY_CURRENT_USER\Software\FENRIMEXGeomatic\DangKyDatDai\", "Camera_Rotation", cmbGocXoay.SelectedIndex)
        ' Mono closes a modal form as soon as DialogResult is set, raising FormClosing first.
        RemoveHandler FormClosing, AddressOf FormClosing_Handler
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        'user canceled
        Me.DialogResult = DialogResult.Cancel
        ' Me.Close resolves to the overloaded Close, which detaches the closing guard before
        ' closing.
        Me.Close()
    End Sub
End Class

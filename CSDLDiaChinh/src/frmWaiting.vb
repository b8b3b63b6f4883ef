' Shows a modeless wait dialog over an owner form and keeps the owner disabled until the dialog
' closes. ShowMe resets the stop flag and counter, and hooks a handler that cancels user closes,
' so the dialog closes only through its own Close. Callers doing long work call IncProgress and
' read StopRequested, which the Stop button sets after a confirmation.
Option Explicit On

Public Class frmWaiting
    Private _OwnerForm As Object
    Private MaxVal As String, curCouter As Integer
    Public StopRequested As Boolean
    Private Sub frmWaiting_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        _OwnerForm.Enabled = True
    End Sub
    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        If MsgBox("Bạn có chắc không?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            StopRequested = True
        End If
    End Sub
    Public Sub ShowMe(ByVal OwnerForm As Form, Optional ByVal ShowStop As Boolean = False, Optional ByVal ShowStatus As Boolean = False)
        AddHandler Me.FormClosing, AddressOf FormClosing_Handler
        StopRequested = False

        lblProgress.Visible = ShowStatus
        btnStop.Visible = ShowStop
        curCouter = 0

        _OwnerForm = OwnerForm
        Show(OwnerForm)
        ' The owner is disabled after Show so that the dialog itself stays usable; FormClosed
        ' re-enables the owner, which relies on ShowMe having stored it.
        _OwnerForm.Enabled = False
        If OwnerForm.Visible Then CenterToParent() Else CenterToScreen()
        Refresh()
        Application.DoEvents()
    End Sub
    Public Sub SetProgress_MaxVal(ByVal value As Integer)
        ' Stores the suffix text: with value 50, three IncProgress calls make the label read "3 /
        ' 50".
        MaxVal = " / " & value.ToString
        curCouter = 0
    End Sub
    Public Sub IncProgress()
        curCouter += 1
        lblProgress.Text = curCouter.ToString & MaxVal
        Refresh()
        ' Pumps pending messages so that a Stop click can set StopRequested during the caller's
        ' loop.
        Application.DoEvents()
    End Sub
    Private Sub FormClosing_Handler(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
    End Sub
    Public Shadows Sub Close()
        ' Unhooking first lets this close go through; until then the handler cancels title-bar
        ' closes.
        RemoveHandler Me.FormClosing, AddressOf FormClosing_Handler
        MyBase.Close()
    End Sub
End Class

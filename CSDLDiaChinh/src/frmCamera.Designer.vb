<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCamera
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnPreview = New System.Windows.Forms.Panel()
        Me.lblThongBao = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'pnPreview
        '
        Me.pnPreview.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnPreview.Location = New System.Drawing.Point(0, 0)
        Me.pnPreview.Name = "pnPreview"
        Me.pnPreview.Size = New System.Drawing.Size(644, 483)
        Me.pnPreview.TabIndex = 0
        '
        'lblThongBao
        '
        Me.lblThongBao.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblThongBao.BackColor = System.Drawing.Color.Blue
        Me.lblThongBao.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblThongBao.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThongBao.ForeColor = System.Drawing.Color.Yellow
        Me.lblThongBao.Location = New System.Drawing.Point(-1172, 212)
        Me.lblThongBao.Name = "lblThongBao"
        Me.lblThongBao.Size = New System.Drawing.Size(301, 60)
        Me.lblThongBao.TabIndex = 8
        Me.lblThongBao.Text = "Đang chụp ảnh ..."
        Me.lblThongBao.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblThongBao.Visible = False
        '
        'frmCamera
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(645, 484)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblThongBao)
        Me.Controls.Add(Me.pnPreview)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(200, 150)
        Me.Name = "frmCamera"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Hình Ảnh Từ Máy Chụp"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnPreview As System.Windows.Forms.Panel
    Friend WithEvents lblThongBao As System.Windows.Forms.Label
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmXuat_GCN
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.radLamDuLieuMoi = New System.Windows.Forms.RadioButton
        Me.radXuatTiepTuc = New System.Windows.Forms.RadioButton
        Me.btnXuatGCN = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(451, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Điều kiện để hồ sơ được xuất GCN: COMMAND_NOTE=""YC_XUAT_GCN"""
        '
        'radLamDuLieuMoi
        '
        Me.radLamDuLieuMoi.AutoSize = True
        Me.radLamDuLieuMoi.Checked = True
        Me.radLamDuLieuMoi.Location = New System.Drawing.Point(77, 29)
        Me.radLamDuLieuMoi.Name = "radLamDuLieuMoi"
        Me.radLamDuLieuMoi.Size = New System.Drawing.Size(259, 20)
        Me.radLamDuLieuMoi.TabIndex = 1
        Me.radLamDuLieuMoi.TabStop = True
        Me.radLamDuLieuMoi.Text = "Chuyển mới dữ liệu cho bảng XUAT_GCN"
        Me.radLamDuLieuMoi.UseVisualStyleBackColor = True
        '
        'radXuatTiepTuc
        '
        Me.radXuatTiepTuc.AutoSize = True
        Me.radXuatTiepTuc.Location = New System.Drawing.Point(77, 55)
        Me.radXuatTiepTuc.Name = "radXuatTiepTuc"
        Me.radXuatTiepTuc.Size = New System.Drawing.Size(282, 20)
        Me.radXuatTiepTuc.TabIndex = 2
        Me.radXuatTiepTuc.Text = "Tiếp tục xuất tiếp (đợt xuất trước chưa xong)"
        Me.radXuatTiepTuc.UseVisualStyleBackColor = True
        '
        'btnXuatGCN
        '
        Me.btnXuatGCN.Location = New System.Drawing.Point(265, 91)
        Me.btnXuatGCN.Name = "btnXuatGCN"
        Me.btnXuatGCN.Size = New System.Drawing.Size(131, 37)
        Me.btnXuatGCN.TabIndex = 3
        Me.btnXuatGCN.Text = "Xuất GCN"
        Me.btnXuatGCN.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(102, 91)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(131, 37)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Hủy bỏ"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmXuat_GCN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(498, 144)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnXuatGCN)
        Me.Controls.Add(Me.radXuatTiepTuc)
        Me.Controls.Add(Me.radLamDuLieuMoi)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmXuat_GCN"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Xuất GCN Hàng Loạt"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents radLamDuLieuMoi As System.Windows.Forms.RadioButton
    Friend WithEvents radXuatTiepTuc As System.Windows.Forms.RadioButton
    Friend WithEvents btnXuatGCN As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTrichLuc_HSTD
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
        Me.txtSoTo = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtSoThua = New System.Windows.Forms.TextBox
        Me.grpNhanThua = New System.Windows.Forms.GroupBox
        Me.radSoThua = New System.Windows.Forms.RadioButton
        Me.radTenChu = New System.Windows.Forms.RadioButton
        Me.btnTrichLuc = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.grpNhanThua.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Tờ bản đồ số:"
        '
        'txtSoTo
        '
        Me.txtSoTo.Location = New System.Drawing.Point(130, 12)
        Me.txtSoTo.Name = "txtSoTo"
        Me.txtSoTo.Size = New System.Drawing.Size(90, 23)
        Me.txtSoTo.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Thửa đất số:"
        '
        'txtSoThua
        '
        Me.txtSoThua.Location = New System.Drawing.Point(130, 42)
        Me.txtSoThua.Name = "txtSoThua"
        Me.txtSoThua.Size = New System.Drawing.Size(90, 23)
        Me.txtSoThua.TabIndex = 3
        '
        'grpNhanThua
        '
        Me.grpNhanThua.Controls.Add(Me.radSoThua)
        Me.grpNhanThua.Controls.Add(Me.radTenChu)
        Me.grpNhanThua.Location = New System.Drawing.Point(12, 75)
        Me.grpNhanThua.Name = "grpNhanThua"
        Me.grpNhanThua.Size = New System.Drawing.Size(300, 78)
        Me.grpNhanThua.TabIndex = 4
        Me.grpNhanThua.TabStop = False
        Me.grpNhanThua.Text = "Ghi nhãn thửa đất và thửa giáp ranh"
        '
        'radSoThua
        '
        Me.radSoThua.AutoSize = True
        Me.radSoThua.Checked = True
        Me.radSoThua.Location = New System.Drawing.Point(15, 22)
        Me.radSoThua.Name = "radSoThua"
        Me.radSoThua.Size = New System.Drawing.Size(200, 20)
        Me.radSoThua.TabIndex = 0
        Me.radSoThua.TabStop = True
        Me.radSoThua.Text = "Số thửa (loại đất, diện tích)"
        Me.radSoThua.UseVisualStyleBackColor = True
        '
        'radTenChu
        '
        Me.radTenChu.AutoSize = True
        Me.radTenChu.Location = New System.Drawing.Point(15, 48)
        Me.radTenChu.Name = "radTenChu"
        Me.radTenChu.Size = New System.Drawing.Size(140, 20)
        Me.radTenChu.TabIndex = 1
        Me.radTenChu.Text = "Tên chủ sử dụng"
        Me.radTenChu.UseVisualStyleBackColor = True
        '
        'btnTrichLuc
        '
        Me.btnTrichLuc.Location = New System.Drawing.Point(40, 165)
        Me.btnTrichLuc.Name = "btnTrichLuc"
        Me.btnTrichLuc.Size = New System.Drawing.Size(110, 34)
        Me.btnTrichLuc.TabIndex = 5
        Me.btnTrichLuc.Text = "Trích lục"
        Me.btnTrichLuc.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(175, 165)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(110, 34)
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "Đóng"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmTrichLuc_HSTD
        '
        Me.AcceptButton = Me.btnTrichLuc
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(324, 212)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnTrichLuc)
        Me.Controls.Add(Me.grpNhanThua)
        Me.Controls.Add(Me.txtSoThua)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtSoTo)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTrichLuc_HSTD"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Trích Lục Hình Thể Thửa Đất"
        Me.grpNhanThua.ResumeLayout(False)
        Me.grpNhanThua.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSoTo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSoThua As System.Windows.Forms.TextBox
    Friend WithEvents grpNhanThua As System.Windows.Forms.GroupBox
    Friend WithEvents radSoThua As System.Windows.Forms.RadioButton
    Friend WithEvents radTenChu As System.Windows.Forms.RadioButton
    Friend WithEvents btnTrichLuc As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScan_DSThua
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
        Me.components = New System.ComponentModel.Container
        Me.lstDS_Thua = New System.Windows.Forms.ListBox
        Me.txtSoToThua = New System.Windows.Forms.TextBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TxtNgayLap = New System.Windows.Forms.MaskedTextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnHelp = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lstDS_Thua
        '
        Me.lstDS_Thua.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstDS_Thua.FormattingEnabled = True
        Me.lstDS_Thua.ItemHeight = 16
        Me.lstDS_Thua.Location = New System.Drawing.Point(6, 65)
        Me.lstDS_Thua.Name = "lstDS_Thua"
        Me.lstDS_Thua.Size = New System.Drawing.Size(114, 84)
        Me.lstDS_Thua.TabIndex = 3
        '
        'txtSoToThua
        '
        Me.txtSoToThua.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSoToThua.Location = New System.Drawing.Point(6, 37)
        Me.txtSoToThua.Name = "txtSoToThua"
        Me.txtSoToThua.Size = New System.Drawing.Size(97, 23)
        Me.txtSoToThua.TabIndex = 1
        '
        'TxtNgayLap
        '
        Me.TxtNgayLap.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNgayLap.Location = New System.Drawing.Point(6, 169)
        Me.TxtNgayLap.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TxtNgayLap.Mask = "##/##/####"
        Me.TxtNgayLap.Name = "TxtNgayLap"
        Me.TxtNgayLap.Size = New System.Drawing.Size(114, 27)
        Me.TxtNgayLap.TabIndex = 5
        Me.TxtNgayLap.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TxtNgayLap, "Ngày / Tháng / Năm")
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(5, 1)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(118, 36)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Nhập danh sách thửa trong HS"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnHelp
        '
        Me.btnHelp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnHelp.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.ForeColor = System.Drawing.Color.Blue
        Me.btnHelp.Location = New System.Drawing.Point(106, 38)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(15, 20)
        Me.btnHelp.TabIndex = 2
        Me.btnHelp.TabStop = False
        Me.btnHelp.Text = "?"
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 152)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Ngày lập HS"
        '
        'frmScan_DSThua
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.ClientSize = New System.Drawing.Size(124, 200)
        Me.ControlBox = False
        Me.Controls.Add(Me.TxtNgayLap)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.txtSoToThua)
        Me.Controls.Add(Me.lstDS_Thua)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(134, 210)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(134, 210)
        Me.Name = "frmScan_DSThua"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstDS_Thua As System.Windows.Forms.ListBox
    Friend WithEvents txtSoToThua As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtNgayLap As System.Windows.Forms.MaskedTextBox
End Class

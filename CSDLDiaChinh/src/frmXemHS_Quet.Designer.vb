<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmXemHS_Quet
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
        Me.chkFixedView = New System.Windows.Forms.CheckBox
        Me.imgViewer = New FENRIMEXProjects.FENRIMEXImageViewer
        Me.SuspendLayout()
        '
        'chkFixedView
        '
        Me.chkFixedView.AutoSize = True
        Me.chkFixedView.BackColor = System.Drawing.Color.LightSteelBlue
        Me.chkFixedView.Location = New System.Drawing.Point(205, 8)
        Me.chkFixedView.Name = "chkFixedView"
        Me.chkFixedView.Size = New System.Drawing.Size(75, 20)
        Me.chkFixedView.TabIndex = 1
        Me.chkFixedView.Text = "Giữ vị trí"
        Me.chkFixedView.UseVisualStyleBackColor = False
        '
        'imgViewer
        '
        Me.imgViewer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.imgViewer.BackgroundColor = System.Drawing.SystemColors.ControlLight
        Me.imgViewer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.imgViewer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.imgViewer.GifAnimation = False
        Me.imgViewer.GifFPS = 15.0R
        Me.imgViewer.Image = Nothing
        Me.imgViewer.ImageTopLeft = New System.Drawing.Point(0, 0)
        Me.imgViewer.Location = New System.Drawing.Point(0, 0)
        Me.imgViewer.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.imgViewer.MenuColor = System.Drawing.Color.LightSteelBlue
        Me.imgViewer.MenuPanelColor = System.Drawing.Color.LightSteelBlue
        Me.imgViewer.MinimumSize = New System.Drawing.Size(330, 193)
        Me.imgViewer.Name = "imgViewer"
        Me.imgViewer.NavigationPanelColor = System.Drawing.Color.LightSteelBlue
        Me.imgViewer.NavigationTextColor = System.Drawing.SystemColors.ButtonHighlight
        Me.imgViewer.OpenButton = False
        Me.imgViewer.PreviewButton = True
        Me.imgViewer.PreviewPanelColor = System.Drawing.Color.LightSteelBlue
        Me.imgViewer.PreviewText = "Preview"
        Me.imgViewer.PreviewTextColor = System.Drawing.SystemColors.ButtonHighlight
        Me.imgViewer.Rotation = 0
        Me.imgViewer.Scrollbars = False
        Me.imgViewer.ShowPreview = False
        Me.imgViewer.Size = New System.Drawing.Size(467, 632)
        Me.imgViewer.TabIndex = 0
        Me.imgViewer.TextColor = System.Drawing.SystemColors.ButtonHighlight
        Me.imgViewer.Zoom = 100
        '
        'frmXemHS_Quet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(469, 632)
        Me.ControlBox = False
        Me.Controls.Add(Me.chkFixedView)
        Me.Controls.Add(Me.imgViewer)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(435, 348)
        Me.Name = "frmXemHS_Quet"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Ảnh Của Tài Liệu Đã Quét"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkFixedView As System.Windows.Forms.CheckBox
    Friend WithEvents imgViewer As FENRIMEXProjects.FENRIMEXImageViewer
End Class

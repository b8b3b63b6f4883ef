<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class clsDisplayRange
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(clsDisplayRange))
        Me.MapView1 = New AxMapviewLib.AxGMMapView
        CType(Me.MapView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MapView1
        '
        Me.MapView1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.MapView1.Enabled = True
        Me.MapView1.Location = New System.Drawing.Point(22, 22)
        Me.MapView1.Name = "MapView1"
        Me.MapView1.OcxState = CType(resources.GetObject("MapView1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.MapView1.Size = New System.Drawing.Size(100, 100)
        Me.MapView1.TabIndex = 10
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(189, 157)
        Me.Controls.Add(Me.MapView1)
        Me.Name = "Form1"
        Me.Text = "Form1"
        CType(Me.MapView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MapView1 As AxMapviewLib.AxGMMapView
End Class

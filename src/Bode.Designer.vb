<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Bode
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
        Me.ZGC_Bode_Z = New ZedGraph.ZedGraphControl
        Me.ZGC_Bode_phi = New ZedGraph.ZedGraphControl
        Me.SuspendLayout()
        '
        'ZGC_Bode_Z
        '
        Me.ZGC_Bode_Z.Location = New System.Drawing.Point(25, 12)
        Me.ZGC_Bode_Z.Name = "ZGC_Bode_Z"
        Me.ZGC_Bode_Z.ScrollGrace = 0
        Me.ZGC_Bode_Z.ScrollMaxX = 0
        Me.ZGC_Bode_Z.ScrollMaxY = 0
        Me.ZGC_Bode_Z.ScrollMaxY2 = 0
        Me.ZGC_Bode_Z.ScrollMinX = 0
        Me.ZGC_Bode_Z.ScrollMinY = 0
        Me.ZGC_Bode_Z.ScrollMinY2 = 0
        Me.ZGC_Bode_Z.Size = New System.Drawing.Size(385, 268)
        Me.ZGC_Bode_Z.TabIndex = 3
        '
        'ZGC_Bode_phi
        '
        Me.ZGC_Bode_phi.Location = New System.Drawing.Point(25, 303)
        Me.ZGC_Bode_phi.Name = "ZGC_Bode_phi"
        Me.ZGC_Bode_phi.ScrollGrace = 0
        Me.ZGC_Bode_phi.ScrollMaxX = 0
        Me.ZGC_Bode_phi.ScrollMaxY = 0
        Me.ZGC_Bode_phi.ScrollMaxY2 = 0
        Me.ZGC_Bode_phi.ScrollMinX = 0
        Me.ZGC_Bode_phi.ScrollMinY = 0
        Me.ZGC_Bode_phi.ScrollMinY2 = 0
        Me.ZGC_Bode_phi.Size = New System.Drawing.Size(385, 256)
        Me.ZGC_Bode_phi.TabIndex = 4
        '
        'Bode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ClientSize = New System.Drawing.Size(460, 580)
        Me.Controls.Add(Me.ZGC_Bode_phi)
        Me.Controls.Add(Me.ZGC_Bode_Z)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", Global.DALNOVO.My.MySettings.Default, "BodeformLocation", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Location = Global.DALNOVO.My.MySettings.Default.BodeformLocation
        Me.Name = "Bode"
        Me.Text = "Bode"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ZGC_Bode_Z As ZedGraph.ZedGraphControl
    Friend WithEvents ZGC_Bode_phi As ZedGraph.ZedGraphControl
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Results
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
        Me.ZGC_Nyquist = New ZedGraph.ZedGraphControl
        Me.SuspendLayout()
        '
        'ZGC_Nyquist
        '
        Me.ZGC_Nyquist.Location = New System.Drawing.Point(30, 28)
        Me.ZGC_Nyquist.Name = "ZGC_Nyquist"
        Me.ZGC_Nyquist.ScrollGrace = 0
        Me.ZGC_Nyquist.ScrollMaxX = 0
        Me.ZGC_Nyquist.ScrollMaxY = 0
        Me.ZGC_Nyquist.ScrollMaxY2 = 0
        Me.ZGC_Nyquist.ScrollMinX = 0
        Me.ZGC_Nyquist.ScrollMinY = 0
        Me.ZGC_Nyquist.ScrollMinY2 = 0
        Me.ZGC_Nyquist.Size = New System.Drawing.Size(725, 465)
        Me.ZGC_Nyquist.TabIndex = 3
        '
        'Results
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ClientSize = New System.Drawing.Size(717, 431)
        Me.Controls.Add(Me.ZGC_Nyquist)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "NyquistformLocation", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Location = My.MySettings.Default.NyquistformLocation
        Me.Name = "Results"
        Me.Text = "Nyquist"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ZGC_Nyquist As ZedGraph.ZedGraphControl

End Class

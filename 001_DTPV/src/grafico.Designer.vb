<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class grafico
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
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Me.chartViewer = New System.Windows.Forms.DataVisualization.Charting.Chart()
        CType(Me.chartViewer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chartViewer
        '
        Me.chartViewer.BorderlineColor = System.Drawing.Color.Red
        Me.chartViewer.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Legend1.Name = "Legend1"
        Me.chartViewer.Legends.Add(Legend1)
        Me.chartViewer.Location = New System.Drawing.Point(12, 12)
        Me.chartViewer.Name = "chartViewer"
        Me.chartViewer.Size = New System.Drawing.Size(476, 376)
        Me.chartViewer.TabIndex = 0
        Me.chartViewer.Text = "Chart1"
        '
        'grafico
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(517, 400)
        Me.Controls.Add(Me.chartViewer)
        Me.Name = "grafico"
        Me.Text = "grafico"
        CType(Me.chartViewer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chartViewer As System.Windows.Forms.DataVisualization.Charting.Chart
End Class

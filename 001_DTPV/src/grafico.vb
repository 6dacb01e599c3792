Imports System.Windows.Forms.DataVisualization.Charting
Public Class grafico
    ''' <summary>
    ''' Kept between calls, so a second GetRandomSeries continues the sequence instead of restarting
    ''' at 10.
    ''' </summary>
    Dim x As Integer = 10
    Dim chartArea1 As New ChartArea("ChartArea1")
    Private Sub grafico_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        chartViewer.ChartAreas.Add(chartArea1)
        chartViewer.Series.Add(GetRandomSeries("Enero"))

    End Sub
    Public Function GetRandomSeries(ByVal name As String) As Series
        Dim result As New Series(name)

        ' The bounds are inclusive, giving 31 points; the first call yields 10, 20, ... 310 and
        ' leaves x at 320.
        For i As Integer = 0 To 30
            result.Points.Add(New Double() {x})
            x = x + 10
        Next
        Return result
    End Function

    Private Sub chartViewer_Click(sender As Object, e As EventArgs) Handles chartViewer.Click
        ' Only turns 3D on; later clicks leave it enabled.
        chartArea1.Area3DStyle.Enable3D = True
    End Sub
End Class

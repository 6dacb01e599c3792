' Keeps the attendance form's input focus on the card-number box and controls its visibility:
' activation and load refocus it, Button1 stops Timer1 and hides the form, Button49 stops Timer2
' and resets the close countdown, and MOSTRAR opens the form modally.
Imports System.Drawing.Printing
Partial Public Class Asistencias
    Inherits System.Windows.Forms.Form


    Private Sub Asistencias_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        n_tarj.Focus()
    End Sub

    Private Sub asistencias_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        n_tarj.Focus()
        Button16.Select()
    End Sub


    Private Sub Button48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Timer1.Enabled = False
        Button16.Select()
        n_tarj.Focus()
        Hide()
    End Sub

    Private Sub Button49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button49.Click

        Timer2.Enabled = False

        ' Int truncates the options text, so "7.9" gives 7; non-numeric text fails here.
        segundos_cierre = Int(opciones.t_ocultar_Asis.Text)
        GroupBox1.Visible = False
        segu.Visible = False
        segu.Text = segundos_cierre

    End Sub
    Sub MOSTRAR()

        Show()
        ' ShowDialog throws on an already visible form, so it must be hidden first.
        Hide()
        Button16.Select()
        n_tarj.Focus()
        ShowDialog()

    End Sub

End Class

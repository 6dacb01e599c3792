' A notifications window in which each of two month calendars writes its chosen start date into a
' text box as yyyy-MM-dd, while the buttons refresh the listing through Form1, export DataGrid4
' through Form1, or hide the window.
Imports MySql.Data.MySqlClient


Public Class notificaciones

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Form1.Exportar(Me.DataGrid4)

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Hiding rather than closing keeps this form instance and its field values alive for the
        ' next time it is shown.
        Me.Hide()

    End Sub

    Private Sub notificaciones_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Form1.show_notificaciones()

    End Sub

    Private Sub MC1_DateChanged(sender As Object, e As DateRangeEventArgs) Handles MC1.DateChanged
        ' The yyyy-MM-dd format zero-pads month and day, so the text always has ten characters.
        Me.fechalistados1.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    Private Sub MC1_DateSelected(sender As Object, e As DateRangeEventArgs) Handles MC1.DateSelected
        Me.fechalistados1.Text = e.Start.ToString("yyyy-MM-dd")

    End Sub
    Private Sub MC1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MC1.LostFocus
        ' The calendar shows only between a click on its text box and its loss of focus.
        MC1.Visible = False
    End Sub
    Private Sub MC2_DateChanged(sender As Object, e As DateRangeEventArgs) Handles MC2.DateChanged
        Me.fechalistados2.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    Private Sub fechalistados2_Click(sender As Object, e As System.EventArgs) Handles fechalistados2.Click
        MC2.Visible = True
    End Sub

    Private Sub fechalistados2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles fechalistados2.KeyPress
        ' Replacing the key with ChrW(0) discards typed characters, so this field changes only
        ' through MC2.
        e.KeyChar = ChrW(0)
    End Sub


    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles fechalistados2.TextChanged

    End Sub


    Private Sub MC2_DateSelected(sender As Object, e As DateRangeEventArgs) Handles MC2.DateSelected
        Me.fechalistados2.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub
    Private Sub MC2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MC2.LostFocus
        MC2.Visible = False
    End Sub

    Private Sub fechalistados1_Click(sender As Object, e As EventArgs) Handles fechalistados1.Click
        MC1.Visible = True
    End Sub

    Private Sub fechalistados1_TextChanged(sender As Object, e As EventArgs) Handles fechalistados1.TextChanged

    End Sub
End Class

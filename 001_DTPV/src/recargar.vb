''' <summary>
''' An on-screen keypad that builds an amount as text in TextBox1, one key at a time, then submits
''' it. Each key appends or removes one character. Confirming sends the amount, the code and client
''' fields and the current user and terminal data from Form1 to Form1.realizar_recarga. The form is
''' then hidden rather than closed.
''' </summary>
Public Class recargar
    Private Sub Button47_Click(sender As System.Object, e As System.EventArgs) Handles Button47.Click
        ' Each digit key appends its character to the end of TextBox1, with no check on length or
        ' format.
        TextBox1.Text = TextBox1.Text + "0"
    End Sub

    Private Sub Button44_Click(sender As System.Object, e As System.EventArgs) Handles Button44.Click
        TextBox1.Text = TextBox1.Text + "7"
    End Sub

    Private Sub Button43_Click(sender As System.Object, e As System.EventArgs) Handles Button43.Click
        TextBox1.Text = TextBox1.Text + "8"
    End Sub

    Private Sub Button42_Click(sender As System.Object, e As System.EventArgs) Handles Button42.Click
        TextBox1.Text = TextBox1.Text + "9"
    End Sub

    Private Sub Button39_Click(sender As System.Object, e As System.EventArgs) Handles Button39.Click
        TextBox1.Text = TextBox1.Text + "5"
    End Sub

    Private Sub Button38_Click(sender As System.Object, e As System.EventArgs) Handles Button38.Click
        TextBox1.Text = TextBox1.Text + "6"
    End Sub

    Private Sub Button37_Click(sender As System.Object, e As System.EventArgs) Handles Button37.Click
        TextBox1.Text = TextBox1.Text + "1"
    End Sub

    Private Sub Button36_Click(sender As System.Object, e As System.EventArgs) Handles Button36.Click
        TextBox1.Text = TextBox1.Text + "2"
    End Sub

    Private Sub Button33_Click(sender As System.Object, e As System.EventArgs) Handles Button33.Click
        TextBox1.Text = TextBox1.Text + "3"
    End Sub

    Private Sub Button41_Click(sender As System.Object, e As System.EventArgs) Handles Button41.Click
        TextBox1.Text = TextBox1.Text + "4"
    End Sub

    Private Sub Button23_Click(sender As System.Object, e As System.EventArgs) Handles Button23.Click
        ' The comma is appended like a digit, so nothing stops a second comma from being entered.
        TextBox1.Text = TextBox1.Text + ","
    End Sub

    Private Sub Button21_Click(sender As System.Object, e As System.EventArgs) Handles Button21.Click
        ' The minus sign is added wherever the text currently ends, not only at the start.
        TextBox1.Text = TextBox1.Text + "-"
    End Sub

    Private Sub Button45_Click(sender As System.Object, e As System.EventArgs) Handles Button45.Click
        ' This key works as backspace: "12," has length 3, and Mid(text, 1, 2) leaves "12". Empty
        ' text is skipped, since a length of -1 would make Mid raise.
        Dim M As Integer = Len(TextBox1.Text)
        If M = 0 Then
        Else
            TextBox1.Text = Mid(TextBox1.Text, 1, M - 1)
        End If
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' Hide keeps the form instance and its typed text for the next time it is shown.
        Me.Hide()
    End Sub

    Private Sub Button31_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub Button36_Click_1(sender As System.Object, e As System.EventArgs) Handles Button36.Click

    End Sub

    Private Sub Button31_Click_1(sender As System.Object, e As System.EventArgs) Handles Button31.Click
        ' The amount is passed exactly as typed and is not checked here.
        Form1.realizar_recarga(codigo.Text, cliente.Text, Form1.ID_Usuario, Form1.N_usuario, TextBox1.Text, Form1.ntpv.Text, Form1.Nlocal.Text)
        ' Clearing the field before hiding means the next recharge starts empty, unlike a plain
        ' hide.
        TextBox1.Text = ""
        Me.Hide()
    End Sub

    Private Sub TextBox1_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub
End Class

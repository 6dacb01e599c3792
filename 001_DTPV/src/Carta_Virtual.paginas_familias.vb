' Pages through families: next and previous step a page number from 1 to 8, kept as text in
' Npagfam, turn off the button that has reached its end, then call actualizar_familias for the new
' page. reset_familias empties the nine fam slots.
Imports MySql.Data.MySqlClient
Imports System.Exception

Partial Public Class Carta_Virtual
    Inherits System.Windows.Forms.Form


    Private Sub sig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sig.Click
        ant.Enabled = True
        ' Val reads the text as a number, so page 7 becomes 8 and is stored back as "8".
        Npagfam.Text = Val(Npagfam.Text) + 1
        If Npagfam.Text = "8" Then
            sig.Enabled = False
        End If
        actualizar_familias()
    End Sub


    Private Sub ant_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ant.Click
        sig.Enabled = True
        Npagfam.Text = Val(Npagfam.Text) - 1
        ' Page 1 turns previous off, so these buttons never go below 1.
        If Npagfam.Text = "1" Then
            ant.Enabled = False
        End If
        actualizar_familias()
    End Sub


    ''' <summary>
    ''' Clears and hides all nine slots, so any slots a page doesn't fill stay hidden.
    ''' </summary>
    Private Sub reset_familias()
        '####################### RESETEA LAS FAMILIAS ###########################
        fam1.Text = ""
        fam2.Text = ""
        fam3.Text = ""
        fam4.Text = ""
        fam5.Text = ""
        fam6.Text = ""
        fam7.Text = ""
        fam8.Text = ""
        fam9.Text = ""
        fam1.Image = Nothing
        fam2.Image = Nothing
        fam3.Image = Nothing
        fam4.Image = Nothing
        fam5.Image = Nothing
        fam6.Image = Nothing
        fam7.Image = Nothing
        fam8.Image = Nothing
        fam9.Image = Nothing
        fam1.Visible = False
        fam2.Visible = False
        fam3.Visible = False
        fam4.Visible = False
        fam5.Visible = False
        fam6.Visible = False
        fam7.Visible = False
        fam8.Visible = False
        fam9.Visible = False
    End Sub

End Class

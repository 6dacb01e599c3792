''' <summary>
''' Lets the user pick images for the header PictureBoxes: each click opens OpenFileDialog1 and
''' loads the chosen file into the clicked box. A cancelled dialog changes nothing. A failed load
''' shows a message chosen by My.Settings.idioma ("2" French, "3" English, anything else Spanish)
''' and passes the full error text to Form1.gestion_de_error. Button1 only hides the form.
''' </summary>
Public Class configuracion_bolsa

    ''' <summary>
    ''' Clicking a header (normal pc1..pc4, crack pcr1..pcr4) picks its image; pantalla_bolsa cycles
    ''' through them.
    ''' </summary>
    Private Sub pc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pc1.Click, pc2.Click, pc3.Click, pc4.Click, pcr1.Click, pcr2.Click, pcr3.Click, pcr4.Click
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                CType(sender, PictureBox).Load(OpenFileDialog1.FileName)
            Catch ex As Exception
                Select Case My.Settings.idioma
                    Case Is = "2"
                        MsgBox("Pas de charge image")
                    Case Is = "3"
                        MsgBox("No image charge")
                    Case Else
                        MsgBox("No se cargo la imagen")
                End Select
                Form1.gestion_de_error(ex.ToString)
            End Try
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Hide()
    End Sub
End Class

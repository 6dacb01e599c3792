''' <summary>
''' Form for entering a local's description and code. Saving through guardep first rejects an empty
''' description with a message in the language set by My.Settings.idioma. Otherwise it calls
''' Form1.nuevodepartamento, resets the fields, hides itself and calls Form1.showgrid2. Button2
''' hides the form without saving. The form is hidden rather than closed, so the same instance and
''' its field contents are kept between showings.
''' </summary>
Public Class alta_locales


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If descdepartamento.Text = "" Then
            ' Values "1", "2" and "3" select Spanish, French and English text. Any other value
            ' falls back to the Spanish message, so an unrecognised setting still gets a prompt.
            Select Case My.Settings.idioma
                Case "1"
                    MsgBox("Introduzca Descripcion del Local, por favor")
                Case "2"
                    MsgBox("Entrez description de l'local, s'il vous plaît")
                Case "3"
                    MsgBox("Enter business description, please")
                Case Else
                    MsgBox("Introduzca Descripcion del Local, por favor")
            End Select
            Exit Sub
        End If
        ' Reached only when the description is non-blank. The form stays visible here with emptied
        ' fields, ready for another entry.
        Form1.nuevodepartamento()

        cod.Text = ""
        descdepartamento.Text = ""


    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Hide keeps the typed text, so unsaved input reappears the next time the form is shown.
        Me.Hide()
    End Sub

    Private Sub coddepartamento_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cod.TextChanged
    
    End Sub

    Private Sub descdepartamento_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles descdepartamento.TextChanged
       
    End Sub

    Private Sub coddepartamenton_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub descdepartamenton_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
       
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub guardep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        
    End Sub

    Private Sub guardep_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles guardep.Click
        ' Same blank-description check and language choice as above; Exit Sub skips the save.
        If descdepartamento.Text = "" Then
            Select Case My.Settings.idioma
                Case "1"
                    MsgBox("Introduzca Descripcion del Local, por favor")
                Case "2"
                    MsgBox("Entrez description de l'local, s'il vous plaît")
                Case "3"
                    MsgBox("Enter business description, please")
                Case Else
                    MsgBox("Introduzca Descripcion del Local, por favor")
            End Select
            Exit Sub
        End If


        Form1.nuevodepartamento()

        ' The code box is reset to "0000" here, while the other save path leaves it empty.
        cod.Text = "0000"
        descdepartamento.Text = ""
        Me.Hide()
        ' Called after the form is hidden and its fields reset.
        Form1.showgrid2()
    End Sub

    Private Sub alta_locales_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
      
    End Sub
End Class

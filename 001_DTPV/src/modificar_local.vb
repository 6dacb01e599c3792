''' <summary>
''' Edits a local's description: the save handler requires a description, strips leading zeros from
''' the code in cod_local, passes the result to Form1.guardardepartamento, refreshes Form1's grid
''' and hides. Both buttons hide rather than close the form, so the instance and its fields stay
''' alive for reuse.
''' </summary>
Public Class modificar_local

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub

    Private Sub guardep_Click(sender As Object, e As EventArgs) Handles guardep.Click
        If local.Text = "" Then

            ' Message language follows My.Settings.idioma: 1 Spanish, 2 French, 3 English,
            ' anything else Spanish.
            Select Case My.Settings.idioma
                Case "1"
                    MsgBox("Introduzca Descripcion del Local, por favor")
                Case "2"
                    MsgBox("Entrez description de l'entreprise, s'il vous plaît")
                Case "3"
                    MsgBox("Enter business description, please")
                Case Else
                    MsgBox("Introduzca Descripcion del Local, por favor")
            End Select

        Else
            Dim cod_local_mod As String
            cod_local_mod = cod_local.Text
            ' Each level drops one leading zero from a four-character code: "0012" becomes "012",
            ' then "12", where the checks stop. "0000" reaches "0" at the fourth check and is
            ' rejected.
            If Mid(cod_local_mod, 1, 1) = 0 Then
                cod_local_mod = Mid(cod_local_mod, 2, 3)
                If Mid(cod_local_mod, 1, 1) = 0 Then
                    cod_local_mod = Mid(cod_local_mod, 2, 2)
                    If Mid(cod_local_mod, 1, 1) = 0 Then
                        cod_local_mod = Mid(cod_local_mod, 2, 1)
                        If Mid(cod_local_mod, 1, 1) = 0 Then
                            Select Case My.Settings.idioma
                                Case "1"
                                    MsgBox("Introduzca un codigo de Local valido")
                                Case "2"
                                    MsgBox("Entrez un code valide local")
                                Case "3"
                                    MsgBox("Enter a valid local code")
                                Case Else
                                    MsgBox("Introduzca un codigo de Local valido")
                            End Select

                            Exit Sub
                        End If
                    End If
                End If
            End If
            ' Form1 gets the code without leading zeros. Its second grid is then reloaded so the
            ' change shows before this form hides.
            Form1.guardardepartamento(cod_local_mod)
            Form1.showgrid2()

            Me.Hide()
        End If
    End Sub

    Private Sub modificar_local_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class

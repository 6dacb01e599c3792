' Dialog for adding a country. On accept, it checks that a description was entered and rejects a
' code made only of zeros. It then inserts the description into the paises table over Form1's
' shared connection, refreshes Form1's country list and hides itself. User messages follow
' My.Settings.idioma, falling back to Spanish.
Imports MySql
Imports MySql.Data.MySqlClient

Public Class alta_pais


    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        If pais.Text = "" Then


            ' Values 1, 2 and 3 pick Spanish, French and English. Anything else gets Spanish.
            Select Case My.Settings.idioma
                Case "1"
                    MsgBox("Por favor introduzca una descripción.")
                Case "2"
                    MsgBox("S'il vous plaît entrer une description.")
                Case "3"
                    MsgBox("Please enter a description.")
                Case Else
                    MsgBox("Por favor introduzca una descripción.")
            End Select

        Else

            Dim cod As String = cod_pais.Text
            ' Leading zeros are stripped one at a time, up to four characters, relying on VB
            ' converting the character to a number for the comparison. For example, "0012" becomes
            ' "012" and then "12", where the check stops. "0000" reaches the innermost test, so
            ' the user is warned and nothing is saved.
            If Mid(cod, 1, 1) = 0 Then
                cod = Mid(cod, 2, 3)

                If Mid(cod, 1, 1) = 0 Then
                    cod = Mid(cod, 2, 2)

                    If Mid(cod, 1, 1) = 0 Then
                        cod = Mid(cod, 2, 1)

                        If Mid(cod, 1, 1) = 0 Then
                            Select Case My.Settings.idioma
                                Case "1"
                                    MsgBox("Introduzca un codigo de pais valido")


                                Case "2"
                                    MsgBox("Entrez un code de pays valide")

                                Case "3"
                                    MsgBox("Enter a valid country code")

                                Case Else
                                    MsgBox("Introduzca un codigo de pais valido")
                            End Select
                            Exit Sub

                        End If
                    End If
                End If
            Else

            End If



            ' Closing first means Open always starts from a closed connection.
            If Not Form1.dbCon Is Nothing Then
                Form1.dbCon.Close()
            End If
            Form1.dbCon.Open()

            Dim sqlCmd As New MySqlCommand
            Try

            sqlCmd.CommandText = "INSERT INTO paises (descripcion) values(@descripcion)"
            sqlCmd.Parameters.AddWithValue("@descripcion", pais.Text)
            sqlCmd.CommandType = CommandType.Text
            sqlCmd.Connection = Form1.dbCon
            sqlCmd.ExecuteNonQuery()
            Finally
                ' The connection is closed and the command disposed even when the insert throws.
                ' In that case the exception propagates, so the confirmation and list refresh are
                ' skipped.
                Form1.dbCon.Close()
                sqlCmd.Dispose()
            End Try
            Select Case My.Settings.idioma
                Case "1"
                    MsgBox("Datos Guardados")
                Case "2"
                    MsgBox("Données sauvegardées")
                Case "3"
                    MsgBox("Data Saved")
                Case Else
                    MsgBox("Datos Guardados")
            End Select


            ' Hide instead of Close keeps this form instance reusable.
            Form1.llenar_paises_paises()

            Me.Hide()
        End If

    End Sub

    ''' <summary>
    ''' Cancel hides the dialog without saving anything.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Me.Hide()

    End Sub

    Private Sub alta_pais_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub
End Class

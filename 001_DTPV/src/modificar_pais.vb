' Edits a country's description in the paises table. The save handler requires a description and
' strips leading zeros from the code in cod_pais. It then runs a parameterized UPDATE over Form1's
' shared dbCon connection and confirms in the configured language. Finally it reloads Form1's
' country list and hides. Button6 only hides the form.
Imports MySql.Data.MySqlClient

Public Class modificar_pais

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        If pais.Text = "" Then

            Select Case My.Settings.idioma
                Case "1"
                    MsgBox("Por favor introduzca una descripcion.")
                Case "2"
                    MsgBox("S'il vous plaît entrer une description.")
                Case "3"
                    MsgBox("Please enter a description.")
                Case Else
                    MsgBox("Por favor introduzca una descripcion.")
            End Select

        Else
            Dim cod_pais_mod As String
            cod_pais_mod = cod_pais.Text
            ' Works like the local form: "0007" goes to "007", "07", then "7", and that value is
            ' used as the ID. An all-zero code ends at "0", shows the language-specific error and
            ' leaves without touching the database.
            If Mid(cod_pais_mod, 1, 1) = 0 Then
                cod_pais_mod = Mid(cod_pais_mod, 2, 3)
                If Mid(cod_pais_mod, 1, 1) = 0 Then
                    cod_pais_mod = Mid(cod_pais_mod, 2, 2)
                    If Mid(cod_pais_mod, 1, 1) = 0 Then
                        cod_pais_mod = Mid(cod_pais_mod, 2, 1)
                        If Mid(cod_pais_mod, 1, 1) = 0 Then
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
            End If
            ' The shared connection is closed first, so Open starts from a closed state whatever
            ' Form1 left it in.
            If Not Form1.dbCon Is Nothing Then
                Form1.dbCon.Close()
            End If
            Form1.dbCon.Open()
            Dim query As MySqlCommand = New MySqlCommand
            ' Both values are bound as parameters rather than concatenated, so the typed
            ' description goes in as data. ID is compared with the zero-stripped code string.
            query.CommandText = "update paises set descripcion= @descripcion Where ID = @id"
            query.Parameters.AddWithValue("@descripcion", pais.Text)
            query.Parameters.AddWithValue("@id", cod_pais_mod)
            query.CommandType = CommandType.Text
            query.Connection = Form1.dbCon
            query.ExecuteNonQuery()

            ' The connection is closed right after the update, so dbCon is back in a closed state
            ' for Form1's other code.
            Form1.dbCon.Close()
            Select Case My.Settings.idioma
                Case "1"
                    MsgBox("Cambios Guardados")
                Case "2"
                    MsgBox("Changements sauvegardés")
                Case "3"
                    MsgBox("Changes Saved")
                Case Else
                    MsgBox("Cambios Guardados")
            End Select
            ' The country list on Form1 is reloaded so the new description appears before this
            ' form hides.
            Form1.llenar_paises_paises()

            Me.Hide()
        End If
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Me.Hide()
    End Sub

    Private Sub modificar_pais_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class

' Registers a province under a country and saves it to the MySQL table provincias. The country can
' be typed as a four-digit code, picked by name in the pais list, or chosen in the paises dialog.
' The code box and the list keep each other in step through their change handlers and the lookups
' on Form1, with "0000" and a placeholder text meaning no country. Messages follow
' My.Settings.idioma: "1" Spanish, "2" French, "3" English, anything else Spanish.
Imports MySql.Data.MySqlClient

Public Class ALTA_PROVINCIA


    ''' <summary>
    ''' A lookup runs only once exactly four characters are typed and they are not "0000". Leading
    ''' zeros are removed one at a time, so "0042" becomes "042" and then "42", which is passed to
    ''' Form1.busqu_pais_alta_provee. Any other length, or "0000", puts the list back to the
    ''' placeholder text for the current language.
    ''' </summary>
    Private Sub cod_pais_TextChanged(sender As Object, e As EventArgs) Handles cod_pais.TextChanged
        If Len(cod_pais.Text) = 4 And cod_pais.Text <> "0000" Then
            Dim codd As String
            codd = cod_pais.Text

            If Mid(codd, 1, 1) = "0" Then
                codd = Mid(codd, 2, 3)
                If Mid(codd, 1, 1) = "0" Then
                    codd = Mid(codd, 2, 2)
                    If Mid(codd, 1, 1) = "0" Then
                        codd = Mid(codd, 2, 1)
                        If Mid(codd, 1, 1) = "0" Then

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
            Form1.busqu_pais_alta_provee(codd)
        Else
            Select Case My.Settings.idioma
                Case "1"
                    pais.Text = "Seleccione Pais"
                Case "2"
                    pais.Text = "Sélectionnez Pays"
                Case "3"
                    pais.Text = "Select Country"
                Case Else
                    pais.Text = "Seleccione Pais"

            End Select
        End If
    End Sub

    ''' <summary>
    ''' A real name, rather than this language's placeholder, is looked up through Form1. Picking
    ''' the placeholder writes "0000" to the code box, and its TextChanged handler then resets the
    ''' list text. Any exception here is caught and discarded.
    ''' </summary>
    Private Sub pais_SelectedIndexChanged(sender As Object, e As EventArgs) Handles pais.SelectedIndexChanged
        Try
            Select Case My.Settings.idioma
                Case "1"
                    If pais.Text <> "Seleccione Pais" Then
                        Form1.busqu_pais_alta_provee_nombre(pais.Text)
                    Else
                        cod_pais.Text = "0000"
                    End If
                Case "2"
                    If pais.Text <> "Sélectionnez Pays" Then
                        Form1.busqu_pais_alta_provee_nombre(pais.Text)
                    Else
                        cod_pais.Text = "0000"
                    End If
                Case "3"
                    If pais.Text <> "Select Country" Then
                        Form1.busqu_pais_alta_provee_nombre(pais.Text)
                    Else
                        cod_pais.Text = "0000"
                    End If
                Case Else
                    If pais.Text <> "Seleccione Pais" Then
                        Form1.busqu_pais_alta_provee_nombre(pais.Text)
                    Else
                        cod_pais.Text = "0000"
                    End If
            End Select
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' The dialog gets its caller through reclamado_por and has its list filled before it opens.
    ''' Because respuesta is preset to "0000", the code box gets the no-country value unless the
    ''' dialog stores another answer. Writing the box fires the TextChanged lookup either way.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        paises.reclamado_por = Me
        Form1.llenar_paises_paises()
        paises.respuesta = "0000"
        paises.ShowDialog()
        cod_pais.Text = paises.respuesta
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click

        If prov.Text = "" Then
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
            Exit Sub
        End If
        ' A code that is empty, all zeros or holds a non-digit names no country either.
        If Val(cod_pais.Text) = 0 Or cod_pais.Text Like "*[!0-9]*" Then
            Select Case My.Settings.idioma
                Case "1"
                    MsgBox("Por favor Seleccione un pais.")
                Case "2"
                    MsgBox("S'il vous plaît sélectionner un pays.")
                Case "3"
                    MsgBox("Please select a country.")

                Case Else
                    MsgBox("Por favor Seleccione un pais.")

            End Select
            Exit Sub
        End If

        Dim codd As String
        codd = cod_pais.Text

        ' This repeats the zero-stripping from the TextChanged handler, so the stored cod_pais has
        ' no leading zeros. For example, "0105" is saved as "105", and a shorter code such as "07"
        ' is saved as "7".
        If Mid(codd, 1, 1) = "0" Then
            codd = Mid(codd, 2, 3)
            If Mid(codd, 1, 1) = "0" Then
                codd = Mid(codd, 2, 2)
                If Mid(codd, 1, 1) = "0" Then
                    codd = Mid(codd, 2, 1)
                    If Mid(codd, 1, 1) = "0" Then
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

        ' Closing first stops Open from failing on a connection that is already open.
        If Not Form1.dbCon Is Nothing Then Form1.dbCon.Close()
        Form1.dbCon.Open()
        Dim cmd As New MySqlCommand
        ' The values go in as parameters, so quotes in the description are stored as typed instead
        ' of being read as SQL.
        cmd.CommandText = "INSERT INTO provincias (descripcion, cod_pais) values(@descripcion, @cod_pais)"
        cmd.Parameters.AddWithValue("@descripcion", prov.Text)
        cmd.Parameters.AddWithValue("@cod_pais", codd)
        cmd.CommandType = CommandType.Text
        cmd.Connection = Form1.dbCon
        cmd.ExecuteNonQuery()

        Form1.dbCon.Close()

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
        ' Hide keeps the form instance and the text in its fields instead of disposing them.
        Me.Hide()

    End Sub


    Private Sub ALTA_PROVINCIA_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class

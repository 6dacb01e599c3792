' Adds a currency record. Button5 requires a description and then a symbol, reporting the first
' missing one in the language chosen by My.Settings.idioma. Once both are present, it inserts them
' into the divisas table over the shared Form1.dbCon connection. It then confirms the save, asks
' Form1 to reload its currency list and hides the form.
Imports MySql.Data.MySqlClient
Public Class alta_divisa

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' The description is checked before the symbol, so when both are empty only the
        ' description message appears.
        If div.Text = "" Then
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
            If simbolo_divisa.Text = "" Then
                Select Case My.Settings.idioma
                    Case "1"
                        MsgBox("Por favor introduzca un simbolo.")
                    Case "2"
                        MsgBox("S'il vous plaît entrer un symbole.")
                    Case "3"
                        MsgBox("Please enter a symbol.")
                    Case Else
                        MsgBox("Por favor introduzca un simbolo.")
                End Select

            Else

                ' Closing the shared connection first avoids the exception Open raises when the
                ' connection is already open.
                If Form1.dbCon IsNot Nothing Then
                    Form1.dbCon.Close()
                End If
                ' Open sits outside the Try, so if it fails nothing is inserted and the error
                ' leaves the handler directly.
                Form1.dbCon.Open()
                ' The Finally closes the connection even if the insert throws. The exception then
                ' skips the saved message and the refresh.
                Try
                    Using myCommand As New MySqlCommand

                        myCommand.CommandText = "INSERT INTO divisas (descripcion,simbolo) values(@descripcion,@simbolo)"
                        myCommand.Parameters.AddWithValue("@descripcion", div.Text)
                        myCommand.Parameters.AddWithValue("@simbolo", simbolo_divisa.Text)
                        myCommand.CommandType = CommandType.Text
                        myCommand.Connection = Form1.dbCon
                        myCommand.ExecuteNonQuery()
                    End Using
                Finally
                    Form1.dbCon.Close()
                End Try

                ' Codes 1 to 3 pick Spanish, French or English; any other value falls back to
                ' Spanish.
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
                'Se hace refresco del cuadro 
                Form1.llenar_divisas_divisa_Cuadro()
                ' Hiding rather than closing leaves the form instance undisposed.
                Me.Hide()
            End If
        End If
    End Sub
End Class

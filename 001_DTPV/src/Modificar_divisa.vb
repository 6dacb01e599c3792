' Edits an existing currency: validates the description and code, writes the new description and
' symbol to the divisas table through the shared Form1.dbCon connection, then refreshes Form1's
' currency list and hides itself. Every message is chosen by My.Settings.idioma, where "1", "2"
' and "3" pick Spanish, French or English and any other value falls back to Spanish.
Imports MySql.Data.MySqlClient

Public Class MODIFICAR_DIVISA

    Private Sub MODIFICAR_DIVISA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        ' An empty description stops the save before any database work.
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
            Exit Sub
        End If


        Dim id As String
        id = cod_div.Text

        ' Strips up to three leading zeros from a four-character code, because the first character
        ' is compared numerically. For example, "0042" becomes "042" and then "42", and stops
        ' because "4" is not 0. "0000" reaches "0" and is rejected as invalid.
        If (Mid(id, 1, 1) = 0) Then
            id = Mid(id, 2, 3)
            If (Mid(id, 1, 1) = 0) Then
                id = Mid(id, 2, 2)
                If (Mid(id, 1, 1) = 0) Then
                    id = Mid(id, 2, 1)
                    If (Mid(id, 1, 1) = 0) Then
                        Select Case My.Settings.idioma
                            Case "1"
                                MsgBox("Introduzca un codigo de divisa valido")
                            Case "2"
                                MsgBox("Entrez un code devise valide")
                            Case "3"
                                MsgBox("Enter a valid currency code")
                            Case Else
                                MsgBox("Introduzca un codigo de divisa valido")
                        End Select
                        Exit Sub
                    End If
                End If
            End If
        Else
        End If

        ' Closing first means Open below starts from a closed connection even if another form left
        ' it open.
        If (Not Form1.dbCon Is Nothing) Then
            Form1.dbCon.Close()
        End If
        Form1.dbCon.Open()
        Dim cmd As New MySqlCommand()
        'Actualiza la divisa en la base de datos
        cmd.CommandText = "update divisas set descripcion= @descripcion, simbolo = @simbolo Where ID = @id"
        cmd.Parameters.AddWithValue("@descripcion", div.Text)
        cmd.Parameters.AddWithValue("@simbolo", simbolo_divisa.Text)
        cmd.Parameters.AddWithValue("@id", id)
        cmd.CommandType = CommandType.Text
        cmd.Connection = Form1.dbCon
        cmd.ExecuteNonQuery()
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

        ' Reloads Form1's currency list so the saved description and symbol show there.
        Form1.llenar_divisas_divisa_Cuadro()
        Me.Hide()

    End Sub

    ''' <summary>
    ''' Hides the form without writing anything.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Me.Hide()
    End Sub
End Class

' Leaving the sale screen and loading one article's settings from the MySQL `articulos` table into
' the `datosarttemp` form are both handled here. The exit button leaves only when the ticket grid
' has no rows. It then resets `Form1`'s state, hides this form and shows `Form1` again, optionally
' refreshing its sales summaries first. `solo_sacar_Dat_art` reuses `Form1.dbCon`, closing it
' before it reopens it and again when it finishes, so callers should not expect that connection to
' stay open.
Imports MySql.Data.MySqlClient
Imports MySql.Data
Partial Public Class tpv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rows still in `DataGridView1` block the exit and show a warning instead, so an open ticket
    ''' must be closed or parked first.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        If DataGridView1.RowCount = 0 Then
            ' `idioma` values "1", "2" and "3" pick the message language, and any other value uses
            ' the "1" text; the customer display is written only when `usar_display` is "1".
            Select Case My.Settings.idioma
                Case "1"
                    If My.Settings.usar_display = "1" Then
                        Form1.escribir_lineas_texto("   TERMINAL D-TPV   ", "INICIADO, BIENVENIDO")
                    End If
                Case "2"
                    If My.Settings.usar_display = "1" Then
                        Form1.escribir_lineas_texto("   TERMINAL D-TPV   ", "COMMENCER, BIENVENUE")
                    End If
                Case "3"
                    If My.Settings.usar_display = "1" Then
                        Form1.escribir_lineas_texto("   D-TPV TERMINAL   ", "  STARTED, WELCOME  ")
                    End If
                Case Else
                    If My.Settings.usar_display = "1" Then
                        Form1.escribir_lineas_texto("   TERMINAL D-TPV   ", "INICIADO, BIENVENIDO")
                    End If
            End Select
            Form1.MODO_TPV = False
            ' `CERRANDO_TICKET` is true only while `Form1.Conexion` runs, and that call happens
            ' only when `Form1.conn.Text` is "2".
            Form1.CERRANDO_TICKET = True
            If Form1.conn.Text = "2" Then Form1.Conexion()
            Form1.CERRANDO_TICKET = False
            Try
            Catch ex As Exception

            End Try
            Me.Hide()
            ' Both summaries are refreshed only when `es_gestion` and `mostrar_resumen_ventas` are
            ' both "1"; `DoEvents` between them lets pending window messages run.
            If Form1.es_gestion = "1" Then
                If My.Settings.mostrar_resumen_ventas = "1" Then
                    Form1.SACAR_vENTAS_MES()
                End If
                System.Windows.Forms.Application.DoEvents()
                If My.Settings.mostrar_resumen_ventas = "1" Then
                    Form1.SACAR_vENTAS_dia()
                End If
            End If

            Form1.Show()
            Button19.Select()
        Else
            Select Case My.Settings.idioma
                Case "1"
                    MsgBox("Atencion !! Cierre el ticket o aparquelo antes de Salir", MsgBoxStyle.Exclamation)
                Case "2"
                    MsgBox("Attention! Fermer ou ticket de parking avant Exit", MsgBoxStyle.Exclamation)
                Case "3"
                    MsgBox("Warning!! Close the ticket or Park it before Exit", MsgBoxStyle.Exclamation)
                Case Else
                    MsgBox("Atencion !! Cierre el ticket o aparquelo antes de Salir", MsgBoxStyle.Exclamation)
            End Select

        End If

    End Sub
    ''' <summary>
    ''' An empty id returns before any database work, leaving every field of `datosarttemp` as it
    ''' was.
    ''' </summary>
    Sub solo_sacar_Dat_art(ByVal id As String)
        If id = "" Then
            Exit Sub
        End If
        With datosarttemp
            Dim Registrosdemto As IDataReader
            'necesario para pogger variables de mysql
            Dim Comando As MySqlCommand
            Dim existe As Boolean = True
            ' Open is tried first, and if it throws, `Form1.Conexion` is called instead.
            If Not Form1.dbCon Is Nothing Then Form1.dbCon.Close()
            Try
                Form1.dbCon.Open()
            Catch
                Form1.Conexion()
            End Try

            Comando = New MySqlCommand
            Try
                Comando.Connection = Form1.dbCon
            Catch ex1 As MySqlException
                Try
                    Form1.dbCon.Open()
                Catch
                    Form1.Conexion()
                End Try

            End Try
            Comando.CommandText = "SELECT * FROM `articulos` WHERE `ID`=@id;"
            ' The id is sent as a parameter rather than being joined into the SQL text.
            Comando.Parameters.AddWithValue("@id", id)
            Comando.CommandType = CommandType.Text

            Try
            Registrosdemto = Comando.ExecuteReader
            ' With no matching row the fields keep their old values; with several matching rows
            ' the last row read wins.
            While Registrosdemto.Read

                .cod.Text = CType(Registrosdemto.Item("id"), String)
                .desc.Text = CType(Registrosdemto.Item("descripcion"), String)

                Dim tari_minutos As String
                Try
                    tari_minutos = CType(Registrosdemto.Item("tarificacion_minutos"), String)
                Catch ex As Exception
                End Try
                'minutos_minimos

                If tari_minutos = "1" Then
                    ' The box is checked only when the column's text is exactly "1", so "0", other
                    ' text or an empty value all leave it unchecked.
                    .tari_minutos.Checked = True
                Else
                    .tari_minutos.Checked = False
                End If
                ' On a value that cannot be read, the field is set to 0, as a new article has.
                Try
                    .min_min.Text = CType(Registrosdemto.Item("minutos_minimos"), String)
                Catch ex As Exception
                    .min_min.Text = "0"
                End Try
                Try
                    .min_gratu.Text = CType(Registrosdemto.Item("minutos_gratis"), String) 'minutos_gratis
                Catch ex As Exception
                    .min_gratu.Text = "0"
                End Try

            End While
            Finally
                ' Runs even when reading fails, closing the reader and then the shared connection.
                If Registrosdemto IsNot Nothing Then Registrosdemto.Close()
                Form1.dbCon.Close()
            End Try
        End With
    End Sub
End Class

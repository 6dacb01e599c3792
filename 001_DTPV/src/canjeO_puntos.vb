' Runs a points redemption screen. The user picks a points article from DataGrid3, whose row is
' looked up in the ARTICULOS_PUNTOS table through the shared Form1.dbCon connection, enters a
' quantity on a keypad, and confirms once the client's points cover the cost. The numeric text
' boxes form a chain of TextChanged events: puntos is copied into pd, and any change to cpart,
' nart or pd recomputes the total cost tcp as cpart times nart and the remainder pr as pd minus
' tcp. pr in turn decides whether the confirm button Button16 is enabled. Confirming passes the id
' in ids to Form1.anotar_Canjeo, then resets every field and hides the form, so the same instance
' is reused when it is shown again.
Imports MySql.Data.MySqlClient
Imports MySql.Data
Public Class canjeO_puntos

    Private Sub nempresa_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nempresa.SelectedIndexChanged
        ' Changing nempresa only asks Form1 to refresh the article grid; how the selection is used
        ' is up to showgridart_Canjeo.
        Form1.showgridart_Canjeo()
    End Sub

    Private Sub Canjeo_PUNTOS_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Restores the same defaults as Button1 and Button16: text fields empty, counters "0" and
        ' quantity "1". Each assignment fires the TextChanged handlers below, so tcp and pr are
        ' recomputed along the way.
        nombre.Text = ""
        apellidos.Text = ""
        socio.Text = ""
        ids.Text = ""
        tarjeta.Text = ""
        puntos.Text = "0"
        tcp.Text = "0"
        pr.Text = "0"
        pd.Text = "0"
        nart.Text = "1"

    End Sub

    Private Sub Canjeo_PUNTOS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    Public Sub ident_tarj()
        ' Picks the prompt for the shared input form entrdat from the idioma setting: "1" and any
        ' unknown value give Spanish, "2" French, "3" English.
        Select Case My.Settings.idioma
            Case "1"
                entrdat.Label1.Text = "IDENTIFICACION DE CLIENTE- Pase la Tarjeta o teclee su numero"

            Case "2"

                entrdat.Label1.Text = "Customer ID - glisser la carte ou clé de votre numéro"

            Case "3"
                entrdat.Label1.Text = "Customer ID-swipe the card or key in your number"

            Case Else
                entrdat.Label1.Text = "IDENTIFICACION DE CLIENTE- Pase la Tarjeta o teclee su numero"
        End Select
        ' The label is set before entdatos is called, so the prompt is already in place when
        ' entrdat is used with tarjeta and this form.
        entrdat.entdatos(tarjeta, Me, 2)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Cancel path: clears the same fields as a confirmed redemption but records nothing. Hide
        ' rather than Close keeps the instance, so FormClosing does not run here.
        puntos.Text = "0"
        nombre.Text = ""
        apellidos.Text = ""
        socio.Text = ""
        ids.Text = ""
        tarjeta.Text = ""
        tcp.Text = "0"
        pr.Text = "0"
        pd.Text = "0"
        nart.Text = "1"
        Me.Hide()

    End Sub

    Private Sub ids_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ids.Click

    End Sub

    Private Sub ids_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ids.TextChanged

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Keypad digits are appended to nart, which starts at "1". Pressing 2 on a fresh form
        ' therefore gives "12", not "2"; Button13 removes characters.
        nart.Text = nart.Text + "1"
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        nart.Text = nart.Text + "2"
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        nart.Text = nart.Text + "3"
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        nart.Text = nart.Text + "4"
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        nart.Text = nart.Text + "5"
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        nart.Text = nart.Text + "6"
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        nart.Text = nart.Text + "7"
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        nart.Text = nart.Text + "8"
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        nart.Text = nart.Text + "9"
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        nart.Text = nart.Text + "0"
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        ' Appends a comma. nart_TextChanged then converts the text with Int, and if the conversion
        ' fails Button16 is disabled.
        nart.Text = nart.Text + ","
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        ' Backspace for nart: drops the last character, and does nothing on an empty box. Emptying
        ' nart makes Int fail in nart_TextChanged, which disables Button16.
        Dim l As Integer
        l = Len(nart.Text)
        If l = 0 Then : Exit Sub : End If
        nart.Text = Mid$(nart.Text, 1, l - 1)

    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nart.KeyPress
        ' Only characters for which SoloNumeros returns 0 are swallowed. The on-screen keypad
        ' writes to nart.Text directly and bypasses this filter.
        Dim keyAscii As Int16 = CShort(Asc(e.KeyChar))
        keyAscii = SoloNumeros(keyAscii)
        If keyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        ' Button14 and Button15 only hide and show GroupBox1.
        GroupBox1.Visible = False
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        GroupBox1.Visible = True
    End Sub

  
    Private Sub cpart_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cpart.TextChanged
        Try
            ' Runs when a grid lookup writes the article cost. With a cost of 50 and a quantity of
            ' 3, tcp is 150; with pd at 200, pr becomes 50. Empty or non-numeric text makes Int
            ' throw, and the catch leaves any value not yet computed unchanged.
            tcp.Text = Int(cpart.Text) * Int(nart.Text)
            pr.Text = Int(pd.Text) - Int(tcp.Text)
        Catch
        End Try
    End Sub

    Private Sub puntos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles puntos.Click

    End Sub

    Private Sub puntos_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles puntos.TextChanged
        ' pd mirrors puntos, so loading or resetting the points balance triggers pd_TextChanged
        ' and a recalculation.
        pd.Text = puntos.Text
    End Sub

    Private Sub nart_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nart.TextChanged
        Try
            tcp.Text = Int(cpart.Text) * Int(nart.Text)
            pr.Text = Int(pd.Text) - Int(tcp.Text)
            ' Called explicitly because assigning pr a value equal to its current text raises no
            ' TextChanged, and the button state must still be re-evaluated after each quantity
            ' change. Unlike the cost and balance handlers, a failed conversion here disables
            ' Button16.
            pr_TextChanged(pr, EventArgs.Empty)
        Catch
            Button16.Enabled = False
        End Try
      
    End Sub

    Private Sub pd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pd.Click

    End Sub

    Private Sub pd_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pd.TextChanged
        Try
            tcp.Text = Int(cpart.Text) * Int(nart.Text)
            pr.Text = Int(pd.Text) - Int(tcp.Text)
        Catch
        End Try
    End Sub

    Private Sub pr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pr.Click

    End Sub

    Private Sub pr_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pr.TextChanged
        ' Val reads the leading number in pr and yields 0 for empty text, so the rule is pr >= 0.
        ' With pd at 200 and tcp at 250, pr is -50, it is shown in red, and confirmation is
        ' blocked.
        If Val(pr.Text) < 0 Then
            pr.ForeColor = Color.Red
            Button16.Enabled = False
        Else
            pr.ForeColor = Color.Black
            Button16.Enabled = True
        End If
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        ' The redemption is recorded before ids is cleared, because the id is read from it here.
        ' Int throws if ids is empty or not numeric.
        Form1.anotar_Canjeo(Int(ids.Text))
        Button16.Enabled = False
        ' These resets fire the TextChanged chain again, so the button's final state comes from
        ' the recalculations that these assignments trigger.
        puntos.Text = "0"
        nombre.Text = ""
        apellidos.Text = ""
        socio.Text = ""
        ids.Text = ""
        tarjeta.Text = ""
        tcp.Text = "0"
        pr.Text = "0"
        pd.Text = "0"
        nart.Text = "1"
        Me.Hide()

    End Sub
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '
    '                        TABLA DE ARTICULOS 
    '
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub DataGrid3_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid3.CellClick
        ' RowIndex -1 is the header row, which holds no article.
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        ' Column 0 of the clicked row holds the article ID used as the query key.
        Dim cell As Object = DataGrid3.Rows(e.RowIndex).Cells(0).Value

        If Not Form1.dbCon Is Nothing Then
            ' Closing first means Open below is never called on an already open shared connection,
            ' which would throw.
            Form1.dbCon.Close()
        End If

        ' Open connetion
        Form1.dbCon.Open()

        ' Command object
        Dim oleCmd As New MySqlCommand
        oleCmd.Connection = Form1.dbCon

        ' Write SQL command
        oleCmd.CommandText = "SELECT * FROM `ARTICULOS_PUNTOS` WHERE `ID`=@id;"
        ' The value is converted to text with Str and bound as a parameter, not concatenated into
        ' the SQL.
        oleCmd.Parameters.AddWithValue("@id", Str(cell))
        oleCmd.CommandType = CommandType.Text

        Dim Reader As IDataReader
        Try
            Reader = oleCmd.ExecuteReader()
            ' Each row read overwrites the four fields, so if several rows match, the last one
            ' wins. When no row matches, the previous article stays on screen. Assigning cpart
            ' triggers the cost recalculation.
            While Reader.Read()
                Try


                    cart.Text = Reader("ID")
                    dart.Text = Reader("DESCRIPCION")
                    rart.Text = Reader("REFERENCIA")
                    cpart.Text = Reader("COSTE_PUNTOS")

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    ' A bad column value aborts the load, closing the reader and the connection
                    ' before leaving.
                    Reader.Close()
                    Form1.dbCon.Close()
                    Exit Sub
                End Try

            End While
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ' If the query itself fails, the article fields are cleared and confirmation is
            ' blocked.
            cart.Text = ""
            dart.Text = ""
            rart.Text = ""
            cpart.Text = ""
            Button16.Enabled = False
        End Try

        Form1.dbCon.Close()
    End Sub

    Private Sub DataGrid3_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid3.CellContentClick
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        ' Same lookup as DataGrid3_CellClick. Here a failing query is swallowed without clearing
        ' the fields, and a bad column value shows the message and exits.
        Dim cell As Object = DataGrid3.Rows(e.RowIndex).Cells(0).Value

        If Not Form1.dbCon Is Nothing Then
            Form1.dbCon.Close()
        End If

        ' Open connetion
        Form1.dbCon.Open()

        ' Command object
        Dim oleCmd As New MySqlCommand
        oleCmd.Connection = Form1.dbCon

        ' Write SQL command
        oleCmd.CommandText = "SELECT * FROM `ARTICULOS_PUNTOS` WHERE `ID`=@id;"
        oleCmd.Parameters.AddWithValue("@id", Str(cell))
        oleCmd.CommandType = CommandType.Text

        Dim Reader As IDataReader
        Try
            Reader = oleCmd.ExecuteReader()
            While Reader.Read()
                Try


                    cart.Text = Reader("ID")
                    dart.Text = Reader("DESCRIPCION")
                    rart.Text = Reader("REFERENCIA")
                    cpart.Text = Reader("COSTE_PUNTOS")

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                End Try

            End While
        Catch
        End Try

        Form1.dbCon.Close()
    End Sub

    Private Sub DataGrid3_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid3.CellContentDoubleClick
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        ' Same lookup again, for double clicks on cell content.
        Dim cell As Object = DataGrid3.Rows(e.RowIndex).Cells(0).Value

        If Not Form1.dbCon Is Nothing Then
            Form1.dbCon.Close()
        End If

        ' Open connetion
        Form1.dbCon.Open()

        ' Command object
        Dim oleCmd As New MySqlCommand
        oleCmd.Connection = Form1.dbCon

        ' Write SQL command
        oleCmd.CommandText = "SELECT * FROM `ARTICULOS_PUNTOS` WHERE `ID`=@id;"
        oleCmd.Parameters.AddWithValue("@id", Str(cell))
        oleCmd.CommandType = CommandType.Text

        Dim Reader As IDataReader
        Try
            Reader = oleCmd.ExecuteReader()
            While Reader.Read()
                Try


                    cart.Text = Reader("ID")
                    dart.Text = Reader("DESCRIPCION")
                    rart.Text = Reader("REFERENCIA")
                    cpart.Text = Reader("COSTE_PUNTOS")

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                End Try

            End While
        Catch
        End Try

        Form1.dbCon.Close()
    End Sub
    Private Sub DataGrid3_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid3.CellDoubleClick
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        ' Same lookup, for double clicks anywhere in a cell. Clicking a cell's content also raises
        ' CellClick, so one click can run more than one of these handlers, each querying the
        ' database.
        Dim cell As Object = DataGrid3.Rows(e.RowIndex).Cells(0).Value

        If Not Form1.dbCon Is Nothing Then
            Form1.dbCon.Close()
        End If

        ' Open connetion
        Form1.dbCon.Open()

        ' Command object
        Dim oleCmd As New MySqlCommand
        oleCmd.Connection = Form1.dbCon

        ' Write SQL command
        oleCmd.CommandText = "SELECT * FROM `ARTICULOS_PUNTOS` WHERE `ID`=@id;"
        oleCmd.Parameters.AddWithValue("@id", Str(cell))
        oleCmd.CommandType = CommandType.Text

        Dim Reader As IDataReader
        Try
            Reader = oleCmd.ExecuteReader()
            While Reader.Read()
                Try


                    cart.Text = Reader("ID")
                    dart.Text = Reader("DESCRIPCION")
                    rart.Text = Reader("REFERENCIA")
                    cpart.Text = Reader("COSTE_PUNTOS")

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                End Try

            End While
        Catch
        End Try

        Form1.dbCon.Close()
    End Sub
    
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        ' F_IDENT_CANJEO is shown modally, so this handler waits until that form closes.
        F_IDENT_CANJEO.ShowDialog()
    End Sub

    Private Sub tarjeta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tarjeta.KeyPress
        ' Replacing each typed character with ChrW(0) keeps keystrokes out of tarjeta, so its text
        ' changes only when code assigns it.
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub tarjeta_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tarjeta.TextChanged

    End Sub
End Class

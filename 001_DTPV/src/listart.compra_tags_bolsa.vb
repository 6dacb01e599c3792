' Handlers behind the article form keep four linked price boxes in step, open supplier and tax
' pickers, and manage a list of tags or serial numbers stored in the TAGS_Numeros table. The price
' handlers each start from whichever box was edited and recompute the boxes that depend on it,
' always in the order psp, pcp, ps1, pc1. The tag handlers share the connection Form1.dbCon,
' closing it before each open and again after use. A grid click loads one row into id_tag_m,
' tag_n_m and the sold radio buttons, and the save and delete buttons then act on that loaded ID.
' After each change, Form1.showgridbus_list_tag reloads the grid with a sold filter taken from
' RadioButton12.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Partial Public Class listart
    Inherits System.Windows.Forms.Form


    Private Sub psp_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles psp.KeyPress
        ' Modsolonumeros.SoloNumeros returns 0 for any key it rejects. Setting e.Handled stops
        ' that character from reaching the box, so only accepted keys can be typed into psp.
        Dim keyascii As Short = CShort(Asc(e.KeyChar))
        keyascii = Modsolonumeros.SoloNumeros(keyascii)
        If keyascii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub psp_TextChanged(sender As System.Object, e As System.EventArgs) Handles psp.TextChanged

    End Sub

    Private Sub referencia_TextChanged(sender As System.Object, e As System.EventArgs) Handles referencia.TextChanged

    End Sub

    Private Sub psp_Validated(sender As Object, e As System.EventArgs) Handles psp.Validated
        'El precio de costo e iva se afectan siempre

        If psp.Text = "" Then
            psp.Text = "0,00"
        End If
        'calcula precio final costo normal
        pcp.Text = Math.Round(CDbl(psp.Text) + CDbl(psp.Text / 100 * CDbl(iva.Text)), 2)
        pcp.Text = Form1.poner_ceros_importes(pcp.Text)
        'fin calculo
        If psp.Text = "" Then
            psp.Text = "0,00"
        End If
        'calcula precio final normal
        ps1.Text = Math.Round(CDbl(psp.Text) + CDbl(psp.Text / 100 * CDbl(beneficio.Text)), 2)
        ps1.Text = Form1.poner_ceros_importes(ps1.Text)
        'fin calculo
        If ps1.Text = "" Then
            ps1.Text = "0"
        End If
        'calcula precio final normal
        pc1.Text = Math.Round(CDbl(ps1.Text) + CDbl(ps1.Text / 100 * CDbl(iva.Text)), 2)
        pc1.Text = Form1.poner_ceros_importes(pc1.Text)
        'fin calculo 
    End Sub

    ''' <summary>
    ''' Runs the chain backwards from pcp. It recovers psp by removing the tax, then rebuilds ps1
    ''' and pc1 from that psp with the same formulas used when psp is edited.
    ''' </summary>
    Private Sub pcp_Validated(sender As System.Object, e As System.EventArgs) Handles pcp.Validated

        If pcp.Text = "" Then
            pcp.Text = "0,00"
        End If
        divisor_iva = 1 + CDbl(iva.Text) / 100
        ' Undoes the tax on the cost price by dividing by 1 plus the rate over 100. For example,
        ' iva 21 gives 1.21 and pcp 121,00 gives psp 100,00.
        psp.Text = Math.Round(CDbl(pcp.Text) / CDbl(divisor_iva), 2)
        psp.Text = Form1.poner_ceros_importes(psp.Text)

        If psp.Text = "" Then
            psp.Text = "0,00"
        End If
        'calcula precio final normal
        ps1.Text = Math.Round(CDbl(psp.Text) + CDbl(psp.Text / 100 * CDbl(beneficio.Text)), 2)
        ps1.Text = Form1.poner_ceros_importes(ps1.Text)
        'fin calculo
        If ps1.Text = "" Then
            ps1.Text = "0"
        End If
        'calcula precio final normal
        pc1.Text = Math.Round(CDbl(ps1.Text) + CDbl(ps1.Text / 100 * CDbl(iva.Text)), 2)
        pc1.Text = Form1.poner_ceros_importes(pc1.Text)
        'fin calculo
    End Sub

    Private Sub TextBox5_TextChanged_1(sender As System.Object, e As System.EventArgs) Handles beneficio.TextChanged

    End Sub

    ''' <summary>
    ''' A change to beneficio only affects the sale side: ps1 is rebuilt from the current psp and
    ''' pc1 from ps1, while psp and pcp are left as they are.
    ''' </summary>
    Private Sub TextBox5_Validated1(sender As Object, e As System.EventArgs) Handles beneficio.Validated

        If psp.Text = "" Then
            psp.Text = "0,00"
        End If
        'calcula precio final normal
        ps1.Text = Math.Round(CDbl(psp.Text) + CDbl(psp.Text / 100 * CDbl(beneficio.Text)), 2)
        ps1.Text = Form1.poner_ceros_importes(ps1.Text)
        'fin calculo
        If ps1.Text = "" Then
            ps1.Text = "0"
        End If
        'calcula precio final normal
        pc1.Text = Math.Round(CDbl(ps1.Text) + CDbl(ps1.Text / 100 * CDbl(iva.Text)), 2)
        pc1.Text = Form1.poner_ceros_importes(pc1.Text)
        'fin calculo
    End Sub


    ''' <summary>
    ''' Opens the supplier picker as a modal dialog and copies its answer into cod_prove.
    ''' </summary>
    Private Sub Button2_Click_1(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        ' Tells the picker which form called it, before the list is filled and the dialog is
        ' shown.
        proveedores.reclamado_por = Me
        Form1.llenar_PROVEEDORES()
        ' Preset before ShowDialog, so "000000" is the value copied into cod_prove unless the
        ' dialog writes a different answer.
        proveedores.respuesta = "000000"
        proveedores.ShowDialog()

        ' ShowDialog blocks until the picker closes, so respuesta is read only after the user has
        ' finished.
        cod_prove.Text = proveedores.respuesta
    End Sub

    Private Sub Button27_Click(sender As System.Object, e As System.EventArgs) Handles Button27.Click
        ' Works the same way as the supplier picker, but the answer is used as a list position.
        IVAs.reclamado_por = Me

        Form1.llenar_ivas_ivas()
        ' With the preset "0", closing the dialog without a choice selects the first entry of iva.
        IVAs.respuesta = "0"
        IVAs.ShowDialog()
        ' respuesta is converted to an Integer index. A value outside the range of iva's items
        ' would make the assignment fail.
        iva.SelectedIndex = IVAs.respuesta
    End Sub

#Region "GEstion de numeros de serie por articulo otra vez"

    ''' <summary>
    ''' Adds the tag typed in tag_n for the article in cod. An empty box does nothing, and a tag
    ''' that is already stored is refused with a message.
    ''' </summary>
    Private Sub Button31_Click(sender As System.Object, e As System.EventArgs) Handles Button31.Click
        If tag_n.Text <> "" Then
            ' A count above zero from Form1.ex_tag_nun means the tag is already in the table, so
            ' no second row is inserted for it.
            If Form1.ex_tag_nun(tag_n.Text) > 0 Then
                'DICIR QUE EXISTE
                MsgBox("Ese TAG / Numero de Serie ya esta introducido en la base de datos.")
            Else
                'INTRODUCIRLO
                Form1.nuevo_tag_numero(cod.Text, tag_n.Text, "0")
                ' The grid is reloaded only when CheckBox17 is ticked. Otherwise the new row does
                ' not appear in the grid until the list is refreshed.
                If CheckBox17.Checked Then
                    Dim filtro_vendido As String
                    ' RadioButton12 selects filter "0", and any other choice selects "1". The same
                    ' mapping is repeated in every handler that reloads the grid.
                    If RadioButton12.Checked Then
                        filtro_vendido = "0"
                    Else
                        filtro_vendido = "1"
                    End If

                    Form1.showgridbus_list_tag(filtro_vendido)
                Else

                End If
            End If
        Else

        End If
        ' The box is cleared on every path: after an insert, after a duplicate, and when it was
        ' already empty.
        tag_n.Text = ""

    End Sub

#End Region

#Region "EH"
    ''' <summary>
    ''' Loads the clicked row's tag into the edit boxes. The same lookup is repeated in the three
    ''' handlers below, so single clicks and double clicks on a cell or on its content all give the
    ''' same result.
    ''' </summary>
    Private Sub DataGridView1_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' A RowIndex of -1 comes from the header row, which has no record behind it.
        If e.RowIndex < 0 Then
            Exit Sub
        End If

        ' The first column of the grid holds the ID that is used to look up the record.
        Dim row_id = DataGridView1.Rows(e.RowIndex).Cells(0).Value

        Dim open_db As [Boolean] = True
        Dim vendido_local As String

        ' The shared connection is closed first because MySqlConnection.Open throws if the
        ' connection is already open.
        If Not Form1.dbCon Is Nothing Then
            Form1.dbCon.Close()
        End If

        Try
            Form1.dbCon.Open()
        Catch ex As MySqlException

            MsgBox(ex.Message)
            open_db = False
            Exit Sub
        End Try

        Dim cmd As New MySqlCommand

        cmd.Connection = Form1.dbCon

        cmd.CommandText = "SELECT * FROM `TAGS_Numeros` WHERE `ID`=@id;"
        ' Str turns the cell value into text for the parameter, so the ID is sent as a string.
        cmd.Parameters.AddWithValue("@id", Str(row_id))
        cmd.CommandType = CommandType.Text

        Try

            Dim dbReader_tag As IDataReader = cmd.ExecuteReader()

            While dbReader_tag.Read()
                Try

                    ' Looping over the reader means that if more than one row matched, the last
                    ' row read would be the one left in the boxes.
                    id_tag_m.Text = dbReader_tag("ID")
                    tag_n_m.Text = dbReader_tag("N_TAG_Serie")

                    ' Vendido "1" checks RadioButton11, and any other value checks RadioButton10.
                    ' This is the reverse of the mapping the save button uses.
                    vendido_local = dbReader_tag("Vendido")
                    If vendido_local = "1" Then
                        RadioButton11.Checked = True

                    Else
                        RadioButton10.Checked = True
                    End If

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                End Try
            End While
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ' When the query fails, the boxes are reset to the same "---" and blank state that the
            ' delete button leaves behind.
            id_tag_m.Text = "---"
            tag_n_m.Text = ""
        End Try
        Form1.dbCon.Close()


    End Sub

    ''' <summary>
    ''' Same lookup as the cell click handler, run when the click lands on a cell's content.
    ''' </summary>
    Private Sub DataGridView1_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        If e.RowIndex < 0 Then
            Exit Sub
        End If

        Dim row_id = DataGridView1.Rows(e.RowIndex).Cells(0).Value

        Dim open_db As [Boolean] = True
        Dim vendido_local As String

        If Not Form1.dbCon Is Nothing Then
            Form1.dbCon.Close()
        End If

        Try
            Form1.dbCon.Open()
        Catch ex As MySqlException

            MsgBox(ex.Message)
            open_db = False
            Exit Sub
        End Try

        Dim cmd As New MySqlCommand

        cmd.Connection = Form1.dbCon

        cmd.CommandText = "SELECT * FROM `TAGS_Numeros` WHERE `ID`=@id;"
        cmd.Parameters.AddWithValue("@id", Str(row_id))
        cmd.CommandType = CommandType.Text

        Try

            Dim dbReader_tag As IDataReader = cmd.ExecuteReader()

            While dbReader_tag.Read()
                Try

                    id_tag_m.Text = dbReader_tag("ID")
                    tag_n_m.Text = dbReader_tag("N_TAG_Serie")

                    vendido_local = dbReader_tag("Vendido")
                    If vendido_local = "1" Then
                        RadioButton11.Checked = True

                    Else
                        RadioButton10.Checked = True
                    End If

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                End Try
            End While
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            id_tag_m.Text = "---"
            tag_n_m.Text = ""
        End Try
        Form1.dbCon.Close()

    End Sub

    ''' <summary>
    ''' Same lookup again for a double click on content. Here the outer Catch is empty, so a failed
    ''' query leaves the boxes showing whatever they held before.
    ''' </summary>
    Private Sub DataGridView1_CellContentDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentDoubleClick
        If e.RowIndex < 0 Then
            Exit Sub
        End If

        Dim row_id = DataGridView1.Rows(e.RowIndex).Cells(0).Value

        Dim open_db As [Boolean] = True
        Dim vendido_local As String

        If Not Form1.dbCon Is Nothing Then
            Form1.dbCon.Close()
        End If

        Try
            Form1.dbCon.Open()
        Catch ex As MySqlException

            MsgBox(ex.Message)
            open_db = False
            Exit Sub
        End Try

        Dim cmd As New MySqlCommand

        cmd.Connection = Form1.dbCon

        cmd.CommandText = "SELECT * FROM `TAGS_Numeros` WHERE `ID`=@id;"
        cmd.Parameters.AddWithValue("@id", Str(row_id))
        cmd.CommandType = CommandType.Text

        Try

            Dim dbReader_tag As IDataReader = cmd.ExecuteReader()

            While dbReader_tag.Read()
                Try

                    id_tag_m.Text = dbReader_tag("ID")
                    tag_n_m.Text = dbReader_tag("N_TAG_Serie")

                    vendido_local = dbReader_tag("Vendido")
                    If vendido_local = "1" Then
                        RadioButton11.Checked = True

                    Else
                        RadioButton10.Checked = True
                    End If

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                End Try
            End While
        Catch ex As Exception

        End Try
        Form1.dbCon.Close()


    End Sub

    ''' <summary>
    ''' Same lookup for a double click anywhere in a cell, with the same empty outer Catch as the
    ''' handler above.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If e.RowIndex < 0 Then
            Exit Sub
        End If

        Dim row_id = DataGridView1.Rows(e.RowIndex).Cells(0).Value

        Dim open_db As [Boolean] = True
        Dim vendido_local As String

        If Not Form1.dbCon Is Nothing Then
            Form1.dbCon.Close()
        End If

        Try
            Form1.dbCon.Open()
        Catch ex As MySqlException

            MsgBox(ex.Message)
            open_db = False
            Exit Sub
        End Try

        Dim cmd As New MySqlCommand

        cmd.Connection = Form1.dbCon

        cmd.CommandText = "SELECT * FROM `TAGS_Numeros` WHERE `ID`=@id;"
        cmd.Parameters.AddWithValue("@id", Str(row_id))
        cmd.CommandType = CommandType.Text

        Try

            Dim dbReader_tag As IDataReader = cmd.ExecuteReader()

            While dbReader_tag.Read()
                Try

                    id_tag_m.Text = dbReader_tag("ID")
                    tag_n_m.Text = dbReader_tag("N_TAG_Serie")

                    vendido_local = dbReader_tag("Vendido")
                    If vendido_local = "1" Then
                        RadioButton11.Checked = True

                    Else
                        RadioButton10.Checked = True
                    End If

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                End Try
            End While
        Catch ex As Exception

        End Try
        Form1.dbCon.Close()


    End Sub

    ''' <summary>
    ''' Reloads the tag grid using only the current sold filter.
    ''' </summary>
    Private Sub Button28_Click(sender As System.Object, e As System.EventArgs) Handles Button28.Click
        Dim filtro_vendido As String
        If RadioButton12.Checked Then
            filtro_vendido = "0"
        Else
            filtro_vendido = "1"
        End If

        Form1.showgridbus_list_tag(filtro_vendido)
    End Sub

    ''' <summary>
    ''' Saves the edits to the tag loaded by a grid click. The ID comes from id_tag_m, so a row has
    ''' to be selected first for the update to target a real record.
    ''' </summary>
    Private Sub Button29_Click(sender As System.Object, e As System.EventArgs) Handles Button29.Click


        ' A blank tag text is refused here, before anything is written.
        If tag_n_m.Text = "" Then
            MsgBox("Introduzca TAG ó Numero de Serie, por favor")
            Exit Sub
        Else

        End If

        Dim vendido As String


        ' RadioButton11 maps to "1" and RadioButton10 to "0", which matches how the grid handlers
        ' set these buttons from Vendido.
        If RadioButton11.Checked Then
            vendido = "1"
        Else
            vendido = "0"
        End If

        Form1.guardartag_numero(id_tag_m.Text, tag_n_m.Text, vendido)

        Dim filtro_vendido As String
        If RadioButton12.Checked Then
            filtro_vendido = "0"
        Else
            filtro_vendido = "1"
        End If

        ' The grid is reloaded so the saved change appears, filtered by the current sold choice.
        Form1.showgridbus_list_tag(filtro_vendido)

    End Sub

    ''' <summary>
    ''' Deletes the loaded tag by its ID after a Yes/No confirmation that shows both the tag and the
    ''' ID.
    ''' </summary>
    Private Sub Button30_Click(sender As System.Object, e As System.EventArgs) Handles Button30.Click

        If MessageBox.Show("¿Desea eliminar el TAG / Nº de Serie " & tag_n_m.Text & " con ID " & id_tag_m.Text & " ?", "D-TPV  - Eliminacion de TAG / Nº Serie", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes Then
            Dim cmd As MySqlCommand
            Dim sql_m As String

            If Not Form1.dbCon Is Nothing Then
                Form1.dbCon.Close()
            End If
            Try
                Form1.dbCon.Open()
            Catch ex As MySqlException

                MsgBox(ex.Message)
                ' An open failure is both shown to the user and passed to Form1.gestion_de_error
                ' before the handler stops, so nothing is deleted.
                Form1.gestion_de_error(ex.Message)
                Exit Sub
            End Try
            sql_m = "DELETE FROM TAGS_Numeros WHERE id = @id;"
            cmd = New MySqlCommand
            cmd.CommandText = sql_m
            ' The ID text from id_tag_m is bound as a parameter rather than joined into the SQL
            ' string.
            cmd.Parameters.AddWithValue("@id", id_tag_m.Text)
            cmd.CommandType = CommandType.Text

            cmd.Connection = Form1.dbCon
            cmd.ExecuteNonQuery()

            Form1.dbCon.Close()

            Dim filtro_vendido As String
            If RadioButton12.Checked Then
                filtro_vendido = "0"
            Else
                filtro_vendido = "1"
            End If

            Form1.showgridbus_list_tag(filtro_vendido)
            ' Resets the edit boxes to the empty state, so a second press of the button does not
            ' point at the row just removed.
            id_tag_m.Text = "---"
            tag_n_m.Text = ""
        Else

        End If
    End Sub

    ''' <summary>
    ''' Shows or hides TabPage29 by changing its parent. Setting the parent to Precio puts the page
    ''' back among Precio's tabs, and setting it to Nothing removes the page.
    ''' </summary>
    Private Sub CheckBox18_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox18.CheckedChanged
        If CheckBox18.Checked = True Then
            TabPage29.Parent = Precio
        Else
            TabPage29.Parent = Nothing
        End If


    End Sub

#End Region

#Region "SOLO NUMEROS 2"

    ''' <summary>
    ''' The nine min boxes, the nine max boxes and the two imp_vari boxes below all use the same key
    ''' filter as psp: any key that SoloNumeros maps to 0 is discarded.
    ''' </summary>
    Private Sub pbt1min_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles pbt1min.KeyPress
        Dim keyascii As Short = CShort(Asc(e.KeyChar))
        keyascii = Modsolonumeros.SoloNumeros(keyascii)
        If keyascii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub pbt2min_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles pbt2min.KeyPress
        Dim keyascii As Short = CShort(Asc(e.KeyChar))
        keyascii = Modsolonumeros.SoloNumeros(keyascii)
        If keyascii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub pbt3min_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles pbt3min.KeyPress
        Dim keyascii As Short = CShort(Asc(e.KeyChar))
        keyascii = Modsolonumeros.SoloNumeros(keyascii)
        If keyascii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub pbt4min_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles pbt4min.KeyPress
        Dim keyascii As Short = CShort(Asc(e.KeyChar))
        keyascii = Modsolonumeros.SoloNumeros(keyascii)
        If keyascii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub pbt5min_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles pbt5min.KeyPress
        Dim keyascii As Short = CShort(Asc(e.KeyChar))
        keyascii = Modsolonumeros.SoloNumeros(keyascii)
        If keyascii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub pbt6min_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles pbt6min.KeyPress
        Dim keyascii As Short = CShort(Asc(e.KeyChar))
        keyascii = Modsolonumeros.SoloNumeros(keyascii)
        If keyascii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub pbt7min_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles pbt7min.KeyPress
        Dim keyascii As Short = CShort(Asc(e.KeyChar))
        keyascii = Modsolonumeros.SoloNumeros(keyascii)
        If keyascii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub pbt8min_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles pbt8min.KeyPress
        Dim keyascii As Short = CShort(Asc(e.KeyChar))
        keyascii = Modsolonumeros.SoloNumeros(keyascii)
        If keyascii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub pbt9min_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles pbt9min.KeyPress
        Dim keyascii As Short = CShort(Asc(e.KeyChar))
        keyascii = Modsolonumeros.SoloNumeros(keyascii)
        If keyascii = 0 Then
            e.Handled = True
        End If
    End Sub

    '-----------------


    Private Sub pbt1max_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles pbt1max.KeyPress
        Dim keyascii As Short = CShort(Asc(e.KeyChar))
        keyascii = Modsolonumeros.SoloNumeros(keyascii)
        If keyascii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub pbt2max_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles pbt2max.KeyPress
        Dim keyascii As Short = CShort(Asc(e.KeyChar))
        keyascii = Modsolonumeros.SoloNumeros(keyascii)
        If keyascii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub pbt3max_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles pbt3max.KeyPress
        Dim keyascii As Short = CShort(Asc(e.KeyChar))
        keyascii = Modsolonumeros.SoloNumeros(keyascii)
        If keyascii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub pbt4max_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles pbt4max.KeyPress
        Dim keyascii As Short = CShort(Asc(e.KeyChar))
        keyascii = Modsolonumeros.SoloNumeros(keyascii)
        If keyascii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub pbt5max_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles pbt5max.KeyPress
        Dim keyascii As Short = CShort(Asc(e.KeyChar))
        keyascii = Modsolonumeros.SoloNumeros(keyascii)
        If keyascii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub pbt6max_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles pbt6max.KeyPress
        Dim keyascii As Short = CShort(Asc(e.KeyChar))
        keyascii = Modsolonumeros.SoloNumeros(keyascii)
        If keyascii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub pbt7max_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles pbt7max.KeyPress
        Dim keyascii As Short = CShort(Asc(e.KeyChar))
        keyascii = Modsolonumeros.SoloNumeros(keyascii)
        If keyascii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub pbt8max_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles pbt8max.KeyPress
        Dim keyascii As Short = CShort(Asc(e.KeyChar))
        keyascii = Modsolonumeros.SoloNumeros(keyascii)
        If keyascii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub pbt9max_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles pbt9max.KeyPress
        Dim keyascii As Short = CShort(Asc(e.KeyChar))
        keyascii = Modsolonumeros.SoloNumeros(keyascii)
        If keyascii = 0 Then
            e.Handled = True
        End If
    End Sub

    'pbt1 - 2 importes variables
    Private Sub pbt1imp_vari_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles pbt1imp_vari.KeyPress
        Dim keyascii As Short = CShort(Asc(e.KeyChar))
        keyascii = Modsolonumeros.SoloNumeros(keyascii)
        If keyascii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub pbt2imp_vari_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles pbt2imp_vari.KeyPress
        Dim keyascii As Short = CShort(Asc(e.KeyChar))
        keyascii = Modsolonumeros.SoloNumeros(keyascii)
        If keyascii = 0 Then
            e.Handled = True
        End If
    End Sub

#End Region

End Class

' Maintains a catalogue of items that can be redeemed for points, kept in the ARTICULOS_PUNTOS
' table through the shared MySQL connection and helper routines on Form1. One set of controls
' creates a new item. A second set, whose names end in "n", is filled from the grid row the user
' clicks and saves edits back. Images are picked with OpenFileDialog1 and a reduced copy is
' written beside the original; the dialog's FileName is shared state that tells both save paths
' whether a new image was chosen. Every user message follows My.Settings.idioma: "1", "2" and "3"
' select Spanish, French and English, and any other value falls back to Spanish.
Imports MySql.Data.MySqlClient
Imports System.Drawing.Imaging
Imports System.Drawing
Imports System.Web
Public Class art_catalogo

    ''' <summary>
    ''' Creates a new catalogue item once three checks pass: a category other than the first entry,
    ''' a non-empty description and a non-empty points value. Each failed check shows its message
    ''' and exits, so one click gives at most one message. Only the section code and the image path
    ''' go to Form1.nuevoART; an empty path means no image was picked since the last clear.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim ididioma1 As String
        ' Index 0 is treated as the unselected placeholder, so the first list entry can never be
        ' chosen for a new item.
        If nempresa.SelectedIndex = 0 Then
            ididioma1 = My.Settings.idioma
            ' With idioma "2" the French line matches and Exit Sub runs on that same line; with a
            ' value such as "4" none of the three match and the Spanish fallback below runs.
            If ididioma1 = "1" Then MsgBox("Seleccione Categoria, por favor") : Exit Sub
            If ididioma1 = "2" Then MsgBox("Sélectionner une catégorie, s'il vous plaît") : Exit Sub
            If ididioma1 = "3" Then MsgBox("Select Category, please") : Exit Sub
            MsgBox("Seleccione Categoria, por favor") : Exit Sub
        End If
        If nestablecimiento.Text = "" Then
            ididioma1 = My.Settings.idioma
            If ididioma1 = "1" Then MsgBox("Introduzca Descripcion del Articulo, por favor") : Exit Sub
            If ididioma1 = "2" Then MsgBox("Entrez une description produit, s'il vous plaît") : Exit Sub
            If ididioma1 = "3" Then MsgBox("Enter item description, please") : Exit Sub
            MsgBox("Introduzca Descripcion del Articulo, por favor") : Exit Sub
        End If
        
        If eur_punt.Text = "" Then
            ididioma1 = My.Settings.idioma
            If ididioma1 = "1" Then MsgBox("Introduzca Puntos Canjeo, por favor") : Exit Sub
            If ididioma1 = "2" Then MsgBox("Entrez Échangez des points, s'il vous plaît") : Exit Sub
            If ididioma1 = "3" Then MsgBox("Enter Redeem Points, please") : Exit Sub
            MsgBox("Introduzca Puntos Canjeo, por favor") : Exit Sub
        End If
        ' codseccion.Text goes through CInt, so it must hold a number by this point; an empty or
        ' non-numeric value makes the conversion raise an error.
        Form1.nuevoART(CInt(codseccion.Text), OpenFileDialog1.FileName)
        Me.PictureBox1.Image = Nothing
        Me.PictureBox2.Image = Nothing
        ' Clearing FileName matters beyond this form's display: guarsec_Click treats an empty
        ' FileName as no new image chosen, so a path left here would be sent again with the next
        ' edit.
        OpenFileDialog1.FileName = ""
        codseccion.Text = ""
        Me.nestablecimiento.Text = ""
        REF_aRT.Text = ""
        desc_Ext.Text = ""
        Label12.Text = "---"
        nom2.Text = "---"
        eur_punt.Text = ""
        Form1.showgridART_PUNTOS()
        Form1.ultidART_CATALOGO()


        
    End Sub

    ''' <summary>
    ''' Each category change triggers a full reload through Form1.showgridART_PUNTOS; no filtering
    ''' happens in this form.
    ''' </summary>
    Private Sub nempresa_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nempresa.SelectedIndexChanged
        Form1.showgridART_PUNTOS()
    End Sub


    ''' <summary>
    ''' Loads the clicked row's item into the edit controls. The item ID comes from the row's first
    ''' cell, and a header click gives RowIndex -1 and is ignored. A double click also raises the
    ''' single-click events, so one gesture can run this lookup more than once; each run reloads the
    ''' same values.
    ''' </summary>
    Private Sub DataGrid3_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid3.CellClick
        If e.RowIndex < 0 Then Return
        Dim id_articulo As Object = DataGrid3.Rows(e.RowIndex).Cells(0).Value



        'ABRIR CONEXIONES
        ' Closing first lets Open succeed even if an earlier handler left the shared connection
        ' open.
        If Form1.dbCon IsNot Nothing Then Form1.dbCon.Close()
        Form1.dbCon.Open()

        'LEER SECCIONES
        Dim leer_articulo As New MySqlCommand
        leer_articulo.Connection = Form1.dbCon
        ' The ID is passed as a parameter rather than pasted into the SQL. If no row matches, the
        ' loop never runs and the edit controls keep what they showed before; if several matched,
        ' the last one read would win.
        leer_articulo.CommandText = "SELECT * FROM `ARTICULOS_PUNTOS` WHERE `ID`=@id;"
        leer_articulo.Parameters.AddWithValue("@id", id_articulo)
        leer_articulo.CommandType = CommandType.Text
        Try
            Dim lector_articulo As IDataReader = leer_articulo.ExecuteReader()
            Dim imagbin As Byte()
            While lector_articulo.Read()
                Try
                    codseccionn.Text = lector_articulo.Item("ID")
                    nestablecimienton.Text = lector_articulo.Item("DESCRIPCION")
                    REF_aRTN.Text = lector_articulo.Item("REFERENCIA")
                    euro_punton.Text = lector_articulo.Item("COSTE_PUNTOS")
                    ' Val reads the leading number of the stored category, so "3" selects the
                    ' fourth list entry; a value past the end of the list throws, and the catch
                    ' below reports it.
                    nempresan.SelectedIndex = CInt(Val(lector_articulo.Item("CATEGORIA")))
                    ' The save button is enabled once a row has loaded, which also gives
                    ' codseccionn.Text the ID that guarsec_Click converts.
                    guarsec.Enabled = True
                    Try
                        ' A NULL extended description cannot be assigned to Text, so this inner
                        ' catch turns it into an empty box instead of aborting the whole row.
                        desc_Extn.Text = lector_articulo.Item("DESCRIPCION_EXTENDIDA")
                    Catch
                        desc_Extn.Text = ""
                    End Try
                    Label12.Text = lector_articulo.Item("filename")
                    Try
                        ' Missing or unreadable image bytes clear the picture box rather than
                        ' leaving the previous item's image on screen.
                        imagbin = lector_articulo.Item("imagen")
                        Form1.Bytes_imagen(imagbin, Label12.Text, Me.PictureBox2)
                    Catch
                        Me.PictureBox2.Image = Nothing
                    End Try
                Catch ex As Exception
                    ' Any other field failure shows its message and leaves the handler at once.
                    MessageBox.Show(ex.Message)
                    Exit Sub
                End Try
            End While
        Catch
        End Try
        ' Reached after the loop, or after a failed ExecuteReader whose error the empty catch
        ' above discards without a message.
        Form1.dbCon.Close()
    End Sub

    ''' <summary>
    ''' Same lookup as DataGrid3_CellClick, run when the content of a cell is clicked.
    ''' </summary>
    Private Sub DataGrid3_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid3.CellContentClick
        If e.RowIndex < 0 Then Return
        Dim id_articulo As Object = DataGrid3.Rows(e.RowIndex).Cells(0).Value



        'ABRIR CONEXIONES
        If Form1.dbCon IsNot Nothing Then Form1.dbCon.Close()
        Form1.dbCon.Open()

        'LEER SECCIONES
        Dim leer_articulo As New MySqlCommand
        leer_articulo.Connection = Form1.dbCon
        leer_articulo.CommandText = "SELECT * FROM `ARTICULOS_PUNTOS` WHERE `ID`=@id;"
        leer_articulo.Parameters.AddWithValue("@id", id_articulo)
        leer_articulo.CommandType = CommandType.Text
        Try
            Dim lector_articulo As IDataReader = leer_articulo.ExecuteReader()
            Dim imagbin As Byte()
            While lector_articulo.Read()
                Try
                    codseccionn.Text = lector_articulo.Item("ID")
                    nestablecimienton.Text = lector_articulo.Item("DESCRIPCION")
                    REF_aRTN.Text = lector_articulo.Item("REFERENCIA")
                    euro_punton.Text = lector_articulo.Item("COSTE_PUNTOS")
                    nempresan.SelectedIndex = CInt(Val(lector_articulo.Item("CATEGORIA")))
                    guarsec.Enabled = True
                    Try
                        desc_Extn.Text = lector_articulo.Item("DESCRIPCION_EXTENDIDA")
                    Catch
                        desc_Extn.Text = ""
                    End Try
                    Label12.Text = lector_articulo.Item("filename")
                    Try
                        imagbin = lector_articulo.Item("imagen")
                        Form1.Bytes_imagen(imagbin, Label12.Text, Me.PictureBox2)
                    Catch
                        Me.PictureBox2.Image = Nothing
                    End Try
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                End Try
            End While
        Catch
        End Try
        Form1.dbCon.Close()
    End Sub

    ''' <summary>
    ''' Same lookup as DataGrid3_CellClick, run on a double click on cell content.
    ''' </summary>
    Private Sub DataGrid3_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid3.CellContentDoubleClick
        If e.RowIndex < 0 Then Return
        Dim id_articulo As Object = DataGrid3.Rows(e.RowIndex).Cells(0).Value



        'ABRIR CONEXIONES
        If Form1.dbCon IsNot Nothing Then Form1.dbCon.Close()
        Form1.dbCon.Open()

        'LEER SECCIONES
        Dim leer_articulo As New MySqlCommand
        leer_articulo.Connection = Form1.dbCon
        leer_articulo.CommandText = "SELECT * FROM `ARTICULOS_PUNTOS` WHERE `ID`=@id;"
        leer_articulo.Parameters.AddWithValue("@id", id_articulo)
        leer_articulo.CommandType = CommandType.Text
        Try
            Dim lector_articulo As IDataReader = leer_articulo.ExecuteReader()
            Dim imagbin As Byte()
            While lector_articulo.Read()
                Try
                    codseccionn.Text = lector_articulo.Item("ID")
                    nestablecimienton.Text = lector_articulo.Item("DESCRIPCION")
                    REF_aRTN.Text = lector_articulo.Item("REFERENCIA")
                    euro_punton.Text = lector_articulo.Item("COSTE_PUNTOS")
                    nempresan.SelectedIndex = CInt(Val(lector_articulo.Item("CATEGORIA")))
                    guarsec.Enabled = True
                    Try
                        desc_Extn.Text = lector_articulo.Item("DESCRIPCION_EXTENDIDA")
                    Catch
                        desc_Extn.Text = ""
                    End Try
                    Label12.Text = lector_articulo.Item("filename")
                    Try
                        imagbin = lector_articulo.Item("imagen")
                        Form1.Bytes_imagen(imagbin, Label12.Text, Me.PictureBox2)
                    Catch
                        Me.PictureBox2.Image = Nothing
                    End Try
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                End Try
            End While
        Catch
        End Try
        Form1.dbCon.Close()
    End Sub

    ''' <summary>
    ''' Same lookup as DataGrid3_CellClick, run on a double click anywhere in a cell.
    ''' </summary>
    Private Sub DataGrid3_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid3.CellDoubleClick
        If e.RowIndex < 0 Then Return
        Dim id_articulo As Object = DataGrid3.Rows(e.RowIndex).Cells(0).Value



        'ABRIR CONEXIONES
        If Form1.dbCon IsNot Nothing Then Form1.dbCon.Close()
        Form1.dbCon.Open()

        'LEER SECCIONES
        Dim leer_articulo As New MySqlCommand
        leer_articulo.Connection = Form1.dbCon
        leer_articulo.CommandText = "SELECT * FROM `ARTICULOS_PUNTOS` WHERE `ID`=@id;"
        leer_articulo.Parameters.AddWithValue("@id", id_articulo)
        leer_articulo.CommandType = CommandType.Text
        Try
            Dim lector_articulo As IDataReader = leer_articulo.ExecuteReader()
            Dim imagbin As Byte()
            While lector_articulo.Read()
                Try
                    codseccionn.Text = lector_articulo.Item("ID")
                    nestablecimienton.Text = lector_articulo.Item("DESCRIPCION")
                    REF_aRTN.Text = lector_articulo.Item("REFERENCIA")
                    euro_punton.Text = lector_articulo.Item("COSTE_PUNTOS")
                    nempresan.SelectedIndex = CInt(Val(lector_articulo.Item("CATEGORIA")))
                    guarsec.Enabled = True
                    Try
                        desc_Extn.Text = lector_articulo.Item("DESCRIPCION_EXTENDIDA")
                    Catch
                        desc_Extn.Text = ""
                    End Try
                    Label12.Text = lector_articulo.Item("filename")
                    Try
                        imagbin = lector_articulo.Item("imagen")
                        Form1.Bytes_imagen(imagbin, Label12.Text, Me.PictureBox2)
                    Catch
                        Me.PictureBox2.Image = Nothing
                    End Try
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                End Try
            End While
        Catch
        End Try
        Form1.dbCon.Close()
    End Sub

    ''' <summary>
    ''' Picks an image, shows a reduced copy and records both paths. Every filter entry uses a
    ''' three-letter extension, and the "mini" naming below depends on that.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim ididioma As String
        ididioma = My.Settings.idioma
        If ididioma = "1" Then
            OpenFileDialog1.Filter = "Archivos Jpg|*.jpg|Archivos Bmp|*.bmp|Archivos Gif|*.gif|Archivos de íconos|*.ico"
        ElseIf ididioma = "2" Then
            OpenFileDialog1.Filter = "Fichiers JPG|*.jpg|Fichiers BMP|*.bmp|Fichiers GIF|*.gif|Fichiers d'icônes|*.ico"
        ElseIf ididioma = "3" Then
            OpenFileDialog1.Filter = "Jpg Files|*.jpg|Bmp Files|*.bmp|Gif Files|*.gif|Icon Files|*.ico"
        Else
            OpenFileDialog1.Filter = "Archivos Jpg|*.jpg|Archivos Bmp|*.bmp|Archivos Gif|*.gif|Archivos de íconos|*.ico"
        End If

        ' Cancelling leaves Label12, nom2 and the picture as they were.
        If OpenFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        Try
            PictureBox2.Load(OpenFileDialog1.FileName)
            PictureBox2.Width = 200
            PictureBox2.Height = 200
            imagenred.Image = Form1.resizeImage(OpenFileDialog1.FileName)
            Label12.Text = OpenFileDialog1.FileName
            Dim largo As Integer
            largo = Len(Label12.Text)
            ' Inserts "mini" before the last four characters. For "C:\fotos\gorra.jpg" the first
            ' Mid gives "C:\fotos\gorra", the second gives ".jpg", and nom2 becomes
            ' "C:\fotos\gorramini.jpg". A longer extension such as ".jpeg" would be split inside
            ' the name.
            nom2.Text = Mid(Label12.Text, 1, largo - 4) & "mini" & Mid(Label12.Text, largo - 3, largo)
            ' The reduced copy is written to disk next to the original, and PictureBox2 is then
            ' reloaded from that copy, so the preview shows the reduced image.
            imagenred.Image.Save(nom2.Text)
            PictureBox2.Load(nom2.Text)
        Catch ex As Exception
            Dim ididioma1 As String
            ididioma1 = My.Settings.idioma
            If ididioma1 = "1" Then
                MsgBox("No se cargo la imagen")
            ElseIf ididioma1 = "2" Then
                MsgBox("Pas de charge image")
            ElseIf ididioma1 = "3" Then
                MsgBox("No image charge")
            Else
                MsgBox("No se cargo la imagen")
            End If
        End Try
        ' Runs whether or not loading succeeded, so Label12 always ends up holding the chosen
        ' original path, not the reduced one.
        Label12.Text = OpenFileDialog1.FileName
    End Sub

    ''' <summary>
    ''' Saves edits to the item loaded from the grid. The third argument tells
    ''' Form1.guardarARTICULOS whether a new image was chosen: with no pick since the last clear,
    ''' the stored filename in Label12 is passed with "No"; after a pick, the new path is passed
    ''' with "Si".
    ''' </summary>
    Private Sub guarsec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles guarsec.Click
        If nestablecimienton.Text = "" Then
            Dim ididioma1 As String
            ididioma1 = My.Settings.idioma
            If ididioma1 = "1" Then MsgBox("Introduzca Nombre del Articulo, por favor") : Exit Sub
            If ididioma1 = "2" Then MsgBox("Entrez le nom du produit, s'il vous plaît") : Exit Sub
            If ididioma1 = "3" Then MsgBox("Enter name of the Item, please") : Exit Sub
            MsgBox("Introduzca Nombre del Articulo, por favor") : Exit Sub
        End If
        If euro_punton.Text = "" Then
            Dim ididioma1 As String
            ididioma1 = My.Settings.idioma
            If ididioma1 = "1" Then MsgBox("Introduzca Coste de Puntos Puntos, por favor") : Exit Sub
            If ididioma1 = "2" Then MsgBox("Entrez Points coût en points, s'il vous plaît") : Exit Sub
            If ididioma1 = "3" Then MsgBox("Enter Point Cost Points, please") : Exit Sub
            MsgBox("Introduzca Coste de Puntos Puntos, por favor") : Exit Sub
        End If
        If OpenFileDialog1.FileName = "" Then
            ' codseccionn holds the ID loaded from the grid row, so CInt needs a row to have been
            ' loaded first.
            Form1.guardarARTICULOS(CInt(codseccionn.Text), Label12.Text, "No")
        Else
            Form1.guardarARTICULOS(CInt(codseccionn.Text), OpenFileDialog1.FileName, "Si")
        End If
        ' Cleared so that the next save does not send the same image again as a new one.
        OpenFileDialog1.FileName = ""

        Form1.showgridART_PUNTOS()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Hide keeps the form instance and its control values, so showing it again brings back the
        ' last state instead of a blank form.
        Me.Hide()
    End Sub

    Private Sub art_catalogo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class

' Shows the VAT types in DataGrid4 and acts either as a maintenance window or as a picker for
' another form. Clicking a row stores its ID and description in a_modificar and desc_a_modificar.
' The modify actions read that stored ID, load the matching row from the tipos_de_iva table
' through the shared Form1.dbCon connection, and open Modificar_IVA with it. Double-clicking a row
' returns a value in respuesta and hides the form, but only when reclamado_por holds a form other
' than this one. Hiding the form in any of these ways resets reclamado_por to this form.
Imports MySql.Data.MySqlClient
Public Class IVAs
    ''' <summary>
    ''' Starts as this form, and while it is this form double-clicks return nothing; the picker path
    ''' works only after it is set to another form, and each return resets it so the next opening is
    ''' a plain browse unless it is set again.
    ''' </summary>
    Public reclamado_por As System.Windows.Forms.Form = Me
    ''' <summary>
    ''' Set only by the double-click handlers, to the chosen row's ID minus one, as text.
    ''' </summary>
    Public respuesta As String
    ''' <summary>
    ''' An empty string means no row has been clicked yet, and both modify handlers check for it
    ''' before querying.
    ''' </summary>
    Public a_modificar As String = ""
    Public desc_a_modificar As String


    Private Sub IVA_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Pre-fills the add dialog's code box with the value from Form1.ultiva before showing it
    ''' modally.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        altaiva.cod.Text = Form1.ultiva()
        altaiva.ShowDialog()


    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        altaiva.cod.Text = Form1.ultiva()
        altaiva.ShowDialog()
    End Sub


    ''' <summary>
    ''' Rows at negative indexes are headers, so only real rows update the selection kept for the
    ''' modify actions.
    ''' </summary>
    Private Sub DataGrid4_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGrid4.CellClick
        If (e.RowIndex < 0) Then

        Else

            Dim cod As Object
            Dim codigo As Object
            cod = DataGrid4.Rows(e.RowIndex).Cells(0).Value
            If cod.ToString = "" Then
                Exit Sub
            End If

            codigo = DataGrid4.Rows(e.RowIndex).Cells(0).Value

            ' Str puts a leading space before non-negative numbers, so an ID of 12 becomes " 12",
            ' and Trim turns it into "12".
            a_modificar = Str(codigo)
            a_modificar = a_modificar.Trim
            desc_a_modificar = DataGrid4.Rows(e.RowIndex).Cells(1).Value
            desc_a_modificar = desc_a_modificar.Trim
        End If

    End Sub

    Private Sub DataGrid4_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGrid4.CellContentClick
        If (e.RowIndex < 0) Then

        Else

            Dim cod As Object
            Dim codigo As Object
            cod = DataGrid4.Rows(e.RowIndex).Cells(0).Value
            If cod.ToString = "" Then
                Exit Sub
            End If

            codigo = DataGrid4.Rows(e.RowIndex).Cells(0).Value

            a_modificar = Str(codigo)
            a_modificar = a_modificar.Trim
            desc_a_modificar = DataGrid4.Rows(e.RowIndex).Cells(1).Value
            desc_a_modificar = desc_a_modificar.Trim
        End If

    End Sub

    Private Sub DataGrid4_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGrid4.CellContentDoubleClick
        If (e.RowIndex < 0) Then

        Else

            Dim cod As Object

            cod = DataGrid4.Rows(e.RowIndex).Cells(0).Value
            If cod.ToString = "" Then
                Exit Sub
            End If

            Dim codigo As Object
            codigo = DataGrid4.Rows(e.RowIndex).Cells(0).Value
            ' With no other form waiting on a choice, a double-click changes nothing and the
            ' window stays open.
            If reclamado_por Is Me Then

            Else
                ' For ID 5, Str gives " 5", CInt makes it 5, and 5 - 1 = 4 is stored as "4" and
                ' then trimmed.
                respuesta = CInt(Str(codigo)) - 1
                respuesta = respuesta.Trim
                reclamado_por = Me
                Me.Hide()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hides instead of closing, so the form instance and its grid stay in memory for the next use.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        reclamado_por = Me
        Me.Hide()

    End Sub

    Private Sub DataGrid4_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGrid4.CellDoubleClick
        If (e.RowIndex < 0) Then

        Else

            Dim cod As Object

            cod = DataGrid4.Rows(e.RowIndex).Cells(0).Value
            If cod.ToString = "" Then
                Exit Sub
            End If

            Dim codigo As Object
            codigo = DataGrid4.Rows(e.RowIndex).Cells(0).Value
            If reclamado_por Is Me Then

            Else
                respuesta = CInt(Str(codigo)) - 1
                respuesta = respuesta.Trim
                reclamado_por = Me
                Me.Hide()
            End If
        End If


    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' My.Settings.idioma chooses the message language: "1" Spanish, "2" French, "3" English,
        ' and any other value falls back to Spanish.
        If a_modificar = "" Then
            Dim sel As String = My.Settings.idioma
            If sel = "1" Then
                MsgBox("Seleccione Tipo de IVA a Modificar")
            ElseIf sel = "2" Then
                MsgBox("Sélectionnez le type d'impôt Modifier")
            ElseIf sel = "3" Then
                MsgBox("Select Modify tax type")
            Else
                MsgBox("Seleccione Tipo de IVA a Modificar")
            End If
        Else
            ' Closing first means Open is never called on a connection that another form left
            ' open.
            If Not Form1.dbCon Is Nothing Then
                Form1.dbCon.Close()
            End If

            Form1.dbCon.Open()
            Dim cmmd As New MySqlCommand
            Dim reader As IDataReader

            cmmd.Connection = Form1.dbCon
            cmmd.CommandText = "SELECT * FROM `tipos_de_iva` WHERE `ID`=@id;"
            cmmd.Parameters.AddWithValue("@id", a_modificar)
            cmmd.CommandType = CommandType.Text
            reader = cmmd.ExecuteReader
            ' Only the first matching row is used. If no row matches, Modificar_IVA keeps whatever
            ' text it held and still opens.
            While reader.Read
                With Modificar_IVA
                    .tipo_iva.Text = reader("tipo")
                    .cod.Text = a_modificar
                End With
                Exit While
            End While
            reader.Close()
            reader = Nothing
            Form1.dbCon.Close()

            Modificar_IVA.ShowDialog()


        End If
    End Sub

    ''' <summary>
    ''' Repeats Button2's logic for the menu entry, so any change to one needs the same change in
    ''' the other.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        If a_modificar = "" Then
            Dim sel As String = My.Settings.idioma
            If sel = "1" Then
                MsgBox("Seleccione Tipo de IVA a Modificar")
            ElseIf sel = "2" Then
                MsgBox("Sélectionnez le type d'impôt Modifier")
            ElseIf sel = "3" Then
                MsgBox("Select Modify tax type")
            Else
                MsgBox("Seleccione Tipo de IVA a Modificar")
            End If
        Else
            If Not Form1.dbCon Is Nothing Then
                Form1.dbCon.Close()
            End If

            Form1.dbCon.Open()
            Dim cmmd As New MySqlCommand
            Dim reader As IDataReader

            cmmd.Connection = Form1.dbCon
            cmmd.CommandText = "SELECT * FROM `tipos_de_iva` WHERE `ID`=@id;"
            cmmd.Parameters.AddWithValue("@id", a_modificar)
            cmmd.CommandType = CommandType.Text
            reader = cmmd.ExecuteReader
            While reader.Read
                With Modificar_IVA
                    .tipo_iva.Text = reader("tipo")
                    .cod.Text = a_modificar
                End With
                Exit While
            End While
            reader.Close()
            reader = Nothing
            Form1.dbCon.Close()

            Modificar_IVA.ShowDialog()
        End If
    End Sub
End Class

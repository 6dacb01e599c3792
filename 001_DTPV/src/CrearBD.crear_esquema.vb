Imports MySql.Data.MySqlClient
Imports System.IO

Partial Public Class CrearBD

    ''' <summary>
    ''' The schema shipped beside the program (sql/dtpv.sql).
    ''' </summary>
    Public Shared Function ruta_esquema() As String
        ' The path is built from the running assembly's folder rather than the working directory,
        ' so the sql folder must sit beside the executable.
        Return Path.Combine(Path.GetDirectoryName(GetType(CrearBD).Assembly.Location), "sql", "dtpv.sql")
    End Function

    ''' <summary>
    ''' Splits the schema into its statements; sample data (after "-- DATOS DE MUESTRA" in a section)
    ''' is left out when con_muestra is False.
    ''' </summary>
    Public Shared Function sentencias(ByVal texto As String, ByVal con_muestra As Boolean) As List(Of String)
        Dim lista As New List(Of String)
        Dim actual As New System.Text.StringBuilder
        Dim muestra As Boolean = False
        ' Carriage returns are dropped before splitting on line feeds, so Windows and Unix line
        ' ends yield the same lines.
        For Each linea As String In texto.Replace(vbCr, "").Split(CChar(vbLf))
            Dim l As String = linea.Trim()
            ' Both markers are checked before the comment skip below, or they would never be seen.
            ' A "-- ==" rule line closes a sample block, and "-- DATOS DE MUESTRA" opens one that
            ' lasts until the next rule line.
            If l.StartsWith("-- ==") Then muestra = False
            If l.StartsWith("-- DATOS DE MUESTRA") Then muestra = True
            ' Only blank lines and whole-line comments are dropped; a comment after code on the
            ' same line stays in the statement text.
            If l = "" OrElse l.StartsWith("--") Then Continue For
            actual.AppendLine(linea)
            ' A statement ends only where a line's trimmed text ends in a semicolon, so a mid-line
            ' semicolon does not split it and text after the file's last semicolon is never added.
            ' Example: "CREATE TABLE t (", "id INT", ");" give one entry ending in ")".
            If l.EndsWith(";") Then
                ' Sample statements are still gathered and cleared, just not added unless
                ' con_muestra; the closing semicolon is trimmed from each entry.
                If con_muestra OrElse Not muestra Then lista.Add(actual.ToString().Trim().TrimEnd(";"c))
                actual.Clear()
            End If
        Next
        Return lista
    End Function

    Private Sub CrearBD_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' An empty setting keeps the designer's text, while the password is copied even when it is
        ' empty.
        If My.Settings.ip_servidor_local <> "" Then serv.Text = My.Settings.ip_servidor_local
        If My.Settings.usuario_local <> "" Then usuario.Text = My.Settings.usuario_local
        If My.Settings.n_bd <> "" Then nbd.Text = My.Settings.n_bd
        pass.Text = My.Settings.pass_Servidor_local
        If My.Settings.ruta_comp_servidor_local <> "" Then rut.Text = My.Settings.ruta_comp_servidor_local
    End Sub

    Private Sub pass_TextChanged(sender As Object, e As EventArgs) Handles pass.TextChanged
        pass.BackColor = If(pass.Text = "", Color.LightCoral, Color.White)
    End Sub

    Private Sub PictureBox1_DoubleClick(sender As Object, e As EventArgs) Handles PictureBox1.DoubleClick
        Button8.Visible = True
    End Sub

    ''' <summary>
    ''' Creates the database and its tables (unless "Solo Memorizar Password"), then saves the
    ''' server, user, password and database name as both the main and the local connection.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            ' CheckBox1 only saves the settings without creating anything; CheckBox2 leaves the
            ' sample data out.
            If Not CheckBox1.Checked Then crear(Not CheckBox2.Checked)
        Catch ex As Exception
            MsgBox("Error " & ex.Message, MsgBoxStyle.Exclamation)
            ' A failed creation returns here, before any setting is saved.
            Exit Sub
        End Try
        My.Settings.ip_servidor_principal = serv.Text
        My.Settings.ip_servidor_local = serv.Text
        My.Settings.usuario_principal = usuario.Text
        My.Settings.usuario_local = usuario.Text
        My.Settings.pass_servidor_principal = pass.Text
        My.Settings.pass_Servidor_local = pass.Text
        My.Settings.n_bd = nbd.Text
        My.Settings.ruta_comp_servidor_principal = rut.Text
        My.Settings.ruta_comp_servidor_local = rut.Text
        My.Settings.Save()
        If Not CheckBox1.Checked Then MsgBox("Base de datos " & nbd.Text & " creada", MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Adds the schema's sample data to an existing database.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Try
            ' The schema is split twice, and the statements run are those of the full list whose
            ' text is not among the sample-free ones.
            Dim todas As List(Of String) = sentencias(File.ReadAllText(ruta_esquema()), True)
            Dim sin_muestra As List(Of String) = sentencias(File.ReadAllText(ruta_esquema()), False)
            ejecutar(todas.Where(Function(s) Not sin_muestra.Contains(s)).ToList())
        Catch ex As Exception
            MsgBox("Error " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Creates the database (unless "No crear Base de Datos, solo Tablas") and runs the schema on it.
    ''' </summary>
    Public Sub crear(ByVal con_muestra As Boolean)
        If Not CheckBox3.Checked Then
            ' An empty database name connects to the server alone, since the database may not
            ' exist yet.
            Using con As New MySqlConnection(Form1.cadena_conexion(serv.Text, usuario.Text, pass.Text, ""))
                con.Open()
                ' Backticks are stripped because the name is placed inside backtick quotes.
                Dim cmd As New MySqlCommand("CREATE DATABASE IF NOT EXISTS `" & nbd.Text.Replace("`", "") & "` DEFAULT CHARACTER SET utf8", con)
                cmd.ExecuteNonQuery()
            End Using
        End If
        ' With CheckBox3 checked, the database named in nbd must already exist, because ejecutar
        ' connects to it by name.
        ejecutar(sentencias(File.ReadAllText(ruta_esquema()), con_muestra))
    End Sub

    Private Sub ejecutar(ByVal lista As List(Of String))
        For Each c As Control In {Label4, Label5, Label6, Label7, porctabla, porccampo, Tabla, Campo, pbt, PBc}
            c.Visible = True
        Next
        Using con As New MySqlConnection(Form1.cadena_conexion(serv.Text, usuario.Text, pass.Text, nbd.Text))
            con.Open()
            For i As Integer = 0 To lista.Count - 1
                Dim s As String = lista(i)
                ' The label shows the first name after TABLE, TABLE IF NOT EXISTS or INTO
                ' (familias for "INSERT INTO `familias` ..."), and "--" for any other statement.
                Dim nombre = System.Text.RegularExpressions.Regex.Match(s, "(?:TABLE(?: IF NOT EXISTS)?|INTO)\s+`?(\w+)", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Tabla.Text = If(nombre.Success, nombre.Groups(1).Value, "--")
                ' Field names only drive the display: they are the lines after the first that
                ' start with a word, backticked or not, followed by a space, minus PRIMARY, KEY,
                ' UNIQUE and INDEX lines.
                Dim campos = s.Split(CChar(vbLf)).Skip(1).Select(Function(l) l.Trim()).Where(Function(l) System.Text.RegularExpressions.Regex.IsMatch(l, "^`?\w+`?\s") AndAlso Not System.Text.RegularExpressions.Regex.IsMatch(l, "^(PRIMARY|KEY|UNIQUE|INDEX)\b", System.Text.RegularExpressions.RegexOptions.IgnoreCase)).ToList()
                For j As Integer = 0 To campos.Count - 1
                    Campo.Text = campos(j).Split(" "c)(0).Trim("`"c)
                    ' The percentage is a Double rounded by CInt: with 3 fields the steps are 33,
                    ' 67 and 100.
                    porccampo.Text = CStr(CInt((j + 1) * 100 / campos.Count))
                    PBc.Value = CInt(porccampo.Text)
                    ' DoEvents lets the labels and bars repaint inside this loop on the UI thread;
                    ' other clicks on the form are processed meanwhile too.
                    Application.DoEvents()
                Next
                Dim cmd As New MySqlCommand(s, con)
                ' A failing statement throws out of ejecutar, leaving earlier statements applied,
                ' and the caller's Catch shows the message.
                cmd.ExecuteNonQuery()
                porctabla.Text = CStr(CInt((i + 1) * 100 / lista.Count))
                pbt.Value = CInt(porctabla.Text)
                Application.DoEvents()
            Next
        End Using
    End Sub
End Class

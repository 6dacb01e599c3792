Imports D_TPV

''' <summary>
''' What every test shares: the program's settings pointed at this machine's MariaDB (user dtpv,
''' started by scripts/services.sh), a fresh database made from the schema, and the main window's
''' connections built from those settings as the start builds them.
''' </summary>
Friend Module Entorno
    Public Const Servidor As String = "localhost"
    Public Const Usuario As String = "dtpv"
    Public Const Clave As String = "dtpv"

    Public ReadOnly Property Forms As D_TPV.My.MyProject.MyForms
        Get
            Return D_TPV.My.MyProject.Forms
        End Get
    End Property

    Public ReadOnly Huellas As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "dtpv-huellas")).FullName

    Public Function Cadena(Optional bd As String = "") As String
        Return Forms.Form1.cadena_conexion(Servidor, Usuario, Clave, bd)
    End Function

    ''' <summary>
    ''' A new database from the schema (through CrearBD), set as both servers' database in the
    ''' settings, with the main window connected to it by iniciar_todo.
    ''' </summary>
    Public Function NuevaBD(prefijo As String) As String
        reactivar_ventanas()
        Dim nombre = prefijo & "_" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim c = Forms.CrearBD
        c.serv.Text = Servidor : c.usuario.Text = Usuario : c.pass.Text = Clave : c.nbd.Text = nombre
        c.CheckBox3.Checked = False
        c.crear(True)
        With D_TPV.My.Settings
            .ip_servidor_principal = Servidor : .ip_servidor_local = Servidor
            .usuario_principal = Usuario : .usuario_local = Usuario
            .pass_servidor_principal = Clave : .pass_Servidor_local = Clave
            .n_bd = nombre
            ' The reader's database file goes to a folder of this machine (datcon's "Ruta Compartida BD Huellas").
            .ruta_comp_servidor_principal = Huellas : .ruta_comp_servidor_local = Huellas
        End With
        Forms.Form1.iniciar_todo()
        Return nombre
    End Function

    ''' <summary>
    ''' Between tests no dialog is open: every window the program has made is enabled again, as the
    ''' program's idle handler does (a test before may have left one disabled under Mono).
    ''' </summary>
    Public Sub reactivar_ventanas()
        For Each campo In GetType(D_TPV.My.MyProject.MyForms).GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic)
            Dim f = TryCast(campo.GetValue(Forms), Form)
            If f IsNot Nothing AndAlso Not f.IsDisposed Then f.Enabled = True
        Next
    End Sub

    Public Function Consulta(bd As String, sql As String) As DataTable
        Dim t As New DataTable
        Using con As New MySqlConnection(Cadena(bd))
            Call New MySqlDataAdapter(sql, con).Fill(t)
        End Using
        Return t
    End Function

    Public Function Valor(bd As String, sql As String) As Object
        Dim t = Consulta(bd, sql)
        Return If(t.Rows.Count = 0, Nothing, t.Rows(0)(0))
    End Function

    ''' <summary>Runs accion and returns the text of the PDF holding marca that it prints on the CUPS PDF printer ("" if none in time).</summary>
    Public Function Impreso(accion As Action, marca As String, Optional segundos As Integer = 20) As String
        Dim dir = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        IO.Directory.CreateDirectory(dir)
        Dim vistos = IO.Directory.GetFiles(dir, "*.pdf").ToList()
        accion()
        Dim fin = Now.AddSeconds(segundos)
        While Now < fin
            For Each pdf In IO.Directory.GetFiles(dir, "*.pdf").Except(vistos).ToList()
                Threading.Thread.Sleep(300)
                Dim p = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & pdf & """ -") With {.RedirectStandardOutput = True, .RedirectStandardError = True, .UseShellExecute = False})
                ' pdftotext gives "ff" as its ligature, as in a database name such as "tpv_1ff0...".
                Dim texto = p.StandardOutput.ReadToEnd().Replace(ChrW(&HFB00), "ff")
                p.StandardError.ReadToEnd()
                p.WaitForExit()
                ' A PDF still being written can't be read yet: it is read again on the next look.
                If p.ExitCode = 0 Then vistos.Add(pdf)
                ' The PDF printer is shared with other runs on this machine: only ours carries marca.
                If texto.Contains(marca) Then Return texto
            Next
            Threading.Thread.Sleep(100)
        End While
        Return ""
    End Function
End Module

Imports D_TPV

''' <summary>
''' Clients, identification (card and fingerprint through the reader stand-in), points,
''' balance, recharges, attendance, client cards, mail (SMTP sink on 127.0.0.1:2525) and the
''' loyalty service (its stand-in on 127.0.0.1:8089, started by scripts/services.sh).
''' </summary>
Public Class ClientesTests

    ''' <summary>
    ''' At the end of the run Mono finalizes the program's forms in any order, and a dialog whose
    ''' owner is already gone crashes the runner (GDI+ InvalidParameter in Form.Dispose). Closed
    ''' dialogs are finalized after each Modal, while GDI+ and their owners live; the program's
    ''' default instances (My.Forms) are left to the process end without finalizer.
    ''' </summary>
    Shared Sub New()
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub()
                For Each f In FormulariosDelPrograma()
                    GC.SuppressFinalize(f)
                Next
            End Sub
    End Sub

    ''' <summary>
    ''' Runs accion while a UI timer answers the modal windows it opens: message boxes are closed
    ''' (their text kept in the returned list); any other modal form is passed to enDialogo once
    ''' per showing, which posts its clicks with BeginInvoke. Under Mono a dialog that ends by
    ''' Hide leaves the other windows disabled: they are enabled again before use.
    ''' </summary>
    Private Shared Function Modal(accion As Action, Optional enDialogo As Action(Of Form) = Nothing) As List(Of String)
        Dim textos As New List(Of String)
        Dim atendidos As New HashSet(Of Form), dialogos As New HashSet(Of Form)
        Dim t As New Timer With {.Interval = 150}
        Dim limite = Now.AddSeconds(20)
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If Now > limite AndAlso f.Modal AndAlso f.Visible Then
                                       ' A dialog the test could not finish: closed so the run goes on (the test's asserts fail).
                                       f.Hide()
                                   ElseIf f.GetType().Name = "MessageBoxForm" Then
                                       textos.Add(String.Join(" ", f.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
                                           .Where(Function(c) c.FieldType Is GetType(String)).Select(Function(c) Convert.ToString(c.GetValue(f)))))
                                       f.Owner = Nothing
                                       f.Close()
                                   ElseIf f.Modal AndAlso f.Visible AndAlso enDialogo IsNot Nothing AndAlso Not atendidos.Contains(f) Then
                                       atendidos.Add(f) : dialogos.Add(f)
                                       f.Enabled = True
                                       enDialogo(f)
                                   ElseIf Not f.Visible Then
                                       atendidos.Remove(f)
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            accion()
        Finally
            t.Stop()
            t.Dispose()
            ' Mono leaves the other windows, shown or hidden, disabled when a dialog ends by Hide (as
            ' the program's do); the program's Idle handler is not running here.
            For Each f As Form In Application.OpenForms.Cast(Of Form).Concat(FormulariosDelPrograma())
                f.Enabled = True
            Next
            ' Mono's finalizer of an owned dialog lays out its owner, which may be gone by then.
            For Each f In dialogos
                f.Owner = Nothing
            Next
            GC.Collect()
            GC.WaitForPendingFinalizers()
        End Try
        Return textos
    End Function

    '''<summary>The program's default form instances made so far (My.Forms).</summary>
    Private Shared Function FormulariosDelPrograma() As List(Of Form)
        Return GetType(D_TPV.My.MyProject.MyForms).GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic) _
            .Select(Function(c) TryCast(c.GetValue(Forms), Form)).Where(Function(f) f IsNot Nothing AndAlso Not f.IsDisposed).ToList()
    End Function

    Private Shared Sub Pulsar(b As Button)
        b.FindForm().Show()
        b.PerformClick()
    End Sub

    ''' <summary>The PDF that the CUPS PDF printer writes for what accion prints ("" if none in time).</summary>
    Private Shared Function Pdf(accion As Action) As String
        Dim dir = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        IO.Directory.CreateDirectory(dir)
        Dim antes = IO.Directory.GetFiles(dir, "*.pdf").ToList()
        accion()
        Dim fin = Now.AddSeconds(20)
        While Now < fin
            Dim nuevo = IO.Directory.GetFiles(dir, "*.pdf").Except(antes).FirstOrDefault()
            If nuevo IsNot Nothing AndAlso New IO.FileInfo(nuevo).Length > 0 Then
                Threading.Thread.Sleep(500)
                Return nuevo
            End If
            Threading.Thread.Sleep(200)
        End While
        Return ""
    End Function

    Private Shared Function Ejecutar(programa As String, argumentos As String) As String
        Dim p = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo(programa, argumentos) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        Dim texto = p.StandardOutput.ReadToEnd()
        p.StandardError.ReadToEnd()
        p.WaitForExit()
        Return texto
    End Function

    ''' <summary>Text of the PDF that the CUPS PDF printer writes for what accion prints.</summary>
    Private Shared Function Impreso(accion As Action) As String
        Dim f = Pdf(accion)
        Return If(f = "", "", Ejecutar("pdftotext", """" & f & """ -"))
    End Function

    ''' <summary>The barcodes (zbarimg) on the page printed by accion, rendered at 300 dpi.</summary>
    Private Shared Function Codigos(accion As Action) As String
        Dim f = Pdf(accion), png = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Ejecutar("pdftoppm", "-r 300 -png -singlefile """ & f & """ """ & png & """")
        Return Ejecutar("zbarimg", "-q """ & png & ".png""")
    End Function

    ' Client 3 typed in altacliente as Clientes' "Nuevo" opens it.
    Private Shared Sub Alta(tarjeta As String, tipo As Integer, Optional huella As Boolean = False)
        Dim alta As Action(Of Form) = Sub(f)
                                          Dim a = TryCast(f, altacliente)
                                          If a Is Nothing Then Exit Sub
                                          a.BeginInvoke(Sub()
                                                            a.nombrealta.Text = "Eva" : a.apellidosalta.Text = "Sanz"
                                                            a.ntarjeta.Text = tarjeta : a.Tcli.SelectedIndex = tipo
                                                            a.pw1.Text = "1" : a.pw2.Text = "1"
                                                            If huella Then a.Button4.PerformClick() Else a.CheckBox2.Checked = True
                                                            a.Button1.PerformClick()
                                                            If a.Visible Then a.Hide()
                                                        End Sub)
                                      End Sub
        Modal(Sub() Pulsar(Forms.Clientes.Button1), alta)
    End Sub

    <Fact>
    Public Sub Clientes_lista_y_busca_con_y_sin_inactivos()
        Dim bd = NuevaBD("lista")
        Forms.Form1.valor_sql("UPDATE clientes SET activo='0' WHERE id=2")
        Dim c = Forms.Clientes
        c.Show()
        c.CheckBox1.Checked = False
        c.que.Text = "600"
        Assert.Equal(1, c.DataGrid4.Rows.Count)
        c.CheckBox1.Checked = True
        Assert.Equal(2, c.DataGrid4.Rows.Count)
        c.que.Text = "Gil"
        Assert.Equal("2", c.DataGrid4.Rows(0).Cells(0).Value.ToString)
        c.Hide()
    End Sub

    <Fact>
    Public Sub Alta_y_modificacion_de_cliente_con_su_tipo()
        Dim bd = NuevaBD("alta")
        D_TPV.My.Settings.no_rec_saldo_Alta = "1" : D_TPV.My.Settings.no_usa_huella = "1"
        ' A new client type from tipcli.
        Dim t = Forms.tipcli
        t.cod.Text = Forms.Form1.ulttipcli()
        t.descripcion.Text = "Empresa"
        Pulsar(t.Button1)
        t.Hide()
        Assert.Equal("Empresa", Valor(bd, "SELECT descripcion FROM tipo_cliente WHERE id=3"))
        Alta("3003", 3)
        Dim r = Consulta(bd, "SELECT nombre, apellidos, N_Tarjeta, tipo_cliente, password FROM clientes WHERE id=3").Rows(0)
        Assert.Equal("Eva", r("nombre")) : Assert.Equal("3003", r("N_Tarjeta")) : Assert.Equal(3, CInt(r("tipo_cliente")))
        ' The card of another client, and a client without type, are refused.
        Alta("1001", 1)
        Alta("4004", 0)
        Assert.Equal(3L, CLng(Valor(bd, "SELECT COUNT(*) FROM clientes")))
        ' Edit: listclie loaded with client 3 by Clientes' "Modificar". Its code is shown, not
        ' edited; another client's card or DNI is refused, as on add.
        Forms.Form1.valor_sql("UPDATE clientes SET dni='12345678Z' WHERE id=2")
        Forms.Clientes.a_modificar = "3"
        Dim visto As String = ""
        Dim avisos = Modal(Sub() Pulsar(Forms.Clientes.Button2),
              Sub(f)
                  Dim l = TryCast(f, listclie)
                  If l Is Nothing Then Exit Sub
                  l.BeginInvoke(Sub()
                                    visto = l.nombre.Text & "/" & l.Tcli.SelectedIndex & "/" & l.ncod.ReadOnly
                                    l.ntarjeta.Text = "1001" : l.Button1.PerformClick()
                                    l.ntarjeta.Text = "3003" : l.DNI.Text = "12345678Z" : l.Button1.PerformClick()
                                    l.DNI.Text = "" : l.telefono.Text = "699999999" : l.Tcli.SelectedIndex = 1
                                    l.Button1.PerformClick()
                                End Sub)
              End Sub)
        Assert.Equal("Eva/3/True", visto)
        Assert.Contains("Ya existe un cliente con ese Nº de Tarjeta", avisos(0)) : Assert.Contains("Ya existe un cliente con ese Nº CIF/NIF", avisos(1))
        r = Consulta(bd, "SELECT telefono, tipo_cliente, N_Tarjeta FROM clientes WHERE id=3").Rows(0)
        Assert.Equal("699999999", r("telefono")) : Assert.Equal(1, CInt(r("tipo_cliente"))) : Assert.Equal("3003", r("N_Tarjeta"))
        Forms.Clientes.Hide()
    End Sub

    <Fact>
    Public Sub Codigos_de_pais_provincia_y_forma_de_pago_con_letra_no_rompen_el_alta()
        NuevaBD("altacod")
        Dim a = Forms.altacliente
        ' A code typed with a letter is looked up as text (nothing found), it does not throw.
        a.cod_pais.Text = "A034"
        a.cod_prov.Text = "0A01"
        a.cod_fp.Text = "X001"
        Assert.Equal({"", "", ""}, {a.pais.Text, a.prov.Text, a.f_pago.Text})
        ' Codes with leading zeros are still found.
        a.cod_fp.Text = "0001"
        Assert.NotEqual("", a.f_pago.Text)
        a.Hide()
    End Sub

    <Fact>
    Public Sub Importar_clientes_desde_una_hoja_de_calculo()
        Dim bd = NuevaBD("excel")
        ' Header, Eva (new), Juan (card 1001 is Ana's: skipped), a row without name (skipped), Rosa.
        Dim archivo = IO.Path.Combine(IO.Path.GetTempPath(), "clientes_" & Guid.NewGuid().ToString("N") & ".xlsx")
        IO.File.WriteAllBytes(archivo, Convert.FromBase64String("UEsDBBQAAAAIAGC/jl3faR5QDAEAALUCAAATAAAAW0NvbnRlbnRfVHlwZXNdLnhtbK1SyU7DMBD9FcvXKnbLASGUtAeWIyBRPmCwJ4lVb/K4Jf17nLQghAq99DSy36rR1KvBWbbDRCb4hi/EnDP0Kmjju4a/rR+rG84og9dgg8eG75H4almv9xGJFa2nhvc5x1spSfXogESI6AvShuQgl2fqZAS1gQ7l1Xx+LVXwGX2u8ujBl/U9trC1mT0M5fvQI6Elzu4OxDGr4RCjNQpyweXO618p1TFBFOXEod5EmhUClycTRuTvgKPuuSwmGY3sBVJ+AldYcrDyI6TNewgb8b/JiZahbY1CHdTWFYmgmBA09YjZWTFN4cD42fn8iUxyGosLF/n2P9ODekioX3Mqx0IXX8YP768ecjq75SdQSwMEFAAAAAgAYL+OXZja64uuAAAAJwEAAAsAAABfcmVscy8ucmVsc43PwQ6CMAwG4FdZepeBB2MMg4sx4WrwAeZWBgHWZZsKb++OYjx4bPr3+9OyXuaJPdGHgayAIsuBoVWkB2sE3NrL7ggsRGm1nMiigBUD1FV5xUnGdBL6wQWWDBsE9DG6E+dB9TjLkJFDmzYd+VnGNHrDnVSjNMj3eX7g/tOArckaLcA3ugDWrg7/sanrBoVnUo8ZbfxR8ZVIsvQGo4Bl4i/y451ozBIKvCr55sHqDVBLAwQUAAAACABgv45dQipPubkAAAAdAQAADwAAAHhsL3dvcmtib29rLnhtbI1PuW7DMAz9FYF7LKdDURi2MyQokL39AMWiYyESaZDq9fclcuyZeL6r3/2W7L5RNDENsG1acEgTx0TnAT4/3jdv4LQGiiEz4QB/qLAb+x+Wy4n54gxOOsBS69p5r9OCJWjDK5JdZpYSqo1y9roKhqgLYi3Zv7Ttqy8hEdwYOnmGg+c5TXjg6asg1RuJYA7VzOuSVoWxvyrovToKxUzvc7J/c+6u22O0pOCkS9bIMW7Bj71/AP0j2/gPUEsDBBQAAAAIAGC/jl3W33yWyAAAALUBAAAaAAAAeGwvX3JlbHMvd29ya2Jvb2sueG1sLnJlbHOtkM9qwzAMh1/F6L4o6WGUUbeXMuh16x5A2EocmthG8tb27WsG+xPoYYedhCT06eO32V3myXyw6Jiiha5pwXB0yY9xsPB2fH5Yg9FC0dOUIlu4ssJuu3nhiUo90TBmNZUR1UIoJT8hqgs8kzYpc6ybPslMpbYyYCZ3ooFx1baPKL8ZsGSag7cgB9+BOV4z/4Wd+n50vE/ufeZY7rzAc5KTBuZSoSQDFwvfI8XP0jWVCnhfZvWfMhpI2L8WqUnrj9Bi/CWDi7i3N1BLAwQUAAAACABgv45dmtAeATEBAAAeBAAAGAAAAHhsL3dvcmtzaGVldHMvc2hlZXQxLnhtbG3TW27DIBAF0K0g/hv8SJy0sh3V8WMD7QKQTZOoMUSAknb3pVGLZkb+M5xB4l6Zcv81X9hNWXc2uuLpKuFM6dFMZ32s+Ptb/7TjzHmpJ3kxWlX8Wzm+r8u7sZ/upJRn4bx2FT95f30Rwo0nNUu3Mlelg3wYO0sflvYo3NUqOT0OzReRJUkhZnnWvC4fe630si6tuTMb7hF2x9+P15QzX3EX1rc6KcWtLsX4Zw20FNsBWoathZZj66CtsfXQNtgGaEU0EfLEUFkMlYHhLQkFbUdCQXsmoaClpKkOIamqR0i6GhDmy8HyGCyH06S+BiHp74CwINkQksI6hKSxHiGpbICYJcvZ1v/ZmjWcTpenN7GJDZwmpTYIyR94QEg6bBGSDjuEpMMe4ZZcX4AnKOLbrn8AUEsDBBQAAAAIAGC/jl2e6bJ3MgEAADgDAAAUAAAAeGwvc2hhcmVkU3RyaW5ncy54bWyFUmFPwjAU/CtNv0u3EYkx29CgRkkgRNDvz+0BJV3fbDsC/HpLJMa0oPetd7l71/blw12j2BaNlaQLnvYSzlBXVEu9Kvjb4unqhjPrQNegSGPB92j5sMytdcw7tS342rn2VghbrbEB26MWtVeWZBpw/mhWwrYGobZrRNcokSXJQDQgNWcVddoVPPMzOi0/Oxz9EH6ELHNXTqn5MJgLV+biyHyz9y0qJWuyofAwfQmpBSpckqaQf/QdVOSXBqvKv0WUAmaDDqKQbUTNQR9CLj3hORQGaZockYYCbuEOd9C0CnsVNaE8AqWQTWBPhkXe6zN54w6iO03IRO2zE8aXmmahsPHJ/1edk2KRNT1TdAq1jP77lWzU9F36nQzJ/gmzS/X7oWB89F/1ZwoOwH7ZhN/98gtQSwECFAMUAAAACABgv45d32keUAwBAAC1AgAAEwAAAAAAAAAAAAAAgAEAAAAAW0NvbnRlbnRfVHlwZXNdLnhtbFBLAQIUAxQAAAAIAGC/jl2Y2uuLrgAAACcBAAALAAAAAAAAAAAAAACAAT0BAABfcmVscy8ucmVsc1BLAQIUAxQAAAAIAGC/jl1CKk+5uQAAAB0BAAAPAAAAAAAAAAAAAACAARQCAAB4bC93b3JrYm9vay54bWxQSwECFAMUAAAACABgv45d1t98lsgAAAC1AQAAGgAAAAAAAAAAAAAAgAH6AgAAeGwvX3JlbHMvd29ya2Jvb2sueG1sLnJlbHNQSwECFAMUAAAACABgv45dmtAeATEBAAAeBAAAGAAAAAAAAAAAAAAAgAH6AwAAeGwvd29ya3NoZWV0cy9zaGVldDEueG1sUEsBAhQDFAAAAAgAYL+OXZ7psncyAQAAOAMAABQAAAAAAAAAAAAAAIABYQUAAHhsL3NoYXJlZFN0cmluZ3MueG1sUEsFBgAAAAAGAAYAhwEAAMUGAAAAAA=="))
        Dim i = Forms.Importar_desde_Excel
        Modal(Sub() Pulsar(Forms.Clientes.Button7),
              Sub(f)
                  If f IsNot i Then Exit Sub
                  i.BeginInvoke(Sub()
                                    i.Tcli.SelectedIndex = 2
                                    i.CheckBox1.Checked = True
                                    i.archivo.Text = archivo
                                    i.Button1.PerformClick()
                                    i.Hide()
                                End Sub)
              End Sub)
        Assert.Equal("2 clientes importados, 2 omitidos", i.resultado.Text)
        Dim t = Consulta(bd, "SELECT nombre, dni, email, N_Tarjeta, tipo_cliente FROM clientes WHERE id > 2 ORDER BY id")
        Assert.Equal(2, t.Rows.Count)
        Assert.Equal("Eva", t.Rows(0)("nombre")) : Assert.Equal("5001", t.Rows(0)("N_Tarjeta")) : Assert.Equal(2, CInt(t.Rows(0)("tipo_cliente")))
        Assert.Equal("rosa@example.com", t.Rows(1)("email"))
        IO.File.Delete(archivo)
        Forms.Clientes.Hide()
    End Sub

    <Fact>
    Public Sub Huella_se_registra_en_el_alta_e_identifica_al_cliente()
        Dim bd = NuevaBD("huella")
        Dim captura = IO.Path.Combine(IO.Path.GetTempPath(), "huella_" & Guid.NewGuid().ToString("N") & ".txt")
        Environment.SetEnvironmentVariable("DTPV_HUELLA", captura)
        D_TPV.My.Settings.no_rec_saldo_Alta = "1" : D_TPV.My.Settings.no_usa_huella = "0"
        Forms.Form1.Show()
        IO.File.WriteAllText(captura, "10,10,0 40,12,30 25,50,90 60,60,180 15,80,270 70,30,45")
        Alta("3003", 1, huella:=True)
        Assert.StartsWith("SFIR:", CStr(Valor(bd, "SELECT UserFIR FROM clientes WHERE id=3")))
        ' The same finger, placed 5 units to the right with one point lost, identifies client 3.
        IO.File.WriteAllText(captura, "15,10,0 45,12,30 30,50,90 65,60,180 20,80,270")
        Dim f = Forms.f_ident
        Pulsar(f.Button2)
        Assert.Equal("3", Forms.tpv.codcli.Text)
        ' Another finger matches nobody; no finger on the reader gives the reader's message.
        IO.File.WriteAllText(captura, "100,5,10 130,90,200 160,40,300")
        Modal(Sub() Pulsar(f.Button2))
        Assert.Equal("Cliente no encontrado", f.resultado.Text)
        IO.File.Delete(captura)
        Assert.Contains("No hay dedo", Modal(Sub() Pulsar(f.Button2))(0))
        ' Enrolling the first finger again for client 1 is refused: it belongs to client 3.
        IO.File.WriteAllText(captura, "10,10,0 40,12,30 25,50,90 60,60,180 15,80,270 70,30,45")
        Dim l = Forms.listclie
        l.ncod.Text = "1" : l.Huella_FIR = ""
        Assert.Contains("Huella ya registrada", String.Join("|", Modal(Sub() Pulsar(l.Button4))))
        Assert.Equal("", l.Huella_FIR)
        ' A restart loads the prints saved in the shared folder: they identify, and the next
        ' enrolment adds to them.
        Dim identificado = Function(huella As String)
                               IO.File.WriteAllText(captura, huella)
                               Forms.tpv.codcli.Text = ""
                               Pulsar(f.Button2)
                               Return Forms.tpv.codcli.Text
                           End Function
        Forms.Form1.iniciar_lector()
        Assert.Equal("3", identificado("15,10,0 45,12,30 30,50,90 65,60,180 20,80,270"))
        IO.File.WriteAllText(captura, "100,5,10 130,90,200 160,40,300 120,60,90")
        Alta("4004", 1, huella:=True)
        Forms.Form1.iniciar_lector()
        Assert.Equal("3", identificado("15,10,0 45,12,30 30,50,90 65,60,180 20,80,270"))
        Assert.Equal("4", identificado("100,5,10 130,90,200 160,40,300 120,60,90"))
        ' Client 4's finger read for client 3 is refused and client 3's print stays enrolled.
        l.ncod.Text = "3"
        Assert.Contains("Huella ya registrada", String.Join("|", Modal(Sub() Pulsar(l.Button4))))
        Assert.Equal("3", identificado("15,10,0 45,12,30 30,50,90 65,60,180 20,80,270"))
        IO.File.Delete(captura)
        f.Hide() : l.Hide()
    End Sub

    <Fact>
    Public Sub Identificar_por_tarjeta()
        Dim bd = NuevaBD("tarjeta")
        Assert.Equal("3", Forms.Form1.ultcli())
        Dim f = Forms.f_ident
        f.tarjeta.Text = "1002"
        Pulsar(f.Button1)
        ' The identified client goes to the till, as Form1.CodeSearch does.
        Assert.Equal("2", Forms.tpv.codcli.Text)
        Assert.Equal("Gil", Forms.tpv.APEL_CLI.Text)
        ' An unknown card and the card of an inactive client identify nobody.
        Forms.Form1.valor_sql("UPDATE clientes SET activo='0' WHERE id=1")
        For Each n In {"9999", "1001"}
            f.tarjeta.Text = n
            Pulsar(f.Button1)
            Assert.Equal("Cliente no encontrado", f.resultado.Text)
        Next
        f.Hide()
        ' Its client search (busqu_cli) finds by phone and by e-mail too.
        Dim b = Forms.busqu_cli
        b.Show()
        b.RadioButton1.Checked = True
        For Each q In {"600000002", "luis@"}
            b.que.Text = q
            b.Button4.PerformClick()
            Assert.Equal("2", b.DataGrid1.Rows(0).Cells(0).Value.ToString)
        Next
        b.Hide()
    End Sub

    <Fact>
    Public Sub Busqueda_de_cliente_aceptar_sin_elegir_no_cambia_el_cliente_del_ticket()
        NuevaBD("busqcli")
        Dim b = Forms.busqu_cli
        b.Show()
        b.RadioButton1.Checked = True
        b.que.Text = "Gil"
        b.Button4.PerformClick()
        b.GetType().GetMethod("DataGrid1_CellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(b, {b.DataGrid1, New DataGridViewCellEventArgs(0, 0)})
        Pulsar(b.Button1)
        Assert.Equal("2", Forms.tpv.codcli.Text)
        ' Opened again and accepted with no client picked: it asks for one, the ticket keeps client 2.
        b.Show()
        Assert.Contains("Seleccione usuario", String.Join("|", Modal(Sub() Pulsar(b.Button1))))
        Assert.Equal("2", Forms.tpv.codcli.Text)
        b.Hide()
    End Sub

    <Fact>
    Public Sub Canjear_puntos_descuenta_el_coste_del_articulo()
        Dim bd = NuevaBD("canjeo")
        Forms.Form1.valor_sql("INSERT INTO articulos_puntos (ID, REFERENCIA, DESCRIPCION, COSTE_PUNTOS) VALUES (1, 'TZ', 'Taza', '50'), (2, 'CM', 'Camiseta', '200')")
        Dim c = Forms.canjeO_puntos
        Forms.Form1.showgridart_Canjeo()
        c.Show()
        ' Ana (150 points) identified by her card in F_IDENT_CANJEO.
        Modal(Sub() Pulsar(c.Button17),
              Sub(f)
                  Dim d = TryCast(f, F_IDENT_CANJEO)
                  If d Is Nothing Then Exit Sub
                  d.BeginInvoke(Sub()
                                    d.tarjeta.Text = "1001"
                                    d.Button1.PerformClick()
                                End Sub)
              End Sub)
        Assert.Equal("150", c.pd.Text)
        Dim elegir = Sub(fila As Integer) GetType(canjeO_puntos).GetMethod("DataGrid3_CellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {c.DataGrid3, New DataGridViewCellEventArgs(0, fila)})
        ' The shirt costs more than she has: redeeming stays disabled.
        elegir(1)
        Assert.Equal("-50", c.pr.Text)
        Assert.False(c.Button16.Enabled)
        ' Two mugs: 100 points, 50 left.
        elegir(0)
        c.nart.Text = "2"
        Assert.Equal("100", c.tcp.Text) : Assert.Equal("50", c.pr.Text)
        c.Button16.PerformClick()
        Assert.Equal(50.0, CDbl(Valor(bd, "SELECT puntos FROM clientes WHERE id=1")))
        Assert.Equal("Taza", Valor(bd, "SELECT descripcion FROM canjeos WHERE id_cliente=1 AND cantidad=2 AND puntos=100"))
    End Sub

    <Fact>
    Public Sub Canjear_puntos_sin_unidades_no_deja_canjear()
        Dim bd = NuevaBD("canjeo0")
        Forms.Form1.valor_sql("INSERT INTO articulos_puntos (ID, REFERENCIA, DESCRIPCION, COSTE_PUNTOS) VALUES (1, 'TZ', 'Taza', '50')")
        Dim c = Forms.canjeO_puntos
        Forms.Form1.showgridart_Canjeo()
        c.Show()
        c.puntos.Text = "150"
        GetType(canjeO_puntos).GetMethod("DataGrid3_CellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {c.DataGrid3, New DataGridViewCellEventArgs(0, 0)})
        c.nart.Text = "2"
        Assert.True(c.Button16.Enabled)
        ' The units cleared with backspace: 100 points no longer match any count.
        c.nart.Text = ""
        Assert.False(c.Button16.Enabled)
        c.Button1.PerformClick()
    End Sub

    '''<summary>The keypad (entrdat) answered with the card number.</summary>
    Private Shared Function Teclear(tarjeta As String) As Action(Of Form)
        Return Sub(f)
                   Dim k = TryCast(f, entrdat)
                   If k Is Nothing Then Exit Sub
                   k.BeginInvoke(Sub()
                                     k.TextBox1.Text = tarjeta
                                     k.Button1.PerformClick()
                                 End Sub)
               End Sub
    End Function

    <Fact>
    Public Sub Ver_saldo_por_tarjeta_y_por_huella()
        NuevaBD("saldo")
        Dim v = Forms.versaldo
        ' versaldo hands the card to the till, whose keypad (entrdat) takes it.
        ' A check that finds nobody ends too: the next card read (Ana's code) puts the client on the ticket.
        Dim al_ticket = Function()
                            Forms.tpv.codcli.Text = "0"
                            Modal(Sub() Forms.tpv.ntc.Text = "1")
                            Return Forms.tpv.codcli.Text
                        End Function
        Dim avisos = Modal(Sub() Pulsar(v.Button2), Teclear("1001"))
        Assert.Contains("Saldo: 20,00 + 0,00", String.Join("|", avisos))
        avisos = Modal(Sub() Pulsar(v.Button2), Teclear("9999"))
        Assert.Contains("Cliente no encontrado", String.Join("|", avisos))
        Assert.Equal("1", al_ticket())
        ' By fingerprint: Luis' enrolled finger shows his balance, though Ana's card number is his
        ' code; another finger nobody's.
        Forms.Form1.valor_sql("UPDATE clientes SET N_Tarjeta = '2' WHERE id = 1")
        Dim captura = IO.Path.Combine(IO.Path.GetTempPath(), "huella_" & Guid.NewGuid().ToString("N") & ".txt")
        Environment.SetEnvironmentVariable("DTPV_HUELLA", captura)
        IO.File.WriteAllText(captura, "5,5,0 50,8,60 30,70,120 80,40,240 10,90,300")
        NSDK.NSDK_AddFIR(NSDK.NDSK_GetHuella(), 2)
        Assert.Matches("Luis Gil\s+Saldo: 5,00 \+ 0,00", String.Join("|", Modal(Sub() Pulsar(v.Button1))))
        IO.File.WriteAllText(captura, "200,5,10 230,90,200 260,40,300")
        Assert.Contains("Cliente no encontrado", String.Join("|", Modal(Sub() Pulsar(v.Button1))))
        Assert.Equal("1", al_ticket())
        IO.File.Delete(captura)
    End Sub

    <Fact>
    Public Sub Recarga_con_recarga_gratuita_del_dia()
        Dim bd = NuevaBD("recarga")
        ' Free recharges set for today (recargas_gratuitas: Monday "l" ... Sunday "d"): 2,00 for
        ' each 10,00 recharged.
        Dim abrir = Sub() Forms.Form1.ClientesMenu.DropDownItems.Cast(Of ToolStripItem).First(Function(i) i.Text = "Recargas Gratuitas").PerformClick()
        abrir()
        Dim g = Forms.recargas_gratuitas
        Dim dia = "lmxjvsd".Substring((CInt(Now.DayOfWeek) + 6) Mod 7, 1)
        CType(g.Controls.Find("usa_" & dia, True)(0), CheckBox).Checked = True
        g.Controls.Find("e_r_" & dia, True)(0).Text = "10,00"
        g.Controls.Find("r_g_" & dia, True)(0).Text = "2,00"
        g.Controls.Find("hh_" & dia, True)(0).Text = "2359"
        Assert.StartsWith("Guardado", Modal(Sub() Pulsar(g.Button2))(0))
        ' After a restart the screen (from the menu) shows the saved rules, and saving keeps them.
        Forms.recargas_gratuitas = Nothing
        abrir()
        g = Forms.recargas_gratuitas
        Assert.True(CType(g.Controls.Find("usa_" & dia, True)(0), CheckBox).Checked)
        Assert.Equal("10,00|2,00|23:59", g.Controls.Find("e_r_" & dia, True)(0).Text & "|" & g.Controls.Find("r_g_" & dia, True)(0).Text & "|" & g.Controls.Find("hh_" & dia, True)(0).Text)
        Modal(Sub() Pulsar(g.Button2))
        g.Hide()
        Dim r = Forms.recargar
        r.codigo.Text = "1" : r.cliente.Text = "Ana" : r.TextBox1.Text = "25"
        Pulsar(r.Button31)
        Dim c = Consulta(bd, "SELECT saldo, saldo_regalo FROM clientes WHERE id=1").Rows(0)
        Assert.Equal(45.0, CDbl(c("saldo")))
        Assert.Equal(4.0, CDbl(c("saldo_regalo")))
        Assert.Equal(1L, CLng(Valor(bd, "SELECT COUNT(*) FROM recargas WHERE id_cliente=1 AND importe=25 AND regalo=4")))
        ' With today's free recharge off, only the amount is added.
        CType(g.Controls.Find("usa_" & dia, True)(0), CheckBox).Checked = False
        Modal(Sub() Pulsar(g.Button2))
        g.Hide()
        r.TextBox1.Text = "9"
        Pulsar(r.Button31)
        Assert.Equal(54.0, CDbl(Valor(bd, "SELECT saldo FROM clientes WHERE id=1")))
        Assert.Equal(4.0, CDbl(Valor(bd, "SELECT saldo_regalo FROM clientes WHERE id=1")))
        r.Hide()
    End Sub

    <Fact>
    Public Sub Asistencia_se_anota_cuenta_e_imprime()
        Dim bd = NuevaBD("asis")
        Forms.opciones.CheckBox30.Checked = True
        Dim a = Forms.Asistencias
        a.Show()
        Dim texto = Impreso(Sub()
                                a.n_tarj.Text = "1001"
                                a.Button16.PerformClick()
                            End Sub)
        Assert.Contains("FECHA", texto)
        Forms.opciones.CheckBox30.Checked = False
        a.n_tarj.Text = "1001"
        a.Button16.PerformClick()
        Assert.Equal("Ana", a.nombre.Text)
        Assert.Equal(2L, CLng(Valor(bd, "SELECT COUNT(*) FROM asistencias WHERE id_cliente=1 AND fecha=CURDATE()")))
        Dim hoy = {a.a_d1, a.a_D2, a.a_d3, a.a_d4, a.a_d5, a.a_d6, a.a_d7}((CInt(Now.DayOfWeek) + 6) Mod 7)
        ' The counts are read before the visit being recorded is added.
        Assert.Equal("1", hoy.Text) : Assert.Equal("1", a.t_a.Text)
        ' An unknown card records nothing.
        a.n_tarj.Text = "9999"
        a.Button16.PerformClick()
        Assert.True(a.TARJ_DESC.Visible)
        Assert.Equal(2L, CLng(Valor(bd, "SELECT COUNT(*) FROM asistencias")))
        a.Hide()
    End Sub

    <Fact>
    Public Sub Diseno_de_tarjeta_se_guarda_y_se_imprime()
        Dim bd = NuevaBD("tarj")
        Forms.Form1.valor_sql("UPDATE empresa SET empresa = 'Mercasur' WHERE id = 1")
        D_TPV.My.Settings.impresora = ""
        Dim d = Forms.dise_tarj2
        d.Show()
        ' A design needs a name.
        d.N_N_DISE.Text = ""
        Assert.Contains("nombre para el nuevo", Modal(Sub() d.GuardarToolStripMenuItem.PerformClick())(0))
        d.N_N_DISE.Text = "Socios"
        d.GuardarToolStripMenuItem.PerformClick()
        d.Nombre.Left = 57
        d.GuardarDiseñoDeTarjetaToolStripMenuItem.PerformClick()
        Assert.Contains("Nombre;57;", CStr(Valor(bd, "SELECT datos FROM disenos_tarjeta WHERE nombre='Socios'")))
        ' Name, surname, card number, company and shop shown on the card (menu ticks, kept in the settings).
        For Each m In {d.ToolStripMenuItem2, d.ToolStripMenuItem1, d.ToolStripMenuItem4, d.ToolStripMenuItem23, d.ToolStripMenuItem10}
            If Not m.Checked Then m.PerformClick()
        Next
        d.Hide()
        ' listclie prints the card of the client it shows.
        Dim l = Forms.listclie
        l.ncod.Text = "2"
        Dim texto = Impreso(Sub() Pulsar(l.Button6)).Replace(" ", "")
        Assert.Contains("Luis", texto) : Assert.Contains("Gil", texto) : Assert.Contains("1002", texto)
        Assert.Contains("Mercasur", texto) : Assert.Contains("Centro", texto)
        ' Saved positions, a font size and the barcode tick: after a restart the designer opens
        ' with them (building it saves nothing) and the card prints the member number's barcode.
        d.Show()
        d.ToolStripButton1.PerformClick()
        d.ToolStripComboBox1.Text = "14"
        If Not d.CodigoDeBarrasDelNºDeSocioToolStripMenuItem.Checked Then d.CodigoDeBarrasDelNºDeSocioToolStripMenuItem.PerformClick()
        Forms.dise_tarj2 = Nothing
        d = Forms.dise_tarj2
        Assert.Equal({"57", "14", "True"}, {CStr(d.Nombre.Left), CStr(d.Nombre.Font.Size), CStr(d.CodigoDeBarrasDelNºDeSocioToolStripMenuItem.Checked)})
        Assert.Contains("1002", Codigos(Sub() Pulsar(l.Button6)))
        l.Hide()
    End Sub

    ''' <summary>
    ''' The card designer, opened from the menu, offers the installed fonts and shows the saved
    ''' sizes: a font chosen keeps the field's size.
    ''' </summary>
    <Fact>
    Public Sub Diseno_de_tarjeta_ofrece_las_fuentes_instaladas_y_muestra_los_tamanos_guardados()
        NuevaBD("tarjfuen")
        Dim antes = {D_TPV.My.Settings.t_fuen_nom, D_TPV.My.Settings.tama_fuen_nom}
        Dim fuentes = New Drawing.Text.InstalledFontCollection().Families.Select(Function(x) x.Name).ToList()
        D_TPV.My.Settings.t_fuen_nom = fuentes(0) : D_TPV.My.Settings.tama_fuen_nom = "10,5"
        Forms.dise_tarj2 = Nothing
        Forms.Form1.ClientesMenu.DropDownItems.Cast(Of ToolStripItem).First(Function(i) i.Text = "Diseño de Tarjeta de Cliente").PerformClick()
        Dim d = Forms.dise_tarj2
        Assert.Equal(fuentes, d.ToolStripComboBox2.Items.Cast(Of String))
        Assert.Equal("10,5", d.ToolStripComboBox1.Text)
        d.ToolStripComboBox2.SelectedIndex = 1
        Assert.Equal({fuentes(1), "10,5"}, {d.Nombre.Font.Name, CStr(d.Nombre.Font.Size)})
        ' After a restart the font list shows the saved font, and a size chosen keeps it.
        Forms.dise_tarj2 = Nothing
        d = Forms.dise_tarj2
        d.Show()
        Assert.Equal(fuentes(1), d.ToolStripComboBox2.Text)
        d.ToolStripComboBox1.Text = "16"
        Assert.Equal({fuentes(1), "16"}, {D_TPV.My.Settings.t_fuen_nom, CStr(D_TPV.My.Settings.tama_fuen_nom)})
        D_TPV.My.Settings.t_fuen_nom = antes(0) : D_TPV.My.Settings.tama_fuen_nom = antes(1)
        Forms.dise_tarj2 = Nothing
    End Sub

    <Fact>
    Public Sub Correo_a_clientes_por_el_servidor_configurado()
        Dim bd = NuevaBD("correo")
        Dim c = Forms.correo
        D_TPV.My.Settings.smpt_serv = "sin configurar"
        c.Show()
        Dim cfg = Forms.configuracion_correo
        Dim configurar = Sub(servidor As String)
                             Modal(Sub() Pulsar(c.Button8),
                                   Sub(f)
                                       If f IsNot cfg Then Exit Sub
                                       cfg.BeginInvoke(Sub()
                                                           cfg.servi_smpt.Text = servidor : cfg.port_smpt.Text = "2525" : cfg.CheckBox1.Checked = False
                                                           cfg.Button1.PerformClick()
                                                           If cfg.Visible Then cfg.Hide()
                                                       End Sub)
                                   End Sub)
                         End Sub
        ' Without server the settings are refused.
        configurar("")
        Assert.Equal("sin configurar", D_TPV.My.Settings.smpt_serv)
        configurar("127.0.0.1")
        Assert.Equal("127.0.0.1", D_TPV.My.Settings.smpt_serv)
        Pulsar(c.Button2)
        c.TextBox1.Text = "Tienda" : c.TextBox2.Text = "tienda@example.com"
        c.Button3.PerformClick()
        c.Button7.PerformClick()
        c.Button9.PerformClick()
        Dim asunto = "Oferta " & Guid.NewGuid().ToString("N")
        c.txtSubject.Text = asunto : c.txtBody.Text = "Dos por uno esta semana"
        For Each sub_dir In {"cur", "new", "tmp"}
            IO.Directory.CreateDirectory("/tmp/dtpv-correo/" & sub_dir)
        Next
        c.btnEnviar.PerformClick()
        Assert.Equal("Mensaje Enviado satisfactoriamente", c.Label8.Text)
        Dim fin = Now.AddSeconds(10), guardado As String = Nothing
        While guardado Is Nothing AndAlso Now < fin
            guardado = IO.Directory.GetFiles("/tmp/dtpv-correo", "*", IO.SearchOption.AllDirectories).Select(Function(x) IO.File.ReadAllText(x)).FirstOrDefault(Function(x) x.Contains(asunto))
            Threading.Thread.Sleep(200)
        End While
        Assert.NotNull(guardado)
        Assert.Contains("ana@example.com", guardado) : Assert.Contains("luis@example.com", guardado)
        c.Hide()
    End Sub

    <Fact>
    Public Sub Correo_a_clientes_avisa_de_una_direccion_mal_escrita()
        NuevaBD("correomal")
        Dim c = Forms.correo
        With D_TPV.My.Settings
            .smpt_serv = "127.0.0.1" : .smpt_port = "2525" : .necesita_credencial = False
        End With
        c.Show()
        c.correo_desde.Text = "tienda@example.com"
        c.txtSubject.Text = "Aviso " & Guid.NewGuid().ToString("N") : c.txtBody.Text = "Cerrado el lunes"
        c.txtEmail.Text = "ana@example.com;luis.example.com;eva@example.com"
        Try
            ' The address that can't be used is named; the mail goes to the others.
            Dim avisos = Modal(Sub() c.btnEnviar.PerformClick())
            Assert.Single(avisos)
            Assert.Contains("luis.example.com", avisos(0))
            Assert.Equal("Mensaje Enviado satisfactoriamente", c.Label8.Text)
        Finally
            c.txtEmail.Text = ""
            c.Hide()
        End Try
    End Sub

    ''' <summary>With the credential setting on, the user name and password never go to a server that can't encrypt: nothing is sent.</summary>
    <Fact>
    Public Sub Correo_con_credenciales_no_sale_sin_cifrar()
        NuevaBD("correocred")
        Dim c = Forms.correo
        With D_TPV.My.Settings
            .smpt_serv = "127.0.0.1" : .smpt_port = "2525" : .necesita_credencial = True : .smpt_usu = "tienda" : .smpt_pass = "secreta"
        End With
        c.Show()
        c.correo_desde.Text = "tienda@example.com"
        Dim asunto = "Clave " & Guid.NewGuid().ToString("N")
        c.txtSubject.Text = asunto : c.txtBody.Text = "Cerrado el lunes"
        c.txtEmail.Text = "ana@example.com"
        Try
            c.btnEnviar.PerformClick()
            Assert.StartsWith("ERROR", c.Label8.Text)
            Threading.Thread.Sleep(2000)
            Assert.DoesNotContain(IO.Directory.GetFiles("/tmp/dtpv-correo", "*", IO.SearchOption.AllDirectories), Function(x) IO.File.ReadAllText(x).Contains(asunto))
        Finally
            D_TPV.My.Settings.necesita_credencial = False
            c.txtEmail.Text = ""
            c.Hide()
        End Try
    End Sub

    <Fact>
    Public Sub Servicio_de_fidelizacion_busca_la_tarjeta_lista_sus_ofertas_y_registra_la_compra()
        Dim bd = NuevaBD("vip")
        With D_TPV.My.Settings
            .url_melrotro = "http://127.0.0.1:8089/ws" : .identificador_melrotro = "dtpv" : .contrasena_melrotro = "dtpv"
            .no_mos_anot_ini = "1" : .no_ident_cama_tpv = "1" : .impr_ticket_auto = "0" : .cajon_conectado = "0" : .iva_defecto = "0" : .idioma = "1"
        End With
        ' A card of this run on the service (added as its back office does).
        Dim tarjeta = "7" & Now.ToString("HHmmssfff")
        Call New Net.WebClient().UploadString(D_TPV.My.Settings.url_melrotro, "<ws-v1c><login>dtpv</login><pass>dtpv</pass><comando nombre=""UsuarioAlta""><tarjeta>" & tarjeta & "</tarjeta><nombre>Rosa</nombre><apellidos>Mar</apellidos><dni>1Z</dni></comando></ws-v1c>")
        ' From the Clientes menu with no sales screen open: the till opens first, as the offers go to its ticket.
        Forms.tpv.Hide()
        Forms.Form1.ClientesMenu.DropDownItems.Cast(Of ToolStripItem).First(Function(i) i.Text = "Buscar Cliente MelroTro").PerformClick()
        Assert.True(Forms.tpv.Visible)
        Dim b = Forms.Buscar_Cliente_MelroTro
        b.n_tarjeta.Text = "700001"
        Assert.Equal("Marta", b.nombre.Text) : Assert.Equal("12345678Z", b.dni.Text)
        Assert.True(b.Button2.Enabled)
        b.n_tarjeta.Text = tarjeta
        ' The first offer added ("Añadir") to the ticket from the list of current offers.
        Dim filas As Integer = -1
        Dim anadir = Sub() Modal(Sub() Pulsar(b.Button2),
              Sub(f)
                  Dim l = TryCast(f, Listado_de_ofertas_vip), o = TryCast(f, Ofertas_vip)
                  If l IsNot Nothing Then l.BeginInvoke(Sub()
                                                            filas = l.DataGrid1.RowCount
                                                            l.Button1.PerformClick()
                                                            ' Enabled again after the offer's dialog, as the program's idle handler does.
                                                            l.Enabled = True
                                                            l.Button2.PerformClick()
                                                        End Sub)
                  If o IsNot Nothing Then o.BeginInvoke(Sub() o.Button1.PerformClick())
              End Sub)
        Dim cobrar = Function() Modal(Sub() Forms.tpv.cerrar_Ticket.PerformClick(),
              Sub(f)
                  If f Is Forms.fpago Then f.BeginInvoke(Sub() Forms.fpago.Button1.PerformClick())
                  If f Is Forms.metalico Then f.BeginInvoke(Sub()
                                                                Forms.metalico.impe.Text = "10"
                                                                Forms.metalico.Button1.PerformClick()
                                                            End Sub)
              End Sub)
        anadir()
        ' The stand-in's seed data holds two current offers and one past one.
        Assert.Equal(2, filas)
        Assert.Equal("Cafe y tostada", Forms.Form1.ofertas_vip.Rows(0)("titulo"))
        Assert.Equal("2,50", Forms.tpv.total.Text)
        ' Closing the ticket registers the purchase: the card gets the offer's 5 vipis.
        Assert.Empty(cobrar())
        Assert.Equal("VOC-1", CStr(Valor(bd, "SELECT cod_art FROM l_tickets")))
        b.n_tarjeta.Text = "" : b.n_tarjeta.Text = tarjeta
        Assert.Equal("5", b.vipis.Text)
        ' A purchase that the service answers with ERROR (a card it does not know) is reported so.
        anadir()
        Forms.tpv.L_ID_USU_VIPIS.Text = "999999"
        Assert.Contains("Error en el envio de datos a MelroTro", String.Join("|", cobrar()))
        ' An unknown card is said so and leaves the offers button off.
        Assert.Contains("no encontrada", Modal(Sub() b.n_tarjeta.Text = "999999")(0))
        Assert.False(b.Button2.Enabled)
        b.Hide()
    End Sub
End Class

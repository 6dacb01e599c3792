Imports D_TPV

''' <summary>
''' Supplier orders and delivery notes, driven through the screens from the main menu.
''' A timer answers the modal windows: each message box (its text is kept, Yes/OK pressed) and
''' each dialog the test gives an action for; a dialog still open after its action, or open with
''' no action for 20 seconds, is hidden, so a test never hangs. The program runs with Spanish
''' regional settings: amounts are stored and shown as "0,50".
''' </summary>
Public Class ProveedoresTests

    ''' <summary>
    ''' Robot runs on a 50 ms Windows Forms timer, which ticks on the UI thread even inside a
    ''' ShowDialog loop. Its fields track several things: Mensajes collects box texts plus ERROR and
    ''' SIN RESPUESTA entries, and Acciones holds one-shot condition/action pairs. hechos holds the
    ''' boxes already answered, en_curso the forms whose action is running, and desde when each
    ''' unanswered modal form was first seen.
    ''' </summary>
    Private Class Robot
        Public WithEvents T As New Timer With {.Interval = 50}
        Public Mensajes As New List(Of String)
        Public Acciones As New List(Of Tuple(Of Func(Of Form, Boolean), Action(Of Form)))
        Private hechos As New HashSet(Of Form)
        Private en_curso As New HashSet(Of Form)
        Private desde As New Dictionary(Of Form, DateTime)

        ''' <summary>
        ''' Actions are tried in the order added, and each is removed the first time its condition
        ''' matches. Registering the same dialog twice therefore answers two separate openings.
        ''' </summary>
        Public Sub Cuando(condicion As Func(Of Form, Boolean), accion As Action(Of Form))
            Acciones.Add(Tuple.Create(condicion, accion))
        End Sub

        Private Sub T_Tick(sender As Object, e As EventArgs) Handles T.Tick
            ' Clocks of forms that have since been hidden are dropped, so a form shown again
            ' starts a fresh 20-second wait.
            For Each k In desde.Keys.Where(Function(x) Not x.Visible).ToList()
                desde.Remove(k)
            Next
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                If Not f.Visible OrElse hechos.Contains(f) Then Continue For
                ' Message boxes are recognised by type name. The kept text is every private string
                ' field joined with "|", which is why the tests search it with Contains.
                If f.GetType().Name.Contains("MessageBox") Then
                    hechos.Add(f)
                    Mensajes.Add(String.Join("|", f.GetType().GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
                        Where(Function(c) c.FieldType Is GetType(String)).Select(Function(c) CStr(c.GetValue(f)))))
                    Dim m = f
                    ' Yes-and-close is posted with BeginInvoke, so it runs from the box's own
                    ' message loop after this tick returns. Exit For handles at most one window
                    ' per tick.
                    f.BeginInvoke(Sub()
                                      m.DialogResult = DialogResult.Yes
                                      m.Close()
                                  End Sub)
                    Exit For
                End If
                ' Otherwise the first matching action is taken out of the list and the form is
                ' marked in progress. The timeout below then skips the form while the action runs.
                Dim a = Acciones.FirstOrDefault(Function(x) x.Item1(f))
                If a IsNot Nothing Then
                    Acciones.Remove(a)
                    Dim g = f
                    Dim act = a.Item2
                    en_curso.Add(g)
                    ' The action is posted, not called here, because it may open further dialogs
                    ' whose ShowDialog would block inside the tick. An exception becomes an
                    ' "ERROR" entry, and a modal form still showing afterwards is hidden, which
                    ' ends its ShowDialog.
                    f.BeginInvoke(Sub()
                                      Try
                                          act(g)
                                      Catch ex As Exception
                                          Mensajes.Add("ERROR " & ex.ToString())
                                      Finally
                                          en_curso.Remove(g)
                                          If g.Visible AndAlso g.Modal Then g.Hide()
                                      End Try
                                  End Sub)
                    Exit For
                End If
                ' A modal form with no action is stamped when first seen. After 20 seconds it is
                ' logged as SIN RESPUESTA with its Name and hidden, so the waiting ShowDialog
                ' returns.
                If f.Modal AndAlso Not en_curso.Contains(f) Then
                    If Not desde.ContainsKey(f) Then desde(f) = Now
                    If Now - desde(f) > TimeSpan.FromSeconds(20) Then
                        Mensajes.Add("SIN RESPUESTA " & f.Name)
                        desde.Remove(f)
                        f.Hide()
                    End If
                End If
            Next
        End Sub

        Public Sub Limpiar()
            ' Between phases of a test, answered boxes that are no longer visible leave hechos and
            ' every clock is reset. Waits from the previous phase then don't count toward the next
            ' timeout.
            hechos.RemoveWhere(Function(f) Not f.Visible)
            desde.Clear()
        End Sub
    End Class

    ''' <summary>
    ''' Datos inserts suppliers 91 and 92, and currency, payment method and shop 91. It also adds
    ''' two articles with purchase prices 0.50 and 4.00. The screens take these ids zero-padded, as
    ''' "000092" or "0091".
    ''' </summary>
    Private Shared Function Datos(prefijo As String) As String
        Dim bd = NuevaBD(prefijo)
        Using con As New MySqlConnection(Cadena(bd))
            con.Open()
            For Each s In {"INSERT INTO proveedores (id, nombre) VALUES (91, 'Suministros Norte'), (92, 'Bebidas Sur')",
                           "INSERT INTO divisas (id, descripcion, simbolo) VALUES (91, 'Euro proveedores', 'EUR')",
                           "INSERT INTO formas_de_pago (id, descripcion) VALUES (91, 'Contado proveedores')",
                           "INSERT INTO locales (id, descripcion) VALUES (91, 'Tienda proveedores')",
                           "INSERT INTO articulos (id, referencia, descripcion, pcp, iva) VALUES (91, 'AG1', 'Agua', '0.50', '0'), (92, 'VI2', 'Vino', '4.00', '1')"}
                Call New MySqlCommand(s, con).ExecuteNonQuery()
            Next
        End Using
        Return bd
    End Function

    Private Shared Sub Esperar(hasta As Func(Of Boolean), Optional segundos As Integer = 20)
        ' Esperar pumps the message queue so the robot's timer and its posted actions keep running
        ' while the test waits. Past the deadline, the final assertion fails with "tiempo
        ' agotado".
        Dim fin = Now.AddSeconds(segundos)
        While Not hasta() AndAlso Now < fin
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Assert.True(hasta(), "tiempo agotado")
    End Sub

    ''' <summary>Under Mono a window stays disabled after a dialog it opened ends with Hide.</summary>
    Private Shared Sub Reactivar(f As Form)
        f.Enabled = True
    End Sub

    ''' <summary>Dialogs shown modally get an owner; disposed here, not by the finalizer at unload.</summary>
    Private Shared Sub Cerrar(ParamArray f As Form())
        For Each v In f
            v.Dispose()
        Next
    End Sub

    Private Shared Sub Menu(texto As String)
        ' First throws if no item of ProveedoresMenu has exactly this text.
        Forms.Form1.ProveedoresMenu.DropDownItems.Cast(Of ToolStripItem).First(Function(i) i.Text = texto).PerformClick()
    End Sub

    Private Shared Sub Clic_fila(f As Form, grid As DataGridView, fila As Integer)
        ' The form's private DataGrid4_CellClick is invoked with column 0 and the given zero-based
        ' row, as a click on that row would be.
        f.GetType().GetMethod("DataGrid4_CellClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
            Invoke(f, {grid, New DataGridViewCellEventArgs(0, fila)})
    End Sub

    ''' <summary>A line through the line dialog: an article from the list or a free text.</summary>
    Private Shared Sub Linea(f As Form, articulo As String, cantidad As String, descuento As String, Optional libre As String = "")
        ' Controls are found by name through all nested containers, taking the first match. A
        ' free-text line clears articulo, ticks CheckBox1, and sets a unit price of 2,00 with VAT
        ' choice 2.
        Dim c = Function(n As String) f.Controls.Find(n, True)(0)
        If libre = "" Then
            c("articulo").Text = articulo
        Else
            c("articulo").Text = "" : CType(c("CheckBox1"), CheckBox).Checked = True : c("articulo_pers").Text = libre
            c("precio_unidad").Text = "2,00" : CType(c("iva"), ComboBox).SelectedIndex = 2
        End If
        c("cantidad").Text = cantidad : c("descuento_linea").Text = descuento
        CType(c("Button9"), Button).PerformClick()
    End Sub

    <Fact>
    Public Sub Pedido_a_proveedor_se_crea_con_sus_lineas_y_se_lista()
        Dim bd = Datos("prove_ped")
        Dim r As New Robot
        r.T.Start()
        Try
            Dim alta = Forms.alta_pedido_a_proveedores
            Dim hecho = False
            ' Guardar with no line yet, then the lines: two from the catalogue, one free text.
            r.Cuando(Function(f) f Is alta, Sub(f)
                                                 ' This runs once the new-order window is up. Guardar
                                                 ' (Button9) is pressed first with no lines, then
                                                 ' supplier 92 and the 91 codes are filled in.
                                                 alta.Button9.PerformClick()
                                                 alta.cod_prove.Text = "000092"
                                                 alta.COD_DIV.Text = "0091" : alta.COD_F_PAGO.Text = "0091" : alta.cod_loc.Text = "0091"
                                                 ' No article picked: refused.
                                                 r.Cuando(Function(g) g Is Forms.Linea_de_Pedido_a_Proveedores, Sub(g) Forms.Linea_de_Pedido_a_Proveedores.Button9.PerformClick())
                                                 ' Button7 opens the line dialog, and the action
                                                 ' registered just before it answers that opening.
                                                 ' Reactivar re-enables the order window afterwards.
                                                 alta.Button7.PerformClick() : Reactivar(alta)
                                                 For Each l In {({"Agua", "10", "0", ""}), ({"Vino", "3", "10", ""}), ({"", "1", "0", "Portes"})}
                                                     Dim d = l
                                                     r.Cuando(Function(g) g Is Forms.Linea_de_Pedido_a_Proveedores, Sub(g) Linea(g, d(0), d(1), d(2), d(3)))
                                                     alta.Button7.PerformClick() : Reactivar(alta)
                                                 Next
                                                 ' Modify the wine line: 6 bottles at 10% off.
                                                 Clic_fila(alta, alta.DataGrid4, 1)
                                                 Dim m = Forms.modificar_linea_de_pedido_a_proveedores
                                                 r.Cuando(Function(g) g Is m AndAlso Not m.Timer1.Enabled, Sub(g)
                                                                                                                m.cantidad.Text = "6"
                                                                                                                m.Button9.PerformClick()
                                                                                                            End Sub)
                                                 ' Button6 opens the modify dialog for the selected
                                                 ' row. Button5 below deletes row 2 (Portes), and the
                                                 ' last Button9 saves the order.
                                                 alta.Button6.PerformClick() : Reactivar(alta)
                                                 ' Delete the free-text line.
                                                 Clic_fila(alta, alta.DataGrid4, 2)
                                                 alta.Button5.PerformClick() : Reactivar(alta)
                                                 alta.Button9.PerformClick()
                                                 hecho = True
                                             End Sub)
            Menu("Pedidos a proveedores")
            Dim lista = Application.OpenForms.Cast(Of Form).First(Function(f) f.Text = "Pedidos a Proveedores")
            ' The order list is found by its caption, and its Button1 opens the new-order window
            ' the action waits for. Esperar returns once that action sets hecho.
            CType(lista.Controls.Find("Button1", False)(0), Button).PerformClick()
            Esperar(Function() hecho)
            Assert.DoesNotContain(r.Mensajes, Function(x) x.StartsWith("ERROR") OrElse x.StartsWith("SIN RESPUESTA"))
            r.T.Stop()

            Assert.Contains(r.Mensajes, Function(m) m.Contains("Introduzca algun articulo al pedido"))
            Assert.Contains(r.Mensajes, Function(m) m.Contains("Por favor escoja un Articulo."))
            ' Order 1 is the first in the new database, and Portes was deleted, leaving two lines.
            ' Water is 10 x 0,50 = 5,00. Wine is 6 x 4,00 = 24,00, less 10% = 21,60.
            Dim lineas = Consulta(bd, "SELECT descripcion_articulo, tipo_iva, cantidad, precio_compra_unidad, descuento_linea, total_linea FROM lineas_pedidos_a_proveedores WHERE codigo_pedido = 1 ORDER BY ID")
            Assert.Equal(2, lineas.Rows.Count)
            Assert.Equal({"Agua", "0", "10,00", "0,50", "0,00", "5,00"}, lineas.Rows(0).ItemArray.Select(Function(x) Convert.ToString(x, Globalization.CultureInfo.InvariantCulture)).ToArray())
            Assert.Equal({"Vino", "1", "6,00", "4,00", "10,00", "21,60"}, lineas.Rows(1).ItemArray.Select(Function(x) Convert.ToString(x, Globalization.CultureInfo.InvariantCulture)).ToArray())
            Dim p = Consulta(bd, "SELECT codigo_proveedor, proveedor, codigo_divisa, Importe, Recibido FROM pedidos_a_proveedores").Rows
            Assert.Equal(1, p.Count)
            ' Importe is 5,00 + 21,60 = 26,60, and the supplier name comes from code 92.
            Assert.Equal({"92", "Bebidas Sur", "91", "26,60", "No"}, p(0).ItemArray.Select(Function(x) Convert.ToString(x, Globalization.CultureInfo.InvariantCulture)).ToArray())
            ' Totals: 5,00 at 21% (list position 0) and 21,60 at 10% (position 1).
            Assert.Equal("26,60", alta.total_sin.Text)
            ' 5,00 plus 21% is 6,05 and 21,60 plus 10% is 23,76, which gives 29,81.
            Assert.Equal("29,81", alta.total_con.Text)
            Assert.Equal(1, CType(lista.Controls.Find("DataGrid4", False)(0), DataGridView).Rows.Count)
            lista.Close()
            Cerrar(alta, Forms.Linea_de_Pedido_a_Proveedores, Forms.modificar_linea_de_pedido_a_proveedores)
        Finally
            r.T.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub Albaran_de_proveedor_se_crea_modifica_lista_y_elimina()
        Dim bd = Datos("prove_alb")
        Dim r As New Robot
        r.T.Start()
        Try
            Dim alta = Forms.alta_albaran_a_proveedores
            Dim hecho = False
            Dim visto As New List(Of String)
            r.Cuando(Function(f) f Is alta, Sub(f)
                                                 ' Typing code 000091 makes the window fill in the
                                                 ' supplier's name, which is recorded in visto.
                                                 alta.cod_prove.Text = "000091"
                                                 visto.Add(alta.prove.Text)
                                                 alta.COD_DIV.Text = "0091" : alta.cod_loc.Text = "0091"
                                                 ' A zero quantity is refused; then two lines.
                                                 r.Cuando(Function(g) g Is Forms.linea_de_Albaran_a_proveedores, Sub(g)
                                                                                                        Linea(g, "Agua", "0", "0")
                                                                                                        Forms.linea_de_Albaran_a_proveedores.Button8.PerformClick()
                                                                                                    End Sub)
                                                 alta.Button7.PerformClick() : Reactivar(alta)
                                                 ' No article picked: refused.
                                                 r.Cuando(Function(g) g Is Forms.linea_de_Albaran_a_proveedores, Sub(g)
                                                                                                        Forms.linea_de_Albaran_a_proveedores.Button9.PerformClick()
                                                                                                        Forms.linea_de_Albaran_a_proveedores.Button8.PerformClick()
                                                                                                    End Sub)
                                                 alta.Button7.PerformClick() : Reactivar(alta)
                                                 ' Water is 24 x 0,50 = 12,00, and wine is 2 x 4,00
                                                 ' at 50% off = 4,00. The note totals 16,00.
                                                 For Each l In {({"Agua", "24", "0"}), ({"Vino", "2", "50"})}
                                                     Dim d = l
                                                     r.Cuando(Function(g) g Is Forms.linea_de_Albaran_a_proveedores, Sub(g) Linea(g, d(0), d(1), d(2)))
                                                     alta.Button7.PerformClick() : Reactivar(alta)
                                                 Next
                                                 alta.Button9.PerformClick()           ' no payment method yet: refused
                                                 alta.COD_F_PAGO.Text = "0091"
                                                 alta.referencia_del_pedido.Text = "P-7"
                                                 alta.Button9.PerformClick()
                                                 hecho = True
                                             End Sub)
            Menu("Albaranes de proveedores")
            Dim lista = Forms.Albaranes_a_proveedores
            ' ToolStripMenuItem1 of the note list opens the new-note window for the action above.
            lista.ToolStripMenuItem1.PerformClick() : Reactivar(lista)
            Esperar(Function() hecho)
            Assert.DoesNotContain(r.Mensajes, Function(x) x.StartsWith("ERROR") OrElse x.StartsWith("SIN RESPUESTA"))
            Assert.Contains(r.Mensajes, Function(x) x.Contains("Por favor introduzca una cantidad."))
            Assert.Contains(r.Mensajes, Function(x) x.Contains("Por favor seleccione Forma de Pago."))
            Assert.Contains(r.Mensajes, Function(x) x.Contains("Por favor escoja un Articulo."))
            Dim a = Consulta(bd, "SELECT id, codigo_proveedor, proveedor, codigo_forma_de_pago, referencia_pedido, Importe FROM albaranes_a_proveedores").Rows
            Assert.Equal({"1", "91", "Suministros Norte", "91", "P-7", "16,00"}, a(0).ItemArray.Select(Function(x) Convert.ToString(x, Globalization.CultureInfo.InvariantCulture)).ToArray())
            Assert.Equal(1, lista.DataGrid4.Rows.Count)

            ' Modify: another supplier and the wine line to 4 bottles (4 x 2,00 = 8,00).
            Dim m = Forms.Modificar_Albaran_a_Proveedores
            hecho = False
            r.Limpiar()
            r.Cuando(Function(f) f Is m AndAlso Not m.Timer1.Enabled, Sub(f)
                                                                           ' The modify window loads the note as saved, with
                                                                           ' reference P-7 and code 000091. Renaming the
                                                                           ' supplier to Bebidas Sur is enough for the saved
                                                                           ' code to become 92.
                                                                           visto.Add(m.referencia_del_pedido.Text)
                                                                           visto.Add(m.cod_prove.Text)
                                                                           m.prove.Text = "Bebidas Sur"
                                                                           Clic_fila(m, m.DataGrid4, 1)
                                                                           Dim ml = Forms.Modificar_linea_de_albaran_a_proveedores
                                                                           r.Cuando(Function(g) g Is ml AndAlso Not ml.Timer1.Enabled, Sub(g)
                                                                                                                                           ml.cantidad.Text = "4"
                                                                                                                                           ml.Button9.PerformClick()
                                                                                                                                       End Sub)
                                                                           m.Button6.PerformClick() : Reactivar(m)
                                                                           m.Button9.PerformClick()
                                                                           hecho = True
                                                                       End Sub)
            ' Row 0 selects the only note, and ToolStripMenuItem2 opens the modify window for it.
            Clic_fila(lista, lista.DataGrid4, 0)
            lista.ToolStripMenuItem2.PerformClick() : Reactivar(lista)
            Esperar(Function() hecho)
            Assert.DoesNotContain(r.Mensajes, Function(x) x.StartsWith("ERROR") OrElse x.StartsWith("SIN RESPUESTA"))
            Assert.Equal({"Suministros Norte", "P-7", "000091"}, visto.ToArray())
            Assert.Equal("8,00", Convert.ToString(Valor(bd, "SELECT total_linea FROM lineas_albaranes_a_proveedores WHERE descripcion_articulo = 'Vino'"), Globalization.CultureInfo.InvariantCulture))
            ' The new Importe is 12,00 + 8,00 = 20,00.
            Assert.Equal({"92", "Bebidas Sur", "20,00"}, Consulta(bd, "SELECT codigo_proveedor, proveedor, Importe FROM albaranes_a_proveedores").Rows(0).ItemArray.Select(Function(x) Convert.ToString(x, Globalization.CultureInfo.InvariantCulture)).ToArray())

            ' Delete the note with its lines.
            r.Limpiar()
            Clic_fila(lista, lista.DataGrid4, 0)
            ' Button3 deletes the selected note, and the robot answers its confirmation box with
            ' Yes. Both counts must reach 0, and COUNT(*) comes back as a Long, hence 0L.
            lista.Button3.PerformClick() : Reactivar(lista)
            r.T.Stop()
            Assert.Equal(0L, Valor(bd, "SELECT COUNT(*) FROM albaranes_a_proveedores"))
            Assert.Equal(0L, Valor(bd, "SELECT COUNT(*) FROM lineas_albaranes_a_proveedores"))
            lista.Hide()
            Cerrar(alta, m, Forms.linea_de_Albaran_a_proveedores, Forms.Modificar_linea_de_albaran_a_proveedores, lista)
        Finally
            r.T.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub Linea_de_pedido_con_la_lista_cerrada_sin_elegir_guarda_el_texto_libre()
        Dim bd = Datos("prove_libre")
        Dim r As New Robot
        r.T.Start()
        Try
            Dim l = Forms.Linea_de_Pedido_a_Proveedores
            Dim a = Forms.Articulos
            l.n_pedido.Text = "5"
            l.Show()
            ' Water picked from the article list; then the list opened again and closed with no choice.
            r.Cuando(Function(f) f Is a, Sub(f)
                                             ' The water row is found by the text in column 2,
                                             ' made current, and chosen with Button3, so id
                                             ' becomes 91.
                                             a.DataGrid4.CurrentCell = a.DataGrid4.Rows.Cast(Of DataGridViewRow).First(Function(x) CStr(x.Cells(2).Value) = "Agua").Cells(0)
                                             a.Button3.PerformClick()
                                         End Sub)
            l.Button1.PerformClick() : Reactivar(l)
            Assert.Equal("91", l.id.Text)
            ' The list is closed with Button4 and no choice, then the line switches to free text.
            ' The saved line must have "-" as its article code, not 91.
            r.Cuando(Function(f) f Is a, Sub(f) a.Button4.PerformClick())
            l.Button1.PerformClick() : Reactivar(l)
            ' A free-text article instead.
            l.CheckBox1.Checked = True : l.articulo_pers.Text = "Portes"
            l.Button9.PerformClick()
            r.T.Stop()
            Assert.DoesNotContain(r.Mensajes, Function(x) x.StartsWith("ERROR") OrElse x.StartsWith("SIN RESPUESTA"))
            Assert.Equal({"-", "Portes"}, Consulta(bd, "SELECT codigo_Articulo, descripcion_articulo FROM lineas_pedidos_a_proveedores WHERE codigo_pedido = 5").Rows(0).ItemArray.Select(Function(x) CStr(x)).ToArray())
            Cerrar(l, a)
        Finally
            r.T.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub Linea_de_albaran_con_la_cantidad_borrada_no_falla_y_no_se_guarda()
        Dim bd = Datos("prove_cant")
        Dim r As New Robot
        r.T.Start()
        Try
            Dim l = Forms.linea_de_Albaran_a_proveedores
            l.n_albaran.Text = "3"
            l.Show()
            l.articulo.Text = "Agua"
            ' The quantity cleared and left, then Guardar.
            l.cantidad.Text = ""
            ' Leaving the emptied quantity is imitated by invoking the private cantidad_Validated
            ' handler. It must ask for a numeric value instead of throwing, and the Guardar after
            ' it writes no line.
            GetType(linea_de_Albaran_a_proveedores).GetMethod("cantidad_Validated", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(l, {l.cantidad, EventArgs.Empty})
            l.Button9.PerformClick()
            r.T.Stop()
            Assert.Contains(r.Mensajes, Function(x) x.Contains("valor numérico"))
            Assert.Equal(0L, Valor(bd, "SELECT COUNT(*) FROM lineas_albaranes_a_proveedores"))
            Cerrar(l)
        Finally
            r.T.Stop()
        End Try
    End Sub
End Class

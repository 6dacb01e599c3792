Imports D_TPV

''' <summary>
''' Part 8: the restaurant — dining rooms (configmesas), tables and diners (tpv_mesas_2), the
''' virtual menu (Carta_Virtual) whose orders the till (tpv) charges, the virtual dining room.
''' </summary>
Public Class RestauranteTests

    ''' <summary>
    ''' Runs accion while a UI timer answers the modal windows it opens: a message box
    ''' gets "Yes" when it offers it (else it is closed) and its text is kept in the returned list;
    ''' any other modal form goes to enDialogo once.
    ''' </summary>
    Private Shared Function Modal(accion As Action, Optional enDialogo As Action(Of Form) = Nothing) As List(Of String)
        Dim textos As New List(Of String)
        Dim vistos As New HashSet(Of Form)
        Dim t As New Timer With {.Interval = 150}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If f.GetType().Name = "MessageBoxForm" Then
                                       If vistos.Contains(f) Then Continue For
                                       vistos.Add(f)
                                       textos.Add(String.Join(" ", f.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
                                           .Where(Function(c) c.FieldType Is GetType(String)).Select(Function(c) Convert.ToString(c.GetValue(f)))))
                                       Dim si = f.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Yes")
                                       If si IsNot Nothing Then f.BeginInvoke(Sub() si.PerformClick()) Else f.Close()
                                   ElseIf f.Modal AndAlso f.Visible AndAlso enDialogo IsNot Nothing AndAlso Not vistos.Contains(f) Then
                                       vistos.Add(f)
                                       f.BeginInvoke(Sub()
                                                         Try
                                                             enDialogo(f)
                                                         Catch ex As Exception
                                                             Console.WriteLine("enDialogo: " & ex.ToString)
                                                         End Try
                                                     End Sub)
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            accion()
        Finally
            t.Stop()
            t.Dispose()
        End Try
        Return textos
    End Function

    Private Shared Sub ConLogo(accion As Action)
        ' The logo that the sales screens load from the drive root (C:\logomini.jpg, "\logomini.jpg"), as
        ' installed; here the first is a file of the working directory, the second (MONO_IOMAP) /logomini.jpg.
        For Each n In {"c:\logomini.jpg", "\logomini.jpg"}
            If Not IO.File.Exists(n) Then
                Using b As New Bitmap(8, 8), m As New IO.MemoryStream
                    b.Save(m, Imaging.ImageFormat.Jpeg)
                    IO.File.WriteAllBytes(n, m.ToArray())
                End Using
            End If
        Next
        accion()
    End Sub

    ''' <summary>The keypad (entrdat) answered with texto.</summary>
    Private Shared Function Teclado(texto As String) As Action(Of Form)
        Return Sub(f)
                   Dim e = TryCast(f, entrdat)
                   If e Is Nothing Then Exit Sub
                   e.TextBox1.Text = texto
                   e.Button1.PerformClick()
               End Sub
    End Function

    <Fact>
    Public Sub Configurar_comedores()
        ConLogo(Sub()
                      Dim bd = NuevaBD("comedores")
                      Forms.Form1.RestauranteMenu.DropDownItems(0).PerformClick()
                      Dim c = Forms.configmesas
                      Assert.Equal("3", c.coddepartamento.Text)
                      ' An empty description is refused.
                      Assert.Equal(1, Modal(Sub() c.Button1.PerformClick()).Count)
                      c.descdepartamento.Text = "Patio" : c.Button1.PerformClick()
                      c.descdepartamento.Text = "Barra" : c.Button1.PerformClick()
                      Assert.Equal(4, c.DataGrid2.RowCount)
                      ' A room picked in the grid is renamed; an empty name is refused.
                      c.descdepartamenton.Text = "" : c.coddepartamenton.Text = "1" : c.guardep.Enabled = True
                      Assert.Equal(1, Modal(Sub() c.guardep.PerformClick()).Count)
                      c.descdepartamenton.Text = "Salon grande" : c.guardep.PerformClick()
                      Assert.Equal("Salon grande,Terraza,Patio,Barra", String.Join(",", Consulta(bd, "SELECT descripcion FROM comedores ORDER BY id").Rows.Cast(Of DataRow).Select(Function(r) r(0))))
                  End Sub)
    End Sub

    ''' <summary>
    ''' A waiter opens the virtual menu, orders two dishes (one twice), unlocks the table button
    ''' (a wrong password first), picks room 1 table 2 with 6 diners and ends the order; the till
    ''' recalls it with its room, table, lines and total.
    ''' </summary>
    <Fact>
    Public Sub Pedido_de_mesa_por_la_carta_virtual_hasta_la_caja()
        ConLogo(Sub()
                      Dim bd = NuevaBD("carta")
                      D_TPV.My.Settings.no_mos_anot_ini = "1" : D_TPV.My.Settings.pass_cv = "1234"
                      Consulta(bd, "INSERT INTO familias (id, descripcion, pagina, posicion, grupo) VALUES (5, 'Platos', '1', '1', '2')")
                      Consulta(bd, "UPDATE articulos SET familia = 5, pagina = 1, posicion = 1 WHERE id = 1")
                      Consulta(bd, "UPDATE articulos SET familia = 5, pagina = 1, posicion = 4 WHERE id = 2")
                      Modal(Sub() Forms.Form1.RestauranteMenu.DropDownItems(1).PerformClick(), Teclado("1"))
                      Dim c = Forms.Carta_Virtual
                      Assert.Equal("Platos", c.fam1.Text)
                      c.fam1.PerformClick()
                      Assert.Equal("Cafe solo", c.art1.Text) : Assert.Equal("Agua 50cl", c.art4.Text)
                      c.art1.PerformClick() : c.art4.PerformClick() : c.art1.PerformClick()
                      Assert.Equal("3,20", c.total.Text)
                      ' Tables stay locked until the right password.
                      Assert.Equal(1, Modal(Sub() c.Button3.PerformClick(), Teclado("99")).Count)
                      Assert.False(c.Button14.Enabled)
                      Modal(Sub() c.Button3.PerformClick(), Teclado("1234"))
                      Dim mesas As String = "", comensales As String = ""
                      Modal(Sub() c.Button14.PerformClick(), Sub(f)
                                                                  Dim m = CType(f, tpv_mesas_2)
                                                                  m.fam1.PerformClick()
                                                                  mesas = m.art1.Text & "," & m.art2.Text & "," & m.art3.Text
                                                                  m.art2.PerformClick()
                                                                  comensales = m.N_comensales.Text
                                                                  m.Button38.PerformClick()
                                                                  m.Button1.PerformClick()
                                                              End Sub)
                      ' The program enables again the windows under a dialog that hid itself (My/ApplicationEvents.vb, on Idle; not
                      ' started under the test runner).
                      c.Enabled = True
                      Assert.Equal("Mesa 1,Mesa 2,Mesa 3", mesas) : Assert.Equal("2", comensales)
                      Assert.Equal("1/2", c.comedor.Text & "/" & c.nmesa.Text)
                      Assert.Equal("6", CStr(Valor(bd, "SELECT n_comensales_temp FROM mesas WHERE id = 2")))
                      Dim tk = c.Nticket.Text
                      Modal(Sub() c.aparcar_boton.PerformClick())
                      Assert.Equal(CStr(CInt(tk) + 1), c.Nticket.Text)
                      Assert.Equal("1,10+1,00+1,10", String.Join("+", Consulta(bd, "SELECT total_importe FROM l_tickets_apar WHERE n_ticket = '" & tk & "' AND comedor = '1' AND mesa = '2' ORDER BY id").Rows.Cast(Of DataRow).Select(Function(r) r(0))))
                      Assert.Equal("3,20", CStr(Valor(bd, "SELECT importe FROM tickets_apar WHERE ticket = '" & tk & "' AND mesa = '2'")))
                      ' The till recalls the parked table (as a click on its row in the parked list does).
                      Dim t = Forms.tpv
                      t.Nlocal.Text = Forms.Form1.Nlocal.Text : t.Ntpv.Text = c.Ntpv.Text : t.Nsesion.Text = c.Nsesion.Text
                      Modal(Sub() t.Show(), Teclado("1"))
                      Dim l = Forms.listtickapar
                      l.Show()
                      l.id_t.Text = tk : l.Button1.Enabled = True
                      l.Button1.PerformClick()
                      Assert.Equal({tk, "1", "2", "3", "3,20"}, {t.Nticket.Text, t.comedor.Text, t.nmesa.Text, CStr(t.DataGridView1.RowCount), t.total.Text})
                      t.Hide()
                  End Sub)
    End Sub

    <Fact>
    Public Sub Ver_el_comedor_virtual()
        NuevaBD("comvir")
        Forms.Form1.RestauranteMenu.DropDownItems(2).PerformClick()
        Assert.True(Forms.COMEDOR_VIRTUAL.Visible)
        Forms.COMEDOR_VIRTUAL.Hide()
    End Sub
End Class

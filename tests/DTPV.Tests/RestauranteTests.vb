Imports D_TPV

''' <summary>
''' Part 8: the restaurant — dining rooms (configmesas), tables and diners (tpv_mesas_2), the
''' virtual menu (Carta_Virtual) whose orders the till (tpv) charges, the virtual dining room.
''' The program's amounts are comma decimals (its Spanish setting): each test runs under es-ES.
''' </summary>
Public Class RestauranteTests

    ''' <summary>
    ''' Runs accion under es-ES while a UI timer answers the modal windows it opens: a message box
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

    Private Shared Sub EnEspañol(accion As Action)
        ' The logo that the sales screens load from the drive root (C:\logomini.jpg, "\logomini.jpg"),
        ' as installed; on Mono both names are files of the working directory.
        For Each n In {"c:\logomini.jpg", "\logomini.jpg"}
            If Not IO.File.Exists(n) Then
                Using b As New Bitmap(8, 8)
                    b.Save(n, Imaging.ImageFormat.Jpeg)
                End Using
            End If
        Next
        Dim antes = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-ES")
        Try
            accion()
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = antes
        End Try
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
    Public Sub Carta_virtual_exploracion()
        EnEspañol(Sub()
                      Dim bd = NuevaBD("carta")
                      D_TPV.My.Settings.no_mos_anot_ini = "1"
                      Consulta(bd, "INSERT INTO familias (id, descripcion, pagina, posicion, grupo) VALUES (5, 'Platos', '1', '1', '2')")
                      Consulta(bd, "UPDATE articulos SET familia = 5, pagina = 1, posicion = 1 WHERE id = 1")
                      Consulta(bd, "UPDATE articulos SET familia = 5, pagina = 1, posicion = 4 WHERE id = 2")
                      Dim m = Modal(Sub() Forms.Form1.RestauranteMenu.DropDownItems(1).PerformClick(), Teclado("1"))
                      Dim c = Forms.Carta_Virtual
                      Console.WriteLine("msgs: " & String.Join("|", m))
                      Console.WriteLine("fam1: " & c.fam1.Text & " visible " & c.fam1.Visible & " ntpv " & c.Ntpv.Text & " ses " & c.Nsesion.Text & " tick " & c.Nticket.Text)
                      c.fam1.PerformClick()
                      Console.WriteLine("art1: " & c.art1.Text & " art4: " & c.art4.Text)
                      c.art1.PerformClick()
                      c.art4.PerformClick()
                      c.art1.PerformClick()
                      Console.WriteLine("total: " & c.total.Text & " rows " & c.DataGridView1.RowCount)
                      D_TPV.My.Settings.pass_cv = "1234"
                      Console.WriteLine("mal: " & String.Join("|", Modal(Sub() c.Button3.PerformClick(), Teclado("99"))) & " " & c.Button14.Enabled)
                      Console.WriteLine("bien: " & String.Join("|", Modal(Sub() c.Button3.PerformClick(), Teclado("1234"))) & " " & c.Button14.Enabled & " formen " & c.Enabled)
                      Modal(Sub() c.Button14.PerformClick(), Sub(f)
                                                                  Dim m2 = CType(f, tpv_mesas_2)
                                                                  m2.fam1.PerformClick()
                                                                  Console.WriteLine("mesas: " & m2.art1.Text & "," & m2.art2.Text & "," & m2.art3.Text & " " & m2.art4.Visible)
                                                                  m2.art2.PerformClick()
                                                                  Console.WriteLine("mesa: " & m2.comedor.Text & "/" & m2.mesa.Text & " com " & m2.N_comensales.Text)
                                                                  m2.Button38.PerformClick()
                                                                  m2.Button1.PerformClick()
                                                              End Sub)
                      Console.WriteLine("carta mesa: " & c.comedor.Text & "/" & c.nmesa.Text & " temp " & CStr(Valor(bd, "SELECT n_comensales_temp FROM mesas WHERE id = 2")))
                      Dim tk = c.Nticket.Text
                      Console.WriteLine("rows " & c.DataGridView1.RowCount & " formen " & c.Enabled & " en " & c.aparcar_boton.Enabled & " vis " & c.Visible & " " & c.aparcar_boton.Visible)
                      Dim ms = Modal(Sub() c.aparcar_boton.PerformClick())
                      Console.WriteLine("apar msgs: " & String.Join("|", ms) & " new ticket " & c.Nticket.Text)
                      For Each r As DataRow In Consulta(bd, "SELECT * FROM l_tickets_apar").Rows
                          Console.WriteLine(String.Join(";", r.ItemArray))
                      Next
                      For Each r As DataRow In Consulta(bd, "SELECT * FROM tickets_apar").Rows
                          Console.WriteLine(String.Join(";", r.ItemArray))
                      Next
                      For Each r As DataRow In Consulta(bd, "SELECT * FROM tickets").Rows
                          Console.WriteLine(String.Join(";", r.ItemArray))
                      Next
                  End Sub)
    End Sub
End Class

Imports D_TPV

''' <summary>
''' Part 1: articles and stock.
''' </summary>
Public Class ArticulosTests

    ''' <summary>Runs accion while a UI timer closes the message boxes it opens; returns how many.</summary>
    Private Shared Function ConMensajes(accion As Action) As Integer
        Dim n As Integer = 0
        Dim t As New Timer With {.Interval = 150}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If f.GetType().Name = "MessageBoxForm" Then n += 1 : f.Close()
                               Next
                           End Sub
        t.Start()
        Try
            accion()
        Finally
            t.Stop()
            t.Dispose()
        End Try
        Return n
    End Function

    <Fact>
    Public Sub Stock_por_referencia_e_incrementos_entre_fechas()
        Dim bd = NuevaBD("stk")
        Consulta(bd, "INSERT INTO ingredientes (id, descripcion, stock) VALUES (7, 'Naranja', '3')")
        Consulta(bd, "UPDATE articulos SET ingrediente = 7 WHERE id = 1")
        Dim s = Forms.añadir_estock_ref_desc
        s.nlocal.Text = "1"
        s.carga_Datos_Art("1")
        s.Show()
        s.cantidad.Text = "5"
        s.Button1.PerformClick()
        Assert.Equal("8", CStr(Valor(bd, "SELECT stock FROM ingredientes WHERE id = 7")))
        ' An article without ingredient adds nothing and says so.
        s = Forms.añadir_estock_ref_desc
        s.nlocal.Text = "1"
        s.carga_Datos_Art("2")
        s.Show()
        s.cantidad.Text = "5"
        Assert.Equal(1, ConMensajes(Sub() s.Button1.PerformClick()))
        s.Hide()
        Dim inc = Forms.Incrementos_de_stock
        inc.Show()
        inc.fechalistados1.Text = Format(Now.Date.AddDays(-1), "yyyy-MM-dd")
        inc.fechalistados2.Text = Format(Now.Date, "yyyy-MM-dd")
        inc.Button1.PerformClick()
        Assert.Equal(1, CType(inc.DataGrid4.DataSource, DataTable).Rows.Count)
        inc.Hide()
    End Sub
End Class

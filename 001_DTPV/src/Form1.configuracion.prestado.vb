''' <summary>
''' Form1 members of other parts that part 6's screens call, in a minimal working version until
''' their owners' land (the lead reconciles): llenarlocales and llenar_paises_paises (shared
''' dialogs), showgrid2 (part 5).
''' </summary>
Partial Class Form1

    ''' <summary>
    ''' Fills the shop lists of tpvs and alta_tpvs ("id descripcion") after their placeholder.
    ''' </summary>
    Sub llenarlocales()
        For Each c In {tpvs.depsec, alta_tpvs.depsec}
            c.Items.Clear()
            c.Items.Add("Seleccionar Local")
            For Each r As DataRow In tabla("SELECT id, descripcion FROM locales ORDER BY id", Nothing).Rows
                c.Items.Add(r("id").ToString & " " & r("descripcion").ToString)
            Next
            c.SelectedIndex = 0
        Next
    End Sub

    ''' <summary>
    ''' Fills ALTA_PROVINCIA's country list after its placeholder.
    ''' </summary>
    Sub llenar_paises_paises()
        With ALTA_PROVINCIA.pais
            .Items.Clear()
            .Items.Add("Seleccione Pais")
            For Each r As DataRow In tabla("SELECT descripcion FROM paises ORDER BY id", Nothing).Rows
                .Items.Add(r("descripcion").ToString)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Refreshes the Locales picker's grid; the picker comes with the shared dialogs, so there is
    ''' nothing to refresh yet.
    ''' </summary>
    Sub showgrid2()
    End Sub
End Class

Namespace My
    Partial Friend Class MyApplication
        Private modales As New List(Of Form)
        Private vistas As New HashSet(Of Form)

        ''' <summary>
        ''' Under Mono a dialog shown with ShowDialog that ends by hiding itself (as the program's
        ''' dialogs do) leaves the windows under it disabled, hidden ones too. As on Windows, the
        ''' topmost modal window showing is kept enabled, and every window once no modal one is.
        ''' </summary>
        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            AddHandler System.Windows.Forms.Application.Idle, AddressOf reactivar_ventanas
            ' Mono's save writes every setting never assigned as empty: each is assigned what it
            ' holds (its default if never set), so a save keeps it and a cleared one stays cleared.
            For Each p As System.Configuration.SettingsProperty In My.Settings.Properties
                My.Settings(p.Name) = My.Settings(p.Name)
            Next
        End Sub

        Private Sub reactivar_ventanas(sender As Object, e As EventArgs)
            Dim ventanas = System.Windows.Forms.Application.OpenForms.Cast(Of Form)().ToList()
            vistas.UnionWith(ventanas)
            vistas.RemoveWhere(Function(f) f.IsDisposed)
            modales.RemoveAll(Function(f) Not (ventanas.Contains(f) AndAlso f.Visible AndAlso f.Modal))
            modales.AddRange(ventanas.Where(Function(f) f.Visible AndAlso f.Modal AndAlso Not modales.Contains(f)))
            For Each f In If(modales.Count > 0, {modales.Last()}.ToList(), vistas.ToList())
                If Not f.Enabled Then f.Enabled = True
            Next
        End Sub
    End Class
End Namespace

Imports System

Imports System.Drawing.Font
Imports System.Drawing.Printing
Imports System.Data.SqlClient

Imports System.Windows

Imports System.Media


Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Partial Public Class Tickets_ventas_de_clientes
    Inherits System.Windows.Forms.Form

    Private Sub ImprimirPorTiposDeIVAImprTicketsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImprimirPorTiposDeIVAImprTicketsToolStripMenuItem.Click
        ' An empty grid sends no job to the printer.
        If DataGrid4.RowCount > 0 Then
            ''mandamos imprimir el grid acutal y con todas las columnas del impresor de la impresora Pos.
            Dim printDoc As New System.Drawing.Printing.PrintDocument()
            ''abro el metodo que lanza a la impresora
            AddHandler printDoc.PrintPage, AddressOf prt_PrintPage_ivas
            ' The handler must be attached before Print, which sends the job straight to the
            ' default printer without showing a dialog.
            Try
                printDoc.Print()
            Catch ex As System.Exception
                MsgBox(ex.ToString)
            End Try
        Else

        End If
    End Sub

    Private Sub DataGrid4_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGrid4.CellContentClick

    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        ''vamos a crear un input de texto para buscar por sesion
        Dim buscar_sesion As String = InputBox("Por favor introduzca el número de sesion a buscar.", "     Filtro de búsqueda.", "")

        ' InputBox returns an empty string both on Cancel and on blank input, so either case
        ' leaves the grid and totals untouched.
        If buscar_sesion <> "" Then
            ''si hemos metido algo lo buscamos
            Form1.showgrid4_tick_sesi(buscar_sesion)
            'calculamos los totales
            sacar_totales()

        Else
            'no se ha metido nada
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
    End Sub

    ' On opening, the grid lists every ticket and the totals are worked out.
    Private Sub Tickets_ventas_de_clientes_Load(sender As Object, e As EventArgs) Handles Me.Load
        Form1.showgridbus_list_tick_alba_cliente("")
        sacar_totales()
    End Sub
End Class

' Declares part of a Windows Forms form whose load handler is connected but does nothing when the
' form opens.
Imports System.Data.OleDb
Imports System.Management
Imports MySql.Data.MySqlClient
Imports System.Windows.MessageBox
Imports System.Convert
Imports System.Data.Odbc
Imports Microsoft.VisualBasic
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Data.SqlClient

Partial Public Class prueba_tpv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles MyBase.Load binds this to the form's Load event, raised before the form is first
    ''' shown; the empty body adds no work.
    ''' </summary>
    Private Sub prueba_tpv_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub

End Class

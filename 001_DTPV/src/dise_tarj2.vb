' Declares the designer half of a Windows Forms window with a toolbar, menu items, a print
' document and two picture boxes. Construction builds the controls and then calls
' cargar_posiciones, and disposal releases the component container before the base form.
Imports KNet.Kosher.Kapi


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class dise_tarj2
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form is disposed even if releasing the components
        ' throws.
        Try
            ' components stays Nothing when no non-control components were added, so this check
            ' avoids calling Dispose on Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripComboBox15 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Barra_menu As System.Windows.Forms.ToolStrip
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Codigo_barras_n_socio As System.Windows.Forms.PictureBox
    Friend WithEvents CodigoDeBarrasDelNºDeSocioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Dim DX, DY As Integer

    Public patron_barras As String

    Private Declare Function GetWindowLong Lib "user32" Alias "GetWindowLongA" (ByVal hwnd As Integer, ByVal nIndex As Integer) As Integer
    Private Declare Function SetWindowLong Lib "user32" Alias "SetWindowLongA" (ByVal hwnd As Integer, ByVal nIndex As Integer, ByVal dwNewLong As Integer) As Integer
    Private Declare Function SetWindowPos Lib "user32" (ByVal hwnd As Integer, ByVal hWndInsertAfter As Integer, ByVal X As Integer, ByVal Y As Integer, ByVal cX As Integer, ByVal cY As Integer, ByVal wFlags As Integer) As Integer

    ''' <summary>
    ''' GWL_STYLE is the index GetWindowLong and SetWindowLong use to read and write the window
    ''' style, and WS_THICKFRAME is the style bit for a resizable border.
    ''' </summary>
    Private Const GWL_STYLE = (-16)
    Private Const WS_THICKFRAME = &H40000
    ''' <summary>
    ''' Combined, these SetWindowPos flags redraw the frame while keeping position, size and Z order
    ''' unchanged.
    ''' </summary>
    Private Const SWP_DRAWFRAME = &H20
    Private Const SWP_NOMOVE = &H2
    Private Const SWP_NOSIZE = &H1
    Private Const SWP_NOZORDER = &H4
    Private n_campos As Integer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
        ' Runs after InitializeComponent, so every designer control already exists when it is
        ' called.
        cargar_posiciones()
    End Sub
End Class

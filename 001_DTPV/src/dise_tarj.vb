' Declares the designer half of a Windows Forms form. Its constructor builds the controls through
' InitializeComponent, and its Dispose releases the designer container. It holds the toolbar combo
' boxes, menu items, labels and a check box as WithEvents fields, so handlers elsewhere in the
' partial class can bind to them. It also imports three user32 functions with style and
' positioning constants, which let a window's style bits be read and rewritten and its frame
' redrawn in place. The integer fields are shared with the rest of the partial class.
Imports MySql.Data.MySqlClient
Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class dise_tarj
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if releasing the container throws, so the
        ' form's own handle is still freed.
        Try
            ' Managed components are released only on explicit disposal (disposing True) and only
            ' when the container was created; a finalizer call skips them.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in the partial class attach to these controls; each instance
    ''' is assigned in InitializeComponent.
    ''' </summary>
    Friend WithEvents ToolStripComboBox3f As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripComboBox4f As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem3f As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripComboBox5f As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripComboBox6f As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem4f As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripComboBox7f As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem22 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripComboBox8f As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Fecha_hora As System.Windows.Forms.Label
    Friend WithEvents loc_tpv As System.Windows.Forms.Label
    Friend WithEvents com_mes As System.Windows.Forms.Label
    Friend WithEvents n_fact As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents SeleccionarImpresoraDeFacturasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImprimirPruebaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolStripMenuItem6f As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripComboBox9 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripComboBox10 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents n_comen As System.Windows.Forms.Label
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Called with GWL_STYLE (-16), this reads the window's current style bits so one flag can be
    ''' added or removed without losing the others.
    ''' </summary>
    Private Declare Function GetWindowLong Lib "user32" Alias "GetWindowLongA" (ByVal hwnd As Integer, ByVal nIndex As Integer) As Integer
    ''' <summary>
    ''' Writes the modified style back; OR-ing WS_THICKFRAME into the value read above gives the
    ''' window a sizing border.
    ''' </summary>
    Private Declare Function SetWindowLong Lib "user32" Alias "SetWindowLongA" (ByVal hwnd As Integer, ByVal nIndex As Integer, ByVal dwNewLong As Integer) As Integer
    ''' <summary>
    ''' A style change only shows after the frame is redrawn; flags SWP_NOSIZE Or SWP_NOMOVE Or
    ''' SWP_NOZORDER Or SWP_DRAWFRAME = &amp;H1+&amp;H2+&amp;H4+&amp;H20 = &amp;H27 redraw it while
    ''' keeping size, position and z-order.
    ''' </summary>
    Private Declare Function SetWindowPos Lib "user32" (ByVal hwnd As Integer, ByVal hWndInsertAfter As Integer, ByVal X As Integer, ByVal Y As Integer, ByVal cX As Integer, ByVal cY As Integer, ByVal wFlags As Integer) As Integer
    Private Const GWL_STYLE As Integer = (-16)
    ''' <summary>
    ''' Single style bit &amp;H40000, tested or toggled with And/Or against the value from
    ''' GetWindowLong.
    ''' </summary>
    Private Const WS_THICKFRAME As Integer = &H40000
    Private Const SWP_DRAWFRAME As Integer = &H20
    Private Const SWP_NOMOVE As Integer = &H2
    Private Const SWP_NOSIZE As Integer = &H1
    Private Const SWP_NOZORDER As Integer = &H4

    'Timer To resize movable and Sizable controls

    Private DX, DY As Integer
    ''' <summary>
    ''' Dim at class level declares a Private field, the same access as DX and DY.
    ''' </summary>
    Dim n_campos As Integer

End Class

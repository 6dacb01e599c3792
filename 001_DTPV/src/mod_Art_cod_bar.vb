' Declares the controls and a few string fields of a Windows Forms form, as one part of a partial
' class whose other parts share these members. The constructor calls InitializeComponent before
' anything else, and until a control field is assigned it holds Nothing. Because each control is
' Friend WithEvents, code elsewhere in the assembly can reach it, and handlers declared with
' Handles clauses attach whenever the field is assigned.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Net.Sockets
Imports System.Runtime.InteropServices
Imports System.Data.SqlClient
Imports System.Reflection.Emit

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class mod_Art_cod_bar
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The cpc and cps boxes come in six numbered pairs, one of each per number, so code that walks
    ''' them by number should keep both series in step.
    ''' </summary>
    Friend WithEvents cpc6 As System.Windows.Forms.TextBox
    Friend WithEvents cps6 As System.Windows.Forms.TextBox
    Friend WithEvents cpc5 As System.Windows.Forms.TextBox
    Friend WithEvents cps5 As System.Windows.Forms.TextBox
    Friend WithEvents cpc4 As System.Windows.Forms.TextBox
    Friend WithEvents cps4 As System.Windows.Forms.TextBox
    Friend WithEvents cpc3 As System.Windows.Forms.TextBox
    Friend WithEvents cps3 As System.Windows.Forms.TextBox
    Friend WithEvents cpc2 As System.Windows.Forms.TextBox
    Friend WithEvents cps2 As System.Windows.Forms.TextBox
    Friend WithEvents cpc1 As System.Windows.Forms.TextBox
    Friend WithEvents cps1 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents medida As System.Windows.Forms.TextBox
    ''' <summary>
    ''' These three RadioButton fields only act as one mutually exclusive choice if they share a
    ''' parent container.
    ''' </summary>
    Friend WithEvents Unidades As System.Windows.Forms.RadioButton
    Friend WithEvents ltr As System.Windows.Forms.RadioButton
    Friend WithEvents Kg As System.Windows.Forms.RadioButton
    Friend WithEvents cant_ingre As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Ncod As System.Windows.Forms.TextBox
    Friend WithEvents desc As System.Windows.Forms.TextBox
    Friend WithEvents cod As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    ''' <summary>
    ''' The pos series has ten boxes, with POS, which has no numeric suffix, standing first before
    ''' pos2 through pos10.
    ''' </summary>
    Friend WithEvents pos10 As System.Windows.Forms.TextBox
    Friend WithEvents pos9 As System.Windows.Forms.TextBox
    Friend WithEvents pos8 As System.Windows.Forms.TextBox
    Friend WithEvents pos7 As System.Windows.Forms.TextBox
    Friend WithEvents pos6 As System.Windows.Forms.TextBox
    Friend WithEvents pos5 As System.Windows.Forms.TextBox
    Friend WithEvents pos4 As System.Windows.Forms.TextBox
    Friend WithEvents pos3 As System.Windows.Forms.TextBox
    Friend WithEvents pos2 As System.Windows.Forms.TextBox
    Friend WithEvents POS As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents fam1 As System.Windows.Forms.ComboBox
    Friend WithEvents rf1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Dim at class level makes divisor_iva and fami1 Private to this form, and both start as
    ''' Nothing because this part never sets them.
    ''' </summary>
    Dim divisor_iva, fami1 As String
    ''' <summary>
    ''' n_familia is Public, so code outside the form can set it, for example before showing the
    ''' form, and it stays Nothing until then.
    ''' </summary>
    Public n_familia As String

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger treat the constructor as non-user code, so stepping
    ''' with Just My Code passes over it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

End Class

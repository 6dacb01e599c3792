' Holds the declaration side of a Windows Forms window: its controls, the public fields other code
' can read or set, and its construction and disposal. Construction first runs the field
' initializers, which include reading a seconds value from a text box on the opciones form, and
' then builds the controls. Dispose releases the component container before disposing the base
' form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Asistencias
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These public strings start as Nothing until other code assigns them.
    ''' </summary>
    Public ano, mes, dia, dia_sema As String
    Public pagar_Entrada As Boolean = True

    ''' <summary>
    ''' Sixteen public integer fields, each starting at zero.
    ''' </summary>
    Public ad1, ad2, ad3, ad4, ad5, ad6, ad7, ta, ed1, ed2, ed3, ed4, ed5, ed6, ed7, te As Integer
    ''' <summary>
    ''' This runs once per instance, before the constructor body. Int converts the text to a number
    ''' and rounds it down, so "7.9" gives 7 and "-7.9" gives -8. Later edits to that text box do
    ''' not change this value, and text that is not numeric makes construction throw.
    ''' </summary>
    Public segundos_cierre As Integer = Int(opciones.t_ocultar_Asis.Text)

    ''' <summary>
    ''' Without this call the WithEvents fields stay Nothing, and handlers bound to them with
    ''' Handles never attach.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if releasing the components
        ' throws.
        Try
            ' When disposing is False the call comes from finalization, so the managed components
            ' are left alone.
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
    ''' Assigning a WithEvents field hooks up any Handles clauses for it, so replacing a control at
    ''' run time moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents nombre As System.Windows.Forms.Label
    Friend WithEvents imagenred As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents activo As System.Windows.Forms.Label
    Friend WithEvents t_cliente As System.Windows.Forms.Label
    Friend WithEvents email As System.Windows.Forms.Label
    Friend WithEvents telefono As System.Windows.Forms.Label
    Friend WithEvents a_d7 As System.Windows.Forms.Label
    Friend WithEvents a_d6 As System.Windows.Forms.Label
    Friend WithEvents a_d5 As System.Windows.Forms.Label
    Friend WithEvents a_d3 As System.Windows.Forms.Label
    Friend WithEvents a_D2 As System.Windows.Forms.Label
    Friend WithEvents a_d1 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label_domingo As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button49 As System.Windows.Forms.Button
    Friend WithEvents hora As System.Windows.Forms.Label
    ''' <summary>
    ''' Timer1 and Timer2 are Windows Forms timers, so their Tick events run on the UI thread.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents tipo_entrada As System.Windows.Forms.Label
    Friend WithEvents t_e As System.Windows.Forms.Label
    Friend WithEvents t_a As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents e_d4 As System.Windows.Forms.Label
    Friend WithEvents e_D7 As System.Windows.Forms.Label
    Friend WithEvents e_d6 As System.Windows.Forms.Label
    Friend WithEvents e_D5 As System.Windows.Forms.Label
    Friend WithEvents e_d3 As System.Windows.Forms.Label
    Friend WithEvents e_D2 As System.Windows.Forms.Label
    Friend WithEvents e_D1 As System.Windows.Forms.Label
    Friend WithEvents a_d4 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TARJ_DESC As System.Windows.Forms.Label
    Friend WithEvents segu As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents logo_guas As System.Windows.Forms.PictureBox
    Friend WithEvents logo_guas_2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
End Class

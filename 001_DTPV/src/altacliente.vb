' Declares the designer half of a Windows Forms window: the constructor builds the controls
' through InitializeComponent, and Dispose frees the designer's component container before the
' base form is torn down. The controls are held as WithEvents fields, and two string fields hold
' per-instance state.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class altacliente
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first; until it does, every control field below is Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The disposing check skips managed cleanup when called from a finalizer, and
            ' components stays Nothing if no designer components need it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, the base cleanup still runs if disposing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these controls, and assigning a new control to a
    ''' field moves those handlers to it.
    ''' </summary>
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents f_pago As System.Windows.Forms.ComboBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents cod_fp As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents tarifa As System.Windows.Forms.ComboBox
    Friend WithEvents aviso_version As System.Windows.Forms.Label
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents saldo_regalo As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents dat_adi As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label

    ''' <summary>
    ''' Public, so any code holding the form can read or set it; it starts as Nothing.
    ''' </summary>
    Public HUELLA_FIR As String
    Private n_socio As String
End Class

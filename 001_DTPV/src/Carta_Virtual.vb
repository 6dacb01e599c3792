' Declares part of a Windows Forms form class: its controls are held as Friend WithEvents fields,
' alongside a few plain fields that keep state for the form's code. No methods appear here, so the
' fields are only read and set by code in the class's other partial parts.
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Imports System.IO.Ports
Imports D_TPV.Tablas

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Carta_Virtual
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, a Handles clause naming one of these fields binds to that control's events,
    ''' and assigning a new control to the field moves those handlers to it.
    ''' </summary>
    Friend WithEvents Button54 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents pass_metido As System.Windows.Forms.TextBox
    Friend WithEvents precio_final As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents activoc As System.Windows.Forms.TextBox
    Friend WithEvents saldo As System.Windows.Forms.TextBox
    Friend WithEvents puntos As System.Windows.Forms.TextBox
    Friend WithEvents ntc As System.Windows.Forms.TextBox
    Friend WithEvents tcli As System.Windows.Forms.TextBox
    Friend WithEvents scli As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents npto As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label

    ''' <summary>
    ''' Because these are Public, this field and n_usuario can be set from outside the form. Until
    ''' they are assigned, Booleans read False and Strings read Nothing.
    ''' </summary>
    Public existia_art_en_lineas As Boolean
    ''' <summary>
    ''' Private fields like this one are visible throughout the class, including its other partial
    ''' parts, but not outside it.
    ''' </summary>
    Private id_fam As String
    Public n_usuario As String
    Private seleccion As String
    Private desbloqueado As Boolean

End Class

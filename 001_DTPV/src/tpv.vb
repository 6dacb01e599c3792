' Declares the designer-generated controls and the shared state of a Windows form, along with
' Win32 functions for opening an existing device by name for writing. The controls are WithEvents
' fields, so methods of the class can attach to their events with Handles clauses. CreateFile, the
' three access constants and SECURITY_ATTRIBUTES are declared together: a call can open an
' existing device for writing, and CloseHandle releases the Integer handle that call returns.
' Because Option Strict is Off, implicit narrowing conversions and late-bound calls, such as those
' on the Object field img, compile without casts.
Option Strict Off
Imports System.Data.SqlClient
Imports System.IO
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Threading
Imports System.ComponentModel
Imports System.Security
Imports System.Math
Imports System.Runtime.InteropServices
Imports Microsoft.Win32.SafeHandles

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class tpv
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Because it is declared WithEvents, a method can handle its Tick event through a Handles
    ''' clause instead of AddHandler.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents nt_t_apar As System.Windows.Forms.Label
    Friend WithEvents tipo_licencia As System.Windows.Forms.Label
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents est_punt As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents anpto As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents npto As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Button34 As System.Windows.Forms.Button
    Friend WithEvents euros_para_punto As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents punto_ob As System.Windows.Forms.TextBox
    Friend WithEvents n_punt As System.Windows.Forms.TextBox
    Friend WithEvents cama_encar As System.Windows.Forms.TextBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Button35 As System.Windows.Forms.Button
    Friend WithEvents Button36 As System.Windows.Forms.Button
    Friend WithEvents Button37 As System.Windows.Forms.Button
    Friend WithEvents Button40 As System.Windows.Forms.Button
    Friend WithEvents Button41 As System.Windows.Forms.Button
    Friend WithEvents Button54 As System.Windows.Forms.Button
    Friend WithEvents Button55 As System.Windows.Forms.Button
    Friend WithEvents Button56 As System.Windows.Forms.Button
    Friend WithEvents Button57 As System.Windows.Forms.Button
    Friend WithEvents Button58 As System.Windows.Forms.Button
    Friend WithEvents Button59 As System.Windows.Forms.Button
    Friend WithEvents Button60 As System.Windows.Forms.Button
    Friend WithEvents la_tarifa_puntual As System.Windows.Forms.Label
    Friend WithEvents hay_Art_coci As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents antnpto As System.Windows.Forms.Label
    Friend WithEvents Button61 As System.Windows.Forms.Button
    Friend WithEvents drarinex_botton As System.Windows.Forms.Button
    Friend WithEvents L_vipis As System.Windows.Forms.TextBox
    Friend WithEvents l_cardis As System.Windows.Forms.TextBox
    Friend WithEvents l_ofertas_Cantidades As System.Windows.Forms.TextBox
    Friend WithEvents L_ID_USU_VIPIS As System.Windows.Forms.TextBox
    Friend WithEvents l_Nombre_Apellidos_VIPIS As System.Windows.Forms.TextBox
    Friend WithEvents l_ant_vipis As System.Windows.Forms.TextBox
    Friend WithEvents l_ant_cardis As System.Windows.Forms.TextBox
    Friend WithEvents Button62 As System.Windows.Forms.Button
    Friend WithEvents ticket_regalo As System.Windows.Forms.TextBox
    Friend WithEvents enbolsa As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents encrack As System.Windows.Forms.Label
    Friend WithEvents scli As System.Windows.Forms.Label
    Friend WithEvents scli_reg As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents tot_sal_reg As System.Windows.Forms.TextBox
    Friend WithEvents Button63 As System.Windows.Forms.Button
    Friend WithEvents t_mr As System.Windows.Forms.TextBox
    Friend WithEvents tmr As System.Windows.Forms.TextBox
    Friend WithEvents t_t1 As System.Windows.Forms.TextBox
    Friend WithEvents t_t2 As System.Windows.Forms.TextBox
    Friend WithEvents t_t3 As System.Windows.Forms.TextBox
    Friend WithEvents t_t4 As System.Windows.Forms.TextBox
    Friend WithEvents t_t5 As System.Windows.Forms.TextBox
    Friend WithEvents t_t6 As System.Windows.Forms.TextBox
    Friend WithEvents Button64 As System.Windows.Forms.Button
    Friend WithEvents Button65 As System.Windows.Forms.Button
    Friend WithEvents Button66 As System.Windows.Forms.Button
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents Button67 As System.Windows.Forms.Button
    Friend WithEvents totrg As System.Windows.Forms.TextBox
    Friend WithEvents dto As System.Windows.Forms.Label
    Friend WithEvents sum_cont_rec As System.Windows.Forms.TextBox
    Friend WithEvents id_arq_man As System.Windows.Forms.TextBox
    Friend WithEvents ciudad As System.Windows.Forms.Label
    Friend WithEvents Button68 As System.Windows.Forms.Button

#Region "variables"

    ''' <summary>
    ''' This field is Public, so code outside the form can read or set it. Like every Boolean field
    ''' here, it starts as False until code assigns it.
    ''' </summary>
    Public descuento_aplicado As Boolean
    Private id_ing As String
    Private cant_ing As String
    Private mr_Art_lot As String
    Private dr_Art_lot As String

    ''' <summary>
    ''' Both balances are Double fields, so each starts at 0.0 until code assigns it.
    ''' </summary>
    Private saldo_normal_venta As Double
    Private saldo_regalo_venta As Double

    Private control_borrar_VOC As String

#End Region

    Public realizar_Arqueo_con_tickers As Boolean

#Region "impresoras"

#Region "impresora normal"

    ''' <summary>
    ''' This is the instance handed ByRef to CreateFile. Every member of a Structure field starts at
    ''' 0 until code sets it.
    ''' </summary>
    Private SA As SECURITY_ATTRIBUTES
    ''' <summary>
    ''' This structure mirrors the Win32 SECURITY_ATTRIBUTES layout: the size in bytes, a descriptor
    ''' pointer and an inherit flag. A VB Structure is laid out sequentially, so reordering the
    ''' members would corrupt what CreateFile reads through the ByRef argument.
    ''' </summary>
    Structure SECURITY_ATTRIBUTES
        Dim nLength As Integer
        Dim lpSecurityDescriptor As Integer
        Dim bInheritHandle As Integer
    End Structure
    ''' <summary>
    ''' Passed as the access argument, this value requests write access only, so the handle cannot
    ''' be used for reading.
    ''' </summary>
    Public Const GENERIC_WRITE As Integer = &H40000000
    ''' <summary>
    ''' With this disposition, CreateFile fails instead of creating a file when no device or file of
    ''' that name exists.
    ''' </summary>
    Public Const OPEN_EXISTING As Integer = 3
    ''' <summary>
    ''' This share mode lets other handles write to the same device while this handle is open.
    ''' </summary>
    Public Const FILE_SHARE_WRITE As Integer = 2
    ''' <summary>
    ''' At class level, Dim declares a Private field.
    ''' </summary>
    Dim outFile As FileStream
    Dim hay_nuevo_saldo_regalo As Boolean
#End Region

#Region "impresora calculadora"
    Public titulo_c As String
    Public concepto_c As String
    Public importe_c As String
    Public cantidad_c As String
    Public a_aquien_c As String
    Public importe_n_saldo_c As String
    Public tarifa_puntual As String

    ''' <summary>
    ''' A SafeFileHandle closes its OS handle when it is disposed or finalized. The raw Integer
    ''' returned by CreateFile is released only by an explicit CloseHandle call.
    ''' </summary>
    Dim Safe As Microsoft.Win32.SafeHandles.SafeFileHandle
#End Region

    Public LPTPORT As String
    ''' <summary>
    ''' hPort is an Integer, the same type CreateFile returns and CloseHandle accepts. hPortP is an
    ''' IntPtr, the type the SafeFileHandle constructor takes.
    ''' </summary>
    Public hPort As Integer
    Public hPortP As IntPtr

    'declaracion de funciones del API de W32
    Declare Function CreateFile Lib "kernel32" Alias "CreateFileA" _
    (ByVal lpFileName As String, ByVal dwDesiredAccess As Integer, _
    ByVal dwShareMode As Integer, ByRef lpSecurityAttributes As SECURITY_ATTRIBUTES, _
    ByVal dwCreationDisposition As Integer, ByVal dwFlagsAndAttributes As Integer, _
    ByVal hTemplateFile As Integer) As Integer

    ''' <summary>
    ''' CloseHandle returns nonzero on success and 0 on failure. Because the declaration above
    ''' aliases CreateFileA, lpFileName is marshalled as an ANSI string.
    ''' </summary>
    Declare Function CloseHandle Lib "kernel32" (ByVal hObject As Integer) As Integer

#End Region

    ''' <summary>
    ''' This flag starts as False and is Public, so other code can read the result after it is set.
    ''' </summary>
    Public existia_art_en_lineas As Boolean

#Region "Trabajando con las ventas"

    ''' <summary>
    ''' This Public Integer starts at 0 until code assigns it.
    ''' </summary>
    Public retval As Integer

    Public AppPath As String

#End Region


#Region "PARA IMPRIMIR"

#Region "facturas papel"

    Private id_fam As String
    Private N_numero_ticket_impr As String
    Private importe_ticket_impr As String
    Private descripcion_ticket_impr As String

#End Region

#Region "imagenes"
    ''' <summary>
    ''' Since the field is typed Object, member calls on it are resolved at run time, which Option
    ''' Strict Off allows.
    ''' </summary>
    Private img As Object
    Private seleccion As String

    ''' <summary>
    ''' The stream starts as Nothing, so code must create it before reading or writing.
    ''' </summary>
    Private ms As IO.MemoryStream
    Private excepcion As Boolean

#End Region

#End Region

    Public ID_Usuario As String
    Public N_usuario As String
    Public N_U_password As String
    ''' <summary>
    ''' activo and encargado are Strings rather than Booleans, so any test on them is a text
    ''' comparison.
    ''' </summary>
    Public activo As String
    Public encargado As String

    Public gestion As String
    Public nombre_imagen As String

End Class

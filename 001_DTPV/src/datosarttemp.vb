' Designer-generated partial form class that declares the controls of an article data screen: code
' and description text boxes, picture boxes, eight numbered pairs of ingredient combo box and
' quantity text box, option check boxes and a grid. Only the constructor runs code here. It first
' builds the controls through InitializeComponent, which lives in the other part of the partial
' class. It then passes the form to Form1.llenar_listas_art, so the list controls already exist
' when that method fills them.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class datosarttemp
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets other classes in the project reach these controls directly, and lets
    ''' Handles clauses in this class attach to their events.
    ''' </summary>
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Ncod As System.Windows.Forms.TextBox
    Friend WithEvents desc As System.Windows.Forms.TextBox
    Friend WithEvents cod As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents descripcion_alta As System.Windows.Forms.TextBox
    Friend WithEvents imagen_Calidad As System.Windows.Forms.PictureBox
    Friend WithEvents rut_img_calidad As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label295 As System.Windows.Forms.Label
    ''' <summary>
    ''' The ingredient rows are numbered 2 to 9 and declared from 9 down. Each ingre_N combo box
    ''' pairs with the cant_ingre_N text box of the same number, so code that walks the rows by
    ''' number must keep that pairing.
    ''' </summary>
    Friend WithEvents cant_ingre_9 As System.Windows.Forms.TextBox
    Friend WithEvents ingre_9 As System.Windows.Forms.ComboBox
    Friend WithEvents Label296 As System.Windows.Forms.Label
    Friend WithEvents cant_ingre_8 As System.Windows.Forms.TextBox
    Friend WithEvents ingre_8 As System.Windows.Forms.ComboBox
    Friend WithEvents Label297 As System.Windows.Forms.Label
    Friend WithEvents cant_ingre_7 As System.Windows.Forms.TextBox
    Friend WithEvents ingre_7 As System.Windows.Forms.ComboBox
    Friend WithEvents Label298 As System.Windows.Forms.Label
    Friend WithEvents cant_ingre_6 As System.Windows.Forms.TextBox
    Friend WithEvents ingre_6 As System.Windows.Forms.ComboBox
    Friend WithEvents Label299 As System.Windows.Forms.Label
    Friend WithEvents cant_ingre_5 As System.Windows.Forms.TextBox
    Friend WithEvents ingre_5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label300 As System.Windows.Forms.Label
    Friend WithEvents cant_ingre_4 As System.Windows.Forms.TextBox
    Friend WithEvents ingre_4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label301 As System.Windows.Forms.Label
    Friend WithEvents cant_ingre_3 As System.Windows.Forms.TextBox
    Friend WithEvents ingre_3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label302 As System.Windows.Forms.Label
    Friend WithEvents cant_ingre_2 As System.Windows.Forms.TextBox
    Friend WithEvents ingre_2 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox16 As System.Windows.Forms.CheckBox
    Friend WithEvents iva As System.Windows.Forms.ComboBox
    Friend WithEvents min_gratu As System.Windows.Forms.TextBox
    Friend WithEvents min_min As System.Windows.Forms.TextBox
    Friend WithEvents tari_minutos As System.Windows.Forms.CheckBox
    Friend WithEvents pb_imp_vari As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents DR As System.Windows.Forms.ComboBox
    Friend WithEvents MR As System.Windows.Forms.TextBox
    Friend WithEvents cant_promo3x2 As System.Windows.Forms.TextBox
    Friend WithEvents promo3x2 As System.Windows.Forms.CheckBox
    Friend WithEvents lote As System.Windows.Forms.CheckBox
    Friend WithEvents pirotecnia As System.Windows.Forms.CheckBox
    Friend WithEvents DataGrid4 As System.Windows.Forms.DataGridView

    ''' <summary>
    ''' With this attribute, the debugger steps over this constructor by default.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
        ' The sales screen selects the article's families, ingredients and combined ingredients
        ' by position in these lists (tpv.cargar_Datos_art), so they are filled once here.
        Form1.llenar_listas_art(Me)
    End Sub
End Class

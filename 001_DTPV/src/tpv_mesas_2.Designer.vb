<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tpv_mesas_2
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents com_def As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents N_comensales As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents Button36 As System.Windows.Forms.Button
    Friend WithEvents Button38 As System.Windows.Forms.Button
    Friend WithEvents Button39 As System.Windows.Forms.Button
    Friend WithEvents Button41 As System.Windows.Forms.Button
    Friend WithEvents Button42 As System.Windows.Forms.Button
    Friend WithEvents Button43 As System.Windows.Forms.Button
    Friend WithEvents Button44 As System.Windows.Forms.Button
    Friend WithEvents mesa As System.Windows.Forms.Label
    Friend WithEvents comedor As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents imp_pu9 As System.Windows.Forms.Label
    Friend WithEvents imp_pu7 As System.Windows.Forms.Label
    Friend WithEvents imp_pu8 As System.Windows.Forms.Label
    Friend WithEvents imp_pu6 As System.Windows.Forms.Label
    Friend WithEvents imp_pu5 As System.Windows.Forms.Label
    Friend WithEvents imp_pu4 As System.Windows.Forms.Label
    Friend WithEvents imp_pu3 As System.Windows.Forms.Label
    Friend WithEvents imp_pu2 As System.Windows.Forms.Label
    Friend WithEvents imp_pu1 As System.Windows.Forms.Label
    Friend WithEvents idfam9 As System.Windows.Forms.Label
    Friend WithEvents idfam7 As System.Windows.Forms.Label
    Friend WithEvents idfam8 As System.Windows.Forms.Label
    Friend WithEvents idfam6 As System.Windows.Forms.Label
    Friend WithEvents idfam5 As System.Windows.Forms.Label
    Friend WithEvents idfam4 As System.Windows.Forms.Label
    Friend WithEvents idfam3 As System.Windows.Forms.Label
    Friend WithEvents idfam2 As System.Windows.Forms.Label
    Friend WithEvents idfam1 As System.Windows.Forms.Label
    Friend WithEvents fam9 As System.Windows.Forms.Button
    Friend WithEvents fam8 As System.Windows.Forms.Button
    Friend WithEvents fam7 As System.Windows.Forms.Button
    Friend WithEvents fam6 As System.Windows.Forms.Button
    Friend WithEvents fam5 As System.Windows.Forms.Button
    Friend WithEvents fam4 As System.Windows.Forms.Button
    Friend WithEvents fam3 As System.Windows.Forms.Button
    Friend WithEvents fam2 As System.Windows.Forms.Button
    Friend WithEvents fam1 As System.Windows.Forms.Button
    Friend WithEvents idart39 As System.Windows.Forms.Label
    Friend WithEvents idart38 As System.Windows.Forms.Label
    Friend WithEvents idart37 As System.Windows.Forms.Label
    Friend WithEvents idart36 As System.Windows.Forms.Label
    Friend WithEvents idart35 As System.Windows.Forms.Label
    Friend WithEvents idart34 As System.Windows.Forms.Label
    Friend WithEvents idart33 As System.Windows.Forms.Label
    Friend WithEvents idart32 As System.Windows.Forms.Label
    Friend WithEvents idart31 As System.Windows.Forms.Label
    Friend WithEvents idart30 As System.Windows.Forms.Label
    Friend WithEvents idart29 As System.Windows.Forms.Label
    Friend WithEvents idart28 As System.Windows.Forms.Label
    Friend WithEvents idart27 As System.Windows.Forms.Label
    Friend WithEvents idart26 As System.Windows.Forms.Label
    Friend WithEvents idart25 As System.Windows.Forms.Label
    Friend WithEvents idart24 As System.Windows.Forms.Label
    Friend WithEvents idart23 As System.Windows.Forms.Label
    Friend WithEvents idart22 As System.Windows.Forms.Label
    Friend WithEvents idart21 As System.Windows.Forms.Label
    Friend WithEvents idart20 As System.Windows.Forms.Label
    Friend WithEvents idart19 As System.Windows.Forms.Label
    Friend WithEvents idart18 As System.Windows.Forms.Label
    Friend WithEvents idart17 As System.Windows.Forms.Label
    Friend WithEvents idart16 As System.Windows.Forms.Label
    Friend WithEvents idart15 As System.Windows.Forms.Label
    Friend WithEvents idart14 As System.Windows.Forms.Label
    Friend WithEvents idart13 As System.Windows.Forms.Label
    Friend WithEvents idart12 As System.Windows.Forms.Label
    Friend WithEvents idart11 As System.Windows.Forms.Label
    Friend WithEvents idart10 As System.Windows.Forms.Label
    Friend WithEvents idart9 As System.Windows.Forms.Label
    Friend WithEvents idart8 As System.Windows.Forms.Label
    Friend WithEvents idart7 As System.Windows.Forms.Label
    Friend WithEvents idart6 As System.Windows.Forms.Label
    Friend WithEvents idart5 As System.Windows.Forms.Label
    Friend WithEvents idart4 As System.Windows.Forms.Label
    Friend WithEvents idart3 As System.Windows.Forms.Label
    Friend WithEvents idart2 As System.Windows.Forms.Label
    Friend WithEvents idart1 As System.Windows.Forms.Label
    Friend WithEvents art39 As System.Windows.Forms.Button
    Friend WithEvents art29 As System.Windows.Forms.Button
    Friend WithEvents art19 As System.Windows.Forms.Button
    Friend WithEvents art38 As System.Windows.Forms.Button
    Friend WithEvents art37 As System.Windows.Forms.Button
    Friend WithEvents art36 As System.Windows.Forms.Button
    Friend WithEvents art35 As System.Windows.Forms.Button
    Friend WithEvents art34 As System.Windows.Forms.Button
    Friend WithEvents art33 As System.Windows.Forms.Button
    Friend WithEvents art32 As System.Windows.Forms.Button
    Friend WithEvents art31 As System.Windows.Forms.Button
    Friend WithEvents art30 As System.Windows.Forms.Button
    Friend WithEvents art28 As System.Windows.Forms.Button
    Friend WithEvents art27 As System.Windows.Forms.Button
    Friend WithEvents art26 As System.Windows.Forms.Button
    Friend WithEvents art25 As System.Windows.Forms.Button
    Friend WithEvents art24 As System.Windows.Forms.Button
    Friend WithEvents art23 As System.Windows.Forms.Button
    Friend WithEvents art22 As System.Windows.Forms.Button
    Friend WithEvents art21 As System.Windows.Forms.Button
    Friend WithEvents art20 As System.Windows.Forms.Button
    Friend WithEvents art18 As System.Windows.Forms.Button
    Friend WithEvents art17 As System.Windows.Forms.Button
    Friend WithEvents art16 As System.Windows.Forms.Button
    Friend WithEvents art15 As System.Windows.Forms.Button
    Friend WithEvents art14 As System.Windows.Forms.Button
    Friend WithEvents art13 As System.Windows.Forms.Button
    Friend WithEvents art12 As System.Windows.Forms.Button
    Friend WithEvents art11 As System.Windows.Forms.Button
    Friend WithEvents art10 As System.Windows.Forms.Button
    Friend WithEvents art9 As System.Windows.Forms.Button
    Friend WithEvents art8 As System.Windows.Forms.Button
    Friend WithEvents art7 As System.Windows.Forms.Button
    Friend WithEvents art6 As System.Windows.Forms.Button
    Friend WithEvents art5 As System.Windows.Forms.Button
    Friend WithEvents art4 As System.Windows.Forms.Button
    Friend WithEvents art3 As System.Windows.Forms.Button
    Friend WithEvents art2 As System.Windows.Forms.Button
    Friend WithEvents art1 As System.Windows.Forms.Button
End Class

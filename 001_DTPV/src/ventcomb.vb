' A Windows Forms window that declares its text boxes, buttons, labels and picture box as fields
' the class's event handlers can reach. The constructor builds the controls, and Dispose tears
' them down when the form is released. Because every control field is declared WithEvents, Handles
' clauses on those fields stay bound even if a field is reassigned. Dispose first frees the
' components container when called with disposing set, then always hands off to the base Form, so
' both kinds of cleanup happen in that order.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ventcomb
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run here before any other code touches the control fields, since
    ''' they stay Nothing until it assigns them.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form invalida a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Form release its window handle and child controls even
        ' if disposing the container throws.
        Try
            ' The container can be Nothing when the form holds no components that need one. When
            ' disposing is False the call comes from finalization, and managed objects must not be
            ' touched then.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call must run on both the disposing and the finalizer paths.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The seventeen numbered text boxes run from ingpos17 down to ingpos1, with no gaps in the
    ''' numbering.
    ''' </summary>
    Friend WithEvents ingpos17 As System.Windows.Forms.TextBox
    Friend WithEvents ingpos16 As System.Windows.Forms.TextBox
    Friend WithEvents ingpos15 As System.Windows.Forms.TextBox
    Friend WithEvents ingpos14 As System.Windows.Forms.TextBox
    Friend WithEvents ingpos13 As System.Windows.Forms.TextBox
    Friend WithEvents ingpos12 As System.Windows.Forms.TextBox
    Friend WithEvents ingpos11 As System.Windows.Forms.TextBox
    Friend WithEvents ingpos10 As System.Windows.Forms.TextBox
    Friend WithEvents ingpos9 As System.Windows.Forms.TextBox
    Friend WithEvents ingpos8 As System.Windows.Forms.TextBox
    Friend WithEvents ingpos7 As System.Windows.Forms.TextBox
    Friend WithEvents ingpos6 As System.Windows.Forms.TextBox
    Friend WithEvents ingpos5 As System.Windows.Forms.TextBox
    Friend WithEvents ingpos4 As System.Windows.Forms.TextBox
    Friend WithEvents ingpos3 As System.Windows.Forms.TextBox
    Friend WithEvents ingpos2 As System.Windows.Forms.TextBox
    Friend WithEvents ingpos1 As System.Windows.Forms.TextBox
    Friend WithEvents idart As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    ''' <summary>
    ''' The buttons are art1 to art17 plus art30, art31 and art34, twenty in all, and Button1 is
    ''' separate.
    ''' </summary>
    Friend WithEvents art34 As System.Windows.Forms.Button
    Friend WithEvents art17 As System.Windows.Forms.Button
    Friend WithEvents art16 As System.Windows.Forms.Button
    Friend WithEvents art31 As System.Windows.Forms.Button
    Friend WithEvents art30 As System.Windows.Forms.Button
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
    ''' <summary>
    ''' The labels are idart1 to idart17 plus idart30 and idart31, nineteen in all, so no label
    ''' matches button art34.
    ''' </summary>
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
    Friend WithEvents idart31 As System.Windows.Forms.Label
    Friend WithEvents idart30 As System.Windows.Forms.Label

    ''' <summary>
    ''' Dim at class level makes this field Private, and it holds Nothing until some code assigns
    ''' it.
    ''' </summary>
    Dim cantidad As String
End Class

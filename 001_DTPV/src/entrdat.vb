''' <summary>
''' The on-screen data-entry keypad. entdatos(box, form, mode) opens it modally over form with the
''' prompt the caller put in Label1; Aceptar (or Enter, as a card reader sends it) writes what was
''' typed into box, Cancelar leaves box as it was. Mode 0 edits the box's text with the whole
''' keyboard (digits only while modo_numeros is on); modes 1 (seller), 2 (client card) and 3
''' (loyalty card) ask for a card or number: they start empty and take digits only.
''' Callers hide it by setting Opacity to 0; each entdatos shows it again.
''' </summary>
Public Class entrdat
    Public modo_numeros As Boolean = False
    Dim solo_digitos As Boolean

    Public Sub New()
        InitializeComponent()
        For Each tecla As Char In "1234567890QWERTYUIOPASDFGHJKLÑZXCVBNM,.-@_ "
            Dim b As New Button With {.Text = tecla, .Size = New Size(52, 52), .Font = New Font("Microsoft Sans Serif", 14.0!)}
            If tecla = " " Then b.Width = 160
            AddHandler b.Click, AddressOf tecla_Click
            teclado.Controls.Add(b)
        Next
    End Sub

    Public Sub entdatos(ByVal caja As Control, ByVal formulario As Form, ByVal modo As Integer)
        solo_digitos = modo_numeros Or modo <> 0
        For Each b As Control In teclado.Controls
            b.Visible = Not solo_digitos Or IsNumeric(b.Text)
        Next
        If modo = 0 Then TextBox1.Text = caja.Text Else TextBox1.Text = ""
        Me.Opacity = 1
        If Me.ShowDialog(formulario) = DialogResult.OK Then caja.Text = TextBox1.Text
    End Sub

    Private Sub tecla_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        TextBox1.SelectedText = CType(sender, Button).Text
        TextBox1.Focus()
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If solo_digitos And e.KeyChar <> vbCr Then
            If SoloNumeros(Asc(e.KeyChar)) = 0 Then e.Handled = True
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        TextBox1.Text = ""
        TextBox1.Focus()
    End Sub
End Class

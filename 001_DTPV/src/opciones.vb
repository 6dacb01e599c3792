''' <summary>
''' The options window. Other screens read its controls: txt_ticket (text before the ticket
''' number), n_copias (ticket copies), pde / pdea (first digit of the special family / article
''' barcodes), TA1 to TA8 (ticket footer lines), CheckBox28 / t_ocultar_Asis (hide the attendance
''' screen after so many seconds) and CheckBox30 (print a ticket for each attendance). The
''' values are loaded when the window is made, so they are there before it is ever shown, and
''' Guardar keeps them: in My.Settings where the program has a setting for them, the attendance
''' ones in the configuracion table.
''' </summary>
Public Class opciones

    Public Sub New()
        InitializeComponent()
        cargar()
    End Sub

    Private Function pies() As TextBox()
        Return {TA1, TA2, TA3, TA4, TA5, TA6, TA7, TA8}
    End Function

    Sub cargar()
        With My.Settings
            txt_ticket.Text = .texto_ticket
            n_copias.Text = If(.n_copias = "", "1", .n_copias)
            pde.Text = .dig_c_b_esp
            pdea.Text = .dig_c_b_esp_Art
            Dim t As String() = {.tp1, .tp2, .tp3, .tp4, .tp5, .tp6, .tp7, .tp8}
            For i As Integer = 0 To 7
                pies()(i).Text = t(i)
            Next
        End With
        CheckBox28.Checked = leer_configuracion("ocultar_asis.op", "0") = "1"
        t_ocultar_Asis.Text = leer_configuracion("t_ocultar_asis.op", "10")
        CheckBox30.Checked = leer_configuracion("impr_asis.op", "0") = "1"
    End Sub

    ''' <summary>
    ''' A value of the configuracion table, or porDefecto when it is not there or the database
    ''' can't be reached yet.
    ''' </summary>
    Private Function leer_configuracion(ByVal id As String, ByVal porDefecto As String) As String
        Try
            Dim v As Object = Form1.valor_sql("SELECT valor FROM configuracion WHERE id = @id", "@id", id)
            If v IsNot Nothing Then Return v.ToString
        Catch
        End Try
        Return porDefecto
    End Function

    Private Sub opciones_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then cargar()
    End Sub

    Private Sub n_copias_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles n_copias.KeyPress, t_ocultar_Asis.KeyPress
        If SoloNumeros(Asc(e.KeyChar)) = 0 Then e.Handled = True
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        With My.Settings
            .texto_ticket = txt_ticket.Text
            .n_copias = n_copias.Text
            .dig_c_b_esp = pde.Text
            .dig_c_b_esp_Art = pdea.Text
            .tp1 = TA1.Text : .tp2 = TA2.Text : .tp3 = TA3.Text : .tp4 = TA4.Text
            .tp5 = TA5.Text : .tp6 = TA6.Text : .tp7 = TA7.Text : .tp8 = TA8.Text
            .Save()
        End With
        Form1.insertar_Configuracion("ocultar_asis.op", If(CheckBox28.Checked, "1", "0"), True)
        Form1.insertar_Configuracion("t_ocultar_asis.op", t_ocultar_Asis.Text, True)
        Form1.insertar_Configuracion("impr_asis.op", If(CheckBox30.Checked, "1", "0"), True)
        Me.Hide()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub
End Class

''' <summary>
''' Lists point-of-sale terminals in DataGrid4 and lets the user pick one, add one or edit one. A
''' single click stores the row's code and description in a_modificar and desc_a_modificar for the
''' Modify actions. A double-click hands the code back through respuesta, but only after
''' reclamado_por has been set to a form other than this one. The Add actions have Form1 fill its
''' lists and supply the next code before alta_tpvs opens, and the Modify actions pass the stored
''' code to MOD_TPV.
''' </summary>
Public Class tpvs
    ''' <summary>
    ''' Starting as this form means no other form is waiting for a pick, so the double-click
    ''' handlers do nothing until another form is assigned here.
    ''' </summary>
    Public reclamado_por As Form = Me
    ''' <summary>
    ''' Holds the double-clicked code, trimmed and left-padded with zeros to at least four
    ''' characters, so 7 becomes "0007" and 12345 stays as it is.
    ''' </summary>
    Public respuesta As String
    ''' <summary>
    ''' An empty value means no row has been clicked, and both Modify handlers then refuse to open
    ''' MOD_TPV. Nothing here clears it again.
    ''' </summary>
    Public a_modificar As String = ""
    Public desc_a_modificar As String

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Call Form1.llenarlocales()
        Call Form1.llenarfamtpv()
        ' The code box is filled from Form1.ulttpv after the two fill calls have run.
        alta_tpvs.codseccion.Text = Form1.ulttpv
        ' With any licence other than Professional or Demo, the dialog shows a warning and
        ' disables es_Serv_bolsa. Nothing here sets these back.
        If Not (My.Settings.Tipo_licencia = "Professional" Or My.Settings.Tipo_licencia = "Demo") Then
            alta_tpvs.aviso_version.Visible = True
            alta_tpvs.es_Serv_bolsa.Enabled = False
        End If
        alta_tpvs.ShowDialog()
    End Sub

    Private Sub depsec_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles depsec.SelectedIndexChanged
        Call Form1.showgrid3()
    End Sub

    Private Sub DataGrid4_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellClick
        If e.RowIndex >= 0 Then
            ' A row with a blank code cell is ignored, and the previous selection stays in place.
            If DataGrid4.Rows(e.RowIndex).Cells(0).Value.ToString = "" Then Exit Sub
            Dim o As Object
            o = DataGrid4.Rows(e.RowIndex).Cells(0).Value
            ' Str puts a leading space before a positive number, so the Trim that follows is
            ' needed.
            a_modificar = Str(o)
            a_modificar = a_modificar.Trim
            desc_a_modificar = DataGrid4.Rows(e.RowIndex).Cells(1).Value
            desc_a_modificar = desc_a_modificar.Trim
        End If
    End Sub

    ''' <summary>
    ''' Repeats CellClick so that clicking a cell's content also updates the selection.
    ''' </summary>
    Private Sub DataGrid4_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellContentClick
        If e.RowIndex >= 0 Then
            If DataGrid4.Rows(e.RowIndex).Cells(0).Value.ToString = "" Then Exit Sub
            Dim o As Object
            o = DataGrid4.Rows(e.RowIndex).Cells(0).Value
            a_modificar = Str(o)
            a_modificar = a_modificar.Trim
            desc_a_modificar = DataGrid4.Rows(e.RowIndex).Cells(1).Value
            desc_a_modificar = desc_a_modificar.Trim

        End If
    End Sub

    Private Sub DataGrid4_CellContentDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellContentDoubleClick
        If e.RowIndex >= 0 Then
            If DataGrid4.Rows(e.RowIndex).Cells(0).Value.ToString = "" Then Exit Sub
            Dim o As Object
            o = DataGrid4.Rows(e.RowIndex).Cells(0).Value

            ' If no other form has claimed the pick, the double-click is ignored.
            If reclamado_por Is Me Then
                Exit Sub
            End If
            respuesta = Str(o)
            respuesta = respuesta.Trim
            While Len(respuesta) < 4
                respuesta = "0" & respuesta
            End While
            ' Setting this back disarms later double-clicks. Hiding instead of closing lets the
            ' claiming form still read respuesta.
            reclamado_por = Me
            Me.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Repeats the content double-click handler so that a double-click anywhere in the cell behaves
    ''' the same way.
    ''' </summary>
    Private Sub DataGrid4_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellDoubleClick
        If e.RowIndex >= 0 Then
            If DataGrid4.Rows(e.RowIndex).Cells(0).Value.ToString = "" Then Exit Sub
            Dim o As Object
            o = DataGrid4.Rows(e.RowIndex).Cells(0).Value

            If reclamado_por Is Me Then
                Exit Sub
            End If
            respuesta = Str(o)
            respuesta = respuesta.Trim
            While Len(respuesta) < 4
                respuesta = "0" & respuesta
            End While
            reclamado_por = Me
            Me.Hide()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If a_modificar = "" Then
            ' Chooses the message by idioma: "2" gives French, "3" gives English, and "1" or any
            ' other value gives Spanish.
            Select Case My.Settings.idioma
                Case Is = "1"
                    MsgBox("Seleccione TPV a Modificar")

                Case Is = "2"
                    MsgBox("Select POS au changement")

                Case Is = "3"
                    MsgBox("Select POS to Change")

                Case Else
                    MsgBox("Seleccione TPV a Modificar")
            End Select
            Exit Sub
        End If

        If Not (My.Settings.Tipo_licencia = "Professional" Or My.Settings.Tipo_licencia = "Demo") Then
            MOD_TPV.aviso_version.Visible = True
            MOD_TPV.es_serv_bolsa.Enabled = False
        End If
        MOD_TPV.cod_tpv.Text = a_modificar
        ' The timer is enabled before the modal ShowDialog call, so it is already running while
        ' the dialog is open.
        MOD_TPV.Timer1.Enabled = True
        MOD_TPV.ShowDialog()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Hiding keeps the form instance, so a_modificar and the other fields survive until the
        ' form is shown again.
        Me.Hide()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

    End Sub

    Private Sub MenuStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles MenuStrip1.ItemClicked

    End Sub

    ''' <summary>
    ''' Menu version of Button1: it runs the same fill calls and licence check before opening
    ''' alta_tpvs.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Call Form1.llenarlocales()
        Call Form1.llenarfamtpv()
        alta_tpvs.codseccion.Text = Form1.ulttpv
        If Not (My.Settings.Tipo_licencia = "Professional" Or My.Settings.Tipo_licencia = "Demo") Then
            alta_tpvs.aviso_version.Visible = True
            alta_tpvs.es_Serv_bolsa.Enabled = False
        End If
        alta_tpvs.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' Menu version of Button2, with the same empty-selection message and licence rule before
        ' MOD_TPV opens.
        If a_modificar = "" Then
            Select Case My.Settings.idioma
                Case Is = "1"
                    MsgBox("Seleccione TPV a Modificar")

                Case Is = "2"
                    MsgBox("Select POS au changement")

                Case Is = "3"
                    MsgBox("Select POS to Change")

                Case Else
                    MsgBox("Seleccione TPV a Modificar")
            End Select
            Exit Sub
        End If

        If Not (My.Settings.Tipo_licencia = "Professional" Or My.Settings.Tipo_licencia = "Demo") Then
            MOD_TPV.aviso_version.Visible = True
            MOD_TPV.es_serv_bolsa.Enabled = False
        End If
        MOD_TPV.cod_tpv.Text = a_modificar
        MOD_TPV.Timer1.Enabled = True
        MOD_TPV.ShowDialog()
    End Sub
End Class

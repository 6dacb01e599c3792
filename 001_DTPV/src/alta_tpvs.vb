''' <summary>
''' Collects a new TPV's store, description, tariff, family and text, checks them in guarsec_Click
''' and hands them to Form1 to save. The store list only accepts picks from the list, and each pick
''' refreshes Form1's grid through showgrid3. On a valid save, Form1.nuevatpv runs first, then
''' crear_tabla_tarifas builds a tariff table named from codseccion; after that the fields are
''' cleared, the form is hidden and codseccion is refilled from Form1.ulttpv. The form is hidden
''' rather than closed, so the same instance and its control values are reused when it is shown
''' again.
''' </summary>
Public Class alta_tpvs

    Private Sub depsec_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles depsec.KeyPress
        ' Typed keys are replaced, so the store can only be picked from the list.
        e.KeyChar = ""
    End Sub

    Private Sub depsec_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles depsec.SelectedIndexChanged
        ' Every change of store, including the reset to index 0, reloads Form1's grid.
        Form1.showgrid3()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Checks run in order and only the first failing one shows its message. Messages follow
    ''' My.Settings.idioma: "1" Spanish, "2" French, "3" English, anything else Spanish.
    ''' </summary>
    Private Sub guarsec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles guarsec.Click


        ' Index 0 counts as no store chosen, so the first list entry can never be saved as the
        ' store.
        If depsec.SelectedIndex = 0 Then
            Select Case My.Settings.idioma
                Case Is = "1"
                    MsgBox("Seleccione Local, por favor")
                Case Is = "2"
                    MsgBox("Sélectionnez Local, s'il vous plaît")
                Case Is = "3"
                    MsgBox("Select Local, please")
                Case Else
                    MsgBox("Seleccione Local, por favor")
            End Select


        ElseIf descseccion.Text = "" Then

            Select Case My.Settings.idioma
                Case Is = "1"
                    MsgBox("Introduzca Descripccion de la TPV, por favor")
                Case Is = "2"
                    MsgBox("Entrez Description complète du POS, s'il vous plaît")
                Case Is = "3"
                    MsgBox("Enter Full Description of the POS, please")
                Case Else
                    MsgBox("Introduzca Descripccion de la TPV, por favor")
            End Select


        ElseIf ComboBox1.SelectedIndex <= 0 Then

            Select Case My.Settings.idioma
                Case Is = "1"
                    MsgBox("Seleccione tarifa, por favor")
                Case Is = "2"
                    MsgBox("Sélectionnez tarif, s'il vous plaît")
                Case Is = "3"
                    MsgBox("Select Price, please")
                Case Else
                    MsgBox("Seleccione tarifa, por favor")
            End Select


        ElseIf ComboBox2.SelectedIndex <= 0 Then

            Select Case My.Settings.idioma
                Case Is = "1"
                    MsgBox("Seleccione Familia, por favor")
                Case Is = "2"
                    MsgBox("Sélectionnez la famille, s'il vous plaît")
                Case Is = "3"
                    MsgBox("Select Family, please")
                Case Else
                    MsgBox("Seleccione Familia, por favor")
            End Select

        ElseIf TextBox1.Text = "" Then

            Select Case My.Settings.idioma
                Case Is = "1"
                    MsgBox("Introduzca Descripccion de la TPV, por favor")
                Case Is = "2"
                    MsgBox("Entrez Description complète du POS, s'il vous plaît")
                Case Is = "3"
                    MsgBox("Enter Full Description of the POS, please")
                Case Else
                    MsgBox("Introduzca Descripccion de la TPV, por favor")
            End Select

        Else
            ' An empty eur_punt is set to "0" before either save call runs.
            If eur_punt.Text = "" Then
                eur_punt.Text = "0"
            End If
            ' Label10 stays visible during the save calls and is hidden again once the grid has
            ' been refreshed.
            Label10.Visible = True
            ' Keeps the family item's text before its first space, e.g. "12 Bebidas" gives "12".
            ' With no space, cod_familia is never assigned and is passed as Nothing.
            Dim le As Integer = Len(ComboBox2.SelectedItem.ToString)
            Dim cod_familia As String
            Dim caracter As String
            Dim n As Integer

            For n = 1 To le

                caracter = Mid(ComboBox2.SelectedItem.ToString, n, 1)

                If caracter = " " Then
                    cod_familia = Mid(ComboBox2.SelectedItem.ToString, 1, n - 1)
                    Exit For
                End If
            Next

            ' nuevatpv runs before the tariff table is created. Its table name is built from
            ' codseccion, so a code of "5" gives "T_Tarifas_5".
            Form1.nuevatpv()
            ' codseccion must still hold the new code here, because it is cleared on the next
            ' line.
            Form1.crear_tabla_tarifas("T_Tarifas_" & codseccion.Text, ComboBox1.SelectedIndex, cod_familia, TextBox1.Text)
            codseccion.Text = ""
            descseccion.Text = ""
            Select Case My.Settings.idioma
                Case Is = "1"
                    MsgBox("Datos Guardados")
                Case Is = "2"
                    MsgBox("Données sauvegardées")
                Case Is = "3"
                    MsgBox("Data Saved")
                Case Else
                    MsgBox("Datos Guardados")
            End Select
            ' Hiding rather than closing keeps this instance alive. The cleared and refilled
            ' fields are what the user sees the next time the form is shown.
            Me.Hide()
            Form1.showgrid3()
            Label10.Visible = False
            ' codseccion is refilled from Form1.ulttpv after the grid refresh, ready for the next
            ' entry.
            codseccion.Text = Form1.ulttpv()

        End If
    End Sub


    ''' <summary>
    ''' Hides the form without saving. Values already typed stay in the controls.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub
    Private Sub alta_tpvs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles es_Serv_bolsa.CheckedChanged

    End Sub
End Class

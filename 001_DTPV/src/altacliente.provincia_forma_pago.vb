' Handles the province and payment-method fields on this form, plus a help button, a customer-type
' button and some input checks. Each field pair is a four-character code box and a combo box. A
' full code typed in the box has its leading zeros stripped and is sent to Form1 for lookup.
' Picking a combo entry other than the localized placeholder asks Form1 to look it up by name, and
' picking the placeholder writes the sentinel "0000" into the code box. The search buttons open
' Provincias or FORMAS_DE_PAGO modally and copy their respuesta back into the code box, which
' raises that box's TextChanged handler. All visible text is chosen from My.Settings.idioma: "1"
' is Spanish, "2" French and "3" English, and any other value falls back to Spanish.
Partial Public Class altacliente
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every edit of the province code but acts only on exactly four characters other than
    ''' "0000". Partial input and the sentinel written by the combo and dialog handlers therefore
    ''' cause no lookup.
    ''' </summary>
    Private Sub cod_prov_TextChanged(sender As System.Object, e As System.EventArgs) Handles cod_prov.TextChanged

        Dim cadena As String
        Dim idioma As String

        ' VB's And evaluates both sides here, which is harmless because neither comparison has
        ' side effects.
        If Len(cod_prov.Text) = 4 And cod_prov.Text <> "0000" Then

            cadena = cod_prov.Text

            ' Strips up to three leading zeros, one level at a time. "0042" becomes "042", then
            ' "42", and stops because "4" is not a zero. "0005" ends as "5". "1234" takes the
            ' empty Else branch and is passed unchanged. Mid works on characters, so a code such
            ' as "A012" is also passed as typed.
            If Mid(cadena, 1, 1) = "0" Then
                cadena = Mid(cadena, 2, 3)


                If Mid(cadena, 1, 1) = "0" Then
                    cadena = Mid(cadena, 2, 2)

                    If Mid(cadena, 1, 1) = "0" Then
                        cadena = Mid(cadena, 2, 1)

                        ' A zero still left after three strips would mean an all-zero code. In
                        ' that case a message in the configured language is shown, and Exit Sub
                        ' returns before any lookup.
                        If Mid(cadena, 1, 1) = "0" Then

                            idioma = My.Settings.idioma
                            If idioma = "1" Then
                                MsgBox("Introduzca un codigo de provincia valido")
                            ElseIf idioma = "2" Then
                                MsgBox("Entrez un code de province valide")
                            ElseIf idioma = "3" Then
                                MsgBox("Enter a valid province code")
                            Else
                                MsgBox("Introduzca un codigo de provincia valido")
                            End If
                            Exit Sub
                        End If
                    End If
                End If

            Else

            End If

            ' The unpadded code goes to Form1.busqu_prov_alta_Clie, whether or not it had leading
            ' zeros.
            Form1.busqu_prov_alta_Clie(cadena)
        End If
    End Sub

    ''' <summary>
    ''' Replaces every typed character with the null character, so the province can't be typed into
    ''' the combo; its text changes only by picking a list item.
    ''' </summary>
    Private Sub prov_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles prov.KeyPress
        e.KeyChar = Nothing
    End Sub

    ''' <summary>
    ''' Looks up the province by its displayed name unless the localized placeholder is selected.
    ''' The empty Catch discards any exception from the lookup, so no error reaches the user.
    ''' </summary>
    Private Sub prov_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles prov.SelectedIndexChanged

        Try

            Dim idioma As String
            idioma = My.Settings.idioma
            If idioma = "1" Then

                ' The comparison must use the placeholder string of the active language. Selecting
                ' the placeholder writes "0000", which cod_prov_TextChanged deliberately ignores,
                ' so no lookup loops back.
                If prov.Text <> "Seleccione Provincia" Then
                    Form1.busqu_prov_clie_nombre(prov.Text)
                Else
                    cod_prov.Text = "0000"
                End If

            ElseIf idioma = "2" Then


                If prov.Text <> "Sélectionnez Région" Then
                    Form1.busqu_prov_clie_nombre(prov.Text)
                Else
                    cod_prov.Text = "0000"
                End If

            ElseIf idioma = "3" Then


                If prov.Text <> "Select Province" Then
                    Form1.busqu_prov_clie_nombre(prov.Text)
                Else
                    cod_prov.Text = "0000"
                End If
            Else
                If prov.Text <> "Seleccione Provincia" Then
                    Form1.busqu_prov_clie_nombre(prov.Text)
                Else
                    cod_prov.Text = "0000"
                End If
            End If

        Catch : End Try

    End Sub

    ''' <summary>
    ''' Opens the province picker modally and takes its answer as the new province code.
    ''' </summary>
    Private Sub BUS_PRO_Click(sender As System.Object, e As System.EventArgs) Handles BUS_PRO.Click
        ' Records this form as the caller in Provincias.reclamado_por before the dialog opens.
        Provincias.reclamado_por = Me

        ' Copies the current country code into the dialog before it is shown.
        Provincias.cod_pais.Text = cod_pais.Text

        ' Resetting respuesta first means that closing the dialog without a choice yields "0000",
        ' which the code box ignores, instead of the answer from an earlier use.
        Provincias.respuesta = "0000"

        ' ShowDialog blocks until Provincias closes, so the next line reads its final respuesta.
        Provincias.ShowDialog()

        ' Assigning the code raises cod_prov_TextChanged, which performs the lookup. For example,
        ' a respuesta of "0012" reaches Form1 as "12".
        cod_prov.Text = Provincias.respuesta

    End Sub

    Private Sub PictureBox11_Click_1(sender As System.Object, e As System.EventArgs)
        entrdat.entdatos(F_NACIMIENTO, Me, 0)
    End Sub

    Private Sub Label23_Click(sender As System.Object, e As System.EventArgs) Handles Label23.Click

    End Sub

    Private Sub F_NACIMIENTO_MaskInputRejected(sender As System.Object, e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles F_NACIMIENTO.MaskInputRejected

    End Sub

    ''' <summary>
    ''' Payment-method counterpart of BUS_PRO_Click, with the same caller, reset and read-back
    ''' order.
    ''' </summary>
    Private Sub Button7_Click(sender As System.Object, e As System.EventArgs) Handles Button7.Click

        FORMAS_DE_PAGO.reclamado_por = Me

        ' Form1.llenar_formas_depago_formas_de_pago is called and returns before respuesta is
        ' reset and the dialog opens.
        Form1.llenar_formas_depago_formas_de_pago()
        FORMAS_DE_PAGO.respuesta = "0000"

        FORMAS_DE_PAGO.ShowDialog()

        ' Writing the answer raises the cod_fp TextChanged handler, so a chosen code is looked up
        ' at once.
        cod_fp.Text = FORMAS_DE_PAGO.respuesta

    End Sub

    ''' <summary>
    ''' Handles cod_fp despite its name and mirrors cod_prov_TextChanged for payment-method codes.
    ''' Unlike the province handler, any text that is not a four-character code other than "0000"
    ''' resets f_pago to its localized placeholder.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As System.Object, e As System.EventArgs) Handles cod_fp.TextChanged
        Dim cadena As String
        Dim respuesta As String
        Dim idioma As String

        If Len(cod_fp.Text) = 4 And cod_fp.Text <> "0000" Then
            cadena = cod_fp.Text
            ' Same zero stripping as the province code. "0007" goes "007", "07", "7", and "7" is
            ' looked up; "2500" is passed unchanged.
            If Mid(cadena, 1, 1) = "0" Then
                cadena = Mid(cadena, 2, 3)
                If Mid(cadena, 1, 1) = "0" Then
                    cadena = Mid(cadena, 2, 2)
                    If Mid(cadena, 1, 1) = "0" Then
                        cadena = Mid(cadena, 2, 1)
                        If Mid(cadena, 1, 1) = "0" Then

                            ' Here respuesta holds the language setting, not a dialog answer.
                            respuesta = My.Settings.idioma
                            If respuesta = "1" Then
                                MsgBox("Introduzca un codigo de Forma de Pago valida")
                            ElseIf respuesta = "2" Then
                                MsgBox("Entrez un code valide forme de paiement")
                            ElseIf respuesta = "3" Then
                                MsgBox("Enter a code valid form of payment")
                            Else
                                MsgBox("Introduzca un codigo de Forma de Pago valida")
                            End If
                            Exit Sub
                        End If
                    End If
                End If
            Else
            End If

            ' The stripped code goes to Form1.busqu_forma_pago_alta_Clie.
            Form1.busqu_forma_pago_alta_Clie(cadena)
        Else
            ' Reached for "0000", for empty text and for codes shorter or longer than four
            ' characters. For example, typing "12" puts the placeholder back in f_pago.
            idioma = My.Settings.idioma
            If idioma = "1" Then
                f_pago.Text = "Seleccione Forma de Pago"
            ElseIf idioma = "2" Then
                f_pago.Text = "Sélectionnez Paiement"

            ElseIf idioma = "3" Then
                f_pago.Text = "Select Payment"


            Else
                f_pago.Text = "Seleccione Forma de Pago"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Payment-method counterpart of prov_SelectedIndexChanged: looks up by name unless the
    ''' localized placeholder is chosen. The empty Catch swallows any exception.
    ''' </summary>
    Private Sub f_pago_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles f_pago.SelectedIndexChanged

        Try

            Dim idioma As String
            idioma = My.Settings.idioma
            If idioma = "1" Then

                ' Choosing the placeholder writes "0000" to cod_fp. That handler then restores the
                ' placeholder text instead of looking anything up.
                If f_pago.Text <> "Seleccione Forma de Pago" Then
                    Form1.busqu_forma_pago_clie_nombre(f_pago.Text)
                Else
                    cod_fp.Text = "0000"
                End If

            ElseIf idioma = "2" Then


                If f_pago.Text <> "Sélectionnez Paiement" Then
                    Form1.busqu_forma_pago_clie_nombre(f_pago.Text)
                Else
                    cod_fp.Text = "0000"
                End If

            ElseIf idioma = "3" Then


                If f_pago.Text <> "Select Payment" Then
                    Form1.busqu_forma_pago_clie_nombre(f_pago.Text)
                Else
                    cod_fp.Text = "0000"
                End If
            Else
                If f_pago.Text <> "Seleccione Forma de Pago" Then
                    Form1.busqu_forma_pago_clie_nombre(f_pago.Text)
                Else
                    cod_fp.Text = "0000"
                End If
            End If

        Catch : End Try

    End Sub


    ''' <summary>
    ''' Fills the Ayuda dialog's topic and explanation labels in the configured language, then shows
    ''' it. Unknown language values get the Spanish text.
    ''' </summary>
    Private Sub Button19_Click(sender As System.Object, e As System.EventArgs) Handles Button19.Click

        Dim idioma As String
        idioma = My.Settings.idioma
        If idioma = "1" Then

            Ayuda.tema.Text = "¿ Como dar de Alta Familias ?"
            Ayuda.explicacion.Text = "El unico campo obligatorio es Descripcion. Y si deseamos que la familia se muestre en la zona de venta tambien 'Pagina' y su  Posicion. Una de las premisas de D-TPV es que tiene cientos de funciones, pero cada cliente usa unicamente las que necesita." & vbCrLf & vbCrLf & "Los campos habituales en esta ventana son: " & vbCrLf & vbCrLf & "Codigo Interno: Es el ID de la familia en la tabla de Familias de la base de datos. Campo no modificable ya que es automatico." & vbCrLf & vbCrLf & "Codigo: No es obligatorio su uso. Se puede utilizar para introducir una refencia de la familia heredada, por ejemplo, de un anterior programa de gestion / venta." & vbCrLf & vbCrLf & "Descripcion: Descripcion de la familia que se muestra en los botones de venta y siempre que se haga referencia a la misma." & vbCrLf & vbCrLf & "Pagina / Posicion: La zona de venta tiene nueve botones ( posiciones ) por pagina. Mediante el boton ‘Seleccionar Posicion’ puedes elegir con un clic donde quieres que se muestre la familia." & vbCrLf & vbCrLf & "Seleccionar Imagen: Opcionalmente tambien se puede introducir una imagen al boton de la familia. Haciendo clic en ‘Seleccionar Imagen’ aparecera un explorador que le permitirá buscar la imagen, D-TPV se encargará de reducirla al  tamaño del boton. " & vbCrLf & vbCrLf & "Codigo de Barras Especial: Cuando se usan basculas de pesaje que cobran por familia en vez de por articulo, como por  ejemplo pequeños supermercados ( pesaje de fruteria ó charcuteria ) estas emiten un ticket con un codigo de barras. Siendo estos seis digitos el codigo que identificará a la familia y los ultimos seis el importe de esa venta." & vbCrLf & vbCrLf & "Grupos de Familia: para consultar este apartado visitar la pagina 4 del manual o la ayuda de su ventana." & vbCrLf & vbCrLf & "Cobro unico: Esta funcion solo se usa en el caso de que queramos que al hacer clic en la zona de venta sobre la familia ya se cargue sobre el ticket un importe, pudiendo posteriormente seleccionar articulos dentro de esa familia con importe cero. Esto se usa por ejemplo en los ‘Menus de dia’ donde al clicar sobre el boton de la familia ‘Menu del dia’ se añade automaticamente al ticket el precio del menu, por ejemplo 10 €, permiitendo añadir los platos que selecciono el cliente  si se desea es decir, un primero, segundo y postre. Siriviendo tambien como anotacion para la cocina." & vbCrLf & vbCrLf & "Mostrar en Carta Virtual: D-TPV dispone de Opcion de carta virtual para Tablets PC de 10,1 pulgadas. sirviendo de esta manera como una carta virtual donde el cliente puede realizar el pedido de lo que desea consumir, visualizando las familias y articulos que el usuario dedida mostrar."


        ElseIf idioma = "2" Then

            Ayuda.tema.Text = "Comment créer de nouvelles familles?"
            Ayuda.explicacion.Text = "Le seul champ obligatoire est descriptif. Et si nous voulons que la famille est montrée dans la vente aussi 'Page' et position. Une prémisse de D-POS, c'est qu'il a des centaines de fonctions, mais chaque client utilise uniquement ce dont vous avez besoin. " & vbCrLf & vbCrLf & "Les domaines typiques de cette fenêtre sont:" & vbCrLf & vbCrLf & "Code interne: C'est l'ID de la famille dans la base de données de table pour les familles Campo immuable parce qu'elle est automatique." & vbCrLf & vbCrLf & "Code: Pas nécessaire. Utilisé, il peut être utilisé pour introduire une famille refencia hérité, par exemple, à partir d'une gestion / vente du programme précédent." & vbCrLf & vbCrLf & ". Description: Description de la famille indiquées sur les boutons à la vente et à chaque fois il est fait référence à elle" & vbCrLf & vbCrLf & "page / Position:. L'espace de vente a neuf boutons (positions) par page moyen de la touche 'Select Position', vous pouvez choisir d'un clic où vous souhaitez afficher la famille." & vbCrLf & vbCrLf & "Select Image:. Option, vous pouvez également insérer une image pour le bouton de la famille cliquant sur 'Select Image' apparaît un navigateur qui vous permet de rechercher l'image, D-POS est responsable de la réduction de la taille du bouton . " & vbCrLf & vbCrLf & " code à barres spécial: Lors de l'utilisation des balances cette charge par la famille plutôt que par article, comme les petits supermarchés (pesant fruteria ou charcuterie) sont émis un billet avec un code à barres . Comme ces code à six chiffres qui identifie la famille et les six derniers le montant de cette vente " & vbCrLf & vbCrLf & "Les Groupes Familiaux: Pour consulter cette section voir page 4 du manuel ou à l'aide de sa fenêtre." & vbCrLf & vbCrLf & "Collection uniquement: Cette fonction n'est utilisée que dans le cas où vous souhaitez que cliquant dans la vente de la famille et de la charge de billets des frais, et peut alors sélectionner des éléments au sein de cette famille montant égal à zéro. Ceci est utilisé par exemple dans le «Menus Day» où il faut cliquer sur le bouton de la famille 'Menu del dia'est automatiquement ajouté au prix du billet du menu, par exemple 10 €, permiitendo ajouter plats sélectionnés le client si désiré soit un premier, un deuxième et un dessert. servir tous aussi annotation pour la cuisine " & vbCrLf & vbCrLf & "Afficher dans la Charte virtuelle:. D-TPV a l'option de carte virtuelle pour 10.1 pouces Tablet PC servant ainsi une carte virtuelle où les clients peuvent commander ce que vous voulez consommer, les familles et les articles présentant l'utilisateur dedida Show »."

        ElseIf idioma = "3" Then

            Ayuda.tema.Text = "How to create new families?"
            Ayuda.explicacion.Text = "The only required field is Description. And if we want the family is shown in the sale also 'Page' and Position. A premise of D-POS is that it has hundreds of functions, but each client uses only what you need. " & vbCrLf & vbCrLf & "Typical fields in this window are:" & vbCrLf & vbCrLf & "Internal Code: This is the ID of the family in the Families table database. Campo unchangeable because it is automatic." & vbCrLf & vbCrLf & "Code: Not required use. It can be used to introduce a family refencia inherited, for example, from a previous program management / sale." & vbCrLf & vbCrLf & "Description: Description of the family shown on sale buttons and whenever reference is made to it." & vbCrLf & vbCrLf & "Page / Position: The sales area has nine buttons (positions) per page. Means of the button 'Select Position' you can choose with a click where you want to display the family." & vbCrLf & vbCrLf & "Select Image: Optionally you can also insert an image to the button of the family. Clicking 'Select Image' appear a browser that allows you to search the image, D-POS is responsible for reducing the size of the button . " & vbCrLf & vbCrLf & " Special Barcode: When using weighing scales that charge per family rather than per item, such as small supermarkets (weighing fruteria or charcuterie) are issued a ticket with a bar code . As these six digit code that identifies the family and the last six the amount of that sale. " & vbCrLf & vbCrLf & "Family Groups: to consult this section see page 4 of the manual or the help of his window." & vbCrLf & vbCrLf & "Collection only: This function is only used in case you want that clicking in the sale of the family and on the ticket charge a fee, and can then select items within that family zero amount. This is used for example in the 'Menus Day' where to click on the button of the family 'Menu del dia' is automatically added to the ticket price of the menu, eg 10 €, permiitendo add selected dishes the customer if desired ie a first, second and dessert. serving all also as annotation for the kitchen. " & vbCrLf & vbCrLf & "Show in Virtual Charter: D-TPV has virtual carte Option for 10.1 inch Tablet PC. Thus serving as a virtual card where customers can order what you want to consume, families and articles displaying the user dedida show. "


        Else
            Ayuda.tema.Text = "¿ Como dar de Alta Familias ?"
            Ayuda.explicacion.Text = "El unico campo obligatorio es Descripcion. Y si deseamos que la familia se muestre en la zona de venta tambien 'Pagina' y su  Posicion. Una de las premisas de D-TPV es que tiene cientos de funciones, pero cada cliente usa unicamente las que necesita." & vbCrLf & vbCrLf & "Los campos habituales en esta ventana son: " & vbCrLf & vbCrLf & "Codigo Interno: Es el ID de la familia en la tabla de Familias de la base de datos. Campo no modificable ya que es automatico." & vbCrLf & vbCrLf & "Codigo: No es obligatorio su uso. Se puede utilizar para introducir una refencia de la familia heredada, por ejemplo, de un anterior programa de gestion / venta." & vbCrLf & vbCrLf & "Descripcion: Descripcion de la familia que se muestra en los botones de venta y siempre que se haga referencia a la misma." & vbCrLf & vbCrLf & "Pagina / Posicion: La zona de venta tiene nueve botones ( posiciones ) por pagina. Mediante el boton ‘Seleccionar Posicion’ puedes elegir con un clic donde quieres que se muestre la familia." & vbCrLf & vbCrLf & "Seleccionar Imagen: Opcionalmente tambien se puede introducir una imagen al boton de la familia. Haciendo clic en ‘Seleccionar Imagen’ aparecera un explorador que le permitirá buscar la imagen, D-TPV se encargará de reducirla al  tamaño del boton. " & vbCrLf & vbCrLf & "Codigo de Barras Especial: Cuando se usan basculas de pesaje que cobran por familia en vez de por articulo, como por  ejemplo pequeños supermercados ( pesaje de fruteria ó charcuteria ) estas emiten un ticket con un codigo de barras. Siendo estos seis digitos el codigo que identificará a la familia y los ultimos seis el importe de esa venta." & vbCrLf & vbCrLf & "Grupos de Familia: para consultar este apartado visitar la pagina 4 del manual o la ayuda de su ventana." & vbCrLf & vbCrLf & "Cobro unico: Esta funcion solo se usa en el caso de que queramos que al hacer clic en la zona de venta sobre la familia ya se cargue sobre el ticket un importe, pudiendo posteriormente seleccionar articulos dentro de esa familia con importe cero. Esto se usa por ejemplo en los ‘Menus de dia’ donde al clicar sobre el boton de la familia ‘Menu del dia’ se añade automaticamente al ticket el precio del menu, por ejemplo 10 €, permiitendo añadir los platos que selecciono el cliente  si se desea es decir, un primero, segundo y postre. Siriviendo tambien como anotacion para la cocina." & vbCrLf & vbCrLf & "Mostrar en Carta Virtual: D-TPV dispone de Opcion de carta virtual para Tablets PC de 10,1 pulgadas. sirviendo de esta manera como una carta virtual donde el cliente puede realizar el pedido de lo que desea consumir, visualizando las familias y articulos que el usuario dedida mostrar."
        End If
        ' Ayuda is shown modally, so this handler returns only after the help window is closed.
        Ayuda.ShowDialog()

    End Sub

    ''' <summary>
    ''' Filters keystrokes in saldo_regalo through SoloNumeros, which is given the key's character
    ''' code.
    ''' </summary>
    Private Sub saldo_regalo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles saldo_regalo.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = SoloNumeros(KeyAscii)

        ' A result of 0 from SoloNumeros marks the key as handled, so that character never reaches
        ' the box. Any other result lets the original key through unchanged, because KeyChar
        ' itself is not reassigned.
        If KeyAscii = 0 Then
            e.Handled = True

        End If

    End Sub

    ''' <summary>
    ''' Prepares and opens the tipcli dialog.
    ''' </summary>
    Private Sub Button8_Click(sender As System.Object, e As System.EventArgs) Handles Button8.Click

        ' Form1.llenartipocli runs first. Then the value returned by Form1.ulttipcli is placed in
        ' tipcli.cod before the dialog is shown modally.
        Form1.llenartipocli()
        tipcli.cod.Text = Form1.ulttipcli()
        tipcli.ShowDialog()

    End Sub

    ''' <summary>
    ''' Colors the name box LightCoral while it is empty and white as soon as it has any text,
    ''' including spaces.
    ''' </summary>
    Private Sub nombrealta_TextChanged(sender As System.Object, e As System.EventArgs) Handles nombrealta.TextChanged
        If nombrealta.Text = "" Then
            nombrealta.BackColor = Color.LightCoral
        Else
            nombrealta.BackColor = Color.White
        End If

    End Sub

    ''' <summary>
    ''' Same empty-field highlighting as nombrealta, applied to ntarjeta.
    ''' </summary>
    Private Sub ntarjeta_TextChanged(sender As System.Object, e As System.EventArgs) Handles ntarjeta.TextChanged
        If ntarjeta.Text = "" Then
            ntarjeta.BackColor = Color.LightCoral
        Else
            ntarjeta.BackColor = Color.White
        End If

    End Sub
End Class

' Configures a form that hides two of its tab pages on load and filters keystrokes in the text
' boxes ps1 to ps8 and pc1 to pc7. Each KeyPress handler turns the typed character into its
' character code and passes it to SoloNumeros. When SoloNumeros returns 0, the handler cancels the
' keystroke. The handlers keep no shared state, so they work independently of each other and of
' the order in which the boxes are used.
Partial Public Class mod_Art_cod_bar
    Inherits System.Windows.Forms.Form

    Private Sub mod_Art_cod_bar_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Setting Parent to Nothing removes each page from its TabControl's pages, so its tab is
        ' no longer shown, but the page and its controls remain as fields of the form. To show a
        ' page again, its Parent must be set back to the TabControl.
        TabPage3.Parent = Nothing
        TabPage4.Parent = Nothing
    End Sub

    Private Sub ps1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ps1.KeyPress
        ' Asc yields the character code of the typed key. For example, typing '5' gives 53 and
        ' typing 'a' gives 97. SoloNumeros takes this number, not the character itself.
        Dim KeyAscii As Int16 = Asc(e.KeyChar)
        ' Only a return of 0 counts as a rejection. Any other value lets the key through
        ' unchanged, because the returned code is never written back into e.KeyChar.
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            ' Marking the event handled stops the TextBox from inserting the character, so the
            ' box's Text stays as it was for that keystroke.
            e.Handled = True
        End If
    End Sub

    Private Sub ps1_TextChanged(sender As System.Object, e As System.EventArgs) Handles ps1.TextChanged

    End Sub

    ''' <summary>
    ''' The pc1 box gets the same SoloNumeros filter as ps1.
    ''' </summary>
    Private Sub pc1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles pc1.KeyPress
        Dim KeyAscii As Int16 = Asc(e.KeyChar)
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub pc1_TextChanged(sender As System.Object, e As System.EventArgs) Handles pc1.TextChanged

    End Sub

    ''' <summary>
    ''' The Handles clause ties this handler to ps2, whatever the method name says, and it applies
    ''' the same filter as ps1.
    ''' </summary>
    Private Sub TextBox2_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ps2.KeyPress
        Dim KeyAscii As Int16 = Asc(e.KeyChar)
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox2_TextChanged(sender As System.Object, e As System.EventArgs) Handles ps2.TextChanged

    End Sub

    ''' <summary>
    ''' Although named TextBox1, this handler is attached to pc2 and rejects a key whenever
    ''' SoloNumeros returns 0.
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles pc2.KeyPress
        Dim KeyAscii As Int16 = Asc(e.KeyChar)
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox1_TextChanged(sender As System.Object, e As System.EventArgs) Handles pc2.TextChanged

    End Sub

    ''' <summary>
    ''' This handler is bound to ps3 through its Handles clause and uses the shared filter pattern.
    ''' </summary>
    Private Sub TextBox4_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ps3.KeyPress
        Dim KeyAscii As Int16 = Asc(e.KeyChar)
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox4_TextChanged(sender As System.Object, e As System.EventArgs) Handles ps3.TextChanged

    End Sub

    ''' <summary>
    ''' Here the filter is applied to pc3.
    ''' </summary>
    Private Sub TextBox3_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles pc3.KeyPress
        Dim KeyAscii As Int16 = Asc(e.KeyChar)
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox3_TextChanged(sender As System.Object, e As System.EventArgs) Handles pc3.TextChanged

    End Sub

    ''' <summary>
    ''' The ps4 box has the same filter, so to change which keys a box accepts, change SoloNumeros
    ''' or this handler, not the TextChanged stub below.
    ''' </summary>
    Private Sub TextBox6_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ps4.KeyPress
        Dim KeyAscii As Int16 = Asc(e.KeyChar)
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox6_TextChanged(sender As System.Object, e As System.EventArgs) Handles ps4.TextChanged

    End Sub

    ''' <summary>
    ''' This handler filters pc4 the same way.
    ''' </summary>
    Private Sub TextBox5_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles pc4.KeyPress
        Dim KeyAscii As Int16 = Asc(e.KeyChar)
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox5_TextChanged(sender As System.Object, e As System.EventArgs) Handles pc4.TextChanged

    End Sub

    ''' <summary>
    ''' The ps5 box is filtered here. The TextBox numbers in the method names do not follow the
    ''' ps/pc numbering.
    ''' </summary>
    Private Sub TextBox8_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ps5.KeyPress
        Dim KeyAscii As Int16 = Asc(e.KeyChar)
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox8_TextChanged(sender As System.Object, e As System.EventArgs) Handles ps5.TextChanged

    End Sub

    ''' <summary>
    ''' This handler filters pc5.
    ''' </summary>
    Private Sub TextBox7_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles pc5.KeyPress
        Dim KeyAscii As Int16 = Asc(e.KeyChar)
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox7_TextChanged(sender As System.Object, e As System.EventArgs) Handles pc5.TextChanged

    End Sub

    ''' <summary>
    ''' The ps6 box is filtered here.
    ''' </summary>
    Private Sub TextBox10_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ps6.KeyPress
        Dim KeyAscii As Int16 = Asc(e.KeyChar)
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox10_TextChanged(sender As System.Object, e As System.EventArgs) Handles ps6.TextChanged

    End Sub

    ''' <summary>
    ''' This handler filters pc6.
    ''' </summary>
    Private Sub TextBox9_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles pc6.KeyPress
        Dim KeyAscii As Int16 = Asc(e.KeyChar)
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox9_TextChanged(sender As System.Object, e As System.EventArgs) Handles pc6.TextChanged

    End Sub

    ''' <summary>
    ''' The ps7 box is filtered here.
    ''' </summary>
    Private Sub TextBox12_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ps7.KeyPress
        Dim KeyAscii As Int16 = Asc(e.KeyChar)
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox12_TextChanged(sender As System.Object, e As System.EventArgs) Handles ps7.TextChanged

    End Sub

    ''' <summary>
    ''' This handler filters pc7.
    ''' </summary>
    Private Sub TextBox11_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles pc7.KeyPress
        Dim KeyAscii As Int16 = Asc(e.KeyChar)
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox11_TextChanged(sender As System.Object, e As System.EventArgs) Handles pc7.TextChanged

    End Sub

    ''' <summary>
    ''' The ps8 box is filtered here. Because each box has its own copy of these lines, changing the
    ''' filtering rule means editing every handler or routing them all through one method.
    ''' </summary>
    Private Sub TextBox14_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ps8.KeyPress
        Dim KeyAscii As Int16 = Asc(e.KeyChar)
        KeyAscii = SoloNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox14_TextChanged(sender As System.Object, e As System.EventArgs) Handles ps8.TextChanged

    End Sub
End Class

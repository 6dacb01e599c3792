' Lets controls on the form be dragged with the mouse and have their sizing frame toggled.
' Control_MouseDown stores the grab point in the shared DX and DY fields, and Control_MouseMove
' reads them on each left-button move, so a drag depends on MouseDown running first. CambiarEstilo
' flips the thick-frame window style through Win32 calls.
Imports MySql.Data.MySqlClient
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System
Imports System.Net.Mail
Imports System.Windows
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.Web.Mail.SmtpMail
Imports System.Web.Mail.MailMessage
Imports System.Web.Mail.MailAttachment
Imports System.Web.Mail.MailEncoding
Imports System.Threading.Thread
Imports System.Array

Partial Public Class dise_tarj
    Inherits System.Windows.Forms.Form



    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)


    End Sub

    Private Sub Panel1_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub dise_tarj_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AsignarEventos(Me)
        cargar_fuentes()


    End Sub

    Private Sub Control_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        ' This is the cursor offset inside the control, so dragging keeps that point under the
        ' pointer instead of snapping the corner to it.
        DX = e.X
        DY = e.Y
        DirectCast(sender, System.Windows.Forms.Control).BringToFront()

    End Sub


    Private Sub CambiarEstilo(ByVal aControl As System.Windows.Forms.Control)

        Dim Estilo As Integer

        Try

            Estilo = GetWindowLong(aControl.Handle.ToInt32, GWL_STYLE)
            If (Estilo And WS_THICKFRAME) = WS_THICKFRAME Then

                ' Xor clears the bit only because the check above found it set.
                Estilo = Estilo Xor WS_THICKFRAME

            Else

                Estilo = Estilo Or WS_THICKFRAME

            End If

            SetWindowLong(aControl.Handle.ToInt32, GWL_STYLE, Estilo)
            ' Redraws the frame for the new style while keeping position, size and z-order; any
            ' failure is ignored.
            SetWindowPos(aControl.Handle.ToInt32, Me.Handle.ToInt32, 0, 0, 0, 0, SWP_DRAWFRAME Or SWP_NOMOVE Or SWP_NOSIZE Or SWP_NOZORDER)


        Catch

            'nada

        End Try

    End Sub

    Private Sub Control_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)


        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ' If the control was grabbed at X=10 and the cursor is now at X=25 in control
            ' coordinates, Left grows by 15.
            DirectCast(sender, System.Windows.Forms.Control).Left = e.X + DirectCast(sender, System.Windows.Forms.Control).Left - DX
            DirectCast(sender, System.Windows.Forms.Control).Top = e.Y + DirectCast(sender, System.Windows.Forms.Control).Top - DY
        End If

    End Sub

End Class

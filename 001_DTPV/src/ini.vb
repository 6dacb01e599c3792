Public Class ini
    Public Const ancho As Integer = 1024
    Public Const alto As Integer = 768

    Private Sub ini_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If My.Settings.No_modificar_Resolucion Then
        Else
        End If
        Me.Hide()

        ' An exception from Form1.iniciar_todo is shown and the application closes.
        Try
            Form1.iniciar_todo()
        Catch ex As Exception
            MsgBox(ex.ToString(), MsgBoxStyle.Critical, "Error al iniciar la aplicación")
            Application.Exit()
        End Try


    End Sub

    Sub cam_resolucion()

    End Sub


    Friend Function PrevInstance() As Boolean
        'Checks if there are any other processes of the same Name running. Returns true if any other process was found.
        If UBound(Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName)) > 0 Then
            MsgBox("Ya Esta en ejecución", MsgBoxStyle.Information Or MsgBoxStyle.DefaultButton3, "La Aplicación ya se esta ejecutando")
            Me.Close()

            Return True
        Else
            Return False
        End If
    End Function

    Private Sub Label1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub
End Class

Public Class ini
    Public Const ancho As Integer = 1024
    Public Const alto As Integer = 768

    Private Sub ini_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If My.Settings.No_modificar_Resolucion Then
        Else
        End If
        Me.Hide()

        ' Exceptions from Form1.iniciar_todo stop here, so Load always completes.
        Try
            Form1.iniciar_todo()
        Catch ex As Exception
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

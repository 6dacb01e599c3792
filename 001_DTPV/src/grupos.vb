''' <summary>
''' A Windows Forms window for adding and editing rows of the MySQL `grupo` table. New groups are
''' entered in descdepartamento and created through Form1.nuevogrupo. Existing groups are edited in
''' coddepartamenton and descdepartamenton and saved through Form1.guardarmod_grupo. The edit boxes
''' are filled when a row of DataGrid2 is clicked or double-clicked. Four grid handlers repeat the
''' same load routine, each closing, reopening and finally closing the connection shared through
''' Form1.dbCon.
''' </summary>
Public Class grupos

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' An empty description stops the call before Form1 is reached. The message language comes
        ' from My.Settings.idioma: "1" Spanish, "2" French, "3" English, and any other value falls
        ' back to Spanish.
        If descdepartamento.Text = "" Then
            Select Case My.Settings.idioma
                Case "1" : MsgBox("Introduzca Descripcion del Grupo, por favor")
                Case "2" : MsgBox("Entrez la description du groupe, s'il vous plaît")
                Case "3" : MsgBox("Enter Group description, please")
                Case Else : MsgBox("Introduzca Descripcion del Grupo, por favor")
            End Select
            Exit Sub
        End If

        ' The description is cleared only after nuevogrupo returns, leaving the box empty for the
        ' next entry.
        Form1.nuevogrupo()
        descdepartamento.Text = ""

    End Sub



    Private Sub DataGrid2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid2.CellClick
        ' Clicking the column header raises this event with RowIndex -1, so the handler leaves
        ' before indexing Rows(-1).
        If e.RowIndex < 0 Then Exit Sub
        Dim elID As Object

        ' Column 0 of the grid is taken as the group's ID, which is used to look the row up again
        ' in the database.
        elID = DataGrid2.Rows(e.RowIndex).Cells(0).Value

        Dim proceso As Boolean = True

        ' CODIGO PARA conectarme con MySQL

        If Not Form1.dbCon Is Nothing Then
            ' The shared connection is closed before it is opened, so Open starts from a closed
            ' state whether or not an earlier handler left it open.
            Form1.dbCon.Close()
        End If




        Try
            Form1.dbCon.Open()
        Catch myerror As MySql.Data.MySqlClient.MySqlException
            MsgBox(myerror.Message)
            proceso = False
        End Try
        ' Only a MySqlException from Open is handled here; in that case the message is shown and
        ' no query is run.
        If Not proceso Then Exit Sub

        Dim datosGRUPOSt As New MySql.Data.MySqlClient.MySqlCommand()

        datosGRUPOSt.Connection = Form1.dbCon

        datosGRUPOSt.CommandText = "SELECT * FROM `grupo` WHERE `ID`=@id;"
        ' Str turns a numeric ID into text with a leading space for non-negative values, so an ID
        ' of 5 is sent as " 5".
        datosGRUPOSt.Parameters.AddWithValue("@id", Str(elID))
        datosGRUPOSt.CommandType = CommandType.Text


        Try

            Dim lector2 As IDataReader = datosGRUPOSt.ExecuteReader


            ' If no row matches, the edit boxes keep their old contents and guardep is not
            ' enabled. If several rows match, the last one read wins.
            While lector2.Read

                Try
                    ' The reader values are assigned straight to Text through implicit conversion.
                    ' A value that cannot convert lands in the inner Catch, which closes both the
                    ' reader and the connection before leaving.
                    coddepartamenton.Text = lector2("ID")
                    descdepartamenton.Text = lector2("descripcion")

                    ' The save button is enabled only once a group has been loaded, so
                    ' guardep_Click always follows a successful load.
                    guardep.Enabled = True

                Catch myerror As Exception
                    MessageBox.Show(myerror.Message)
                    lector2.Close()
                    Form1.dbCon.Close()
                    Exit Sub
                End Try


            End While

        Catch myerror As Exception
            MessageBox.Show(myerror.Message)
        End Try


        ' Each handler ends with the shared connection closed, the state the next handler expects
        ' before reopening it.
        Form1.dbCon.Close()
    End Sub

    ''' <summary>
    ''' A click on cell content raises both CellClick and this event, so the same load runs twice;
    ''' the second pass writes the same values.
    ''' </summary>
    Private Sub DataGrid2_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid2.CellContentClick
        If e.RowIndex < 0 Then Exit Sub
        Dim elID As Object

        elID = DataGrid2.Rows(e.RowIndex).Cells(0).Value

        Dim proceso As Boolean = True

        ' CODIGO PARA conectarme con MySQL

        If Not Form1.dbCon Is Nothing Then
            Form1.dbCon.Close()
        End If




        Try
            Form1.dbCon.Open()
        Catch myerror As MySql.Data.MySqlClient.MySqlException
            MsgBox(myerror.Message)
            proceso = False
        End Try
        If Not proceso Then Exit Sub

        Dim datosGRUPOSt As New MySql.Data.MySqlClient.MySqlCommand()

        datosGRUPOSt.Connection = Form1.dbCon

        datosGRUPOSt.CommandText = "SELECT * FROM `grupo` WHERE `ID`=@id;"
        datosGRUPOSt.Parameters.AddWithValue("@id", Str(elID))
        datosGRUPOSt.CommandType = CommandType.Text


        Try

            Dim lector2 As IDataReader = datosGRUPOSt.ExecuteReader


            While lector2.Read

                Try
                    coddepartamenton.Text = lector2("ID")
                    descdepartamenton.Text = lector2("descripcion")

                    guardep.Enabled = True

                Catch myerror As Exception
                    MessageBox.Show(myerror.Message)
                    lector2.Close()
                    Form1.dbCon.Close()
                    Exit Sub
                End Try


            End While

        Catch myerror As Exception
            MessageBox.Show(myerror.Message)
        End Try


        Form1.dbCon.Close()
    End Sub

    ''' <summary>
    ''' A double-click also raises the single-click events first, so this load repeats what those
    ''' handlers have already done.
    ''' </summary>
    Private Sub DataGrid2_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid2.CellContentDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        Dim elID As Object

        elID = DataGrid2.Rows(e.RowIndex).Cells(0).Value

        Dim proceso As Boolean = True

        ' CODIGO PARA conectarme con MySQL

        If Not Form1.dbCon Is Nothing Then
            Form1.dbCon.Close()
        End If




        Try
            Form1.dbCon.Open()
        Catch myerror As MySql.Data.MySqlClient.MySqlException
            MsgBox(myerror.Message)
            proceso = False
        End Try
        If Not proceso Then Exit Sub

        Dim datosGRUPOSt As New MySql.Data.MySqlClient.MySqlCommand()

        datosGRUPOSt.Connection = Form1.dbCon

        datosGRUPOSt.CommandText = "SELECT * FROM `grupo` WHERE `ID`=@id;"
        datosGRUPOSt.Parameters.AddWithValue("@id", Str(elID))
        datosGRUPOSt.CommandType = CommandType.Text


        Try

            Dim lector2 As IDataReader = datosGRUPOSt.ExecuteReader


            While lector2.Read

                Try
                    coddepartamenton.Text = lector2("ID")
                    descdepartamenton.Text = lector2("descripcion")

                    guardep.Enabled = True

                Catch myerror As Exception
                    MessageBox.Show(myerror.Message)
                    lector2.Close()
                    Form1.dbCon.Close()
                    Exit Sub
                End Try


            End While

        Catch myerror As Exception
            MessageBox.Show(myerror.Message)
        End Try


        Form1.dbCon.Close()
    End Sub

    ''' <summary>
    ''' This handler repeats the same load again for a double-click anywhere in the row's cells.
    ''' </summary>
    Private Sub DataGrid2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid2.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        Dim elID As Object

        elID = DataGrid2.Rows(e.RowIndex).Cells(0).Value

        Dim proceso As Boolean = True

        ' CODIGO PARA conectarme con MySQL

        If Not Form1.dbCon Is Nothing Then
            Form1.dbCon.Close()
        End If




        Try
            Form1.dbCon.Open()
        Catch myerror As MySql.Data.MySqlClient.MySqlException
            MsgBox(myerror.Message)
            proceso = False
        End Try
        If Not proceso Then Exit Sub

        Dim datosGRUPOSt As New MySql.Data.MySqlClient.MySqlCommand()

        datosGRUPOSt.Connection = Form1.dbCon

        datosGRUPOSt.CommandText = "SELECT * FROM `grupo` WHERE `ID`=@id;"
        datosGRUPOSt.Parameters.AddWithValue("@id", Str(elID))
        datosGRUPOSt.CommandType = CommandType.Text


        Try

            Dim lector2 As IDataReader = datosGRUPOSt.ExecuteReader


            While lector2.Read

                Try
                    coddepartamenton.Text = lector2("ID")
                    descdepartamenton.Text = lector2("descripcion")

                    guardep.Enabled = True

                Catch myerror As Exception
                    MessageBox.Show(myerror.Message)
                    lector2.Close()
                    Form1.dbCon.Close()
                    Exit Sub
                End Try


            End While

        Catch myerror As Exception
            MessageBox.Show(myerror.Message)
        End Try


        Form1.dbCon.Close()
    End Sub

    Private Sub guardep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles guardep.Click

        ' The edit description box is checked, not the new-group box descdepartamento. The message
        ' uses the same language choice as Button1_Click.
        If descdepartamenton.Text = "" Then
            Select Case My.Settings.idioma
                Case "1" : MsgBox("Introduzca Descripcion del Grupo, por favor")
                Case "2" : MsgBox("Entrez la description du groupe, s'il vous plaît")
                Case "3" : MsgBox("Enter Group description, please")
                Case Else : MsgBox("Introduzca Descripcion del Grupo, por favor")
            End Select
            Exit Sub
        End If


        ' No values are passed to guardarmod_grupo, and the edit boxes are not cleared afterwards.
        Form1.guardarmod_grupo()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Hiding keeps this form instance and its text box contents, so they reappear when it is
        ' shown again.
        Me.Hide()
    End Sub

    Private Sub grupos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class

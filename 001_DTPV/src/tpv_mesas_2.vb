' Builds a table-selection screen backed by a MySQL database reached through the shared connection
' Form1.dbCon. actualizar_comedores hides all nine dining-room buttons, then reveals and labels
' the ones whose id in the comedores table is 1 to 9. Clicking the first of them passes the id
' stored in idfam1 to actualizar_mesas. CARGAR_dATOS_MESA copies one row of the mesas table into
' the diner-count, dining-room and table labels. Each query method closes the shared connection,
' reopens it for its own query, and closes it again when done.
Imports MySql.Data.MySqlClient
Partial Public Class tpv_mesas_2
    Inherits System.Windows.Forms.Form

    Private Sub tpv_mesas_2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

#Region "Carga_Comedores"
    ''' <summary>
    ''' Clears text, image and visibility on all nine buttons, so a dining room deleted from the
    ''' table since the last load does not stay on screen.
    ''' </summary>
    Public Sub reset_comedores()
        fam1.Text = "" : fam2.Text = "" : fam3.Text = "" : fam4.Text = "" : fam5.Text = "" : fam6.Text = "" : fam7.Text = "" : fam8.Text = "" : fam9.Text = ""
        fam1.Image = Nothing : fam2.Image = Nothing : fam3.Image = Nothing : fam4.Image = Nothing : fam5.Image = Nothing : fam6.Image = Nothing : fam7.Image = Nothing : fam8.Image = Nothing : fam9.Image = Nothing
        fam1.Visible = False : fam2.Visible = False : fam3.Visible = False : fam4.Visible = False : fam5.Visible = False : fam6.Visible = False : fam7.Visible = False : fam8.Visible = False : fam9.Visible = False
    End Sub

    ''' <summary>
    ''' Each row is routed to a button by its id, so a row with id 3 and description "Terraza" sets
    ''' fam3 to show "Terraza" and idfam3 to hold "3". A row with id 10 matches no case and gets no
    ''' button. Two rows sharing an id leave the last one read on the button.
    ''' </summary>
    Public Sub actualizar_comedores()

        reset_comedores()

        Dim todo_correcto As [Boolean] = True
        Dim imageData As Byte()

        ' The connection is closed first because opening a connection that is already open raises
        ' an error.
        If Form1.dbCon IsNot Nothing Then
            Form1.dbCon.Close()
        End If
        ' On a failed open the error is shown and passed to Form1.gestion_de_error, and every
        ' button stays hidden from the reset above.
        Try
            Form1.dbCon.Open()
        Catch myerror As MySqlException
            MsgBox(myerror.Message)
            Form1.gestion_de_error(myerror.Message)
            todo_correcto = False
            Exit Sub
        End Try
        Dim command As New MySqlCommand
        command.Connection = Form1.dbCon
        command.CommandText = ("SELECT * FROM `comedores`;")
        command.CommandType = CommandType.Text
        Dim reader As IDataReader
        reader = command.ExecuteReader()
        Try
        While reader.Read() = True
            Dim id_comedor As String
            ' CStr raises on a null column, and the exception leaves this method after the Finally
            ' block below has run.
            id_comedor = CStr(reader("id"))
            Select Case id_comedor
                Case "1"
                    fam1.Text = CStr(reader("descripcion")) : idfam1.Text = CStr(reader("id")) : fam1.Visible = True
                Case "2"
                    fam2.Text = CStr(reader("descripcion")) : idfam2.Text = CStr(reader("id")) : fam2.Visible = True
                Case "3"
                    fam3.Text = CStr(reader("descripcion")) : idfam3.Text = CStr(reader("id")) : fam3.Visible = True
                Case "4"
                    fam4.Text = CStr(reader("descripcion")) : idfam4.Text = CStr(reader("id")) : fam4.Visible = True
                Case "5"
                    fam5.Text = CStr(reader("descripcion")) : idfam5.Text = CStr(reader("id")) : fam5.Visible = True
                Case "6"
                    fam6.Text = CStr(reader("descripcion")) : idfam6.Text = CStr(reader("id")) : fam6.Visible = True
                Case "7"
                    fam7.Text = CStr(reader("descripcion")) : idfam7.Text = CStr(reader("id")) : fam7.Visible = True
                Case "8"
                    fam8.Text = CStr(reader("descripcion")) : idfam8.Text = CStr(reader("id")) : fam8.Visible = True
                Case "9"
                    fam9.Text = CStr(reader("descripcion")) : idfam9.Text = CStr(reader("id")) : fam9.Visible = True
            End Select


        End While

        Finally
        ' Runs whether the loop ends normally or throws, so the reader and the shared connection
        ' are released for the next query.
        reader.Close()
        reader = Nothing
        Form1.dbCon.Close()
        End Try

    End Sub
#End Region

#Region "Carga_Mesas"

    ''' <summary>
    ''' The id comes from the hidden idfam1 label filled by actualizar_comedores, not from the
    ''' button caption.
    ''' </summary>
    Private Sub fam1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fam1.Click
        actualizar_mesas(idfam1.Text)
    End Sub

    ''' <summary>
    ''' Hides all 39 table buttons and clears their text and images.
    ''' </summary>
    Private Sub reset_mesas()
        art1.Text = "" : art2.Text = "" : art3.Text = "" : art4.Text = "" : art5.Text = "" : art6.Text = "" : art7.Text = "" : art8.Text = "" : art9.Text = "" : art10.Text = "" : art11.Text = "" : art12.Text = "" : art13.Text = "" : art14.Text = "" : art15.Text = "" : art16.Text = "" : art17.Text = "" : art18.Text = ""
        art19.Text = "" : art20.Text = "" : art21.Text = "" : art22.Text = "" : art23.Text = "" : art24.Text = "" : art25.Text = "" : art26.Text = "" : art27.Text = "" : art28.Text = "" : art29.Text = "" : art30.Text = "" : art31.Text = "" : art32.Text = "" : art33.Text = "" : art34.Text = "" : art35.Text = "" : art36.Text = "" : art37.Text = "" : art38.Text = "" : art39.Text = ""
        art1.Image = Nothing : art2.Image = Nothing : art3.Image = Nothing : art4.Image = Nothing : art5.Image = Nothing : art6.Image = Nothing : art7.Image = Nothing : art8.Image = Nothing : art9.Image = Nothing : art10.Image = Nothing : art11.Image = Nothing : art12.Image = Nothing : art13.Image = Nothing : art14.Image = Nothing : art15.Image = Nothing : art16.Image = Nothing : art17.Image = Nothing : art18.Image = Nothing
        art19.Image = Nothing : art20.Image = Nothing : art21.Image = Nothing : art22.Image = Nothing : art23.Image = Nothing : art24.Image = Nothing : art25.Image = Nothing : art26.Image = Nothing : art27.Image = Nothing : art28.Image = Nothing : art29.Image = Nothing : art30.Image = Nothing : art31.Image = Nothing : art32.Image = Nothing : art33.Image = Nothing : art34.Image = Nothing : art35.Image = Nothing : art36.Image = Nothing : art37.Image = Nothing : art38.Image = Nothing : art39.Image = Nothing
        art1.Visible = False : art2.Visible = False : art3.Visible = False : art4.Visible = False : art5.Visible = False : art6.Visible = False : art7.Visible = False : art8.Visible = False : art9.Visible = False : art10.Visible = False : art11.Visible = False : art12.Visible = False : art13.Visible = False : art14.Visible = False : art15.Visible = False : art16.Visible = False : art17.Visible = False : art18.Visible = False
        art19.Visible = False : art20.Visible = False : art21.Visible = False : art22.Visible = False : art23.Visible = False : art24.Visible = False : art25.Visible = False : art26.Visible = False : art27.Visible = False : art28.Visible = False : art29.Visible = False : art30.Visible = False : art31.Visible = False : art32.Visible = False : art33.Visible = False : art34.Visible = False : art35.Visible = False : art36.Visible = False : art37.Visible = False : art38.Visible = False : art39.Visible = False
    End Sub

    ''' <summary>
    ''' Fills N_comensales and com_def with the same diner count, and comedor and mesa with the
    ''' row's dining-room and table numbers. When no row matches, the labels keep whatever they
    ''' showed before. Unlike actualizar_comedores, a failed open is only shown in a message box and
    ''' is not passed to Form1.gestion_de_error.
    ''' </summary>
    Private Sub CARGAR_dATOS_MESA(ByVal ID_MESA As String)

        Dim todo_correcto As [Boolean] = True

        If Form1.dbCon IsNot Nothing Then
            Form1.dbCon.Close()
        End If

        Try
            Form1.dbCon.Open()
        Catch myerror As MySqlException
            MsgBox(myerror.Message)
            todo_correcto = False
            Exit Sub
        End Try

        Dim command As New MySqlCommand
        command.Connection = Form1.dbCon
        command.CommandText = ("SELECT * FROM `mesas` WHERE `ID`=@id_mesa;")
        ' The id is sent as a parameter rather than joined into the SQL text.
        command.Parameters.AddWithValue("@id_mesa", ID_MESA)
        command.CommandType = CommandType.Text

        Dim reader As IDataReader

        Try
            reader = command.ExecuteReader()

            While reader.Read() = True
                Try
                    ' Each column value is converted implicitly to a string, so a null column
                    ' raises here and goes to the inner handler.
                    N_comensales.Text = reader("n_comensales")
                    com_def.Text = reader("n_comensales")
                    comedor.Text = reader("N_comedor")
                    mesa.Text = reader("n_mesa")
                Catch ex As Exception
                    ' The inner handler closes the reader and the connection itself and returns,
                    ' skipping the close at the end of the method.
                    MessageBox.Show([ex].Message)
                    reader.Close()
                    Form1.dbCon.Close()
                    Exit Sub
                End Try
            End While
        Catch myerror As Exception
            ' Errors from running the query, such as a failure in ExecuteReader, are only shown,
            ' and execution continues to the close below.
            MessageBox.Show(myerror.Message)
        End Try

        ' Leaves the shared connection closed for the next method that reopens it.
        Form1.dbCon.Close()
    End Sub

#End Region

End Class

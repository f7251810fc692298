Imports System.Data
Imports System.Data.SqlServerCe

''' <summary>
''' Form that moves field records between the device's two local SQL Server CE databases and a
''' central web server. The upload routines flatten local rows or .ini text into bracket- and
''' brace-delimited strings and POST them. The download in Button4_Click parses one server reply and
''' fills six data tables and three control tables. Every operation reports through the respuesta
''' field, which Timer1 copies into TextBox1 once a second.
''' </summary>
Public Class Transacciones

    ''' <summary>
    ''' Shared by Button2_Click, Button4_Click and Btn_limpiarPDA_Click, each of which rebinds it to
    ''' command. The insert methods declare local adapter, connection and command variables of the
    ''' same names, so they work on their own objects and leave these fields untouched.
    ''' </summary>
    Private adapter As New SqlCeDataAdapter
    ''' <summary>
    ''' One connection object serves both databases: handlers switch it by assigning PDAconnection
    ''' or PDAconnection2 to ConnectionString. ADO.NET allows that only while the connection is
    ''' closed, so every query either pairs Open with Close or leaves opening and closing to
    ''' adapter.Fill.
    ''' </summary>
    Private connection As New SqlCeConnection
    Private command As New SqlCeCommand
    ''' <summary>
    ''' Refilled for every query. Tables.Clear() runs before each Fill, so the result always lands
    ''' in Tables(0) instead of being merged into the table left by the previous query.
    ''' </summary>
    Private dtset As New DataSet
    ''' <summary>
    ''' Row and column indexes of the serialization loops in Button2_Click, kept as fields rather
    ''' than locals.
    ''' </summary>
    Private i, ii As Integer
    ''' <summary>
    ''' Path of the image file that cargarimagen reads. Button5_Click sets it, together with codAni,
    ''' before each call, because cargarimagen takes no arguments.
    ''' </summary>
    Private cadena1 As String = ""
    ''' <summary>
    ''' Base address of the central server; page names such as "csticargar.jsp" are appended to it.
    ''' It is assigned only in Button2_Click, so the other routines that prefix it use whatever
    ''' value that handler last stored.
    ''' </summary>
    Private url As String = ""
    ''' <summary>
    ''' Progress and result text of the last operation. Handlers reset it or append to it, and
    ''' Timer1_Tick copies it into TextBox1.
    ''' </summary>
    Private respuesta As String = ""
    ''' <summary>
    ''' Animal code that cargarimagen sends as the raw query string of the image upload; set by
    ''' Button5_Click.
    ''' </summary>
    Private codAni As String = ""
    Private View1 As DataView
    ''' <summary>
    ''' First local connection string, read from Login when the form is created. It serves the
    ''' transit, agent, personnel, T_VALIDAR_PDA and t_reserva_codigo tables. It is declared without
    ''' a type, so it is an Object holding whatever Login.PDAConeccion held at that moment.
    ''' </summary>
    Private PDAconnection = Login.PDAConeccion
    ''' <summary>
    ''' Second local connection string, used for DEFENSA_TRANSITO_RESPONSABLE,
    ''' VEHICULOS_AGRARIOS_REGISTRO, CENTRO_BENEFICIO_PADRON and FECHA_DESCARGA.
    ''' </summary>
    Private PDAconnection2 = Login.PDAConeccion2

    ''' <summary>
    ''' Uploads every local transit record flagged PDA='1'. Six tables are read in a fixed order;
    ''' each row is flattened to "[v1][v2]..." under a "&lt;tab_...]" header, and the result is
    ''' rewritten to a brace-delimited form. It is then POSTed to csticargar.jsp together with sede,
    ''' the device ID and the reserved code. The server reply, with "|" turned into line breaks,
    ''' becomes respuesta.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        url = Configuration.ConfigurationManager.AppSettings("ServidorCentral")
        connection.ConnectionString = PDAconnection
        command.Connection = connection
        adapter.SelectCommand = command
        Dim fecha As String = System.DateTime.Now.ToString("dd/MM/yy")
        Dim sede As String
        Respuesta = ""
        Dim error1 As Boolean = True
        Dim ini As String = ""
        Dim sms As String = ""
        Dim sms3 As String = ""
        Dim ids As String = ""

        ' The sede code is the first three characters of the sede chosen on the Login form.
        sede = Login.ComboBoxSede.Text.Substring(0, 3)
        If sede.Length <> 3 Then
            sede = "000"
        End If

        ' WaitCursor stays on through the queries and the POST; each exit path below sets the
        ' cursor back to Default.
        Cursor.Current = Cursors.WaitCursor

        Try


            '------------------DEFENSA_TRANSITO----------------------
            command.CommandText = "SELECT * FROM  DEFENSA_TRANSITO WHERE PDA='1'"
            ' Without this Clear, Fill would merge these rows into the table left by the previous
            ' query, and Tables(0) would no longer hold only DEFENSA_TRANSITO rows.
            dtset.Tables.Clear()
            ' The connection is closed here, so Fill opens it, runs the SELECT and closes it again
            ' by itself.
            adapter.Fill(dtset)
            Dim r, t As String
            r = ""
            t = ""
            For i = 0 To (dtset.Tables(0).Rows.Count - 1)
                For ii = 0 To (dtset.Tables(0).Columns.Count - 1)
                    ' Each value is trimmed and wrapped in brackets, so a row with values "A" and
                    ' "B " becomes "[A][B]". A NULL column gives "[]" because DBNull's ToString is
                    ' empty, which keeps column positions intact.
                    t = t & "[" & dtset.Tables(0).Rows(i)(ii).ToString().Trim & "]"
                Next
                ' One text line per row. The four blocks that follow repeat the same pattern for
                ' the next tables, each with its own pair of accumulator strings.
                r = r & t & vbNewLine
                t = ""
            Next

            '------------------DEFENSA_PRECINTO----------------------
            command.CommandText = "SELECT * FROM  DEFENSA_PRECINTO WHERE PDA='1'"
            dtset.Tables.Clear()
            adapter.Fill(dtset)
            Dim DEFENSA_PRECINTO_a, DEFENSA_PRECINTO_b As String
            DEFENSA_PRECINTO_a = ""
            DEFENSA_PRECINTO_b = ""
            For i = 0 To (dtset.Tables(0).Rows.Count - 1)
                For ii = 0 To (dtset.Tables(0).Columns.Count - 1)
                    DEFENSA_PRECINTO_b = DEFENSA_PRECINTO_b & "[" & dtset.Tables(0).Rows(i)(ii).ToString().Trim & "]"
                Next
                DEFENSA_PRECINTO_a = DEFENSA_PRECINTO_a & DEFENSA_PRECINTO_b & vbNewLine
                DEFENSA_PRECINTO_b = ""
            Next


            '------------------DEFENSA_TRANSITO_ANIMAL----------------------
            command.CommandText = "select * from DEFENSA_TRANSITO_ANIMAL WHERE PDA='1' "
            dtset.Tables.Clear()
            adapter.Fill(dtset)
            Dim DEFENSA_TRANSITO_ANIMAL_a, DEFENSA_TRANSITO_ANIMAL_b As String
            DEFENSA_TRANSITO_ANIMAL_a = ""
            DEFENSA_TRANSITO_ANIMAL_b = ""
            For i = 0 To (dtset.Tables(0).Rows.Count - 1)
                For ii = 0 To (dtset.Tables(0).Columns.Count - 1)
                    DEFENSA_TRANSITO_ANIMAL_b = DEFENSA_TRANSITO_ANIMAL_b & "[" & dtset.Tables(0).Rows(i)(ii).ToString().Trim & "]"
                Next
                DEFENSA_TRANSITO_ANIMAL_a = DEFENSA_TRANSITO_ANIMAL_a & DEFENSA_TRANSITO_ANIMAL_b & vbNewLine
                DEFENSA_TRANSITO_ANIMAL_b = ""
            Next

            '------------------DEFENSA_TRANSITO_PRODUCTOS----------------------
            command.CommandText = "select * from DEFENSA_TRANSITO_PRODUCTOS WHERE PDA='1' "
            dtset.Tables.Clear()
            adapter.Fill(dtset)
            Dim DEFENSA_TRANSITO_PRODUCTOS_a, DEFENSA_TRANSITO_PRODUCTOS_b As String
            DEFENSA_TRANSITO_PRODUCTOS_a = ""
            DEFENSA_TRANSITO_PRODUCTOS_b = ""
            For i = 0 To (dtset.Tables(0).Rows.Count - 1)
                For ii = 0 To (dtset.Tables(0).Columns.Count - 1)
                    DEFENSA_TRANSITO_PRODUCTOS_b = DEFENSA_TRANSITO_PRODUCTOS_b & "[" & dtset.Tables(0).Rows(i)(ii).ToString().Trim & "]"
                Next
                DEFENSA_TRANSITO_PRODUCTOS_a = DEFENSA_TRANSITO_PRODUCTOS_a & DEFENSA_TRANSITO_PRODUCTOS_b & vbNewLine
                DEFENSA_TRANSITO_PRODUCTOS_b = ""
            Next

            ' The last two tables are in the second database, so the shared connection is
            ' repointed. It is closed after the previous Fill, which allows the change.
            connection.ConnectionString = PDAconnection2
            command.Connection = connection
            adapter.SelectCommand = command
            '------------------DEFENSA_TRANSITO_RESPONSABLE----------------------
            command.CommandText = "select * from DEFENSA_TRANSITO_RESPONSABLE WHERE PDA='1' "
            dtset.Tables.Clear()
            adapter.Fill(dtset)
            Dim DEFENSA_TRANSITO_RESPONSABLE_a, DEFENSA_TRANSITO_RESPONSABLE_b As String
            DEFENSA_TRANSITO_RESPONSABLE_a = ""
            DEFENSA_TRANSITO_RESPONSABLE_b = ""
            For i = 0 To (dtset.Tables(0).Rows.Count - 1)
                For ii = 0 To (dtset.Tables(0).Columns.Count - 1)
                    DEFENSA_TRANSITO_RESPONSABLE_b = DEFENSA_TRANSITO_RESPONSABLE_b & "[" & dtset.Tables(0).Rows(i)(ii).ToString().Trim & "]"
                Next
                DEFENSA_TRANSITO_RESPONSABLE_a = DEFENSA_TRANSITO_RESPONSABLE_a & DEFENSA_TRANSITO_RESPONSABLE_b & vbNewLine
                DEFENSA_TRANSITO_RESPONSABLE_b = ""
            Next

            '------------------VEHICULOS_AGRARIOS_REGISTRO----------------------
            command.CommandText = "select * from VEHICULOS_AGRARIOS_REGISTRO WHERE PDA='1' "
            dtset.Tables.Clear()
            adapter.Fill(dtset)
            Dim VEHICULOS_AGRARIOS_REGISTRO_a, VEHICULOS_AGRARIOS_REGISTRO_b As String
            VEHICULOS_AGRARIOS_REGISTRO_a = ""
            VEHICULOS_AGRARIOS_REGISTRO_b = ""
            For i = 0 To (dtset.Tables(0).Rows.Count - 1)
                For ii = 0 To (dtset.Tables(0).Columns.Count - 1)
                    VEHICULOS_AGRARIOS_REGISTRO_b = VEHICULOS_AGRARIOS_REGISTRO_b & "[" & dtset.Tables(0).Rows(i)(ii).ToString().Trim & "]"
                Next
                VEHICULOS_AGRARIOS_REGISTRO_a = VEHICULOS_AGRARIOS_REGISTRO_a & VEHICULOS_AGRARIOS_REGISTRO_b & vbNewLine
                VEHICULOS_AGRARIOS_REGISTRO_b = ""
            Next

            ' Sections are assembled in this fixed order: lanvevik (DEFENSA_TRANSITO), precintos,
            ' animal, productos, responsable, transportista. Each header is "<name]" followed by
            ' that table's lines, and a table with no flagged rows still contributes its header.
            ini = "<tab_lanvevik]" + vbNewLine + _
                  r + _
                  "<tab_precintos]" + vbNewLine + _
                  DEFENSA_PRECINTO_a + _
                  "<tab_lanvevik_animal]" + vbNewLine + _
                  DEFENSA_TRANSITO_ANIMAL_a + _
                  "<tab_lanvevik_productos]" + vbNewLine + _
                  DEFENSA_TRANSITO_PRODUCTOS_a + _
                  "<tab_responsable]" + vbNewLine + _
                  DEFENSA_TRANSITO_RESPONSABLE_a + _
                  "<tab_transportista]" + vbNewLine + _
                  VEHICULOS_AGRARIOS_REGISTRO_a

        Catch ex As Exception
            ' Any query failure, such as a missing table or column, shows the full exception text
            ' and marks the run as failed.
            MessageBox.Show(ex.ToString)
            error1 = False
        End Try
        ' Nothing is sent when a table could not be read.
        If error1 = False Then
            Cursor.Current = Cursors.Default
            Exit Sub
        End If

        ' Rewrites the bracket format into the one the server receives. Trace "<tab_precintos]"
        ' plus line break plus "[A][B]": "][" becomes "}", giving "[A}B]"; the remaining "["
        ' becomes "}", giving "}A}B]"; line breaks vanish. The body then reads
        ' "<tab_precintos]}A}B]}C}D]...", with each row opening with "}" and closing with "]".
        ini = ini.Replace("][", "}")
        ini = ini.Replace("[", "}")
        ini = ini.Replace(vbNewLine, "")
        ini = ini.Replace(vbNewLine, "")
        ' "&" and "=" separate the name/value pairs of the form-encoded body built below, so
        ' inside the data they would split ini. They, "\" and "?" are replaced, with "&" becoming
        ' " and " and the others becoming spaces.
        ini = ini.Replace("\", " ")
        ini = ini.Replace("&", " and ")
        ini = ini.Replace("=", " ")
        ini = ini.Replace("?", " ")

        Try
            ' Back to the first database to read the reserved code, the value that
            ' insertarPDA_INFO keeps up to date during downloads.
            connection.ConnectionString = PDAconnection
            command.Connection = connection
            adapter.SelectCommand = command
            command.CommandText = "SELECT * FROM T_RESERVA_CODIGO"
            connection.Open()
            ' The body has four pairs: t (the serialized tables), s (sede), i (the device ID with
            ' its dashes removed) and c (the first column of the first row of T_RESERVA_CODIGO, as
            ' returned by ExecuteScalar).
            Dim cons = "t=" + ini + "&s=" + sede + "&i=" + Device_ID.ID.ObtenerIDDispositivo.Replace("-", "") + "&c=" + command.ExecuteScalar.ToString()
            connection.Close()

            Dim info2 As String = ""
            Dim info As String = ""
            info2 = cons
            Dim dat As String
            dat = url + "csticargar.jsp"
            Dim pet As Net.HttpWebRequest = DirectCast(Net.WebRequest.Create(dat), Net.HttpWebRequest)
            pet.Method = "POST"
            ' Timeout is in milliseconds, so 1000000 allows about 16.7 minutes for the request.
            pet.Timeout = 1000000
            pet.Accept = "image/gif, image/x-xbitmap, image/jpeg, image/pjpeg, application/x-shockwave-flash, application/vnd.ms-excel, application/vnd.ms-powerpoint, application/msword, */*"
            pet.ContentType = "application/x-www-form-urlencoded"
            pet.UserAgent = "Mozilla/4.0 (compatible; MSIE 7.0; Windows NT 5.1; .NET CLR 2.0.50727)"
            ' ContentLength counts bytes. The ASCII writer below emits one byte per character and
            ' writes non-ASCII characters as "?", so info2.Length matches the bytes sent.
            pet.ContentLength = info2.Length
            Dim escribir As New IO.StreamWriter(pet.GetRequestStream(), System.Text.Encoding.ASCII)
            escribir.Write(info2)
            escribir.Close()
            ' GetResponse throws both for network failures and for HTTP error statuses, and either
            ' case lands in the Catch below.
            Dim rta As Net.HttpWebResponse = DirectCast(pet.GetResponse(), Net.HttpWebResponse)
            ' The reply is decoded with the device's default code page, not the ASCII used for the
            ' request.
            Dim leer As New IO.StreamReader(rta.GetResponseStream(), System.Text.Encoding.Default)
            info = leer.ReadToEnd()
            leer.Close()
            rta.Close()

            ' The server separates reply lines with "|". Turning them into line breaks lets
            ' TextBox1 show one per line after Timer1's next tick.
            respuesta = info.Replace("|", vbNewLine)

            Cursor.Current = Cursors.Default

        Catch a As Exception
            MessageBox.Show("Error de conección..." + vbNewLine + "Asegurese que el dispositivo este conectado a internet y que la direccion web sea la correcta.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            MessageBox.Show(a.ToString())
            Cursor.Current = Cursors.Default
            ' The failure may have happened with the connection already closed. Any error from
            ' closing is swallowed so that the two message boxes above are the only report.
            Try
                connection.Close()
            Catch ex As Exception

            End Try
        End Try

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Downloads reference data for the sede since the last download and loads it into local
    ''' tables. The reply has seven "["-separated sections of "]"-separated rows with "}"-separated
    ''' fields. The sections go in order to the six insert methods and insertarPDA_INFO. Field 3 of
    ''' the first PDA_INFO row then becomes the new FECHA_DESCARGA. An exception inside the Try ends
    ''' the run, and its text goes to respuesta.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        respuesta = ""
        Cursor.Current = Cursors.WaitCursor

        Dim dir, cadena, p2 As String


        connection.ConnectionString = Login.PDAConeccion2
        command.Connection = connection
        adapter.SelectCommand = command

        p2 = ""
        ' Unlike Button2_Click, the sede text is trimmed before its first three characters are
        ' taken.
        p2 = (Login.ComboBoxSede.Text.Trim.Substring(0, 3))

        ' CONVERT with style 103 renders the stored date as dd/mm/yyyy text, which is sent as the
        ' f parameter. Only the first row of FECHA_DESCARGA is read.
        command.CommandText = "SELECT CONVERT(NVARCHAR, FECHA_DESCARGA, 103) FROM FECHA_DESCARGA"
        dtset.Tables.Clear()
        adapter.Fill(dtset)
        Dim FECHA_DESCARGA As String = ""
        FECHA_DESCARGA = dtset.Tables(0).Rows(0)(0).ToString()




        ' The GET query string carries s (sede), f (the date stored by the previous successful
        ' download) and i (the device ID without dashes).
        dir = Configuration.ConfigurationManager.AppSettings("ServidorCentral") + "cstidescarga.jsp?s=" + p2 + "&f=" + FECHA_DESCARGA + "&i=" + Device_ID.ID.ObtenerIDDispositivo.Replace("-", "")
        MessageBox.Show(dir)
        Try
            Dim pet As Net.HttpWebRequest = DirectCast(Net.WebRequest.Create(dir), Net.HttpWebRequest)
            ' The timeout is in milliseconds: 100000000 is about 27.8 hours.
            pet.Timeout = 100000000

            Dim rta As Net.HttpWebResponse = DirectCast(pet.GetResponse(), Net.HttpWebResponse)
            Dim leer As New IO.StreamReader(rta.GetResponseStream(), System.Text.Encoding.Default)
            cadena = leer.ReadToEnd()
            leer.Close()
            rta.Close()



            Dim Surdis As String = cadena
            ' Splitting on "[" yields the sections. For the reply "a1}a2]b1}b2][t1}t2]...", dg(0)
            ' is "a1}a2]b1}b2]", and splitting that on "]" yields "a1}a2", "b1}b2" and a trailing
            ' "", which the insert loops skip. If the reply has fewer than seven sections, one of
            ' these indexes throws before any table is touched.
            Dim dg As String() = Surdis.Split("[")

            Dim ProductoresDis As String = dg(0)
            Dim Data() As String = ProductoresDis.Split("]")
            Dim TransportistasDis As String = dg(1)
            Dim Data5() As String = TransportistasDis.Split("]")


            Dim Centros As String = dg(2)
            Dim Data8() As String = Centros.Split("]")
            Dim Age As String = dg(3)
            Dim Data7() As String = Age.Split("]")
            Dim Age_Per As String = dg(4)
            Dim Data3() As String = Age_Per.Split("]")
            Dim Personal As String = dg(5)
            Dim Data2() As String = Personal.Split("]")


            Dim PDA_INFO As String = dg(6)
            Dim Data4() As String = PDA_INFO.Split("]")

            '---------------limpiar tablas---------------------
            connection.ConnectionString = Login.PDAConeccion
            ' The shared command goes back to the first database for the three DELETEs.
            command.Connection = connection
            adapter.SelectCommand = command

            ' These three tables are emptied and refilled wholesale, while the first three
            ' sections are merged by insert-or-update. Once the deletes run, the agent and
            ' personnel tables hold only what this reply contains.
            command.CommandText = "DELETE FROM AGENTES_NOTIFICANTES "
            connection.Open()
            command.ExecuteNonQuery()
            connection.Close()

            command.CommandText = "DELETE FROM AGENTES_NOTIFICANTES_PERSONAL "
            connection.Open()
            command.ExecuteNonQuery()
            connection.Close()

            command.CommandText = "DELETE FROM MAESTRO_PERSONAL "
            connection.Open()
            command.ExecuteNonQuery()
            connection.Close()

            ' The call order matches the section order of the reply. Each method opens its own
            ' connection and appends its own counts to respuesta.
            insertarProductores(Data)
            insertarTransportistas(Data5)
            insertarCentroBeneficio(Data8)
            insertarAge_Not(Data7)
            insertarAge_Not_Per(Data3)
            insertarPersonal(Data2)
            insertarPDA_INFO(Data4)

            ' FECHA_DESCARGA lives in the second database.
            connection.ConnectionString = Login.PDAConeccion2

            ' First row of the PDA_INFO section, split on "}" the same way insertarPDA_INFO splits
            ' it. Field 3 must parse as a date under the device culture; otherwise
            ' Convert.ToDateTime throws into the Catch and the stored date stays as it was.
            Dim zq As String = Data4(0)
            Dim Data6() As String = zq.Split("}")

            Dim Fecha As Date = Convert.ToDateTime(Data6(3))
            command.CommandText = "UPDATE FECHA_DESCARGA SET FECHA_DESCARGA = @Param1"
            ' The shared command is reused, so its parameter list is emptied before @Param1 is
            ' added.
            command.Parameters.Clear()

            Dim param5 As New SqlCeParameter("@Param1", SqlDbType.DateTime)
            command.Parameters.Add(param5)
            connection.Open()
            ' The date is assigned after Prepare. The UPDATE has no WHERE clause, so every row of
            ' FECHA_DESCARGA receives it, and the next download sends it back as f.
            command.Prepare()
            command.Parameters.Item("@Param1").Value = Fecha

            command.ExecuteNonQuery()

            connection.Close()

            connection.ConnectionString = Login.PDAConeccion

        Catch ex As Exception
            ' The appended CommandText shows which step failed. A failure while fetching or
            ' parsing the reply leaves the FECHA_DESCARGA SELECT there; a failure from a DELETE
            ' shows that DELETE. Because the insert methods use their own commands, a failure
            ' inside them shows the last DELETE text.
            respuesta = respuesta & ex.ToString & command.CommandText
            connection.Close()
        End Try


        Cursor.Current = Cursors.Default

        ' The insert methods write running row counts into the form caption every 1000 rows; this
        ' restores the caption.
        Text = "Transaccional"

    End Sub


    ''' <summary>
    ''' Starts the one-second timer that mirrors respuesta into TextBox1 for the life of the form.
    ''' </summary>
    Private Sub Transacciones_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Timer1.Interval = 1000
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Refills the province list from tabref_provincia.ini for the department chosen in ComboBox1,
    ''' and clears ComboBox3 back to its prompt.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ComboBox2.Items.Clear()
        ComboBox3.Items.Clear()
        Dim sr As New IO.StreamReader("\Archivos de programa\S_Animal\config\tabref_provincia.ini")
        Dim sms As String = sr.ReadToEnd().ToString
        sr.Close()

        ' The three Replace calls and the split on "]" turn each line into one entry. For example,
        ' "[AA][BB]" plus a line break becomes "[AA-BB]", then "AA-BB]", and splits into "AA-BB"
        ' plus a trailing empty entry. Entries are kept when their first two characters match
        ' those of the selected item, and Substring(3) then leaves "BB".
        sms = sms.Replace("][", "-")
        sms = sms.Replace("[", "")
        sms = sms.Replace(vbNewLine, "")

        Dim strArr As String() = sms.Split(New [Char]() {"]"c})


        ComboBox2.Items.Add("Seleccione una Provincia")

        For y As Integer = 0 To strArr.Length() - 1 Step 1
            If strArr(y).StartsWith(ComboBox1.SelectedItem.ToString().Substring(0, 2)) Then
                Try
                    ' An entry shorter than three characters makes Substring throw. The catch
                    ' shows that entry and the loop moves on. The prompt added first stays at
                    ' index 0, ahead of the provinces.
                    ComboBox2.Items.Add(strArr(y).Substring(3))
                Catch ex As Exception
                    MessageBox.Show(strArr(y))
                End Try

            End If

        Next y

        ComboBox2.Text = "Seleccione una Provincia"
        ComboBox3.Text = "Seleccione"

    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Sends the image of each traceability record in tab_trazabilidad.ini whose line ends with
    ''' ".jpg][1]", making one cargarimagen call per matching line. It resets respuesta first, so
    ''' the screen ends up listing only this run's uploads.
    ''' </summary>
    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs)
        respuesta = ""
        Dim Peso1 As String = ""
        Dim sr As New IO.StreamReader("\Archivos de programa\S_Animal\config\tab_trazabilidad.ini", System.Text.Encoding.Default)

        ' Peso1 starts as "", so the body runs before the first read. At end of file ReadLine
        ' returns Nothing, and VB compares Nothing as equal to "", so the test below is False for
        ' it. That last pass does nothing, and the While test then ends the loop. Button1_Click
        ' and Button6_Click read their files the same way.
        While Peso1 IsNot Nothing
            Peso1 = sr.ReadLine()
            If Peso1 <> "" Then
                If Peso1.EndsWith(".jpg][1]") Then

                    ' Splitting on "]" leaves a "[" in front of each value: "[a][b][c][d]" gives
                    ' "[a", "[b", "[c", "[d" and "". So cd(3), with its "[" removed, is the fourth
                    ' value (the animal code), and cd(13) is the fourteenth value (the image
                    ' path).
                    Dim cd() As String = Peso1.Split("]")
                    cadena1 = cd(13).Replace("[", "")
                    codAni = cd(3).Replace("[", "")
                    cargarimagen()
                End If
            End If
        End While
    End Sub


    ''' <summary>
    ''' Uploads the file at cadena1 as uppercase hexadecimal text in a form POST to cargarimg.jsp,
    ''' with codAni as the raw query string. The path and the server reply are appended to
    ''' respuesta. Any error shows a message box and leaves respuesta unchanged.
    ''' </summary>
    Public Sub cargarimagen()
        Dim url2 As String
        Cursor.Current = Cursors.WaitCursor
        Try
            Dim archivo As New System.IO.FileStream(cadena1, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            ' VB array bounds are inclusive, so an upper bound of Length - 1 gives exactly Length
            ' bytes, and a zero-length file gives an empty array. CInt overflows for files larger
            ' than Integer.MaxValue bytes.
            Dim arreglo(CInt(archivo.Length() - 1)) As Byte
            archivo.Read(arreglo, 0, Convert.ToInt32(archivo.Length()))
            archivo.Close()
            ' BitConverter.ToString produces text like "FF-D8-01"; removing the dashes leaves two
            ' hex digits per byte, "FFD801". A 10000-byte image is therefore sent as 20000
            ' characters.
            Dim str As String = BitConverter.ToString(arreglo).Replace("-", "")

            Dim info2 As String = ""
            Dim info3 As String = ""
            url2 = url + "cargarimg.jsp?" + codAni
            Dim pet As Net.HttpWebRequest = DirectCast(Net.WebRequest.Create(url2), Net.HttpWebRequest)
            pet.Method = "POST"
            pet.Accept = "image/gif, image/x-xbitmap, image/jpeg, image/pjpeg, application/x-shockwave-flash, application/vnd.ms-excel, application/vnd.ms-powerpoint, application/msword, */*"
            pet.ContentType = "application/x-www-form-urlencoded"
            pet.UserAgent = "Mozilla/4.0 (compatible; MSIE 7.0; Windows NT 5.1; .NET CLR 2.0.50727)"
            ' "ini=" is four characters and hex digits are ASCII, so 4 + str.Length equals the
            ' number of bytes the writer below emits.
            pet.ContentLength = 4 + str.Length

            info3 = "ini=" + str
            Dim escribir As New IO.StreamWriter(pet.GetRequestStream(), System.Text.Encoding.ASCII)
            escribir.Write(info3)
            escribir.Close()
            Dim rta As Net.HttpWebResponse = DirectCast(pet.GetResponse(), Net.HttpWebResponse)
            Dim leer As New IO.StreamReader(rta.GetResponseStream(), System.Text.Encoding.Default)
            info2 = leer.ReadToEnd()

            leer.Close()
            rta.Close()

            respuesta = respuesta & cadena1 & info2.Replace("|", vbNewLine) & vbNewLine & vbNewLine
            str = ""
            ' The hex text is dropped and a collection is forced, so the large byte array and
            ' string can be reclaimed before Button5_Click moves on to its next line.
            GC.Collect()
            Cursor.Current = Cursors.Default

        Catch ex As Exception

            MessageBox.Show(ex.ToString)
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Runs every 1000 ms once Load enables Timer1. The tick runs on the UI thread, so text written
    ''' by a long handler appears at the first tick after that handler returns.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        TextBox1.Text = respuesta
    End Sub


    Public Sub contar()

    End Sub

    Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) Handles Timer2.Tick
    End Sub

    ''' <summary>
    ''' Exports the animal module's .ini tables. The body is written to a dated .umf file in \My
    ''' Documents and then POSTed to carga.jsp with origin, sede and the responsible IDs; the reply
    ''' goes to respuesta. A failure while reading the tables skips both the file and the POST.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs)
        Dim fecha As String = System.DateTime.Now.ToString("dd/MM/yy")
        Dim ORIGEN As String
        Dim sede As String = ""
        respuesta = ""
        Dim error1 As Boolean = True
        Dim ini As String = ""
        Dim sms3 As String = ""
        Dim ids As String = ""
        Try
            ' ORIGEN joins the first two characters of the department and province texts, so
            ' "AA..." and "BB..." give "AABB". A text shorter than two characters throws, and
            ' "0000" is used instead.
            ORIGEN = ComboBox1.Text.Substring(0, 2) + ComboBox2.Text.Substring(0, 2)
        Catch ex As Exception
            ORIGEN = "0000"
            MessageBox.Show(ex.ToString)
        End Try
        Console.ReadLine()

        Cursor.Current = Cursors.WaitCursor

        '------------------CODIGOS DE RESPONSABLE DE LAS SALIDAS----------------------
        Try
            ' The IDs come from the S_Moscafruta config folder, not S_Animal. Every nonempty line
            ' is kept, each followed by a line break. If the file cannot be read, ids holds a
            ' fixed marker string and the export carries on.
            Dim sr As New IO.StreamReader("\Archivos de programa\S_Moscafruta\config\tabref_idfaena.ini")
            Dim ids3 As String = ""
            While ids3 IsNot Nothing
                ids3 = sr.ReadLine()
                If ids3 <> "" Then

                    ids = ids + ids3 + vbNewLine

                End If
            End While
        Catch ex As Exception
            ids = "xxxxxxxxxxxxxerrorxxxxxxxxxxxxxx"
        End Try

        Try
            '------------------PREDIOS----------------------
            Dim Poligono_a As String = ""
            Dim Poligono_b As String = ""
            Dim Poligono As New IO.StreamReader("\Archivos de programa\S_Animal\config\tab_predios.ini")

            While Poligono_a IsNot Nothing
                Poligono_a = Poligono.ReadLine()
                If Poligono_a <> "" Then
                    ' Only records ending in "[1]" are exported from predios, productores and
                    ' trazabilidad. The other tables below are sent with all their nonempty lines.
                    If (Poligono_a.EndsWith("[1]")) Then
                        Poligono_b = Poligono_b & Poligono_a & vbNewLine
                    End If
                End If
            End While
            ' "<S" is removed first, and then any other "<" becomes a space, so "a<Sb" becomes
            ' "ab" and "a<b" becomes "a b". These three tables thus add no "<" beyond the
            ' "<tab_...]" headers.
            Poligono_b = Poligono_b.Replace("<S", "")
            Poligono_b = Poligono_b.Replace("<", " ")


            Dim Productores_a As String = ""
            Dim Productores_b As String = ""
            Dim Productores As New IO.StreamReader("\Archivos de programa\S_Animal\config\tab_productores.ini")

            While Productores_a IsNot Nothing
                Productores_a = Productores.ReadLine()
                If Productores_a <> "" Then
                    If (Productores_a.EndsWith("[1]")) Then
                        Productores_b = Productores_b & Productores_a & vbNewLine
                    End If
                End If
            End While
            Productores_b = Productores_b.Replace("<S", "")
            Productores_b = Productores_b.Replace("<", " ")


            '------------------TRAZABILIDAD----------------------
            Dim Trazabilidad_a As String = ""
            Dim Trazabilidad_b As String = ""
            Dim Trazabilidad As New IO.StreamReader("\Archivos de programa\S_Animal\config\tab_trazabilidad.ini")

            While Trazabilidad_a IsNot Nothing
                Trazabilidad_a = Trazabilidad.ReadLine()
                If Trazabilidad_a <> "" Then
                    If (Trazabilidad_a.EndsWith("[1]")) Then
                        Trazabilidad_b = Trazabilidad_b & Trazabilidad_a & vbNewLine
                    End If
                End If
            End While

            '------------------OCURRENCIAS----------------------
            Dim Ocurrencias_a As String = ""
            Dim Ocurrencias_b As String = ""
            ' From here on, every nonempty line of each file is kept unfiltered and without the
            ' "<" cleanup. The reader variable sr is reassigned for each file.
            Dim sr As New IO.StreamReader("\Archivos de programa\S_Animal\config\tab_ocurrencias.ini")

            While Ocurrencias_a IsNot Nothing
                Ocurrencias_a = sr.ReadLine()
                If Ocurrencias_a <> "" Then
                    Ocurrencias_b = Ocurrencias_b & Ocurrencias_a & vbNewLine
                End If
            End While

            '------------------ESPECIE ANIMAL----------------------
            Dim Especieanimal_a As String = ""
            Dim Especieanimal_b As String = ""
            sr = New IO.StreamReader("\Archivos de programa\S_Animal\config\tab_especieanimal.ini")

            While Especieanimal_a IsNot Nothing
                Especieanimal_a = sr.ReadLine()
                If Especieanimal_a <> "" Then
                    Especieanimal_b = Especieanimal_b & Especieanimal_a & vbNewLine
                End If
            End While

            '------------------MEDIDAS SANITARIAS----------------------
            Dim Medidasanitaria_a As String = ""
            Dim Medidasanitaria_b As String = ""
            sr = New IO.StreamReader("\Archivos de programa\S_Animal\config\tab_medidasanitaria.ini")

            While Medidasanitaria_a IsNot Nothing
                Medidasanitaria_a = sr.ReadLine()
                If Medidasanitaria_a <> "" Then
                    Medidasanitaria_b = Medidasanitaria_b & Medidasanitaria_a & vbNewLine
                End If
            End While

            '------------------MUESTRAS----------------------
            Dim muestras_a As String = ""
            Dim muestras_b As String = ""
            sr = New IO.StreamReader("\Archivos de programa\S_Animal\config\tab_muestras.ini")

            While muestras_a IsNot Nothing
                muestras_a = sr.ReadLine()
                If muestras_a <> "" Then
                    muestras_b = muestras_b & muestras_a & vbNewLine
                End If
            End While

            '------------------VACUNAS----------------------
            Dim vacunas_a As String = ""
            Dim vacunas_b As String = ""
            sr = New IO.StreamReader("\Archivos de programa\S_Animal\config\tab_vacunas.ini")

            While vacunas_a IsNot Nothing
                vacunas_a = sr.ReadLine()
                If vacunas_a <> "" Then
                    vacunas_b = vacunas_b & vacunas_a & vbNewLine
                End If
            End While

            '------------------RASTREO_EPID----------------------
            Dim rastreoepid_a As String = ""
            Dim rastreoepid_b As String = ""
            sr = New IO.StreamReader("\Archivos de programa\S_Animal\config\tab_rastreoepid.ini")

            While rastreoepid_a IsNot Nothing
                rastreoepid_a = sr.ReadLine()
                If rastreoepid_a <> "" Then
                    rastreoepid_b = rastreoepid_b & rastreoepid_a & vbNewLine
                End If
            End While

            '------------------VIGACTIVA----------------------
            Dim vigactiva_a As String = ""
            Dim vigactiva_b As String = ""
            sr = New IO.StreamReader("\Archivos de programa\S_Animal\config\tab_vigactiva.ini")

            While vigactiva_a IsNot Nothing
                vigactiva_a = sr.ReadLine()
                If vigactiva_a <> "" Then
                    vigactiva_b = vigactiva_b & vigactiva_a & vbNewLine
                End If
            End While

            '------------------VIGACTIVA_EA----------------------
            Dim vigactiva_ea_a As String = ""
            Dim vigactiva_ea_b As String = ""
            sr = New IO.StreamReader("\Archivos de programa\S_Animal\config\tab_vigactiva_ea.ini")

            While vigactiva_ea_a IsNot Nothing
                vigactiva_ea_a = sr.ReadLine()
                If vigactiva_ea_a <> "" Then
                    vigactiva_ea_b = vigactiva_ea_b & vigactiva_ea_a & vbNewLine
                End If
            End While

            '------------------VIGACTIVA_IC----------------------
            Dim vigactiva_ic_a As String = ""
            Dim vigactiva_ic_b As String = ""
            sr = New IO.StreamReader("\Archivos de programa\S_Animal\config\tab_vigactiva_ic.ini")

            While vigactiva_ic_a IsNot Nothing
                vigactiva_ic_a = sr.ReadLine()
                If vigactiva_ic_a <> "" Then
                    vigactiva_ic_b = vigactiva_ic_b & vigactiva_ic_a & vbNewLine
                End If
            End While

            Dim CADENA_SEDE As String = ""
            sr = New IO.StreamReader("\Archivos de programa\S_Animal\config\tabref_sede.ini")
            ' Only the first line is read, and Substring(1, 3) skips its opening "[", so
            ' "[ABC][...]" yields "ABC". A first line of one to three characters throws into the
            ' Catch. An empty file leaves sede as "", which the check below turns into "000".
            CADENA_SEDE = sr.ReadLine()
            If (Not CADENA_SEDE = "") Then
                sede = CADENA_SEDE.Substring(1, 3)
            End If

            If sede.Length <> 3 Then
                sede = "000"
            End If


            Trazabilidad_b = Trazabilidad_b.Replace("<S", "")
            Trazabilidad_b = Trazabilidad_b.Replace("<", " ")

            Poligono.Close()
            Productores.Close()
            Trazabilidad.Close()


            ' The body lists twelve sections in this order, each as a "<tab_name]" header followed
            ' by the table's lines. Unlike Button2_Click, the line breaks are kept and brackets
            ' are not rewritten.
            ini = "<tab_productores]" + vbNewLine + _
                  Productores_b + _
                  "<tab_predios]" + vbNewLine + _
                  Poligono_b + _
                  "<tab_trazabilidad]" + vbNewLine + _
                  Trazabilidad_b + _
                  "<tab_ocurrencias]" + vbNewLine + _
                  Ocurrencias_b + _
                  "<tab_especieanimal]" + vbNewLine + _
                  Especieanimal_b + _
                  "<tab_medidasanitaria]" + vbNewLine + _
                  Medidasanitaria_b + _
                  "<tab_muestras]" + vbNewLine + _
                  muestras_b + _
                  "<tab_vacunas]" + vbNewLine + _
                  vacunas_b + _
                  "<tab_rastreoepid]" + vbNewLine + _
                  rastreoepid_b + _
                  "<tab_vigactiva]" + vbNewLine + _
                  vigactiva_b + _
                  "<tab_vigactiva_ea]" + vbNewLine + _
                  vigactiva_ea_b + _
                  "<tab_vigactiva_ic]" + vbNewLine + _
                  vigactiva_ic_b
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
            error1 = False
        End Try

        If error1 = True Then                           'Si es verdadero hara lo siguiente , comenzara para crear el archivo .umf
            Try
                ' The file name is the current date as ddMMyy (fecha without slashes) plus ".umf",
                ' so a second run on the same day overwrites the file. Write errors are ignored
                ' and the upload still proceeds.
                Dim arch As New IO.StreamWriter("\My Documents\" + fecha.Replace("/", "") + ".umf")
                arch.WriteLine(ini)
                arch.Flush()
                arch.Close()
            Catch ex As Exception
            End Try

            'CODIGO PARA ENVIAR LOS DATOS POR WEB
            Try
                Dim info3 As String = ""
                Dim info As String = ""
                Dim dat As String
                dat = url + "carga.jsp"
                Dim pet As Net.HttpWebRequest = DirectCast(Net.WebRequest.Create(dat), Net.HttpWebRequest)
                pet.Method = "POST"
                pet.Accept = "image/gif, image/x-xbitmap, image/jpeg, image/pjpeg, application/x-shockwave-flash, application/vnd.ms-excel, application/vnd.ms-powerpoint, application/msword, */*"
                pet.ContentType = "application/x-www-form-urlencoded"
                pet.UserAgent = "Mozilla/4.0 (compatible; MSIE 7.0; Windows NT 5.1; .NET CLR 2.0.50727)"
                pet.ContentLength = 60 + ini.Length
                ' Four form fields: ini, lugar (ORIGEN), sede, and id (the collected IDs with
                ' outer whitespace trimmed).
                info3 = "ini=" + ini + "&lugar=" + ORIGEN + "&sede=" + sede + "&id=" + ids.Trim
                Dim escribir As New IO.StreamWriter(pet.GetRequestStream(), System.Text.Encoding.ASCII)
                escribir.Write(info3)
                escribir.Close()
                Dim rta As Net.HttpWebResponse = DirectCast(pet.GetResponse(), Net.HttpWebResponse)
                Dim leer As New IO.StreamReader(rta.GetResponseStream(), System.Text.Encoding.Default)
                info = leer.ReadToEnd()
                leer.Close()
                rta.Close()

                respuesta = info.Replace("|", vbNewLine)
                Cursor.Current = Cursors.Default
            Catch a As Exception
                MessageBox.Show("Error de conección..." + vbNewLine + "Asegurese que el dispositivo este conectado a internet y que la direccion web sea la correcta.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                MessageBox.Show(a.ToString())
                Cursor.Current = Cursors.Default
            End Try
        End If

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Asks for confirmation, with Cancel as the default button, before closing the form. The
    ''' DialogResult is compared through its name, "OK".
    ''' </summary>
    Private Sub MenuItem1_Click(sender As System.Object, e As System.EventArgs)
        If MessageBox.Show("¿Desea Cerrar el formulario?", "Cerrar", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2).ToString() = "OK" Then
            Close()
        End If
    End Sub

    ''' <summary>
    ''' Sends the contents of PROD_U.txt to up.jsp as a single "ini" field, and the reply goes to
    ''' respuesta. A read failure shows the exception and skips the POST.
    ''' </summary>
    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs)
        Dim fecha As String = System.DateTime.Now.ToString("dd/MM/yy")
        Dim sms As String = ""
        respuesta = ""
        Dim error1 As Boolean = True
        Dim ini As String = ""
        Dim sms3 As String = ""
        Dim ids As String = ""
        Dim origen As String = ""
        Try
            origen = ComboBox1.Text.Substring(0, 2) + ComboBox2.Text.Substring(0, 2)
        Catch ex As Exception
            origen = "0000"
            MessageBox.Show(ex.ToString)
        End Try
        Console.ReadLine()

        Cursor.Current = Cursors.WaitCursor

        Try


            Dim linea As String = ""
            Dim cadena2 As String = ""
            Dim sr As IO.StreamReader

            sr = New IO.StreamReader("\Archivos de programa\S_Animal\config\PROD_U.txt")
            While linea IsNot Nothing
                linea = sr.ReadLine()

                If linea <> "" Then
                    ' Each nonempty line is followed by " ]", so the lines "a" and "b" give "a ]b
                    ' ]". Line breaks are not kept.
                    cadena2 = cadena2 + linea + " ]"
                End If
            End While

            ini = cadena2

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
            error1 = False
        End Try

        If error1 = True Then
            Try
                Dim info3 As String = ""
                Dim info As String = ""
                Dim dat As String
                dat = url + "up.jsp"
                Dim pet As Net.HttpWebRequest = DirectCast(Net.WebRequest.Create(dat), Net.HttpWebRequest)
                pet.Method = "POST"
                pet.Accept = "image/gif, image/x-xbitmap, image/jpeg, image/pjpeg, application/x-shockwave-flash, application/vnd.ms-excel, application/vnd.ms-powerpoint, application/msword, */*"
                pet.ContentType = "application/x-www-form-urlencoded"
                pet.UserAgent = "Mozilla/4.0 (compatible; MSIE 7.0; Windows NT 5.1; .NET CLR 2.0.50727)"
                ' The 4 accounts for "ini=". With the ASCII writer, each character of the body is
                ' one byte.
                pet.ContentLength = 4 + ini.Length
                info3 = "ini=" + ini
                Dim escribir As New IO.StreamWriter(pet.GetRequestStream(), System.Text.Encoding.ASCII)
                escribir.Write(info3)
                escribir.Close()
                Dim rta As Net.HttpWebResponse = DirectCast(pet.GetResponse(), Net.HttpWebResponse)
                Dim leer As New IO.StreamReader(rta.GetResponseStream(), System.Text.Encoding.Default)
                info = leer.ReadToEnd()
                leer.Close()
                rta.Close()

                respuesta = info.Replace("|", vbNewLine)

                Cursor.Current = Cursors.Default
            Catch a As Exception
                MessageBox.Show("Error de conección..." + vbNewLine + "Asegurese que el dispositivo este conectado a internet y que la direccion web sea la correcta.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                MessageBox.Show(a.ToString())
                Cursor.Current = Cursors.Default
            End Try
        End If

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub MenuItem2_Click(sender As System.Object, e As System.EventArgs)
    End Sub

    Private Sub TextBox1_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub TextBox3_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox3.TextChanged

    End Sub

    ''' <summary>
    ''' Returns to Login: it shows that form, runs its validarPDA, and hides this form without
    ''' closing it. Fields such as respuesta and url keep their values if the same instance is shown
    ''' again.
    ''' </summary>
    Private Sub MenuItem2_Click_1(sender As System.Object, e As System.EventArgs) Handles MenuItem2.Click
        Login.Show()
        Login.validarPDA()
        Hide()
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Merges the first reply section into DEFENSA_TRANSITO_RESPONSABLE in the second database.
    ''' Fields 0 to 6 of each row go to TIPO_DOCU_DOC, NOMB_PERS_RES, NUME_DOCU_DOC, the three name
    ''' columns and TIPO_RESP_TRA. A key violation turns the insert into an UPDATE matched on
    ''' document type and number. Counts of inserted, updated and failed rows are appended to
    ''' respuesta.
    ''' </summary>
    Public Sub insertarProductores(ByVal linea() As String)
        Dim MYcounter As Integer = 0
        Dim contadorInsert As Integer = 0
        Dim contadorActualizar As Integer = 0
        Dim contadorErrores As Integer = 0
        Dim command As SqlCeCommand
        Dim connection As New SqlCeConnection
        ' A private connection to the second database, opened once and held for the whole loop
        ' apart from the periodic reopening.
        connection.ConnectionString = PDAconnection2
        Dim fecha As String = ""
        Dim fecha3 As DateTime = DateTime.Now


        command = connection.CreateCommand
        command.CommandText = "insert into DEFENSA_TRANSITO_RESPONSABLE(TIPO_DOCU_DOC, NOMB_PERS_RES, NUME_DOCU_DOC, APELLIDO_PATERNO_RESPONSABLE, APELLIDO_MATERNO_RESPONSABLE, NOMBRE_RESPONSABLE, PDA, TIPO_RESP_TRA ) values(@Param1, @Param2, @Param3, @Param4, @Param5, @Param6, @Param7, @Param8 )"

        Dim param As New SqlCeParameter("@Param1", SqlDbType.NVarChar)
        command.Parameters.Add(param)
        param = New SqlCeParameter("@Param2", SqlDbType.NVarChar)
        command.Parameters.Add(param)

        param = New SqlCeParameter("@Param3", SqlDbType.NVarChar)
        command.Parameters.Add(param)

        param = New SqlCeParameter("@Param4", SqlDbType.NVarChar)
        command.Parameters.Add(param)

        param = New SqlCeParameter("@Param5", SqlDbType.NVarChar)
        command.Parameters.Add(param)

        param = New SqlCeParameter("@Param6", SqlDbType.NVarChar)
        command.Parameters.Add(param)

        param = New SqlCeParameter("@Param7", SqlDbType.NVarChar)
        command.Parameters.Add(param)

        param = New SqlCeParameter("@Param8", SqlDbType.NVarChar)
        command.Parameters.Add(param)

        connection.Open()
        ' The INSERT is prepared once and reused for every row; only the parameter values change
        ' between rows.
        command.Prepare()

        Dim resultados As Integer = 0
        Dim duplicados As Integer = 0
        Dim productores() As String
        Dim erro As Integer = 0

        For y As Integer = 0 To (linea.Length - 1) Step 1
            ' Empty strings, such as the one after the section's last "]", are skipped without
            ' being counted.
            If Not linea(y) = "" Then
                productores = (linea(y)).Split("}")
                Try

                    MYcounter = MYcounter + 1
                    contadorInsert = contadorInsert + 1
                    ' Every 1000 rows, the caption shows the running total and the connection is
                    ' reopened. MYcounter restarts at 1, not 0, so later reopenings come every 999
                    ' rows: at rows 1000, 1999, 2998 and so on.
                    If MYcounter = 1000 Then
                        Text = contadorInsert
                        MYcounter = 1
                        connection.Close()
                        connection.Open()
                    End If


                    command.Parameters.Item("@Param1").Value = productores(0).Trim
                    command.Parameters.Item("@Param2").Value = productores(1).Trim

                    command.Parameters.Item("@Param3").Value = productores(2).Trim
                    command.Parameters.Item("@Param4").Value = productores(3).Trim()
                    command.Parameters.Item("@Param5").Value = productores(4).Trim()
                    command.Parameters.Item("@Param6").Value = productores(5).Trim()
                    ' Downloaded rows get PDA "2". Button2_Click uploads only PDA='1', so these
                    ' rows are never sent back.
                    command.Parameters.Item("@Param7").Value = "2"
                    command.Parameters.Item("@Param8").Value = productores(6).Trim()

                    command.ExecuteNonQuery()

                    resultados = resultados + 1

                Catch ex As Exception
                    Try
                        ' A key violation is recognised only by the text "Constraint name" in the
                        ' exception, and only that failure is retried as an UPDATE. A row with
                        ' fewer than seven fields throws IndexOutOfRangeException while its
                        ' parameters are set, and lands in the error branch.
                        If ex.ToString().IndexOf("Constraint name") > 0 Then
                            ' The UPDATE command is created and prepared anew for each duplicate
                            ' row, on the same open connection.
                            Dim cmdUpdate As SqlCeCommand = connection.CreateCommand

                            cmdUpdate.CommandText = "UPDATE DEFENSA_TRANSITO_RESPONSABLE SET NOMB_PERS_RES=@Param2, APELLIDO_PATERNO_RESPONSABLE=@Param4, APELLIDO_MATERNO_RESPONSABLE=@Param5, NOMBRE_RESPONSABLE=@Param6, PDA=@Param7, TIPO_RESP_TRA=@Param8   WHERE TIPO_DOCU_DOC=@Param1 and NUME_DOCU_DOC=@Param3 "

                            Dim param2 As New SqlCeParameter("@Param1", SqlDbType.NVarChar)
                            cmdUpdate.Parameters.Add(param2)
                            param2 = New SqlCeParameter("@Param2", SqlDbType.NVarChar)
                            cmdUpdate.Parameters.Add(param2)

                            param2 = New SqlCeParameter("@Param3", SqlDbType.NVarChar)
                            cmdUpdate.Parameters.Add(param2)

                            param2 = New SqlCeParameter("@Param4", SqlDbType.NVarChar)
                            cmdUpdate.Parameters.Add(param2)

                            param2 = New SqlCeParameter("@Param5", SqlDbType.NVarChar)
                            cmdUpdate.Parameters.Add(param2)

                            param2 = New SqlCeParameter("@Param6", SqlDbType.NVarChar)
                            cmdUpdate.Parameters.Add(param2)

                            param2 = New SqlCeParameter("@Param7", SqlDbType.NVarChar)
                            cmdUpdate.Parameters.Add(param2)

                            param2 = New SqlCeParameter("@Param8", SqlDbType.NVarChar)
                            cmdUpdate.Parameters.Add(param2)

                            cmdUpdate.Prepare()

                            cmdUpdate.Parameters.Item("@Param1").Value = productores(0).Trim
                            cmdUpdate.Parameters.Item("@Param2").Value = productores(1).Trim

                            cmdUpdate.Parameters.Item("@Param3").Value = productores(2).Trim

                            cmdUpdate.Parameters.Item("@Param4").Value = productores(3).Trim
                            cmdUpdate.Parameters.Item("@Param5").Value = productores(4).Trim
                            cmdUpdate.Parameters.Item("@Param6").Value = productores(5).Trim

                            cmdUpdate.Parameters.Item("@Param7").Value = "2"
                            cmdUpdate.Parameters.Item("@Param8").Value = productores(6).Trim


                            cmdUpdate.ExecuteNonQuery()
                            contadorActualizar = contadorActualizar + 1

                        Else
                            ' A whitespace-only row fails here for lack of fields, but it is not
                            ' counted as an error.
                            If Not linea(y).Trim = "" Then
                                contadorErrores = contadorErrores + 1
                            End If
                        End If
                    Catch ex2 As Exception
                        contadorErrores = contadorErrores + 1
                    End Try

                End Try
            End If
        Next

        connection.Close()
        ' Duplicates that updated successfully count as updated, not inserted.
        respuesta = respuesta + vbNewLine + "Responsables" + vbNewLine + "Insertados: " + resultados.ToString() + vbNewLine + "Actualizados: " + contadorActualizar.ToString() + vbNewLine + "Con errores: " + contadorErrores.ToString() + vbNewLine + vbNewLine
    End Sub

    ''' <summary>
    ''' Same insert-or-update scheme as insertarProductores, applied to the second section in
    ''' VEHICULOS_AGRARIOS_REGISTRO. Each row has eleven fields plus PDA "2", and CODIGO_SOLICITUD
    ''' (field 10) is the UPDATE key. Every failure that is not a key violation is counted,
    ''' including whitespace-only rows.
    ''' </summary>
    Public Sub insertarTransportistas(ByVal linea() As String)
        Dim MYcounter As Integer = 0
        Dim contadorInsert As Integer = 0
        Dim contadorActualizar As Integer = 0
        Dim contadorErrores As Integer = 0
        Dim adapter As New SqlCeDataAdapter
        Dim command As SqlCeCommand
        Dim connection As New SqlCeConnection
        Dim dtset As New DataSet
        connection.ConnectionString = PDAconnection2
        Dim fecha As String = ""
        Dim fecha3 As DateTime = DateTime.Now


        command = connection.CreateCommand
        command.CommandText = "insert into VEHICULOS_AGRARIOS_REGISTRO(APELLIDO_PATERNO, APELLIDO_MATERNO, NOMBRES, TIPO_PERSONA, RAZON_SOCIAL, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, NUMERO_BREVETE, PLACA_VEHICULO, PLACA_CARRETA, PDA, CODIGO_SOLICITUD ) values(@Param1, @Param2, @Param3, @Param4, @Param5,@Param6, @Param7, @Param8, @Param9, @Param10, @Param11, @Param12 )"

        Dim param As New SqlCeParameter("@Param1", SqlDbType.NVarChar)
        command.Parameters.Add(param)
        param = New SqlCeParameter("@Param2", SqlDbType.NVarChar)
        command.Parameters.Add(param)

        param = New SqlCeParameter("@Param3", SqlDbType.NVarChar)
        command.Parameters.Add(param)

        param = New SqlCeParameter("@Param4", SqlDbType.NVarChar)
        command.Parameters.Add(param)

        param = New SqlCeParameter("@Param5", SqlDbType.NVarChar)
        command.Parameters.Add(param)

        param = New SqlCeParameter("@Param6", SqlDbType.NVarChar)
        command.Parameters.Add(param)

        param = New SqlCeParameter("@Param7", SqlDbType.NVarChar)
        command.Parameters.Add(param)

        param = New SqlCeParameter("@Param8", SqlDbType.NVarChar)
        command.Parameters.Add(param)

        param = New SqlCeParameter("@Param9", SqlDbType.NVarChar)
        command.Parameters.Add(param)

        param = New SqlCeParameter("@Param10", SqlDbType.NVarChar)
        command.Parameters.Add(param)

        param = New SqlCeParameter("@Param11", SqlDbType.NVarChar)
        command.Parameters.Add(param)

        param = New SqlCeParameter("@Param12", SqlDbType.NVarChar)
        command.Parameters.Add(param)

        connection.Open()
        command.Prepare()

        Dim resultados As Integer = 0
        Dim duplicados As Integer = 0
        Dim eventos() As String

        Dim erro As Integer = 0
        For y As Integer = 0 To (linea.Length - 1) Step 1
            If Not linea(y) = "" Then
                eventos = (linea(y)).Split("}")
                Try
                    MYcounter = MYcounter + 1
                    contadorInsert = contadorInsert + 1
                    If MYcounter = 1000 Then
                        Text = contadorInsert
                        MYcounter = 1
                        connection.Close()
                        connection.Open()
                    End If


                    command.Parameters.Item("@Param1").Value = eventos(0).Trim
                    command.Parameters.Item("@Param2").Value = eventos(1).Trim
                    command.Parameters.Item("@Param3").Value = eventos(2).Trim
                    command.Parameters.Item("@Param4").Value = eventos(3).Trim
                    command.Parameters.Item("@Param5").Value = eventos(4).Trim
                    command.Parameters.Item("@Param6").Value = eventos(5).Trim
                    command.Parameters.Item("@Param7").Value = eventos(6).Trim
                    command.Parameters.Item("@Param8").Value = eventos(7).Trim
                    command.Parameters.Item("@Param9").Value = eventos(8).Trim
                    command.Parameters.Item("@Param10").Value = eventos(9).Trim
                    command.Parameters.Item("@Param11").Value = "2"
                    command.Parameters.Item("@Param12").Value = eventos(10).Trim

                    command.ExecuteNonQuery()

                    resultados = resultados + 1

                Catch ex As Exception
                    Try
                        If ex.ToString().IndexOf("Constraint name") > 0 Then
                            Dim cmdUpdate As SqlCeCommand = connection.CreateCommand

                            ' For the row with the same CODIGO_SOLICITUD, the UPDATE rewrites
                            ' every other column, including resetting PDA to "2".
                            cmdUpdate.CommandText = "UPDATE VEHICULOS_AGRARIOS_REGISTRO SET APELLIDO_PATERNO=@Param1, APELLIDO_MATERNO=@Param2, NOMBRES=@Param3, TIPO_PERSONA=@Param4, RAZON_SOCIAL=@Param5, TIPO_DOCUMENTO=@Param6, NUMERO_DOCUMENTO=@Param7, NUMERO_BREVETE=@Param8, PLACA_VEHICULO=@Param9, PLACA_CARRETA=@Param10, PDA=@Param11  WHERE  CODIGO_SOLICITUD =@Param12  "

                            Dim param2 As New SqlCeParameter("@Param1", SqlDbType.NVarChar)
                            cmdUpdate.Parameters.Add(param2)
                            param2 = New SqlCeParameter("@Param2", SqlDbType.NVarChar)
                            cmdUpdate.Parameters.Add(param2)

                            param2 = New SqlCeParameter("@Param3", SqlDbType.NVarChar)
                            cmdUpdate.Parameters.Add(param2)

                            param2 = New SqlCeParameter("@Param4", SqlDbType.NVarChar)
                            cmdUpdate.Parameters.Add(param2)

                            param2 = New SqlCeParameter("@Param5", SqlDbType.NVarChar)
                            cmdUpdate.Parameters.Add(param2)

                            param2 = New SqlCeParameter("@Param6", SqlDbType.NVarChar)
                            cmdUpdate.Parameters.Add(param2)

                            param2 = New SqlCeParameter("@Param7", SqlDbType.NVarChar)
                            cmdUpdate.Parameters.Add(param2)

                            param2 = New SqlCeParameter("@Param8", SqlDbType.NVarChar)
                            cmdUpdate.Parameters.Add(param2)

                            param2 = New SqlCeParameter("@Param9", SqlDbType.NVarChar)
                            cmdUpdate.Parameters.Add(param2)

                            param2 = New SqlCeParameter("@Param10", SqlDbType.NVarChar)
                            cmdUpdate.Parameters.Add(param2)

                            param2 = New SqlCeParameter("@Param11", SqlDbType.NVarChar)
                            cmdUpdate.Parameters.Add(param2)

                            param2 = New SqlCeParameter("@Param12", SqlDbType.NVarChar)
                            cmdUpdate.Parameters.Add(param2)

                            cmdUpdate.Prepare()

                            cmdUpdate.Parameters.Item("@Param1").Value = eventos(0).Trim
                            cmdUpdate.Parameters.Item("@Param2").Value = eventos(1).Trim
                            cmdUpdate.Parameters.Item("@Param3").Value = eventos(2).Trim
                            cmdUpdate.Parameters.Item("@Param4").Value = eventos(3).Trim
                            cmdUpdate.Parameters.Item("@Param5").Value = eventos(4).Trim
                            cmdUpdate.Parameters.Item("@Param6").Value = eventos(5).Trim
                            cmdUpdate.Parameters.Item("@Param7").Value = eventos(6).Trim
                            cmdUpdate.Parameters.Item("@Param8").Value = eventos(7).Trim
                            cmdUpdate.Parameters.Item("@Param9").Value = eventos(8).Trim
                            cmdUpdate.Parameters.Item("@Param10").Value = eventos(9).Trim
                            cmdUpdate.Parameters.Item("@Param11").Value = "2"
                            cmdUpdate.Parameters.Item("@Param12").Value = eventos(10).Trim

                            cmdUpdate.ExecuteNonQuery()

                            contadorActualizar = contadorActualizar + 1


                        Else

                            contadorErrores = contadorErrores + 1

                        End If
                    Catch ex2 As Exception
                        contadorErrores = contadorErrores + 1
                    End Try

                End Try



            End If
        Next
        connection.Close()
        respuesta = respuesta + vbNewLine + "Transportista" + vbNewLine + "Insertados: " + resultados.ToString() + vbNewLine + "Actualizados: " + contadorActualizar.ToString() + vbNewLine + "Con errores: " + contadorErrores.ToString() + vbNewLine + vbNewLine

    End Sub

    ''' <summary>
    ''' Third section into CENTRO_BENEFICIO_PADRON: seven fields per row plus PDA "2". A key
    ''' violation becomes an UPDATE on CODI_CBEN_CBE, and error counting follows
    ''' insertarTransportistas.
    ''' </summary>
    Public Sub insertarCentroBeneficio(ByVal linea() As String)
        Dim MYcounter As Integer = 0
        Dim contadorInsert As Integer = 0
        Dim contadorActualizar As Integer = 0
        Dim contadorErrores As Integer = 0
        Dim adapter As New SqlCeDataAdapter
        Dim command As SqlCeCommand
        Dim connection As New SqlCeConnection
        Dim dtset As New DataSet
        connection.ConnectionString = PDAconnection2
        Dim fecha As String = ""
        Dim fecha3 As DateTime = DateTime.Now


        command = connection.CreateCommand
        command.CommandText = "insert into CENTRO_BENEFICIO_PADRON (CODI_CBEN_CBE, CODI_SEDE_SED, RAZO_SOCI_CBE, CODI_DEPA_CBE, CODI_PROV_CBE, CODI_DIST_CBE, LOCA_CBEN_CBE, PDA ) values(@Param1, @Param2, @Param3, @Param4, @Param5, @Param6, @Param7, @Param8 )"

        Dim param As New SqlCeParameter("@Param1", SqlDbType.NVarChar)
        command.Parameters.Add(param)
        param = New SqlCeParameter("@Param2", SqlDbType.NVarChar)
        command.Parameters.Add(param)

        param = New SqlCeParameter("@Param3", SqlDbType.NVarChar)
        command.Parameters.Add(param)

        param = New SqlCeParameter("@Param4", SqlDbType.NVarChar)
        command.Parameters.Add(param)

        param = New SqlCeParameter("@Param5", SqlDbType.NVarChar)
        command.Parameters.Add(param)

        param = New SqlCeParameter("@Param6", SqlDbType.NVarChar)
        command.Parameters.Add(param)

        param = New SqlCeParameter("@Param7", SqlDbType.NVarChar)
        command.Parameters.Add(param)

        param = New SqlCeParameter("@Param8", SqlDbType.NVarChar)
        command.Parameters.Add(param)


        connection.Open()
        command.Prepare()

        Dim resultados As Integer = 0
        Dim duplicados As Integer = 0
        Dim eventos() As String

        Dim erro As Integer = 0
        For y As Integer = 0 To (linea.Length - 1) Step 1
            If Not linea(y) = "" Then
                eventos = (linea(y)).Split("}")
                Try
                    MYcounter = MYcounter + 1
                    contadorInsert = contadorInsert + 1
                    If MYcounter = 1000 Then
                        Text = contadorInsert
                        MYcounter = 1
                        connection.Close()
                        connection.Open()
                    End If


                    command.Parameters.Item("@Param1").Value = eventos(0).Trim
                    command.Parameters.Item("@Param2").Value = eventos(1).Trim
                    command.Parameters.Item("@Param3").Value = eventos(2).Trim
                    command.Parameters.Item("@Param4").Value = eventos(3).Trim
                    command.Parameters.Item("@Param5").Value = eventos(4).Trim
                    command.Parameters.Item("@Param6").Value = eventos(5).Trim
                    command.Parameters.Item("@Param7").Value = eventos(6).Trim
                    command.Parameters.Item("@Param8").Value = "2"

                    command.ExecuteNonQuery()

                    resultados = resultados + 1

                Catch ex As Exception
                    Try
                        If ex.ToString().IndexOf("Constraint name") > 0 Then
                            Dim cmdUpdate As SqlCeCommand = connection.CreateCommand

                            ' Field 0 is the key; fields 1 to 6 overwrite the stored centre's
                            ' other columns.
                            cmdUpdate.CommandText = "UPDATE CENTRO_BENEFICIO_PADRON SET CODI_SEDE_SED=@Param2, RAZO_SOCI_CBE=@Param3, CODI_DEPA_CBE=@Param4, CODI_PROV_CBE=@Param5, CODI_DIST_CBE=@Param6, LOCA_CBEN_CBE=@Param7, PDA=@Param8  WHERE  CODI_CBEN_CBE=@Param1  "

                            Dim param2 As New SqlCeParameter("@Param1", SqlDbType.NVarChar)
                            cmdUpdate.Parameters.Add(param2)
                            param2 = New SqlCeParameter("@Param2", SqlDbType.NVarChar)
                            cmdUpdate.Parameters.Add(param2)

                            param2 = New SqlCeParameter("@Param3", SqlDbType.NVarChar)
                            cmdUpdate.Parameters.Add(param2)

                            param2 = New SqlCeParameter("@Param4", SqlDbType.NVarChar)
                            cmdUpdate.Parameters.Add(param2)

                            param2 = New SqlCeParameter("@Param5", SqlDbType.NVarChar)
                            cmdUpdate.Parameters.Add(param2)

                            param2 = New SqlCeParameter("@Param6", SqlDbType.NVarChar)
                            cmdUpdate.Parameters.Add(param2)

                            param2 = New SqlCeParameter("@Param7", SqlDbType.NVarChar)
                            cmdUpdate.Parameters.Add(param2)

                            param2 = New SqlCeParameter("@Param8", SqlDbType.NVarChar)
                            cmdUpdate.Parameters.Add(param2)

                            cmdUpdate.Prepare()

                            cmdUpdate.Parameters.Item("@Param1").Value = eventos(0).Trim
                            cmdUpdate.Parameters.Item("@Param2").Value = eventos(1).Trim
                            cmdUpdate.Parameters.Item("@Param3").Value = eventos(2).Trim
                            cmdUpdate.Parameters.Item("@Param4").Value = eventos(3).Trim
                            cmdUpdate.Parameters.Item("@Param5").Value = eventos(4).Trim
                            cmdUpdate.Parameters.Item("@Param6").Value = eventos(5).Trim
                            cmdUpdate.Parameters.Item("@Param7").Value = eventos(6).Trim
                            cmdUpdate.Parameters.Item("@Param8").Value = "2"

                            cmdUpdate.ExecuteNonQuery()

                            contadorActualizar = contadorActualizar + 1


                        Else

                            contadorErrores = contadorErrores + 1

                        End If
                    Catch ex2 As Exception
                        contadorErrores = contadorErrores + 1
                    End Try

                End Try



            End If
        Next
        connection.Close()
        respuesta = respuesta + vbNewLine + "Centros Beneficio" + vbNewLine + "Insertados: " + resultados.ToString() + vbNewLine + "Actualizados: " + contadorActualizar.ToString() + vbNewLine + "Con errores: " + contadorErrores.ToString() + vbNewLine + vbNewLine
    End Sub


    ''' <summary>
    ''' Fourth section into AGENTES_NOTIFICANTES in the first database. Button4_Click empties the
    ''' table just before, so there is no update path. Any failure, including a duplicate within the
    ''' reply, counts as an error and shows two message boxes: the exception and the raw row.
    ''' </summary>
    Public Sub insertarAge_Not(ByVal linea() As String)
        Dim MYcounter As Integer = 0
        Dim contadorInsert As Integer = 0
        Dim contadorErrores As Integer = 0
        Dim adapter As New SqlCeDataAdapter
        Dim command, command2 As SqlCeCommand
        Dim connection As New SqlCeConnection
        Dim dtset As New DataSet

        connection.ConnectionString = PDAconnection
        command2 = New SqlCeCommand
        command2.Connection = connection

        Dim fecha As String = ""
        Dim fecha3 As DateTime = DateTime.Now


        command = connection.CreateCommand

        command.CommandText = "insert into AGENTES_NOTIFICANTES(CODI_AGEN_TAN, CODI_SEDE_SED, TIPO_AGEN_NOT, FLAG_ESTA_AGE, NOMB_AGEN_TAN, DEPARTAMENTO, PROVINCIA, DISTRITO ) values(@Param1, @Param2, @Param3, @Param4, @Param5, @Param6, @Param7, @Param8 )"

        Dim param As New SqlCeParameter("@Param1", SqlDbType.NVarChar)
        command.Parameters.Add(param)
        param = New SqlCeParameter("@Param2", SqlDbType.NVarChar)
        command.Parameters.Add(param)

        param = New SqlCeParameter("@Param3", SqlDbType.NVarChar)
        command.Parameters.Add(param)

        param = New SqlCeParameter("@Param4", SqlDbType.NVarChar)
        command.Parameters.Add(param)

        param = New SqlCeParameter("@Param5", SqlDbType.NVarChar)
        command.Parameters.Add(param)

        param = New SqlCeParameter("@Param6", SqlDbType.NVarChar)
        command.Parameters.Add(param)

        param = New SqlCeParameter("@Param7", SqlDbType.NVarChar)
        command.Parameters.Add(param)

        param = New SqlCeParameter("@Param8", SqlDbType.NVarChar)
        command.Parameters.Add(param)

        connection.Open()
        command.Prepare()

        Dim resultados As Integer = 0
        Dim duplicados As Integer = 0
        Dim eventos() As String

        Dim erro As Integer = 0


        For y As Integer = 0 To (linea.Length - 1) Step 1
            If Not linea(y) = "" Then

                Try

                    MYcounter = MYcounter + 1
                    contadorInsert = contadorInsert + 1
                    If MYcounter = 1000 Then
                        Text = contadorInsert
                        MYcounter = 1
                        connection.Close()
                        connection.Open()
                    End If
                    ' Each row needs eight "}"-separated fields, matching the eight columns in
                    ' order; the split is inside the Try, so a short row is counted like any other
                    ' failure.
                    eventos = (linea(y)).Split("}")
                    command.Parameters.Item("@Param1").Value = eventos(0).Trim
                    command.Parameters.Item("@Param2").Value = eventos(1).Trim
                    command.Parameters.Item("@Param3").Value = eventos(2).Trim
                    command.Parameters.Item("@Param4").Value = eventos(3).Trim
                    command.Parameters.Item("@Param5").Value = eventos(4).Trim
                    command.Parameters.Item("@Param6").Value = eventos(5).Trim
                    command.Parameters.Item("@Param7").Value = eventos(6).Trim
                    command.Parameters.Item("@Param8").Value = eventos(7).Trim

                    command.ExecuteNonQuery()

                    resultados = resultados + 1

                Catch ex As Exception
                    erro = erro + 1
                    MessageBox.Show(ex.ToString())
                    MessageBox.Show(linea(y))
                End Try

            End If
        Next

        connection.Close()
        respuesta = respuesta + vbNewLine + "Agentes Notificantes" + vbNewLine + "Insertados: " + resultados.ToString() + vbNewLine + "Con errores: " + erro.ToString() + vbNewLine + vbNewLine


    End Sub

    ''' <summary>
    ''' Fifth section into AGENTES_NOTIFICANTES_PERSONAL, also emptied beforehand. Each row has six
    ''' fields, and failures are counted without any message.
    ''' </summary>
    Public Sub insertarAge_Not_Per(ByVal linea() As String)
        Dim MYcounter As Integer = 0
        Dim contadorInsert As Integer = 0
        Dim contadorErrores As Integer = 0
        Dim adapter As New SqlCeDataAdapter
        Dim command, command2 As SqlCeCommand
        Dim connection As New SqlCeConnection
        Dim dtset As New DataSet

        connection.ConnectionString = PDAconnection
        command2 = New SqlCeCommand
        command2.Connection = connection

        Dim fecha As String = ""
        Dim fecha3 As DateTime = DateTime.Now


        command = connection.CreateCommand

        command.CommandText = "insert into AGENTES_NOTIFICANTES_PERSONAL(CODI_SEDE_SED, TIPO_AGEN_NOT, CODI_AGEN_TAN, SECUENCIAL, CODIGO_EMPLEADO, ESTADO ) values(@Param1, @Param2, @Param3, @Param4, @Param5, @Param6 )"

        Dim param As New SqlCeParameter("@Param1", SqlDbType.NVarChar)
        command.Parameters.Add(param)
        param = New SqlCeParameter("@Param2", SqlDbType.NVarChar)
        command.Parameters.Add(param)

        param = New SqlCeParameter("@Param3", SqlDbType.NVarChar)
        command.Parameters.Add(param)

        param = New SqlCeParameter("@Param4", SqlDbType.Int)
        command.Parameters.Add(param)

        param = New SqlCeParameter("@Param5", SqlDbType.NVarChar)
        command.Parameters.Add(param)

        param = New SqlCeParameter("@Param6", SqlDbType.NVarChar)
        command.Parameters.Add(param)

        connection.Open()
        command.Prepare()

        Dim resultados As Integer = 0
        Dim duplicados As Integer = 0
        Dim eventos() As String

        Dim erro As Integer = 0


        For y As Integer = 0 To (linea.Length - 1) Step 1
            If Not linea(y) = "" Then

                Try

                    MYcounter = MYcounter + 1
                    contadorInsert = contadorInsert + 1
                    If MYcounter = 1000 Then
                        Text = contadorInsert
                        MYcounter = 1
                        connection.Close()
                        connection.Open()
                    End If
                    eventos = (linea(y)).Split("}")
                    command.Parameters.Item("@Param1").Value = eventos(0).Trim
                    command.Parameters.Item("@Param2").Value = eventos(1).Trim
                    command.Parameters.Item("@Param3").Value = eventos(2).Trim
                    ' SECUENCIAL is an Int parameter. Val reads the leading number of the text, so
                    ' "12" and "12x" both give 12, while "" or "x" gives 0 instead of failing.
                    command.Parameters.Item("@Param4").Value = Val(eventos(3).Trim)
                    command.Parameters.Item("@Param5").Value = eventos(4).Trim
                    command.Parameters.Item("@Param6").Value = eventos(5).Trim

                    command.ExecuteNonQuery()

                    resultados = resultados + 1


                Catch ex As Exception
                    erro = erro + 1
                End Try

            End If
        Next

        connection.Close()
        respuesta = respuesta + vbNewLine + "Agentes Notificantes Personal" + vbNewLine + "Insertados: " + resultados.ToString() + vbNewLine + "Con errores: " + erro.ToString() + vbNewLine + vbNewLine


    End Sub

    ''' <summary>
    ''' Sixth section into MAESTRO_PERSONAL, emptied beforehand, with five fields per row.
    ''' </summary>
    Public Sub insertarPersonal(ByVal linea() As String)
        Dim MYcounter As Integer = 0
        Dim contadorInsert As Integer = 0
        Dim contadorErrores As Integer = 0
        Dim adapter As New SqlCeDataAdapter
        Dim command, command2 As SqlCeCommand
        Dim connection As New SqlCeConnection
        Dim dtset As New DataSet

        connection.ConnectionString = PDAconnection
        command2 = New SqlCeCommand
        command2.Connection = connection

        Dim fecha As String = ""
        Dim fecha3 As DateTime = DateTime.Now


        command = connection.CreateCommand

        command.CommandText = "insert into MAESTRO_PERSONAL(CODI_EMPL_PER, APE_PAT_PER, APE_MAT_PER, NOM_EMP_PER, NOMB_CORT_PER ) values(@Param1, @Param2, @Param3, @Param4, @Param5 )"

        Dim param As New SqlCeParameter("@Param1", SqlDbType.NVarChar)
        command.Parameters.Add(param)
        param = New SqlCeParameter("@Param2", SqlDbType.NVarChar)
        command.Parameters.Add(param)

        param = New SqlCeParameter("@Param3", SqlDbType.NVarChar)
        command.Parameters.Add(param)

        param = New SqlCeParameter("@Param4", SqlDbType.NVarChar)
        command.Parameters.Add(param)

        param = New SqlCeParameter("@Param5", SqlDbType.NVarChar)
        command.Parameters.Add(param)

        connection.Open()
        command.Prepare()

        Dim resultados As Integer = 0
        Dim duplicados As Integer = 0
        Dim eventos() As String

        Dim erro As Integer = 0


        For y As Integer = 0 To (linea.Length - 1) Step 1
            Try


                If Not linea(y) = "" Then


                    Try
                        MYcounter = MYcounter + 1
                        contadorInsert = contadorInsert + 1
                        If MYcounter = 1000 Then
                            Text = contadorInsert
                            MYcounter = 1
                            connection.Close()
                            connection.Open()
                        End If
                        eventos = (linea(y)).Split("}")
                        command.Parameters.Item("@Param1").Value = eventos(0).Trim
                        command.Parameters.Item("@Param2").Value = eventos(1).Trim
                        command.Parameters.Item("@Param3").Value = eventos(2).Trim
                        command.Parameters.Item("@Param4").Value = eventos(3).Trim
                        command.Parameters.Item("@Param5").Value = eventos(4).Trim

                        command.ExecuteNonQuery()

                        resultados = resultados + 1

                    Catch ex As Exception
                        ' Key violations count neither as errors nor as inserts, so an employee
                        ' code repeated in the reply is dropped silently. Only other failures
                        ' raise the error count.
                        If ex.ToString().IndexOf("Constraint name") < 0 Then
                            erro = erro + 1
                        End If

                    End Try

                End If

            Catch excep As Exception

                MessageBox.Show(excep.ToString())

            End Try
        Next

        connection.Close()
        respuesta = respuesta + vbNewLine + "Maestro Personal" + vbNewLine + "Insertados: " + resultados.ToString() + vbNewLine + "Con errores: " + erro.ToString() + vbNewLine + vbNewLine


    End Sub

    ''' <summary>
    ''' Applies the last section, using only its first row, which is shown in a message box first.
    ''' Fields 0 and 1 become CODIGO_PDA and NUM_PDA in T_VALIDAR_PDA. Field 2 is compared with the
    ''' stored t_reserva_codigo, and the larger one is kept. Neither UPDATE has a WHERE clause, so
    ''' each sets every row of its table.
    ''' </summary>
    Public Sub insertarPDA_INFO(ByVal linea() As String)
        MessageBox.Show(linea(0))
        Dim adapter As New SqlCeDataAdapter
        Dim command, command2 As SqlCeCommand
        Dim connection As New SqlCeConnection
        command2 = New SqlCeCommand
        Dim cod_pda As String
        Dim dtset As New DataSet

        connection.ConnectionString = PDAconnection
        command2.Connection = connection

        command = connection.CreateCommand
        command.CommandText = "UPDATE T_VALIDAR_PDA SET CODIGO_PDA=@Param1, NUM_PDA=@Param2"

        Dim param2 As New SqlCeParameter("@Param1", SqlDbType.NVarChar)
        command.Parameters.Add(param2)
        param2 = New SqlCeParameter("@Param2", SqlDbType.NVarChar)
        command.Parameters.Add(param2)

        connection.Open()
        command.Prepare()
        Dim cadena() As String = linea(0).Split("}")
        command.Parameters.Item("@Param1").Value = cadena(0).Trim
        command.Parameters.Item("@Param2").Value = cadena(1).Trim

        command.ExecuteNonQuery()
        connection.Close()
        command.Parameters().Clear()


        command.CommandText = "SELECT t_reserva_codigo FROM t_reserva_codigo"
        connection.Open()
        ' ExecuteScalar returns the first column of the first row, the code that Button2_Click
        ' sends as the c parameter.
        cod_pda = command.ExecuteScalar()
        Dim cod2 As String = ""

        Try
            ' The four characters at positions 6 to 9 of each code are compared as numbers. For a
            ' local "XXXXXX0120" and a downloaded "YYYYYY0098", a is 120 and b is 98, so the local
            ' code stays; on a tie the downloaded code wins. If either code is shorter than ten
            ' characters, Substring throws and the downloaded code is used.
            Dim a As Integer = CInt(Val(cod_pda.Trim().Substring(6, 4)))
            Dim b As Integer = CInt(Val(cadena(2).Trim().Substring(6, 4)))
            cod2 = ""
            If a > b Then
                cod2 = cod_pda.Trim()
            Else
                cod2 = cadena(2).Trim()
            End If
        Catch ex As Exception
            cod2 = cadena(2).Trim()
        End Try

        connection.Close()
        ' The parameter list was cleared after the first UPDATE, so @Param3 is the only parameter
        ' of this statement.
        command.CommandText = "UPDATE t_reserva_codigo SET t_reserva_codigo=@Param3"
        Dim param As New SqlCeParameter("@Param3", SqlDbType.NVarChar)
        command.Parameters.Add(param)
        connection.Open()
        command.Prepare()

        command.Parameters.Item("@Param3").Value = cod2
        command.ExecuteNonQuery()
        connection.Close()
    End Sub

    ''' <summary>
    ''' After confirmation, empties the four transit tables that Button2_Click reads from the first
    ''' database. The precinto, animal and productos tables are deleted before DEFENSA_TRANSITO
    ''' itself. DEFENSA_TRANSITO_RESPONSABLE and VEHICULOS_AGRARIOS_REGISTRO, which are in the
    ''' second database, are left as they are.
    ''' </summary>
    Private Sub Btn_limpiarPDA_Click(sender As System.Object, e As System.EventArgs) Handles Btn_limpiarPDA.Click
        If MessageBox.Show("Se eliminará permanentemente el registro seleccionado...  " + vbNewLine + "¿DESEA CONTINUAR?", "?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.OK Then

            connection.ConnectionString = PDAconnection
            command.Connection = connection
            adapter.SelectCommand = command

            command.CommandText = "DELETE DEFENSA_PRECINTO"
            connection.Open()
            command.ExecuteNonQuery()
            connection.Close()

            command.CommandText = "DELETE DEFENSA_TRANSITO_ANIMAL"
            connection.Open()
            command.ExecuteNonQuery()
            connection.Close()

            command.CommandText = "DELETE DEFENSA_TRANSITO_PRODUCTOS"
            connection.Open()
            command.ExecuteNonQuery()
            connection.Close()

            command.CommandText = "DELETE DEFENSA_TRANSITO"
            connection.Open()
            command.ExecuteNonQuery()
            connection.Close()

            MessageBox.Show("Los registros se eliminaron correctamente ...")

        End If
    End Sub

    Private Sub PictureBox2_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Checks the connection and the app version with a GET to versionpda.jsp. On success it
    ''' enables Button2, Button4 and TextBox1 and hides this picture. On failure it disables them,
    ''' keeps the picture visible and shows an error. The first "|"-separated value of the reply is
    ''' the server's version.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox1.Click
        Dim ver_versionpda As Boolean = False
        respuesta = ""
        Dim miBrowser As Net.HttpWebRequest
        Dim myHttpWBR As Net.HttpWebResponse
        Dim tempStream As IO.StreamReader
        Dim ResponseURL As String
        Cursor.Current = Cursors.WaitCursor
        Try

            ResponseURL = ""
            Dim url3 As String = Configuration.ConfigurationManager.AppSettings("ServidorCentral") + "versionpda.jsp?m=LANVEVIK"
            miBrowser = DirectCast(Net.WebRequest.Create(url3), Net.HttpWebRequest)
            myHttpWBR = DirectCast(miBrowser.GetResponse, Net.HttpWebResponse)
            tempStream = New IO.StreamReader(myHttpWBR.GetResponseStream, System.Text.Encoding.Default)
            ResponseURL = tempStream.ReadToEnd()
            tempStream.Close()
            myHttpWBR.Close()
            respuesta = "Conección Establecida..."
            Button2.Enabled = True
            Button4.Enabled = True
            TextBox1.Enabled = True
            PictureBox1.Visible = False

            Dim valores() As String = ResponseURL.Split("|")
            ' Val compares the versions as numbers and always uses "." as the decimal point. A
            ' label of "1.2" against a reply of "1.3|..." gives 1.2 < 1.3 and triggers the update.
            ' A non-numeric label counts as 0.
            If (Val(Login.LabelVersion.Text) < Val(valores(0))) Then
                ver_versionpda = True
            End If
        Catch ex As Exception
            respuesta = ""
            Button2.Enabled = False
            Button4.Enabled = False
            TextBox1.Enabled = False
            PictureBox1.Visible = True
            MessageBox.Show("Error de conección..." + vbNewLine + "Asegurese que el dispositivo este conectado a internet y que la direccion web sea la correcta.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try


        Cursor.Current = Cursors.Default
        ' When the server is newer, Actualizador.exe is started from this program's folder with
        ' the module name as its argument. This form is hidden, Login is shown, and the process's
        ' main window is asked to close.
        If (ver_versionpda = True) Then
            Dim p As New ProcessStartInfo
            p.FileName = DLLPath(True) & "Actualizador.exe"
            p.Arguments = "LANVEVIK"
            Process.Start(p)
            Me.Hide()
            Login.Show()
            Dim proceso As System.Diagnostics.Process = System.Diagnostics.Process.GetCurrentProcess()
            proceso.CloseMainWindow()
        End If
    End Sub


    ''' <summary>
    ''' CodeBase is a file URI; Uri.LocalPath turns it into a path, and GetDirectoryName strips the
    ''' file name. With backSlash set to True, a file name such as "Actualizador.exe" can be
    ''' appended directly, as PictureBox1_Click does.
    ''' </summary>
    Public Function DLLPath(Optional ByVal backSlash As Boolean = False) As String
        ' Función que devuelve el directorio de la DLL, donde está almacenada. Con o sin backSlash final. (Por defecto no)
        Dim ArchivoEnDll As String = New Uri(Reflection.Assembly.GetExecutingAssembly().GetName().CodeBase.ToString()).LocalPath
        Dim PathEnDLL As String = System.IO.Path.GetDirectoryName(ArchivoEnDll)
        If backSlash Then
            PathEnDLL = PathEnDLL & "\"
        End If
        Return PathEnDLL
    End Function

End Class

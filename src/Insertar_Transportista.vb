' Saves a carrier record into the local SQL Server Compact database and returns to the Bucar_CBE
' form. On the save menu, calcularTRANSPORTISTA first reads MAX(CONTADOR) and derives the next
' request code. The required text boxes are then checked, the trimmed and upper-cased values are
' written with a parameterized command, and insertar_contador adds a row to CONTADOR. The shared
' adapter, command, connection and dtset fields serve only calcularTRANSPORTISTA, and the save and
' counter routines open their own local connections.
Imports System.Data.SqlServerCe
Public Class Insertar_Transportista
    ''' <summary>
    ''' Reused by every calcularTRANSPORTISTA call; its connection string and command text are set
    ''' again each time.
    ''' </summary>
    Dim adapter As New SqlCeDataAdapter()
    Dim connection As New SqlCeConnection()
    Dim command As New SqlCeCommand()
    Dim dtset As New DataSet()
    Dim dtset1 As New DataSet()
    Dim i As Integer
    ''' <summary>
    ''' Copied from Login once when the form instance is built, so later changes on Login do not
    ''' reach this form.
    ''' </summary>
    Dim PDAconeccion As String = Login.PDAConeccion
    Dim PDAconeccion2 As String = Login.PDAConeccion2
    ''' <summary>
    ''' Set by calcularTRANSPORTISTA and written as CODIGO_SOLICITUD, so it must be computed before
    ''' the save command runs.
    ''' </summary>
    Dim codigoTrans As String
    Sub New()
        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()


        ' Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub
    ''' <summary>
    ''' Empties all seven inputs; callers run it after hiding the form, so the same instance reopens
    ''' blank.
    ''' </summary>
    Public Sub limpiar()
        TextBoxDNITran.Text = ""
        TextBoxNumePlac2.Text = ""
        TextBoxNumPlac.Text = ""
        TextBoxBrevTra.Text = ""
        TextBoxApePat.Text = ""
        TextBoxApeMat.Text = ""
        TextBoxNombres.Text = ""
    End Sub
    Public Sub cargarDatos()

    End Sub
    ''' <summary>
    ''' Save handler. It gathers one line per missing field and writes nothing unless every required
    ''' field has text.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' This local connection hides the field of the same name, so the Catch below closes only
        ' this one.
        Dim connection As New SqlCeConnection()
        Try

            ' It runs before validation, so a failed counter read jumps to the Catch and nothing
            ' is saved.
            calcularTRANSPORTISTA()

            Dim s As String = ""
            ' Checks the trimmed length, as the fields are stored trimmed. Plate 2 is optional.
            If TextBoxDNITran.Text.Trim.Length = 0 Then
                s += ("* Ingrese el Nro DNI" & vbCrLf)
            End If
            If TextBoxApePat.Text.Trim.Length = 0 Then
                s += ("* Ingrese el Apellido Paterno" & vbCrLf)
            End If
            If TextBoxApeMat.Text.Trim.Length = 0 Then
                s += ("* Ingrese el Apellido Materno" & vbCrLf)
            End If
            If TextBoxNombres.Text.Trim.Length = 0 Then
                s += ("Ingrese los  Nombres" & vbCrLf)
            End If
            If TextBoxBrevTra.Text.Trim.Length = 0 Then
                s += ("Ingrese el Nro Brevete" & vbCrLf)
            End If
            If TextBoxNumPlac.Text.Trim.Length = 0 Then
                s += ("Ingrese el Numero de Placa" & vbCrLf)
            End If
            If (s.Length = 0) Then
                connection.ConnectionString = PDAconeccion2
                Dim command As SqlCeCommand = connection.CreateCommand
                ' The form caption picks the statement; parameters 1 to 12 are bound in both
                ' cases.
                If Me.Text = "Insertar Transportista" Then
                    command.CommandText = "insert into VEHICULOS_AGRARIOS_REGISTRO(APELLIDO_PATERNO, APELLIDO_MATERNO, NOMBRES, TIPO_PERSONA, RAZON_SOCIAL, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, NUMERO_BREVETE, PLACA_VEHICULO, PLACA_CARRETA, PDA, CODIGO_SOLICITUD ) values(@Param1, @Param2, @Param3, @Param4, @Param5,@Param6, @Param7, @Param8, @Param9, @Param10, @Param11, @Param12 )"
                Else
                    command.CommandText = "UPDATE VEHICULOS_AGRARIOS_REGISTRO SET ESPE_ANIM_ANI=@Param4, NCANTIDAD=@Param5, RAZA_ANIM_RAZ=@Param6, SEXO=@Param7, EDAD=@Param8, CARACTERISTICA_EDAD=@Param9, IDENTIFICACION_INDIVIDUAL=@Param10, NUMERO_CERTIFICADO=@Param11, NUMERO_LOTE=@Param12, CODI_DEPA_ORI=@Param13, CODI_PROV_ORI=@Param14, CODI_DIST_ORI=@Param15, FECHA_CERTIFICADO=@Param16, USER_CREA=@Param17, FECH_CREA=@Param18, USER_MODI=@Param19, FECH_MODI=@Param20, SEGUIMIENTO=@Param21, CODI_ANIM_ANI=@Param22, PDA=@Param23   WHERE CODI_SEDE_SED=@Param1 and NUME_LANVEVIK_TRA=@Param2 AND NSECUENCIAL=@Param3"
                End If

                Dim paramApellidoPaterno As New SqlCeParameter("@Param1", SqlDbType.NVarChar)
                command.Parameters.Add(paramApellidoPaterno)
                Dim paramApellidoMaterno As New SqlCeParameter("@Param2", SqlDbType.NVarChar)
                command.Parameters.Add(paramApellidoMaterno)

                Dim paramNombres As New SqlCeParameter("@Param3", SqlDbType.NVarChar)
                command.Parameters.Add(paramNombres)
                Dim paramTipoPersona As New SqlCeParameter("@Param4", SqlDbType.NVarChar)
                command.Parameters.Add(paramTipoPersona)
                Dim paramRazonSocial As New SqlCeParameter("@Param5", SqlDbType.NVarChar)
                command.Parameters.Add(paramRazonSocial)
                Dim paramTipoDocumento As New SqlCeParameter("@Param6", SqlDbType.NVarChar)
                command.Parameters.Add(paramTipoDocumento)
                Dim paramNumeroDocumento As New SqlCeParameter("@Param7", SqlDbType.NVarChar)
                command.Parameters.Add(paramNumeroDocumento)
                Dim paramBrevete As New SqlCeParameter("@Param8", SqlDbType.NVarChar)
                command.Parameters.Add(paramBrevete)
                Dim paramPlaca As New SqlCeParameter("@Param9", SqlDbType.NVarChar)
                command.Parameters.Add(paramPlaca)
                Dim paramCarreta As New SqlCeParameter("@Param10", SqlDbType.NVarChar)
                command.Parameters.Add(paramCarreta)
                Dim paramPDA As New SqlCeParameter("@Param11", SqlDbType.NVarChar)
                command.Parameters.Add(paramPDA)
                Dim paramCodigoSolicitud As New SqlCeParameter("@Param12", SqlDbType.NVarChar)
                command.Parameters.Add(paramCodigoSolicitud)
                ' The parameters are declared before Prepare and get their values only afterwards,
                ' on the open connection.
                connection.Open()
                command.Prepare()
                command.Parameters("@Param1").Value = Me.TextBoxApePat.Text.Trim.ToUpper
                command.Parameters("@Param2").Value = Me.TextBoxApeMat.Text.Trim.ToUpper
                command.Parameters("@Param3").Value = Me.TextBoxNombres.Text.Trim.ToUpper
                command.Parameters("@Param4").Value = "N"
                ' The display name is built as names, paternal surname, then maternal surname,
                ' e.g. " x ", "y", "z" gives "X Y Z".
                command.Parameters("@Param5").Value = (Me.TextBoxNombres.Text.Trim.ToUpper & " " & Me.TextBoxApePat.Text.Trim.ToUpper & " " & Me.TextBoxApeMat.Text.Trim.ToUpper)
                command.Parameters("@Param6").Value = "01"
                command.Parameters("@Param7").Value = Me.TextBoxDNITran.Text.Trim
                command.Parameters("@Param8").Value = Me.TextBoxBrevTra.Text.Trim.ToUpper
                command.Parameters("@Param9").Value = Me.TextBoxNumPlac.Text.Trim.ToUpper
                ' Plate 2 is not validated, so an empty box saves an empty string.
                command.Parameters("@Param10").Value = Me.TextBoxNumePlac2.Text.Trim.ToUpper
                command.Parameters("@Param11").Value = "1"
                command.Parameters("@Param12").Value = codigoTrans
                command.ExecuteNonQuery()
                connection.Close()
                ' The counter row is added only after the insert succeeds, so a failed save leaves
                ' CONTADOR unchanged.
                insertar_contador()
                Bucar_CBE.Show()
                Bucar_CBE.cargarNuevos()
                ' The list form is shown and refreshed before this form hides and clears, so the
                ' new record appears at once.
                Me.Hide()
                limpiar()
            Else
                MessageBox.Show(s)
            End If
        Catch ex As Exception
            ' On any error the form stays open with the user's input kept, and the full exception
            ' text is shown.
            connection.Close()
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Cancel handler: returns to the list form without saving and discards the typed values.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Bucar_CBE.Show()
        Me.Hide()
        limpiar()
    End Sub
    Sub calcularTRANSPORTISTA()
        connection.ConnectionString = PDAconeccion2
        command.Connection = connection
        adapter.SelectCommand = command


        command.CommandText = "SELECT MAX(CONTADOR) FROM CONTADOR "
        adapter.SelectCommand = command
        ' Dropping old tables makes Tables(0) hold this query's result, not a previous one.
        dtset.Tables.Clear()
        adapter.Fill(dtset)
        ' MAX over an empty table still returns one row holding NULL. Its ToString is "", Val
        ' gives 0, and the code becomes "1".
        If (dtset.Tables(0).Rows.Count = 0) Then
            codigoTrans = "1"
        Else
            ' For example, a MAX of 41 yields codigoTrans "42".
            codigoTrans = (Val(dtset.Tables(0).Rows(0)(0).ToString) + 1).ToString
        End If

    End Sub
    ''' <summary>
    ''' Adds one row marked "A" to CONTADOR on its own connection. Errors are shown here and not
    ''' passed back to the save handler.
    ''' </summary>
    Sub insertar_contador()
        'InsertarContador
        Dim connection As New SqlCeConnection()
        Try
            connection.ConnectionString = PDAconeccion2
            Dim command As SqlCeCommand = connection.CreateCommand
            command.Parameters.Clear()
            command.CommandText = "INSERT INTO CONTADOR (MARCA) values(@Param1 )"
            Dim paramMarca As New SqlCeParameter("@Param1", SqlDbType.NVarChar)
            command.Parameters.Add(paramMarca)
            connection.Open()
            command.Prepare()
            command.Parameters("@Param1").Value = "A"
            command.ExecuteNonQuery()
            connection.Close()
        Catch ex As Exception
            connection.Close()
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
End Class

''' <summary>
''' A Windows Forms screen that collects a responsible party's type, name, document type and
''' document number, and inserts them as one row into a SQL Server CE table. The combo boxes are
''' filled by cargarDatos, and the insert reads a code from the end of each selected item's text.
''' After a successful insert, or on the cancel menu, control goes back to Bucar_CBE. limpiar then
''' empties the combo lists, so cargarDatos must run again before the form is reused.
''' </summary>
Public Class Insertar_Responsable

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

    Dim adapter As New System.Data.SqlServerCe.SqlCeDataAdapter
    Dim connection As New System.Data.SqlServerCe.SqlCeConnection
    Dim command As New System.Data.SqlServerCe.SqlCeCommand
    Dim dtset As New DataSet
    Private i As Integer
    Dim dtset1 As New DataSet
    Public tablaProd As New DataTable("tablaProd", "tablaProd")
    Dim nRow As Integer = 0

    ''' <summary>
    ''' Field initializers run once, when the form is constructed. Later changes to the Login
    ''' connection strings are therefore not seen by this instance.
    ''' </summary>
    Dim PDAconeccion As String = Login.PDAConeccion
    Dim PDAconeccion2 As String = Login.PDAConeccion2
    Dim NumeroLANVEVIK As String

    Public Sub cargarDatos()
        ' The insert keeps only the last character of the trimmed item text. For example,
        ' "Apoderado ... C" becomes "C", so the code must stay the final character and the spaces
        ' only pad the display.
        ComboBoxTipoResp.Items.Add("Propietario                                                                                        P")
        ComboBoxTipoResp.Items.Add("Apoderado                                                                                           C")
        ' The insert takes the last two characters of the trimmed text. For example, "RUC ... 04"
        ' yields "04", so every document code here must be exactly two characters.
        ComboBoxTipoDocu.Items.Add("DNI                                                                                          01")
        ComboBoxTipoDocu.Items.Add("RUC                                                                                          04")
        ComboBoxTipoDocu.Items.Add("CE                                                                                          05")

    End Sub
    ''' <summary>
    ''' This removes the combo items themselves, not just the selection, so the lists stay empty
    ''' until cargarDatos is called again.
    ''' </summary>
    Public Sub limpiar()
        ComboBoxTipoDocu.Items.Clear()
        ComboBoxTipoResp.Items.Clear()
        TextBoxNumDocu.Text = ""
        TextBoxRazonSocial.Text = ""

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Dim conexion As New System.Data.SqlServerCe.SqlCeConnection
        Try
            Dim mensaje As String = ""
            ' Every missing field is gathered into one message. A field of spaces alone counts as
            ' empty, since the insert stores it trimmed.
            If ComboBoxTipoResp.Text.Length = 0 Then
                mensaje = mensaje & "* Seleccione un Tipo de Responsable" & Chr(13) & Chr(10)

            End If
            If TextBoxRazonSocial.Text.Trim.Length = 0 Then
                mensaje = mensaje & "Ingrese el Nombre de Responsable o la Razón Social" & Chr(13) & Chr(10)
            End If
            If ComboBoxTipoDocu.Text.Length = 0 Then
                mensaje = mensaje & "Seleccione Tipo de Documento" & Chr(13) & Chr(10)
            End If
            If TextBoxNumDocu.Text.Trim.Length = 0 Then
                mensaje = mensaje & "Ingrese el Numero de Documento" & Chr(13) & Chr(10)
            End If
            If mensaje.Length = 0 Then
                conexion.ConnectionString = PDAconeccion2

                Dim command As System.Data.SqlServerCe.SqlCeCommand = conexion.CreateCommand
                ' The INSERT text is assigned only while the form caption is exactly "Insertar
                ' Responsable". Under any other caption the command has no text, execution throws,
                ' and the Catch reports it.
                If Me.Text = "Insertar Responsable" Then
                    command.CommandText = "INSERT INTO DEFENSA_TRANSITO_RESPONSABLE(TIPO_DOCU_DOC, NOMB_PERS_RES, NUME_DOCU_DOC, APELLIDO_PATERNO_RESPONSABLE, APELLIDO_MATERNO_RESPONSABLE, NOMBRE_RESPONSABLE, PDA, TIPO_RESP_TRA ) values(@Param1, @Param2, @Param3, @Param4, @Param5, @Param6, @Param7, @Param8 )"
                End If

                ' All eight parameters are declared as NVarChar before Prepare, and their values
                ' are assigned afterwards by name.
                Dim Param0 As System.Data.SqlServerCe.SqlCeParameter
                Param0 = New System.Data.SqlServerCe.SqlCeParameter("@Param1", SqlDbType.NVarChar)
                command.Parameters.Add(Param0)
                Param0 = New System.Data.SqlServerCe.SqlCeParameter("@Param2", SqlDbType.NVarChar)
                command.Parameters.Add(Param0)
                Param0 = New System.Data.SqlServerCe.SqlCeParameter("@Param3", SqlDbType.NVarChar)
                command.Parameters.Add(Param0)
                Param0 = New System.Data.SqlServerCe.SqlCeParameter("@Param4", SqlDbType.NVarChar)
                command.Parameters.Add(Param0)
                Param0 = New System.Data.SqlServerCe.SqlCeParameter("@Param5", SqlDbType.NVarChar)
                command.Parameters.Add(Param0)
                Param0 = New System.Data.SqlServerCe.SqlCeParameter("@Param6", SqlDbType.NVarChar)
                command.Parameters.Add(Param0)
                Param0 = New System.Data.SqlServerCe.SqlCeParameter("@Param7", SqlDbType.NVarChar)
                command.Parameters.Add(Param0)
                Param0 = New System.Data.SqlServerCe.SqlCeParameter("@Param8", SqlDbType.NVarChar)
                command.Parameters.Add(Param0)
                ' The connection is opened before Prepare because Prepare works against an open
                ' connection.
                conexion.Open()
                command.Prepare()
                command.Parameters("@Param1").Value = ComboBoxTipoDocu.Text.Trim.Substring(ComboBoxTipoDocu.Text.Trim.Length - 2, 2)
                command.Parameters("@Param2").Value = TextBoxRazonSocial.Text.Trim
                command.Parameters("@Param3").Value = TextBoxNumDocu.Text.Trim.ToUpper
                ' The surname and given-name columns are stored empty, and the whole name goes
                ' into NOMB_PERS_RES. The PDA column is always set to "1".
                command.Parameters("@Param4").Value = ""
                command.Parameters("@Param5").Value = ""
                command.Parameters("@Param6").Value = ""
                command.Parameters("@Param7").Value = "1"
                command.Parameters("@Param8").Value = ComboBoxTipoResp.Text.Trim.Substring(ComboBoxTipoResp.Text.Trim.Length - 1, 1)
                command.ExecuteNonQuery()
                conexion.Close()
                ' Bucar_CBE is shown and told to load new rows before this form hides and clears
                ' itself.
                Bucar_CBE.Show()
                Bucar_CBE.cargarNuevos()
                Me.Hide()
                limpiar()
            Else
                MessageBox.Show(mensaje)
            End If
        Catch ex As Exception

            ' The connection may never have opened if the failure came earlier, and Close on a
            ' closed connection does nothing. The full exception text is shown to the user.
            conexion.Close()
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Cancel returns to Bucar_CBE without inserting, and it still empties the combo lists through
    ''' limpiar.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Bucar_CBE.Show()
        Me.Hide()
        limpiar()
    End Sub

End Class

' This form builds a list of payments for one lanvevik value and sede, shows it in DataGrid1
' through tablaPago, and saves it to the DEFENSA_TRANSITO_PAGOS table in a SQL Server CE database.
' Each payment holds a deposit date, deposit slip number, receipt date, receipt number and amount.
' cargar and cargarDelLANVEVIK both read lanvevik, so it has to be set before either runs. Saving
' first deletes the stored rows for that sede and lanvevik, then inserts every grid row with a
' 1-based sequence. Both menu items return to BaseLANVEVIK, hide the form and clear the inputs and
' rows so the same instance can be reused.
Imports System.Data.SqlServerCe

Public Class LANVEVIK_Pago
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The table name matches the MappingName set in cargar, which lets the grid style apply to it.
    ''' grabar and cargarDelLANVEVIK reach its columns by position, so their order matters.
    ''' </summary>
    Public tablaPago As New DataTable("tablaPago", "tablaPago")
    Dim adapter As New SqlCeDataAdapter
    Dim connection As New SqlCeConnection
    Dim command As New SqlCeCommand
    Dim dtset As New DataSet
    ''' <summary>
    ''' i is the loop counter for cargarDelLANVEVIK; grabar declares its own loop variable with the
    ''' same name, which hides this field there.
    ''' </summary>
    Dim i As Integer, secu As Integer
    Public lanvevik As String
    ''' <summary>
    ''' The connection string is read from Login when the form instance is created, and eliminar,
    ''' grabar and cargarDelLANVEVIK all use it.
    ''' </summary>
    Dim coneccionPDA As String = Login.PDAConeccion

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier constructor después de llamar a InitializeComponent()

    End Sub

    Private Sub LANVEVIK_Pago_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Columns are created without a type, so they hold strings. By position they are 0 deposit
        ' date, 1 slip, 2 receipt date, 3 receipt number and 4 amount.
        tablaPago.Columns.Add("Fec. Dep.")
        tablaPago.Columns.Add("N° Boleta")
        tablaPago.Columns.Add("Fec. Rec.")
        tablaPago.Columns.Add("N° Recibo")
        tablaPago.Columns.Add("Pago")

        DataGrid1.DataSource = tablaPago
    End Sub

    Public Sub cargar()
        'Personalizar las columnas del datagrid
        Try
            Dim tablaEstilo As DataGridTableStyle
            tablaEstilo = New DataGridTableStyle
            tablaEstilo.MappingName = "tablaPago"
            DataGrid1.TableStyles.Clear()
            DataGrid1.TableStyles.Add(tablaEstilo)
            'A continuación llamo a las columnas del datagrid para ir dandoles su ancho
            DataGrid1.TableStyles("tablaPago").GridColumnStyles("Fec. Dep.").Width = 60
            DataGrid1.TableStyles("tablaPago").GridColumnStyles("N° Boleta").Width = 60
            DataGrid1.TableStyles("tablaPago").GridColumnStyles("Fec. Rec.").Width = 60
            DataGrid1.TableStyles("tablaPago").GridColumnStyles("N° Recibo").Width = 60
            DataGrid1.TableStyles("tablaPago").GridColumnStyles("Pago").Width = 40
        Catch ex As Exception
        End Try

        ' The sede text is taken to be a three-character code, one separator character, and then
        ' the description from index 4, so "001 Norte" gives "001" and "Norte". This runs outside
        ' the Try, so a text shorter than four characters throws here.
        TextBoxCodSede.Text = Login.ComboBoxSede.Text.Substring(0, 3)
        TextBoxSedeDes.Text = Login.ComboBoxSede.Text.Substring(4, Login.ComboBoxSede.Text.Length - 4)
        TextBoxNLanvevik.Text = Me.lanvevik
        DateTimePicker1.Value = DateTime.Now
        DateTimePicker2.Value = DateTime.Now

    End Sub

    ''' <summary>
    ''' Leaves without saving anything; the stored rows are not touched.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        BaseLANVEVIK.Show()
        Me.Hide()
        limpiar()                                               'Limpio los datos
        ' The form is only hidden, and cargarDelLANVEVIK appends rows, so without this the next load
        ' would repeat entries.
        tablaPago.Rows.Clear()                                'Limpio la tabla (para evitar duplicidad de datos)
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' Existing rows are deleted first so the inserts that follow replace the earlier set. If
        ' eliminar fails, nothing is saved and the form stays open with its rows.
        If Not eliminar() Then Exit Sub
        ' grabar shows its own error message and returns nothing, so the steps below run whether
        ' or not the inserts succeeded.
        grabar()                                                'Envio el método para grabar en la BD
        BaseLANVEVIK.Show()                                         'Regreso a la base del LANVEVIK
        Me.Hide()                                               'Escondo este formulario
        limpiar()                                               'Limpio los datos
        tablaPago.Rows.Clear()                                'Limpio la tabla (para evitar duplicidad de datos)
    End Sub

    ''' <summary>
    ''' Only the entry fields are reset; the grid rows and the sede and lanvevik boxes are kept.
    ''' </summary>
    Public Sub limpiar()
        TextBoxNdepo.Text = ""
        TextBoxNreci.Text = ""
        TextBoxPago.Text = ""
        DateTimePicker1.Value = DateTime.Now
        DateTimePicker2.Value = DateTime.Now
    End Sub

    Private Sub ButtonAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAgregar.Click
        ' Values are stored as displayed text. The picker text is sent later to DateTime
        ' parameters, and the amount goes through Val, so "12.50" gives 12.5 and "abc" gives 0.
        tablaPago.Rows.Add(New Object() {DateTimePicker1.Text, TextBoxNdepo.Text, DateTimePicker2.Text, TextBoxNreci.Text, TextBoxPago.Text})
        limpiar()
    End Sub

    Function eliminar() As Boolean

        Try

            'BD de CE usando vb.net
            connection.ConnectionString = Me.coneccionPDA
            command.Connection = connection
            command.CommandText = "DELETE FROM DEFENSA_TRANSITO_PAGOS WHERE CODI_SEDE_SED = @sede AND NUME_LANVEVIK_TRA = @lanvevik"
            ' The command and connection fields are shared with cargarDelLANVEVIK, so old
            ' parameters are cleared before new ones are added.
            command.Parameters.Clear()
            command.Parameters.AddWithValue("@sede", Login.ComboBoxSede.Text.Substring(0, 3))
            command.Parameters.AddWithValue("@lanvevik", Me.lanvevik)
            connection.Open()
            command.ExecuteNonQuery()
            connection.Close()
            Return True

        Catch ex As Exception
            connection.Close()
            MessageBox.Show(ex.ToString)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Uses its own connection and one command whose nine parameters are created once and refilled
    ''' for each row.
    ''' </summary>
    Sub grabar()
        'grabando en la BD

        Dim localconnection As SqlCeConnection
        Try

            'BD de CE usando vb.net
            Dim localcmd As SqlCeCommand
            localconnection = New SqlCeConnection

            localconnection.ConnectionString = Me.coneccionPDA

            localcmd = localconnection.CreateCommand
            localcmd.CommandText = "INSERT INTO DEFENSA_TRANSITO_PAGOS (CODI_SEDE_SED, NUME_LANVEVIK_TRA, SECUENCIA, FECH_DEPO_BOL, NUME_DEPO_BOL, NUME_RECI_SEN, PREC_PASE_TRA, FECH_CREA, PDA ) values(@Param1, @Param2, @Param3, @Param4, @Param5, @Param6, @Param7, @Param8, @Param9)"

            Dim param As New SqlCeParameter("@Param1", SqlDbType.NVarChar)
            localcmd.Parameters.Add(param)

            param = New SqlCeParameter("@Param2", SqlDbType.NVarChar)
            localcmd.Parameters.Add(param)

            param = New SqlCeParameter("@Param3", SqlDbType.Int)
            localcmd.Parameters.Add(param)

            param = New SqlCeParameter("@Param4", SqlDbType.DateTime)
            localcmd.Parameters.Add(param)

            param = New SqlCeParameter("@Param5", SqlDbType.NVarChar)
            localcmd.Parameters.Add(param)

            param = New SqlCeParameter("@Param6", SqlDbType.NVarChar)
            localcmd.Parameters.Add(param)

            param = New SqlCeParameter("@Param7", SqlDbType.Float)
            localcmd.Parameters.Add(param)

            param = New SqlCeParameter("@Param8", SqlDbType.DateTime)
            localcmd.Parameters.Add(param)

            param = New SqlCeParameter("@Param9", SqlDbType.NVarChar)
            localcmd.Parameters.Add(param)

            localconnection.Open()

            ' Rows 0 to n-1 are saved as SECUENCIA 1 to n. With an empty table the loop never
            ' runs, so after eliminar no payments remain stored for this lanvevik.
            For i As Integer = 0 To (tablaPago.Rows.Count - 1)

                localcmd.Prepare()
                localcmd.Parameters("@Param1").Value = Login.ComboBoxSede.Text.Substring(0, 3)
                ' The lanvevik value comes from the text box that cargar fills from Me.lanvevik,
                ' while eliminar uses Me.lanvevik directly.
                localcmd.Parameters("@Param2").Value = TextBoxNLanvevik.Text
                localcmd.Parameters("@Param3").Value = i + 1
                localcmd.Parameters("@Param4").Value = tablaPago.Rows(i).Item(0).ToString.Trim
                localcmd.Parameters("@Param5").Value = tablaPago.Rows(i).Item(1).ToString.Trim
                localcmd.Parameters("@Param6").Value = tablaPago.Rows(i).Item(3).ToString.Trim
                localcmd.Parameters("@Param7").Value = Val(tablaPago.Rows(i).Item(4).ToString.Trim)
                ' FECH_CREA takes the receipt date column, and cargarDelLANVEVIK maps it back into
                ' that same column.
                localcmd.Parameters("@Param8").Value = tablaPago.Rows(i).Item(2).ToString.Trim
                ' The PDA column is always written as "1".
                localcmd.Parameters("@Param9").Value = "1"
                localcmd.ExecuteNonQuery()

            Next
            localconnection.Close()

        Catch ex As Exception
            localconnection.Close()
            MessageBox.Show(ex.ToString)
        End Try

    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        ' CurrentRowIndex is -1 when the grid has no current row, so clicking with an empty grid
        ' does nothing.
        If DataGrid1.CurrentRowIndex >= 0 Then
            ' Every row is added through Rows.Add and never accepted, so Delete removes it from
            ' Rows outright, and grabar's count no longer includes it.
            tablaPago.Rows.Item(DataGrid1.CurrentRowIndex).Delete()                                      'Elimina el registro
        End If
    End Sub

    Public Sub cargarDelLANVEVIK()
        'Cargando la info del servidor
        Try

            'SQL Server CE using VB.net
            connection.ConnectionString = Me.coneccionPDA
            command.Connection = connection
            adapter.SelectCommand = command
            command.CommandText = "SELECT FECH_DEPO_BOL, NUME_DEPO_BOL, NUME_RECI_SEN, PREC_PASE_TRA, FECH_CREA FROM DEFENSA_TRANSITO_PAGOS WHERE CODI_SEDE_SED = @sede AND NUME_LANVEVIK_TRA = @lanvevik"
            command.Parameters.Clear()
            command.Parameters.AddWithValue("@sede", Login.ComboBoxSede.Text.Substring(0, 3))
            ' A Nothing lanvevik is sent as an empty string so the parameter always has a value.
            command.Parameters.AddWithValue("@lanvevik", If(Me.lanvevik, ""))
            adapter.SelectCommand = command
            ' Tables are cleared so Fill creates a fresh Tables(0) each time instead of merging
            ' into the previous result.
            dtset.Tables.Clear()
            adapter.Fill(dtset)

            'Obteniendo los registros del DataSet y los
            'agrego al DataGrid

            If dtset.Tables(0).Rows.Count > 0 Then
                For i = 0 To dtset.Tables(0).Rows.Count - 1
                    ' The SELECT order (deposit date, slip, receipt number, amount, FECH_CREA) is
                    ' rearranged to the grid order using indexes 0, 1, 4, 2, 3. Values are turned
                    ' into text because the grid columns are strings.
                    tablaPago.Rows.Add(New Object() {dtset.Tables(0).Rows(i).Item(0), dtset.Tables(0).Rows(i).Item(1), dtset.Tables(0).Rows(i).Item(4), dtset.Tables(0).Rows(i).Item(2), dtset.Tables(0).Rows(i).Item(3)})
                Next
            End If

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

End Class

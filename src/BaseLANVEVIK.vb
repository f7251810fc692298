' Lists transit certificates stored in DEFENSA_TRANSITO in a local SQL Server Compact database,
' and lets the user open, edit, copy, delete, void, search and print them. cargar and
' ButtonBuscar_Click fill tablaLANVEVIK, turning status and type codes into words, and select a
' row. DataGrid1_CurrentCellChanged then enables the buttons from that row's status and checks
' whether its origin or animal detail exists, marking missing detail in red. The class-level
' adapter, connection, command and datasets are shared by these methods, so each one resets
' CommandText and Parameters before use. imprimir builds label commands, sends them to
' SerialPort1, raises the copy count and closes an open record, and cargar reloads the list after
' every change.
Imports System.Data.SqlServerCe
Imports System.IO.Ports
Imports System.Text

Partial Public Class BaseLANVEVIK

    ''' <summary>
    ''' The grid's data source. BaseLANVEVIK_Load adds its five text columns, and cargar and
    ''' ButtonBuscar_Click add rows in that order. Column 0 holds the certificate number, which
    ''' every handler that opens another form reads through DataGrid1.CurrentRowIndex. Column 1
    ''' holds the status word and column 2 the type word, which DataGrid1_CurrentCellChanged,
    ''' imprimir and ButtonAnular_Click compare against.
    ''' </summary>
    Public tablaLANVEVIK As DataTable = New DataTable("tablaLANVEVIK", "tablaLANVEVIK")
    ''' <summary>
    ''' The adapter, connection and command are shared, so each method sets its own connection
    ''' string, CommandText and parameters before running. eliminarLANVEVIK and imprimir declare
    ''' locals with these same names, so inside them the names refer to the locals and not to these
    ''' fields.
    ''' </summary>
    Dim adapter As New SqlCeDataAdapter
    Dim connection As New SqlCeConnection
    Dim command As New SqlCeCommand
    Dim dtset As New DataSet
    ''' <summary>
    ''' Holds one-row lookups: the origin country in DataGrid1_CurrentCellChanged, and place and
    ''' country names in imprimir. Each use clears its tables before Fill.
    ''' </summary>
    Dim dtset1 As New DataSet
    Dim dtset2 As New DataSet
    ''' <summary>
    ''' Holds the product or animal lines of the certificate being printed. imprimir fills it before
    ''' building the label and reads it again when it lays out the lines.
    ''' </summary>
    Dim dtsetLista As New DataSet
    ''' <summary>
    ''' A loop counter shared by the row loops in cargar, ButtonBuscar_Click and imprimir.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' The connection string is copied from Login when the form is created, so a later change to
    ''' Login.PDAConeccion does not reach this form.
    ''' </summary>
    Dim coneccionPDA As String = Login.PDAConeccion

    Public Sub New()

        MyBase.New()

        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    ''' <summary>
    ''' Goes back to Login. The form is only hidden, so tablaLANVEVIK and the current selection are
    ''' still there when it is shown again.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Login.Show()
        Hide()
    End Sub

    ''' <summary>
    ''' Starts a new certificate. ButtonNuevo is enabled only when the list is empty or the selected
    ''' certificate is not ABIERTO. The calls run in this order: cargarDatos, then calcularLANVEVIK,
    ''' then the first tab is selected and desbloquear is called.
    ''' </summary>
    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        LANVEVIK_Principal.Show()
        LANVEVIK_Principal.cargarDatos()
        LANVEVIK_Principal.calcularLANVEVIK()
        LANVEVIK_Principal.TabControl1.SelectedIndex = 0
        LANVEVIK_Principal.desbloquear()
        Me.Hide()
    End Sub

    Private Sub ButtonVacunas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LANVEVIK_Vacunas.Show()
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Passes the selected certificate's number from column 0 to LANVEVIK_Pago, then calls cargar
    ''' on that form. The responsible name from column 3 is placed in TextBoxResp before
    ''' cargarDelLANVEVIK runs.
    ''' </summary>
    Private Sub ButtonPagos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPagos.Click
        LANVEVIK_Pago.Show()
        LANVEVIK_Pago.lanvevik = tablaLANVEVIK.Rows(DataGrid1.CurrentRowIndex()).Item(0).tostring.trim
        LANVEVIK_Pago.cargar()
        LANVEVIK_Pago.TextBoxResp.Text = tablaLANVEVIK.Rows(DataGrid1.CurrentRowIndex()).Item(3).tostring.trim
        LANVEVIK_Pago.cargarDelLANVEVIK()
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Opens the identification form for the selected certificate. DataGrid1_CurrentCellChanged
    ''' enables this button only for certificates that are not of type PRODUCTO, and colours it red
    ''' when no DEFENSA_TRANSITO_ANIMAL rows exist.
    ''' </summary>
    Private Sub ButtonIdentificacion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonIdentificacion.Click
        LANVEVIK_Identificacion.Show()
        LANVEVIK_Identificacion.lanvevik = tablaLANVEVIK.Rows(DataGrid1.CurrentRowIndex()).Item(0).tostring.trim
        LANVEVIK_Identificacion.cargar()
        LANVEVIK_Identificacion.cargarTabla()
        Me.Hide()
    End Sub

    ''' <summary>
    ''' DataGrid1_CurrentCellChanged sets MenuItem1's text to "Editar" for an ABIERTO row and to
    ''' "Ver" otherwise. A CurrentRowIndex of -1 means no row is selected.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

        If DataGrid1.CurrentRowIndex() = -1 Then
            MessageBox.Show("Selecciones un Registro")
        Else
            If MenuItem1.Text = "Editar" Then
                ' Both branches load the selected number into LANVEVIK_Principal and call
                ' cargarDatos and then editarLANVEVIK. The "Editar" branch ends with desbloquear,
                ' and the other branch ends with bloquear, so a closed or voided certificate is
                ' shown locked.
                LANVEVIK_Principal.Show()
                LANVEVIK_Principal.Text = "Editar LANVEVIK"
                LANVEVIK_Principal.TextBoxNLanvevik.Text = tablaLANVEVIK.Rows(DataGrid1.CurrentRowIndex()).Item(0).tostring.trim
                LANVEVIK_Principal.cargarDatos()
                LANVEVIK_Principal.editarLANVEVIK()
                Me.Hide()
                LANVEVIK_Principal.desbloquear()
            Else
                LANVEVIK_Principal.Show()
                LANVEVIK_Principal.Text = "Editar LANVEVIK"
                LANVEVIK_Principal.TextBoxNLanvevik.Text = tablaLANVEVIK.Rows(DataGrid1.CurrentRowIndex()).Item(0).tostring.trim
                LANVEVIK_Principal.cargarDatos()
                LANVEVIK_Principal.editarLANVEVIK()
                LANVEVIK_Principal.bloquear()
                Me.Hide()

            End If

        End If
    End Sub


    ''' <summary>
    ''' Reloads the whole list from the database and resets the buttons. All action buttons are
    ''' disabled first. If rows come back, the selected row's handler turns the right ones back on.
    ''' If nothing comes back, only ButtonNuevo is enabled. eliminarLANVEVIK, imprimir and
    ''' ButtonAnular_Click all call this after changing data.
    ''' </summary>
    Public Sub cargar()
        Dim tablaEstilo As New DataGridTableStyle
        ' MappingName must equal the table name given to tablaLANVEVIK, or the style does not
        ' apply. The column names below must match BaseLANVEVIK_Load. These lines sit outside the
        ' Try, so a wrong name throws to the caller.
        tablaEstilo.MappingName = "tablaLANVEVIK"
        ' cargar runs again after every change, so the previous style is removed before the new
        ' one with the same MappingName is added; the collection does not accept two styles with
        ' the same mapping name.
        DataGrid1.TableStyles.Clear()
        DataGrid1.TableStyles.Add(tablaEstilo)
        DataGrid1.TableStyles("tablaLANVEVIK").GridColumnStyles("Nº LANVEVIK").Width = 65
        DataGrid1.TableStyles("tablaLANVEVIK").GridColumnStyles("Estado").Width = 80
        DataGrid1.TableStyles("tablaLANVEVIK").GridColumnStyles("Tipo").Width = 65
        DataGrid1.TableStyles("tablaLANVEVIK").GridColumnStyles("Responsable").Width = 80
        ' The date column F is kept only 10 pixels wide, so it is nearly hidden while its value
        ' stays in the row.
        DataGrid1.TableStyles("tablaLANVEVIK").GridColumnStyles("F").Width = 10


        ComboBoxTipoBuscar.Items.Clear()
        ComboBoxTipoBuscar.Items.Add("LANVEVIK")
        ComboBoxTipoBuscar.SelectedIndex = 0
        ButtonNuevo.Enabled = False
        ButtonEliminar.Enabled = False
        ButtonImprimir.Enabled = False
        ButtonAnular.Enabled = False
        ButtonOrigenProd.Enabled = False
        ButtonIdentificacion.Enabled = False
        ' From here on, a failure is shown, and the grid keeps whatever rows were already added.
        Try
            ' Clear removes the rows but keeps the columns added in BaseLANVEVIK_Load, so the
            ' column styles set above still match.
            tablaLANVEVIK.Clear()

            ' The shared command may last have been prepared by another method, so its connection
            ' and text are set again here.
            connection.ConnectionString = coneccionPDA
            command.Connection = connection
            adapter.SelectCommand = command
            ' The loop below reads these columns by position: 0 number, 1 status flag, 2 date, 3
            ' responsible, 4 type. Reordering the SELECT changes what each grid column shows. This
            ' list is not filtered by site, unlike the lookups in DataGrid1_CurrentCellChanged.
            command.CommandText = "SELECT NUME_LANVEVIK_TRA,FLAG_ESTA_TRA, FECH_LANVEVIK_TRA, NOMB_RESP_CER, TIPO_LANVEVIK_TRA  FROM DEFENSA_TRANSITO ORDER BY NUME_LANVEVIK_TRA "
            ' Removes the @sede and @lanvevik values the grid handler may have left on the shared
            ' command; this query takes no parameters.
            command.Parameters.Clear()
            adapter.SelectCommand = command
            ' Fill into a DataSet that still held an earlier result would add rows to that table.
            ' Clearing first makes Tables(0) hold only this result.
            dtset.Tables.Clear()
            adapter.Fill(dtset)
            If dtset.Tables(0).Rows.Count > 0 Then

                ' Example: a source row whose type is "P" and status is "A" becomes (number,
                ' "ABIERTO", "PRODUCTO", responsible, date). A type "A" row with status "N"
                ' becomes (number, "ANULADO", "ANIMAL", responsible, date).
                For i = 0 To dtset.Tables(0).Rows.Count - 1
                    ' Type 'A' is animal and anything else is product. Status 'A' is open, 'C'
                    ' is closed, and any other value, including 'N' from ButtonAnular_Click,
                    ' is voided. Values follow the column order from BaseLANVEVIK_Load, with the
                    ' date in column F.
                    If dtset.Tables(0).Rows(i).Item(4) = "A" Then
                        If dtset.Tables(0).Rows(i).Item(1) = "A" Then
                            tablaLANVEVIK.Rows.Add(dtset.Tables(0).Rows(i).Item(0), "ABIERTO", "ANIMAL", dtset.Tables(0).Rows(i).Item(3).tostring, dtset.Tables(0).Rows(i).Item(2).tostring)
                        ElseIf dtset.Tables(0).Rows(i).Item(1) = "C" Then
                            tablaLANVEVIK.Rows.Add(dtset.Tables(0).Rows(i).Item(0), "CERRADO", "ANIMAL", dtset.Tables(0).Rows(i).Item(3).tostring, dtset.Tables(0).Rows(i).Item(2).tostring)
                        Else
                            tablaLANVEVIK.Rows.Add(dtset.Tables(0).Rows(i).Item(0), "ANULADO", "ANIMAL", dtset.Tables(0).Rows(i).Item(3).tostring, dtset.Tables(0).Rows(i).Item(2).tostring)
                        End If
                    Else
                        If dtset.Tables(0).Rows(i).Item(1) = "A" Then
                            tablaLANVEVIK.Rows.Add(dtset.Tables(0).Rows(i).Item(0), "ABIERTO", "PRODUCTO", dtset.Tables(0).Rows(i).Item(3).tostring, dtset.Tables(0).Rows(i).Item(2).tostring)
                        ElseIf dtset.Tables(0).Rows(i).Item(1) = "C" Then
                            tablaLANVEVIK.Rows.Add(dtset.Tables(0).Rows(i).Item(0), "CERRADO", "PRODUCTO", dtset.Tables(0).Rows(i).Item(3).tostring, dtset.Tables(0).Rows(i).Item(2).tostring)
                        Else
                            tablaLANVEVIK.Rows.Add(dtset.Tables(0).Rows(i).Item(0), "ANULADO", "PRODUCTO", dtset.Tables(0).Rows(i).Item(3).tostring, dtset.Tables(0).Rows(i).Item(2).tostring)
                        End If
                    End If
                Next
                ' The last visible certificate: under Mono the grid's row for adding counts as visible.
                DataGrid1.CurrentCell = New DataGridCell(Math.Min(DataGrid1.VisibleRowCount, tablaLANVEVIK.Rows.Count) - 1, 0)
                ' The menu and buttons follow the selected row's state, also when the cell did not move.
                DataGrid1_CurrentCellChanged(DataGrid1, EventArgs.Empty)
            Else
                ' With no certificates the grid stays empty and only ButtonNuevo is enabled, so a
                ' new certificate can still be started.
                MessageBox.Show("No hay")
                ButtonNuevo.Enabled = True
            End If

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Runs once per form instance, so the five columns are added only once; adding a column name
    ''' that already exists would throw. The column order here must match the order of the values in
    ''' cargar's Rows.Add calls.
    ''' </summary>
    Private Sub BaseLANVEVIK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            tablaLANVEVIK.Columns.Add("Nº LANVEVIK")
            tablaLANVEVIK.Columns.Add("Estado")
            tablaLANVEVIK.Columns.Add("Tipo")
            tablaLANVEVIK.Columns.Add("Responsable")
            tablaLANVEVIK.Columns.Add("F")

            ' The grid is bound before cargar looks up the column styles by these names to set
            ' their widths.
            DataGrid1.DataSource = tablaLANVEVIK

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Sub

    Private Sub ButtonPresintos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PC_precinto.Show()
        PC_precinto.lanvevik = tablaLANVEVIK.Rows(DataGrid1.CurrentRowIndex()).Item(0).tostring.trim
        PC_precinto.cargar()
        PC_precinto.cargarDelLANVEVIK()
        Me.Hide()

    End Sub
    ''' <summary>
    ''' Sets the buttons in two passes. First, the status word in column 1 decides edit or view,
    ''' delete, void, print and new. Then the type word in column 2 chooses which detail check runs,
    ''' which of ButtonOrigenProd and ButtonIdentificacion is enabled, and may turn printing off
    ''' again. Example: an ABIERTO product row with a blank origin country ends with Eliminar on,
    ''' Imprimir off and ButtonOrigenProd red.
    ''' </summary>
    Private Sub DataGrid1_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.CurrentCellChanged

        ' The status word is read through the grid cell. ButtonIdentificacion's colour is reset in
        ' every branch, and the animal check below may set it red again.
        If DataGrid1.Item(DataGrid1.CurrentRowIndex(), 1).ToString = "ABIERTO" Then
            ButtonEliminar.Enabled = True
            ButtonAnular.Enabled = False
            ButtonIdentificacion.BackColor = SystemColors.Control
            MenuItem1.Text = "Editar"
            ButtonImprimir.Enabled = True

            ButtonNuevo.Enabled = False

        ElseIf DataGrid1.Item(DataGrid1.CurrentRowIndex(), 1).ToString = "CERRADO" Then
            ButtonEliminar.Enabled = False
            ButtonAnular.Enabled = True
            ButtonIdentificacion.BackColor = SystemColors.Control
            MenuItem1.Text = "Ver"
            ButtonImprimir.Enabled = False
            ButtonNuevo.Enabled = True
        Else
            ButtonEliminar.Enabled = False
            ButtonAnular.Enabled = False
            ButtonIdentificacion.BackColor = SystemColors.Control
            MenuItem1.Text = "Ver"
            ButtonImprimir.Enabled = False
            ButtonNuevo.Enabled = True
        End If

        ' For a product certificate, ButtonOrigenProd_Click reads a blank CODIGO_PAIS_PROCEDENCIA
        ' as red, meaning no origin has been entered yet. While it is red, printing stays off.
        If DataGrid1.Item(DataGrid1.CurrentRowIndex(), 2).ToString = "PRODUCTO" Then
            Try

                connection.ConnectionString = coneccionPDA
                command.Connection = connection
                adapter.SelectCommand = command
                command.CommandText = "SELECT CODIGO_PAIS_PROCEDENCIA FROM DEFENSA_TRANSITO WHERE CODI_SEDE_SED = @sede AND NUME_LANVEVIK_TRA= @lanvevik"
                command.Parameters.Clear()
                ' The site code is the first three characters of Login.ComboBoxSede's text.
                ' Shorter text throws, and the Catch shows the error.
                command.Parameters.AddWithValue("@sede", Login.ComboBoxSede.Text.Substring(0, 3))
                command.Parameters.AddWithValue("@lanvevik", tablaLANVEVIK.Rows(DataGrid1.CurrentRowIndex()).Item(0).tostring.trim)
                adapter.SelectCommand = command
                dtset1.Tables.Clear()
                adapter.Fill(dtset1)
                ' Rows(0) expects one header row for this site and number. If none exists, the
                ' Catch shows the error and ButtonImprimir keeps the value the status pass gave
                ' it.
                If dtset1.Tables(0).Rows(0).Item(0).ToString.Trim = "" Then
                    ButtonOrigenProd.BackColor = Color.Red
                    ButtonImprimir.Enabled = False
                Else
                    ButtonOrigenProd.BackColor = SystemColors.Control
                    ButtonImprimir.Enabled = True
                End If
            Catch ex As Exception
                MessageBox.Show(ex.ToString)
            End Try
            ' These lines sit after the Try, so the product button choice is made even when the
            ' lookup failed.
            ButtonIdentificacion.Enabled = False
            ButtonOrigenProd.Enabled = True
        Else
            ' For any type other than PRODUCTO, the certificate counts as identified once at least
            ' one DEFENSA_TRANSITO_ANIMAL row exists for this site and number. With none,
            ' ButtonIdentificacion turns red and printing stays off.
            Try

                connection.ConnectionString = coneccionPDA
                command.Connection = connection
                adapter.SelectCommand = command
                command.CommandText = "SELECT * FROM DEFENSA_TRANSITO_ANIMAL WHERE CODI_SEDE_SED = @sede AND NUME_LANVEVIK_TRA= @lanvevik"
                command.Parameters.Clear()
                command.Parameters.AddWithValue("@sede", Login.ComboBoxSede.Text.Substring(0, 3))
                command.Parameters.AddWithValue("@lanvevik", tablaLANVEVIK.Rows(DataGrid1.CurrentRowIndex()).Item(0).tostring.trim)
                adapter.SelectCommand = command
                dtset1.Tables.Clear()
                adapter.Fill(dtset1)
                If dtset1.Tables(0).Rows.Count > 0 Then
                    ButtonIdentificacion.BackColor = SystemColors.Control
                    ButtonImprimir.Enabled = True
                Else
                    ButtonIdentificacion.BackColor = Color.Red
                    ButtonImprimir.Enabled = False
                End If
            Catch ex As Exception
                MessageBox.Show(ex.ToString)
            End Try
            ' ButtonOrigenProd is disabled and its colour reset, so a red left from a product row
            ' selected earlier does not carry over to an animal row.
            ButtonOrigenProd.Enabled = False
            ButtonIdentificacion.Enabled = True
            ButtonOrigenProd.BackColor = SystemColors.Control

        End If

    End Sub

    ''' <summary>
    ''' ButtonEliminar is enabled only for an ABIERTO row. A CurrentRowIndex of -1 means no row is
    ''' selected.
    ''' </summary>
    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        If DataGrid1.CurrentRowIndex() = -1 Then
            MessageBox.Show("Seleccione un Registro")
        Else
            eliminarLANVEVIK()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected certificate after the user confirms. The header row is deleted only
    ''' where the site, number and PDA = '1' all match. Then the animal and product detail rows are
    ''' deleted under the same conditions, each in its own Try, so that a failure in one still lets
    ''' the other and the reload run. Finally cargar reloads the list.
    ''' </summary>
    Public Sub eliminarLANVEVIK()
        Try

            Dim adapter As New SqlCeDataAdapter
            Dim connection As New SqlCeConnection
            Dim command As New SqlCeCommand
            Dim dtset As New DataSet

            ' The selected certificate, whose animal and product rows go with it.
            Dim lanvevik As String = tablaLANVEVIK.Rows(DataGrid1.CurrentRowIndex()).Item(0).ToString.Trim

            connection.ConnectionString = coneccionPDA
            command.Connection = connection
            ' Chr(13) and Chr(10) put the question on a new line. OK is the default button, and
            ' only OK goes on to delete.
            If MessageBox.Show("Se eliminará permanentemente el registro seleccionado...  " & Chr(13) + Chr(10) & "¿DESEA CONTINUAR?", "?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.OK Then
                command.CommandText = "DELETE FROM DEFENSA_TRANSITO WHERE CODI_SEDE_SED = @sede AND NUME_LANVEVIK_TRA= @lanvevik AND PDA = '1'"
                command.Parameters.Clear()
                command.Parameters.AddWithValue("@sede", Login.ComboBoxSede.Text.Substring(0, 3))
                command.Parameters.AddWithValue("@lanvevik", lanvevik)
                connection.Open()
                ' ExecuteNonQuery returns the number of rows deleted. 0 means no header matched
                ' this site, number and PDA = '1', so the message is shown. The detail deletes
                ' below still run with the same conditions.
                If command.ExecuteNonQuery() = 0 Then
                    MessageBox.Show("No se puede eliminar el Registro porque ya esta registrado en el servidor de ELLADEX...")
                End If
                ' The connection is closed after each statement, and each following block opens it
                ' again for its own delete.
                connection.Close()
                Try
                    command.CommandText = "DELETE FROM DEFENSA_TRANSITO_ANIMAL WHERE CODI_SEDE_SED = @sede AND NUME_LANVEVIK_TRA= @lanvevik AND PDA = '1'"
                    command.Parameters.Clear()
                    command.Parameters.AddWithValue("@sede", Login.ComboBoxSede.Text.Substring(0, 3))
                    command.Parameters.AddWithValue("@lanvevik", lanvevik)
                    connection.Open()
                    command.ExecuteNonQuery()
                    connection.Close()
                Catch ex As Exception
                End Try
                Try
                    command.CommandText = "DELETE FROM DEFENSA_TRANSITO_PRODUCTOS WHERE CODI_SEDE_SED = @sede AND NUME_LANVEVIK_TRA= @lanvevik AND PDA = '1'"
                    command.Parameters.Clear()
                    command.Parameters.AddWithValue("@sede", Login.ComboBoxSede.Text.Substring(0, 3))
                    command.Parameters.AddWithValue("@lanvevik", lanvevik)
                    connection.Open()
                    command.ExecuteNonQuery()
                    connection.Close()
                Catch ex As Exception
                End Try
                ' Reloading clears the deleted certificate from the grid and resets the buttons
                ' for whichever row is selected next.
                cargar()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click

        If DataGrid1.CurrentRowIndex() = -1 Then
            MessageBox.Show("Seleccione un Registro")
        Else
            ' SerialPort's default encoding is ASCII, which would turn accented label text such as
            ' Ó or Í into '?'. Encoding.Default uses the system code page instead.
            SerialPort1.Encoding = Encoding.Default
            imprimir()

        End If

    End Sub

    ''' <summary>
    ''' Prints the selected certificate as a label over SerialPort1. An ABIERTO record prints as
    ''' "Original" and is closed afterwards; any other record prints as a "Copia". The steps are:
    ''' confirm, read the header, load the eight images, open the port, read the product or animal
    ''' lines, and size the label from their count. It then sends the header, QR code, box and each
    ''' image in separate writes, builds the text and line list, raises COPIAS, sends END FORM PRINT
    ''' and closes the port.
    ''' </summary>
    Public Sub imprimir()
        Try


            Dim adapter As New SqlCeDataAdapter
            Dim connection As New SqlCeConnection
            Dim command As New SqlCeCommand
            Dim dtset As New DataSet


            connection.ConnectionString = coneccionPDA
            command.Connection = connection

            Dim msg As String
            Dim tipo As String
            ' Column 1 holds the status word. Only "ABIERTO" gives the warning that the record
            ' will be closed and the tipo "Original".
            If tablaLANVEVIK.Rows(DataGrid1.CurrentRowIndex()).Item(1) = "ABIERTO" Then
                msg = "Se CERRARA permanentemente el registro seleccionado y no podra modificarlo...  "
                tipo = "Original"
            Else
                msg = "Desea imprimir una copia de este LANVEVIK..."
                tipo = "Copia"
            End If

            If MessageBox.Show(msg + Chr(13) & Chr(10) & "¿DESEA CONTINUAR?", "?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.OK Then

                command.Connection = connection

                connection.ConnectionString = coneccionPDA

                ' Later code reads this row by position: 1 number, 2 date as dd/mm/yyyy (style
                ' 103), 3 days, 4 place, 5 to 7 names and documents, 9 and 13 plates, 10
                ' responsible type, 11 transporter document, 12 transport mode, 14 disinfection,
                ' 15 purpose, 16 to 18 destination codes, 19 address, 20 type, 21 to 23 start
                ' codes, 24 COPIAS, 25 country, 26 act. This query filters by number and PDA = '1'
                ' only.
                command.CommandText = "SELECT CODI_SEDE_SED, NUME_LANVEVIK_TRA, convert(nvarchar,FECH_LANVEVIK_TRA,103), DIAS_AUTO_TRA, LUGA_EXPE_TRA, NOMB_RESP_CER, NUME_DOCU_DNI,NOMB_TRAN_TRA, NUME_BREV_TRA, NUME_PLAC_TRA, TIPO_RESP_CER, NUME_TRAN_DNI, TIPO_TRAN_MOV, NUME_PLAC_TRA_2, NUMERO_DESINFECCION, FLAG_PROP_TRA, CODI_DEPA_DES, CODI_PROV_DES, CODI_DIST_DES, REFE_DEST_TRA, TIPO_LANVEVIK_TRA, CODI_DEPA_INI, CODI_PROV_INI, CODI_DIST_INI, COPIAS, CODIGO_PAIS_PROCEDENCIA, NUME_ACTA_INS FROM DEFENSA_TRANSITO WHERE NUME_LANVEVIK_TRA= @lanvevik AND PDA = '1'"
                command.Parameters.Clear()
                command.Parameters.AddWithValue("@lanvevik", tablaLANVEVIK.Rows(DataGrid1.CurrentRowIndex()).Item(0).tostring.trim)
                adapter.SelectCommand = command
                dtset.Tables.Clear()
                adapter.Fill(dtset)

                ' The closing update after this block runs only once the label was sent. This
                ' Catch reports the error and leaves the record as it was.
                Try

                    Dim sb As New StringBuilder()
                    ' All eight images are read from the IMG folder beside the assembly. A
                    ' missing file throws before the port is opened.
                    Dim bmp As Bitmap = New Bitmap(New IO.FileStream(DLLPath(True) & "IMG\E1.bmp", IO.FileMode.Open, IO.FileAccess.Read))
                    Dim bmp1 As Bitmap = New Bitmap(New IO.FileStream(DLLPath(True) & "IMG\E2.bmp", IO.FileMode.Open, IO.FileAccess.Read))
                    Dim bmp2 As Bitmap = New Bitmap(New IO.FileStream(DLLPath(True) & "IMG\E3.bmp", IO.FileMode.Open, IO.FileAccess.Read))
                    Dim bmp3 As Bitmap = New Bitmap(New IO.FileStream(DLLPath(True) & "IMG\E4.bmp", IO.FileMode.Open, IO.FileAccess.Read))
                    Dim bmp4 As Bitmap = New Bitmap(New IO.FileStream(DLLPath(True) & "IMG\E5.bmp", IO.FileMode.Open, IO.FileAccess.Read))
                    Dim bmp5 As Bitmap = New Bitmap(New IO.FileStream(DLLPath(True) & "IMG\E6.bmp", IO.FileMode.Open, IO.FileAccess.Read))
                    Dim bmp6 As Bitmap = New Bitmap(New IO.FileStream(DLLPath(True) & "IMG\E7.bmp", IO.FileMode.Open, IO.FileAccess.Read))
                    Dim bmp7 As Bitmap = New Bitmap(New IO.FileStream(DLLPath(True) & "IMG\E8.bmp", IO.FileMode.Open, IO.FileAccess.Read))

                    Dim largo As Integer = 0
                    ' A write that cannot finish within 4000 ms throws. The Catch below then shows
                    ' the error, closes the port and skips the closing update.
                    SerialPort1.WriteTimeout = 4000

                    SerialPort1.Open()
                    ' Type "P" prints product lines, and any other type prints the animal layout.
                    If dtset.Tables(0).Rows(0).Item(20).ToString.Trim = "P" Then
                        command.CommandText = "SELECT POA.NOMB_PROD_PRO, DTP.CANT_PROD_TRA, POA.UNID_MEDI_PRO FROM DEFENSA_TRANSITO_PRODUCTOS AS DTP, PRODUCTOS_ORIGEN_ANIMAL AS POA WHERE NUME_LANVEVIK_TRA= @lanvevik AND DTP.CODI_PROD_PRO = POA.CODI_PROD_PRO"
                        command.Parameters.Clear()
                        command.Parameters.AddWithValue("@lanvevik", dtset.Tables(0).Rows(0).Item(1).tostring.Trim)
                        adapter.SelectCommand = command
                        dtsetLista.Tables.Clear()
                        adapter.Fill(dtsetLista)
                        ' The label height grows with the line count. Example: 3 products give 3 *
                        ' 70 + 630 + 200 = 1040. Four animals would give 4 * 45 + 630 + 205 =
                        ' 1015.
                        largo = dtsetLista.Tables(0).Rows.Count * 70 + 630 + 200
                    Else
                        command.CommandText = "SELECT DTA.NSECUENCIAL, EA.NOMB_ESPE_ANI, RA.NOMB_RAZA_RAZ, DTA.SEXO,  DTA.NCANTIDAD, DTA.EDAD, DTA.IDENTIFICACION_INDIVIDUAL, DTA.CODI_DEPA_ORI, DTA.CODI_PROV_ORI, DTA.CODI_DIST_ORI, DTA.CODIGO_PAIS_ORIGEN, DTA.NUMERO_LOTE  FROM DEFENSA_TRANSITO_ANIMAL AS DTA, RAZAS_ANIMALES AS RA, ESPECIES_ANIMALES AS EA WHERE DTA.NUME_LANVEVIK_TRA = @lanvevik AND DTA.RAZA_ANIM_RAZ = RA.RAZA_ANIM_RAZ AND DTA.ESPE_ANIM_ANI = EA.ESPE_ANIM_ANI AND EA.ESPE_ANIM_ANI = RA.ESPE_ANIM_ANI ORDER BY DTA.NSECUENCIAL"
                        command.Parameters.Clear()
                        command.Parameters.AddWithValue("@lanvevik", dtset.Tables(0).Rows(0).Item(1).tostring.Trim)
                        adapter.SelectCommand = command
                        dtsetLista.Tables.Clear()
                        adapter.Fill(dtsetLista)
                        largo = dtsetLista.Tables(0).Rows.Count * 45 + 630 + 205


                    End If

                    ' The first command line carries largo + 100 as its height value, while the
                    ' frame below uses largo itself.
                    sb.Append("! 50 50 500 " & (largo + 100).ToString & " 1" & vbCrLf)
                    sb.Append("! U1 setvar print.tone 50.0" & vbCrLf)

                    ' The QR block's data line carries the certificate number after the "MA, "
                    ' prefix, and ENDQR closes the block.
                    sb.Append("B QR 585 15 M 2 U 5" & vbCrLf)


                    sb.Append("MA, " & dtset.Tables(0).Rows(0).Item(1).ToString.Trim & vbCrLf)

                    sb.Append("ENDQR" & vbCrLf)
                    sb.Append("BOX 0 0 700 " & largo.ToString & " 2" & vbCrLf)

                    ' Each image becomes one EG line from GetImagePixelsAsHex. Four are placed at
                    ' x 15, 47, 79 and 111 on y 30, and four at the same x values on y 70. Each
                    ' image goes out in its own Write, and sb.Length = 0 empties the builder so
                    ' the next write carries only the next image.
                    sb.Append(GetImagePixelsAsHex(bmp, 15, 30))
                    SerialPort1.Write(sb.ToString())

                    sb.Length = 0

                    sb.Append(GetImagePixelsAsHex(bmp1, 47, 30))
                    SerialPort1.Write(sb.ToString())
                    sb.Length = 0

                    sb.Append(GetImagePixelsAsHex(bmp2, 79, 30))
                    SerialPort1.Write(sb.ToString())

                    sb.Length = 0
                    sb.Append(GetImagePixelsAsHex(bmp3, 111, 30))
                    SerialPort1.Write(sb.ToString())


                    sb.Length = 0
                    sb.Append(GetImagePixelsAsHex(bmp4, 15, 70))

                    SerialPort1.Write(sb.ToString())
                    sb.Length = 0

                    sb.Append(GetImagePixelsAsHex(bmp5, 47, 70))
                    SerialPort1.Write(sb.ToString())
                    sb.Length = 0

                    sb.Append(GetImagePixelsAsHex(bmp6, 79, 70))
                    SerialPort1.Write(sb.ToString())
                    sb.Length = 0

                    sb.Append(GetImagePixelsAsHex(bmp7, 111, 70))
                    SerialPort1.Write(sb.ToString())
                    sb.Length = 0

                    System.Threading.Thread.Sleep(50)

                    ' From here on, everything up to PRINT is collected in sb and sent in a single
                    ' Write at the end.
                    sb.Append("TEXT ARIALROU.CPF 0 185 20 CERTIFICADO SANITARIO DE  " & vbCrLf)
                    sb.Append("TEXT ARIALROU.CPF 0 245 45 TRANSITO INTERNO " & vbCrLf)
                    sb.Append("TEXT ARIALROU.CPF 0 255 85 LANVEVIK: " & dtset.Tables(0).Rows(0).Item(1).ToString.Trim.ToUpper & vbCrLf)
                    ' The site name is the text after the first four characters, a three-character
                    ' code plus a separator. Example: "123 LIMA" gives Substring(4, 8 - 4) =
                    ' "LIMA".
                    sb.Append("TEXT ARIALROU.CPF 0 15 135 SEDE: " & Login.ComboBoxSede.Text.Substring(4, Login.ComboBoxSede.Text.Trim.Length - 4).Trim & vbCrLf)
                    sb.Append("TEXT ARIALROU.CPF 0 460 135 FECHA: " & dtset.Tables(0).Rows(0).Item(2).ToString.Trim & vbCrLf)

                    sb.Append("TEXT ARIALBOL.CPF 0 15 175 -----------------------------DATOS DEL ADMINISTRADO-----------------------------" & vbCrLf)
                    sb.Append("TEXT ARIALBOL.CPF 0 15 200 NOMBRE/RAZÓN SOCIAL: " & vbCrLf)
                    sb.Append("TEXT ARIAL7PT.CPF 0 275 200 " & dtset.Tables(0).Rows(0).Item(5).ToString.Trim & vbCrLf)

                    ' A responsible type of "P" prints PROPIETARIO, and anything else prints
                    ' APODERADO at a different x position.
                    If dtset.Tables(0).Rows(0).Item(10).ToString.Trim = "P" Then
                        sb.Append("TEXT ARIALBOL.CPF 0 15 225 TIPO: " & vbCrLf)
                        sb.Append("TEXT ARIAL7PT.CPF 0 90 225 PROPIETARIO" & vbCrLf)
                    Else
                        sb.Append("TEXT ARIALBOL.CPF 0 15 225 TIPO: " & vbCrLf)
                        sb.Append("TEXT ARIAL7PT.CPF 0 150 225 APODERADO" & vbCrLf)
                    End If

                    sb.Append("TEXT ARIALBOL.CPF 0 400 225 DNI/RUC: " & vbCrLf)
                    sb.Append("TEXT ARIAL7PT.CPF 0 500 225 " & dtset.Tables(0).Rows(0).Item(6).ToString.Trim & vbCrLf)

                    sb.Append("TEXT ARIALBOL.CPF 0 15 265 ---------DATOS DEL TRANSPORTISTA Y MEDIO DE TRANSPORTE----------" & vbCrLf)
                    sb.Append("TEXT ARIALBOL.CPF 0 15 290 NOMBRE/RAZON SOCIAL: " & vbCrLf)
                    sb.Append("TEXT ARIAL7PT.CPF 0 275 290 " & dtset.Tables(0).Rows(0).Item(7).ToString.Trim.ToUpper & vbCrLf)

                    ' Maps the transport mode code to a word: R ARREO/TREN, C CAMIÓN, A CAMIONETA,
                    ' M MOTONAVE, F FURGÓN, V AVIÓN. Any other value prints OTRO. The label line
                    ' is the same in every branch.
                    If dtset.Tables(0).Rows(0).Item(12).ToString.Trim = "R" Then
                        sb.Append("TEXT ARIALBOL.CPF 0 15 315 MEDIO TRANSPORTE: " & vbCrLf)
                        sb.Append("TEXT ARIAL7PT.CPF 0 245 315 ARREO/TREN" & vbCrLf)
                    ElseIf dtset.Tables(0).Rows(0).Item(12).ToString.Trim = "C" Then
                        sb.Append("TEXT ARIALBOL.CPF 0 15 315 MEDIO TRANSPORTE: " & vbCrLf)
                        sb.Append("TEXT ARIAL7PT.CPF 0 245 315 CAMIÓN" & vbCrLf)
                    ElseIf dtset.Tables(0).Rows(0).Item(12).ToString.Trim = "A" Then
                        sb.Append("TEXT ARIALBOL.CPF 0 15 315 MEDIO TRANSPORTE: " & vbCrLf)
                        sb.Append("TEXT ARIAL7PT.CPF 0 245 315 CAMIONETA" & vbCrLf)
                    ElseIf dtset.Tables(0).Rows(0).Item(12).ToString.Trim = "M" Then
                        sb.Append("TEXT ARIALBOL.CPF 0 15 315 MEDIO TRANSPORTE: " & vbCrLf)
                        sb.Append("TEXT ARIAL7PT.CPF 0 245 315 MOTONAVE" & vbCrLf)
                    ElseIf dtset.Tables(0).Rows(0).Item(12).ToString.Trim = "F" Then
                        sb.Append("TEXT ARIALBOL.CPF 0 15 315 MEDIO TRANSPORTE: " & vbCrLf)
                        sb.Append("TEXT ARIAL7PT.CPF 0 245 315 FURGÓN" & vbCrLf)
                    ElseIf dtset.Tables(0).Rows(0).Item(12).ToString.Trim = "V" Then
                        sb.Append("TEXT ARIALBOL.CPF 0 15 315 MEDIO TRANSPORTE: " & vbCrLf)
                        sb.Append("TEXT ARIAL7PT.CPF 0 245 315 AVIÓN" & vbCrLf)
                    Else
                        sb.Append("TEXT ARIALBOL.CPF 0 15 315 MEDIO TRANSPORTE: " & vbCrLf)
                        sb.Append("TEXT ARIAL7PT.CPF 0 245 315 OTRO" & vbCrLf)
                    End If

                    sb.Append("TEXT ARIALBOL.CPF 0 400 315 DNI/RUC: " & vbCrLf)
                    sb.Append("TEXT ARIAL7PT.CPF 0 500 315 " & dtset.Tables(0).Rows(0).Item(11).ToString.Trim & vbCrLf)
                    sb.Append("TEXT ARIALBOL.CPF 0 15 340 NUM. PLACA 1:" & vbCrLf)

                    sb.Append("TEXT ARIAL7PT.CPF 0 170 340 " & dtset.Tables(0).Rows(0).Item(9).ToString.Trim.ToUpper & vbCrLf)
                    sb.Append("TEXT ARIALBOL.CPF 0 400 340 NUM. PLACA 2:" & vbCrLf)


                    sb.Append("TEXT ARIAL7PT.CPF 0 555 340 " & dtset.Tables(0).Rows(0).Item(13).ToString.Trim.ToUpper & vbCrLf)

                    sb.Append("TEXT ARIALBOL.CPF 0 15 365 CERT. DESINFECCION:" & vbCrLf)
                    sb.Append("TEXT ARIAL7PT.CPF 0 240 365 " & dtset.Tables(0).Rows(0).Item(14).ToString.Trim & vbCrLf)
                    sb.Append("TEXT ARIALBOL.CPF 0 400 365 REG.VEH.ELLADEX:" & vbCrLf)
                    ' REG.VEH.ELLADEX is printed with no value after it.
                    sb.Append("TEXT ARIAL7PT.CPF 0 585 365 " & vbCrLf)

                    sb.Append("TEXT ARIALBOL.CPF 0 15 415 --------------------DATOS DE LA EMISION DEL CERTIFICADO-------------------" & vbCrLf)

                    sb.Append("TEXT ARIALBOL.CPF 0 15 440 LUGAR: " & vbCrLf)
                    sb.Append("TEXT ARIAL7PT.CPF 0 100 440 " & dtset.Tables(0).Rows(0).Item(4).ToString.Trim.ToUpper & vbCrLf)


                    sb.Append("TEXT ARIALBOL.CPF 0 400 440 NUM. ACT INS.: " & vbCrLf)
                    sb.Append("TEXT ARIAL7PT.CPF 0 555 440 " & dtset.Tables(0).Rows(0).Item(26).ToString.Trim & vbCrLf)

                    ' The purpose code is compared without Trim, unlike the other codes. Only the
                    ' exact values E, R, B, F, O and C get their words; anything else prints
                    ' OTROS.
                    If dtset.Tables(0).Rows(0).Item(15).ToString = "E" Then
                        sb.Append("TEXT ARIALBOL.CPF 0 15 465 USO PROPOSITO: " & vbCrLf)
                        sb.Append("TEXT ARIAL7PT.CPF 0 200 465 ENGORDE" & vbCrLf)
                    ElseIf dtset.Tables(0).Rows(0).Item(15).ToString = "R" Then
                        sb.Append("TEXT ARIALBOL.CPF 0 15 465 USO PROPOSITO: " & vbCrLf)
                        sb.Append("TEXT ARIAL7PT.CPF 0 200 465 REPRODUCCIÓN" & vbCrLf)
                    ElseIf dtset.Tables(0).Rows(0).Item(15).ToString = "B" Then
                        sb.Append("TEXT ARIALBOL.CPF 0 15 465 USO PROPOSITO: " & vbCrLf)
                        sb.Append("TEXT ARIAL7PT.CPF 0 200 465 BENEFICIO" & vbCrLf)
                    ElseIf dtset.Tables(0).Rows(0).Item(15).ToString = "F" Then
                        sb.Append("TEXT ARIALBOL.CPF 0 15 465 USO PROPOSITO: " & vbCrLf)
                        sb.Append("TEXT ARIAL7PT.CPF 0 200 465 EXHIBICIÓN" & vbCrLf)
                    ElseIf dtset.Tables(0).Rows(0).Item(15).ToString = "O" Then
                        sb.Append("TEXT ARIALBOL.CPF 0 15 465 USO PROPOSITO: " & vbCrLf)
                        sb.Append("TEXT ARIAL7PT.CPF 0 200 465 COMERCIO" & vbCrLf)
                    ElseIf dtset.Tables(0).Rows(0).Item(15).ToString = "C" Then
                        sb.Append("TEXT ARIALBOL.CPF 0 15 465 USO PROPOSITO: " & vbCrLf)
                        sb.Append("TEXT ARIAL7PT.CPF 0 200 465 CONSUMO" & vbCrLf)
                    Else
                        sb.Append("TEXT ARIALBOL.CPF 0 15 465 USO PROPOSITO: " & vbCrLf)
                        sb.Append("TEXT ARIAL7PT.CPF 0 200 465 OTROS" & vbCrLf)
                    End If

                    sb.Append("TEXT ARIALBOL.CPF 0 400 465 DIAS VALIDOS: " & vbCrLf)
                    sb.Append("TEXT ARIAL7PT.CPF 0 550 465 " & dtset.Tables(0).Rows(0).Item(3).ToString.Trim & vbCrLf)


                    sb.Append("TEXT ARIALBOL.CPF 0 15 490 --- DESTINO ------- " & vbCrLf)
                    ' The joins keep the district inside the given province and department.
                    ' Rows(0) expects a match, so unknown codes throw and go to the Catch.
                    command.CommandText = "SELECT D.NOMB_DPTO_DPT, P.NOMB_PROV_TPR, I.NOMB_DIST_TDI FROM TDEPARTAMENTOS as D, TPROVINCIAS as P, TDISTRITOS as I WHERE D.CODI_DEPA_DPT = @depa AND P.CODI_PROV_TPR = @prov AND I.CODI_DIST_TDI= @dist AND D.CODI_DEPA_DPT= P.CODI_DEPA_DPT AND D.CODI_DEPA_DPT = I.CODI_DEPA_DPT AND P.CODI_PROV_TPR= I.CODI_PROV_TPR "
                    command.Parameters.Clear()
                    command.Parameters.AddWithValue("@depa", dtset.Tables(0).Rows(0).Item(16).ToString.Trim)
                    command.Parameters.AddWithValue("@prov", dtset.Tables(0).Rows(0).Item(17).ToString.Trim)
                    command.Parameters.AddWithValue("@dist", dtset.Tables(0).Rows(0).Item(18).ToString.Trim)
                    adapter.SelectCommand = command
                    dtset1.Tables.Clear()
                    adapter.Fill(dtset1)
                    sb.Append("TEXT ARIALBOL.CPF 0 15 515 DPTO:  " & vbCrLf)
                    sb.Append("TEXT ARIAL7PT.CPF 0 90 515 " & dtset1.Tables(0).Rows(0).Item(0).ToString.Trim & vbCrLf)

                    sb.Append("TEXT ARIALBOL.CPF 0 400 515 PROV:  " & vbCrLf)
                    sb.Append("TEXT ARIAL7PT.CPF 0 475 515 " & dtset1.Tables(0).Rows(0).Item(1).ToString.Trim & vbCrLf)
                    sb.Append("TEXT ARIALBOL.CPF 0 15 540 DIST:  " & vbCrLf)
                    sb.Append("TEXT ARIAL7PT.CPF 0 90 540 " & dtset1.Tables(0).Rows(0).Item(2).ToString.Trim & vbCrLf)

                    sb.Append("TEXT ARIALBOL.CPF 0 15 565 DIRECCIÓN:  " & vbCrLf)
                    Try
                        ' The address is cut to 47 characters. An address shorter than 47 makes
                        ' Substring throw, and the Catch prints it whole; for example, a
                        ' 30-character address prints all 30 characters.
                        sb.Append("TEXT ARIAL7PT.CPF 0 150 565 " & dtset.Tables(0).Rows(0).Item(19).ToString.Trim.ToUpper.Substring(0, 47) & vbCrLf)
                    Catch ex As Exception
                        sb.Append("TEXT ARIAL7PT.CPF 0 150 565 " & dtset.Tables(0).Rows(0).Item(19).ToString.Trim.ToUpper & vbCrLf)
                    End Try

                    sb.Append("TEXT ARIALBOL.CPF 0 15 605 --------------------DATOS DE LAS MERCANCIAS PECUARIAS--------------------" & vbCrLf)
                    ' posY is kept as text and advanced with Val(posY) + n. Example for products:
                    ' 3 lines print at 630, 655 and 680, and the origin line follows at 705.
                    Dim posY As String = "630"
                    If dtset.Tables(0).Rows(0).Item(20).ToString.Trim = "P" Then

                        For i = 0 To dtsetLista.Tables(0).Rows.Count - 1
                            sb.Append("TEXT ARIALBOL.CPF 0 15 " & posY & " PRODUCTO:  " & vbCrLf)
                            sb.Append("TEXT ARIAL7PT.CPF 0 160 " & posY & " " & dtsetLista.Tables(0).Rows(i).Item(0).tostring.Trim & vbCrLf)
                            sb.Append("TEXT ARIALBOL.CPF 0 400 " & posY & " CANTIDAD:  " & vbCrLf)
                            sb.Append("TEXT ARIAL7PT.CPF 0 520 " & posY & " " & dtsetLista.Tables(0).Rows(i).Item(1).tostring.Trim & vbCrLf)
                            sb.Append("TEXT ARIAL7PT.CPF 0 600 " & posY & " " & dtsetLista.Tables(0).Rows(i).Item(2).tostring.Trim & "." & vbCrLf)
                            posY = (Val(posY) + 25).ToString

                        Next

                        ' An origin code other than "4028" prints the country name from TPAISES
                        ' and moves down 40. "4028" prints the start department and province, then
                        ' the district 25 lower, using columns 21 to 23.
                        If Not dtset.Tables(0).Rows(0).Item(25).ToString.Trim = "4028" Then

                            command.CommandText = "SELECT NOMB_PAIS_TPA FROM TPAISES WHERE CODI_PAIS_TPA = @pais"
                            command.Parameters.Clear()
                            command.Parameters.AddWithValue("@pais", dtset.Tables(0).Rows(0).Item(25).ToString.Trim)
                            adapter.SelectCommand = command
                            dtset1.Tables.Clear()
                            adapter.Fill(dtset1)
                            sb.Append("TEXT ARIALBOL.CPF 0 15 " & posY & " PAÍS ORIGEN: " & vbCrLf)
                            sb.Append("TEXT ARIAL7PT.CPF 0 160 " & posY & " " & dtset1.Tables(0).Rows(0).Item(0).ToString.Trim & vbCrLf)

                            posY = (Val(posY) + 40).ToString
                        Else


                            command.CommandText = "SELECT D.NOMB_DPTO_DPT, P.NOMB_PROV_TPR, I.NOMB_DIST_TDI FROM TDEPARTAMENTOS as D, TPROVINCIAS as P, TDISTRITOS as I WHERE D.CODI_DEPA_DPT = @depa AND P.CODI_PROV_TPR = @prov AND I.CODI_DIST_TDI= @dist AND D.CODI_DEPA_DPT= P.CODI_DEPA_DPT AND D.CODI_DEPA_DPT = I.CODI_DEPA_DPT AND P.CODI_PROV_TPR= I.CODI_PROV_TPR "
                            command.Parameters.Clear()
                            command.Parameters.AddWithValue("@depa", dtset.Tables(0).Rows(0).Item(21).ToString.Trim)
                            command.Parameters.AddWithValue("@prov", dtset.Tables(0).Rows(0).Item(22).ToString.Trim)
                            command.Parameters.AddWithValue("@dist", dtset.Tables(0).Rows(0).Item(23).ToString.Trim)
                            adapter.SelectCommand = command
                            dtset1.Tables.Clear()
                            adapter.Fill(dtset1)

                            sb.Append("TEXT ARIALBOL.CPF 0 15 " & posY & " DPTO:  " & vbCrLf)
                            sb.Append("TEXT ARIAL7PT.CPF 0 90 " & posY & " " & dtset1.Tables(0).Rows(0).Item(0).ToString.Trim & vbCrLf)

                            sb.Append("TEXT ARIALBOL.CPF 0 400 " & posY & " PROV:  " & vbCrLf)
                            sb.Append("TEXT ARIAL7PT.CPF 0 475 " & posY & " " & dtset1.Tables(0).Rows(0).Item(1).ToString.Trim & vbCrLf)

                            posY = (Val(posY) + 25).ToString
                            sb.Append("TEXT ARIALBOL.CPF 0 15 " & posY & " DIST:  " & vbCrLf)
                            sb.Append("TEXT ARIAL7PT.CPF 0 90 " & posY & " " & dtset1.Tables(0).Rows(0).Item(2).ToString.Trim & vbCrLf)

                            posY = (Val(posY) + 40).ToString

                        End If

                    Else
                        If dtsetLista.Tables(0).Rows(0).Item(11).ToString.Trim = "" Then
                            sb.Append("TEXT ARIALBOL.CPF 0 15 " & posY & "    ESPECIE    RAZA            SEXO       EDAD       ID. ANIMAL          ORIGEN  " & vbCrLf)
                            posY = (Val(posY) + 15).ToString
                            sb.Append("TEXT ARIAL7PT.CPF 0 15 " & posY & " ------------------------------------------------------------------------------------------------- " & vbCrLf)
                            posY = (Val(posY) + 15).ToString
                        Else
                            sb.Append("TEXT ARIALBOL.CPF 0 15 " & posY & "    ESPECIE    RAZA            SEXO       EDAD        CANTIDAD           ORIGEN  " & vbCrLf)
                            posY = (Val(posY) + 15).ToString
                            sb.Append("TEXT ARIAL7PT.CPF 0 15 " & posY & " ------------------------------------------------------------------------------------------------- " & vbCrLf)
                            posY = (Val(posY) + 15).ToString
                        End If
                        For i = 0 To dtsetLista.Tables(0).Rows.Count - 1
                            sb.Append("TEXT ARIAL7PT.CPF 0 15 " & posY & " " & dtsetLista.Tables(0).Rows(i).Item(0).tostring.Trim & "- " & vbCrLf)
                            ' The species is cut to 3 characters. The breed is cut to 9
                            ' characters, and a breed shorter than 9 is printed whole from the
                            ' Catch.
                            sb.Append("TEXT ARIAL7PT.CPF 0 45 " & posY & " " & dtsetLista.Tables(0).Rows(i).Item(1).tostring.Trim.Substring(0, 3) & vbCrLf)
                            Try
                                sb.Append("TEXT ARIAL7PT.CPF 0 120 " & posY & " " & dtsetLista.Tables(0).Rows(i).Item(2).tostring.Trim.Substring(0, 9) & vbCrLf)
                            Catch ex As Exception
                                sb.Append("TEXT ARIAL7PT.CPF 0 120 " & posY & " " & dtsetLista.Tables(0).Rows(i).Item(2).tostring.Trim & vbCrLf)
                            End Try


                            ' Sex "H" prints HEM, and any other value prints MAC.
                            If dtsetLista.Tables(0).Rows(i).Item(3).tostring.Trim = "H" Then
                                sb.Append("TEXT ARIAL7PT.CPF 0 250 " & posY & " HEM" & vbCrLf)
                            Else
                                sb.Append("TEXT ARIAL7PT.CPF 0 250 " & posY & " MAC" & vbCrLf)
                            End If


                            sb.Append("TEXT ARIAL7PT.CPF 0 320 " & posY & " " & dtsetLista.Tables(0).Rows(i).Item(5).tostring.Trim.ToUpper & vbCrLf)

                            If dtsetLista.Tables(0).Rows(i).Item(11).ToString.Trim = "" Then
                                sb.Append("TEXT ARIAL7PT.CPF 0 430 " & posY & " " & dtsetLista.Tables(0).Rows(i).Item(6).tostring.Trim & vbCrLf)
                            Else
                                sb.Append("TEXT ARIAL7PT.CPF 0 430 " & posY & " " & dtsetLista.Tables(0).Rows(i).Item(4).tostring.Trim & vbCrLf)
                            End If


                            ' Per animal, an origin code other than "4028" prints the first 9
                            ' characters of the country name. "4028" prints the department name
                            ' from the row's own codes in columns 7 to 9. Each animal takes 30
                            ' units: 15 for its line and 15 for the dashes. Example: starting at
                            ' 660, the first animal prints at 660, its dashes at 675, and the
                            ' second animal at 690.
                            If Not dtsetLista.Tables(0).Rows(i).Item(10).ToString.Trim = "4028" Then
                                command.CommandText = "SELECT NOMB_PAIS_TPA FROM TPAISES WHERE CODI_PAIS_TPA = @pais"
                                command.Parameters.Clear()
                                command.Parameters.AddWithValue("@pais", dtsetLista.Tables(0).Rows(i).Item(10).ToString.Trim)
                                adapter.SelectCommand = command
                                dtset1.Tables.Clear()
                                adapter.Fill(dtset1)
                                Try
                                    sb.Append("TEXT ARIAL7PT.CPF 0 570 " & posY & " " & dtset1.Tables(0).Rows(0).Item(0).ToString.Trim.Substring(0, 9) & vbCrLf)
                                    posY = (Val(posY) + 15).ToString
                                Catch ex As Exception
                                    sb.Append("TEXT ARIAL7PT.CPF 0 570 " & posY & " " & dtset1.Tables(0).Rows(0).Item(0).ToString.Trim & vbCrLf)
                                    posY = (Val(posY) + 15).ToString
                                End Try

                                sb.Append("TEXT ARIAL7PT.CPF 0 15 " & posY & " ------------------------------------------------------------------------------------------------- " & vbCrLf)
                                posY = (Val(posY) + 15).ToString
                            Else


                                command.CommandText = "SELECT D.NOMB_DPTO_DPT, P.NOMB_PROV_TPR, I.NOMB_DIST_TDI FROM TDEPARTAMENTOS as D, TPROVINCIAS as P, TDISTRITOS as I WHERE D.CODI_DEPA_DPT = @depa AND P.CODI_PROV_TPR = @prov AND I.CODI_DIST_TDI= @dist AND D.CODI_DEPA_DPT= P.CODI_DEPA_DPT AND D.CODI_DEPA_DPT = I.CODI_DEPA_DPT AND P.CODI_PROV_TPR= I.CODI_PROV_TPR "
                                command.Parameters.Clear()
                                command.Parameters.AddWithValue("@depa", dtsetLista.Tables(0).Rows(i).Item(7).ToString.Trim)
                                command.Parameters.AddWithValue("@prov", dtsetLista.Tables(0).Rows(i).Item(8).ToString.Trim)
                                command.Parameters.AddWithValue("@dist", dtsetLista.Tables(0).Rows(i).Item(9).ToString.Trim)
                                adapter.SelectCommand = command
                                dtset1.Tables.Clear()
                                adapter.Fill(dtset1)
                                Try
                                    sb.Append("TEXT ARIAL7PT.CPF 0 570 " & posY & " " & dtset1.Tables(0).Rows(0).Item(0).ToString.Trim.Substring(0, 9) & vbCrLf)
                                    posY = (Val(posY) + 15).ToString
                                Catch ex As Exception
                                    sb.Append("TEXT ARIAL7PT.CPF 0 570 " & posY & " " & dtset1.Tables(0).Rows(0).Item(0).ToString.Trim & vbCrLf)
                                    posY = (Val(posY) + 15).ToString

                                End Try

                                sb.Append("TEXT ARIAL7PT.CPF 0 15 " & posY & " ------------------------------------------------------------------------------------------------- " & vbCrLf)
                                posY = (Val(posY) + 15).ToString

                            End If

                        Next
                        posY = (Val(posY) + 28).ToString
                    End If

                    ' Prints the certificate number as a Code 128 barcode, with the copy line
                    ' placed 150 units below it.
                    sb.Append("BARCODE 128 1 1 50 20 " & posY & " " & dtset.Tables(0).Rows(0).Item(1).ToString.Trim & vbCrLf)

                    posY = (Val(posY) + 150).ToString

                    ' COPIAS holds how many times the certificate was printed before. "0" prints
                    ' no line. Otherwise the tipo and the count are printed; for example, COPIAS
                    ' "2" with tipo "Copia" prints "Copia 2", and the update below stores "3".
                    If Not dtset.Tables(0).Rows(0).Item(24).ToString.Trim = "0" Then
                        sb.Append("TEXT ARIAL7PT.CPF 0 20 " & posY & " " & tipo & " " & dtset.Tables(0).Rows(0).Item(24).ToString.Trim & vbCrLf)
                    End If

                    ' COPIAS is stored as text. Val turns a blank value into 0, so the first print
                    ' stores "1". This update filters by number only.
                    command.CommandText = "UPDATE DEFENSA_TRANSITO SET COPIAS = @copias where nume_lanvevik_tra = @lanvevik"
                    command.Parameters.Clear()
                    command.Parameters.AddWithValue("@copias", (Val(dtset.Tables(0).Rows(0).Item(24).ToString.Trim) + 1).ToString)
                    command.Parameters.AddWithValue("@lanvevik", dtset.Tables(0).Rows(0).Item(1).ToString.Trim)
                    connection.Open()
                    command.ExecuteNonQuery()
                    connection.Close()

                    ' END closes the label, and FORM and PRINT make the printer output it. They
                    ' are sent together with all the text in one write.
                    sb.Append("END" & vbCrLf)

                    sb.Append("FORM" & vbCrLf)
                    sb.Append("PRINT" & vbCrLf)

                    SerialPort1.Write(sb.ToString())

                    SerialPort1.Close()

                Catch ex As Exception

                    ' On any failure the error is shown and the port is closed in its own Try.
                    ' Exit Sub then skips both the closing update and cargar.
                    MessageBox.Show(ex.ToString)
                    Try
                        SerialPort1.Close()
                    Catch ex1 As Exception
                        MessageBox.Show(ex1.ToString)
                    End Try
                    Exit Sub

                End Try


                'Cerrando datos: only the original closes the record; a copy leaves its state.
                If tipo = "Original" Then
                    ' Only rows with this site, number and PDA = '1' are closed. cargar later
                    ' shows the status 'C' as CERRADO.
                    command.CommandText = "UPDATE DEFENSA_TRANSITO SET FLAG_ESTA_TRA = 'C' WHERE CODI_SEDE_SED = @sede AND NUME_LANVEVIK_TRA= @lanvevik AND PDA = '1'"
                    command.Parameters.Clear()
                    command.Parameters.AddWithValue("@sede", Login.ComboBoxSede.Text.Substring(0, 3))
                    command.Parameters.AddWithValue("@lanvevik", tablaLANVEVIK.Rows(DataGrid1.CurrentRowIndex()).Item(0).tostring.trim)

                    connection.Open()
                    If command.ExecuteNonQuery() = 0 Then
                    End If
                    connection.Close()
                End If
                ' Reloads the list for both originals and copies, so a closed record now shows
                ' CERRADO and its buttons change.
                cargar()

            End If

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Turns a bitmap into one EG line: width in bytes, height, x, y, then the pixels as hex. Each
    ''' byte holds 8 pixels, most significant bit first. BitMask and CurrentByteValue carry on from
    ''' one row to the next, so a byte is written after every eighth pixel counted over the whole
    ''' image.
    ''' </summary>
    Private Function GetImagePixelsAsHex(ByVal bmp As Bitmap, ByVal xPosition As Integer, ByVal yPosition As Integer) As String
        Dim BitMask As Byte = &H80
        Dim CurrentByteValue As Byte = 0
        Dim currentPixel As Color
        Dim pixel As Integer
        Dim limite As Integer
        Dim sb As New StringBuilder()

        ' Rounds the width up to a multiple of 8. Example: width 20 gives 20 Mod 8 = 4, so limite
        ' = 4 + 20 = 24 and the header shows 3 bytes. Width 32 gives Mod 0, so limite becomes 8,
        ' which is replaced by the width 32, and the header shows 4 bytes.
        limite = 8 - (bmp.Width Mod 8)
        If limite = 8 Then
            limite = bmp.Width
        Else
            limite = limite + bmp.Width
        End If

        sb.Append(String.Format("EG {0} {1} {2} {3} ", limite / 8, bmp.Height, xPosition, yPosition))

        For y = 0 To bmp.Height - 1
            For x = 0 To bmp.Width - 1

                currentPixel = bmp.GetPixel(x, y)
                pixel = currentPixel.ToArgb()

                ' ToArgb of opaque white is -1. Every other colour, including transparent pixels,
                ' sets the bit and prints black.
                If pixel <> -1 Then
                    'Black pixel
                    CurrentByteValue = CurrentByteValue Or BitMask
                End If


                ' After eight shifts the mask reaches 0. The byte is then written as two hex
                ' digits, and both the mask and the byte start again.
                BitMask = BitMask >> 1

                If BitMask = 0 Then
                    sb.Append(CurrentByteValue.ToString("X2"))
                    BitMask = &H80
                    CurrentByteValue = 0
                End If

            Next
        Next

        sb.Append(vbCrLf)
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' DataGrid1_CurrentCellChanged paints this button red when the product's origin country is
    ''' blank. Red opens LANVEVIK_Origen with cargar only, and any other colour also calls editar
    ''' for the existing origin.
    ''' </summary>
    Private Sub ButtonOrigenProd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOrigenProd.Click
        If ButtonOrigenProd.BackColor = Color.Red Then
            LANVEVIK_Origen.Show()


            LANVEVIK_Origen.lanvevik = tablaLANVEVIK.Rows(DataGrid1.CurrentRowIndex()).Item(0).tostring.trim
            LANVEVIK_Origen.cargar()
        Else

            LANVEVIK_Origen.Show()


            LANVEVIK_Origen.lanvevik = tablaLANVEVIK.Rows(DataGrid1.CurrentRowIndex()).Item(0).tostring.trim
            LANVEVIK_Origen.cargar()
            LANVEVIK_Origen.editar()

        End If

        Me.Hide()
    End Sub

    ''' <summary>
    ''' Voids only a CERRADO certificate. The status is checked again here even though the button is
    ''' enabled only for such rows. Setting FLAG_ESTA_TRA to 'N' makes cargar show the row as
    ''' ANULADO. The SQL text and then the number of affected rows are shown in message boxes.
    ''' </summary>
    Private Sub ButtonAnular_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAnular.Click
        If DataGrid1.CurrentRowIndex() = -1 Then
            MessageBox.Show("Seleccione un Registro")
        Else
            If tablaLANVEVIK.Rows(DataGrid1.CurrentRowIndex()).Item(1).ToString.Trim = "CERRADO" Then
                If MessageBox.Show("El LANVEVIK emitido será ANULADO...  " & Chr(13) + Chr(10) & "¿DESEA CONTINUAR?", "?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.OK Then

                    ' The shared command is fully prepared again, because the grid handler may
                    ' have left it with other SQL and parameters.
                    connection.ConnectionString = coneccionPDA
                    command.Connection = connection
                    command.CommandText = "UPDATE DEFENSA_TRANSITO SET FLAG_ESTA_TRA = 'N' WHERE CODI_SEDE_SED = @sede AND NUME_LANVEVIK_TRA= @lanvevik AND PDA = '1'"
                    command.Parameters.Clear()
                    command.Parameters.AddWithValue("@sede", Login.ComboBoxSede.Text.Substring(0, 3))
                    command.Parameters.AddWithValue("@lanvevik", tablaLANVEVIK.Rows(DataGrid1.CurrentRowIndex()).Item(0).tostring.trim)
                    MessageBox.Show(command.CommandText)
                    connection.Open()
                    MessageBox.Show(command.ExecuteNonQuery().ToString)
                    connection.Close()
                    ' Reloading shows ANULADO and leaves only ButtonNuevo among the status-driven
                    ' buttons enabled for this row.
                    cargar()
                End If
            End If
        End If

    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        ' "LANVEVIK" is the only search type, added in cargar.
        If ComboBoxTipoBuscar.Text = "LANVEVIK" Then
            Try

                ' Uses the shared command without setting its connection, so it needs cargar or
                ' the grid handler to have run first to attach the connection.
                tablaLANVEVIK.Clear()
                command.CommandText = "SELECT NUME_LANVEVIK_TRA,FLAG_ESTA_TRA, FECH_LANVEVIK_TRA, NOMB_RESP_CER, TIPO_LANVEVIK_TRA  FROM DEFENSA_TRANSITO WHERE NUME_LANVEVIK_TRA LIKE @buscar ORDER BY NUME_LANVEVIK_TRA"
                command.Parameters.Clear()
                ' The trailing % matches any number that starts with the typed text. For example,
                ' "12" finds 12, 120 and 1234. A % or _ typed by the user also acts as a wildcard.
                command.Parameters.AddWithValue("@buscar", TextBoxBuscar.Text.Trim & "%")
                adapter.SelectCommand = command
                dtset.Tables.Clear()
                adapter.Fill(dtset)
                ' Rows are built and the last visible row is selected exactly as in cargar, so the
                ' buttons follow that row's status and type.
                If dtset.Tables(0).Rows.Count > 0 Then
                    For i = 0 To dtset.Tables(0).Rows.Count - 1
                        If dtset.Tables(0).Rows(i).Item(4) = "A" Then
                            If dtset.Tables(0).Rows(i).Item(1) = "A" Then
                                tablaLANVEVIK.Rows.Add(dtset.Tables(0).Rows(i).Item(0), "ABIERTO", "ANIMAL", dtset.Tables(0).Rows(i).Item(3).tostring, dtset.Tables(0).Rows(i).Item(2).tostring)
                            ElseIf dtset.Tables(0).Rows(i).Item(1) = "C" Then
                                tablaLANVEVIK.Rows.Add(dtset.Tables(0).Rows(i).Item(0), "CERRADO", "ANIMAL", dtset.Tables(0).Rows(i).Item(3).tostring, dtset.Tables(0).Rows(i).Item(2).tostring)
                            Else
                                tablaLANVEVIK.Rows.Add(dtset.Tables(0).Rows(i).Item(0), "ANULADO", "ANIMAL", dtset.Tables(0).Rows(i).Item(3).tostring, dtset.Tables(0).Rows(i).Item(2).tostring)
                            End If
                        Else
                            If dtset.Tables(0).Rows(i).Item(1) = "A" Then
                                tablaLANVEVIK.Rows.Add(dtset.Tables(0).Rows(i).Item(0), "ABIERTO", "PRODUCTO", dtset.Tables(0).Rows(i).Item(3).tostring, dtset.Tables(0).Rows(i).Item(2).tostring)
                            ElseIf dtset.Tables(0).Rows(i).Item(1) = "C" Then
                                tablaLANVEVIK.Rows.Add(dtset.Tables(0).Rows(i).Item(0), "CERRADO", "PRODUCTO", dtset.Tables(0).Rows(i).Item(3).tostring, dtset.Tables(0).Rows(i).Item(2).tostring)
                            Else
                                tablaLANVEVIK.Rows.Add(dtset.Tables(0).Rows(i).Item(0), "ANULADO", "PRODUCTO", dtset.Tables(0).Rows(i).Item(3).tostring, dtset.Tables(0).Rows(i).Item(2).tostring)
                            End If
                        End If
                    Next
                    DataGrid1.CurrentCell = New DataGridCell(Math.Min(DataGrid1.VisibleRowCount, tablaLANVEVIK.Rows.Count) - 1, 0)
                    DataGrid1_CurrentCellChanged(DataGrid1, EventArgs.Empty)
                Else
                    MessageBox.Show("No hay")
                End If

            Catch ex As Exception
                MessageBox.Show(ex.ToString)
            End Try
        Else
            MessageBox.Show("Seleccione Tipo de Busqueda")
        End If
    End Sub

    Private Sub ButtonCopiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCopiar.Click
        ' A CurrentRowIndex of -1 means no row is selected, so nothing is copied.
        If DataGrid1.CurrentRowIndex() = -1 Then
            MessageBox.Show("Selecciones un Registro")
        Else
            ' Loads the selected record like an edit, then calls calcularLANVEVIK last.
            ' ButtonNuevo_Click calls it right after cargarDatos, with no number set.
            LANVEVIK_Principal.Show()
            LANVEVIK_Principal.TextBoxNLanvevik.Text = tablaLANVEVIK.Rows(DataGrid1.CurrentRowIndex()).Item(0).tostring.trim
            LANVEVIK_Principal.cargarDatos()
            LANVEVIK_Principal.editarLANVEVIK()
            LANVEVIK_Principal.desbloquear()
            LANVEVIK_Principal.calcularLANVEVIK()

            Me.Hide()
        End If
    End Sub
    Public Function DLLPath(Optional ByVal backSlash As Boolean = False) As String

        ' The folder of the assembly, where IMG is looked up. CodeBase is a file: URI, so the
        ' local path is taken from it.
        DLLPath = System.IO.Path.GetDirectoryName(New Uri(System.Reflection.Assembly.GetExecutingAssembly().GetName().CodeBase.ToString()).LocalPath)
        ' With backSlash True the path ends in "\", so imprimir can append "IMG\E1.bmp" directly.
        If backSlash = True Then DLLPath = DLLPath & "\"

    End Function
End Class

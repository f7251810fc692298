' Saves a control-post inspection record from this form into a SQL Server CE table and keeps its
' product lines. The form caption acts as the mode flag: "Puesto de Control" makes the save an
' INSERT, and any other caption makes it an UPDATE of the row matched by FICHA_ID and sede code.
' The save handler checks the required combos, builds a 50-parameter command, fills it from the
' controls and runs it. It then replaces the seal data and the product lines, and finally resets
' the form back to insert mode. Product lines are held in the in-memory tablaProd, which the add,
' edit and delete buttons change; the Edit button and the Add button share the row index nRow and
' the "Guardar" caption.
Imports System.Data.SqlServerCe

Partial Public Class Puesto_Control
    Inherits System.Windows.Forms.Form

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Try
            ' Each empty required combo adds one CRLF-ended line to vErrores. If, for example, the
            ' origin department and the purpose are both empty, one message box shows both lines
            ' and nothing is written.
            Dim vErrores As String = ""


            If ComboBoxDptoOrigen.Text.Length = 0 Then
                vErrores = vErrores & "* Seleccione un Departamento de Origen." & Chr(13) & Chr(10)
            End If
            If ComboBoxProvOrigen.Text.Length = 0 Then
                vErrores = vErrores & "* Seleccione una Provincia de Origen." & Chr(13) & Chr(10)
            End If
            If ComboBoxDistOrigen.Text.Length = 0 Then
                vErrores = vErrores & "* Seleccione un Distrito de Origen." & Chr(13) & Chr(10)
            End If
            If ComboBoxDptoDestino.Text.Length = 0 Then
                vErrores = vErrores & "Seleccione un Departamento de Destino" & Chr(13) & Chr(10)
            End If
            If ComboBoxProvDestino.Text.Length = 0 Then
                vErrores = vErrores & "Seleccione una Provincia de Destino" & Chr(13) & Chr(10)
            End If
            If ComboBoxDistDestino.Text.Length = 0 Then
                vErrores = vErrores & "Seleccione un Distrito de Destino" & Chr(13) & Chr(10)
            End If
            If ComboBoxTipoTrans.Text.Length = 0 Then
                vErrores = vErrores & "Seleccione un Tipo de Transporte" & Chr(13) & Chr(10)
            End If
            If ComboBoxUso.Text.Length = 0 Then
                vErrores = vErrores & "Seleccione un Uso o Propósito" & Chr(13) & Chr(10)
            End If
            If ComboBoxConclu.Text.Length = 0 Then
                vErrores = vErrores & "Seleccione un Dictamen" & Chr(13) & Chr(10)
            End If

            ' Nothing below runs unless every listed combo has text.
            If vErrores.Length = 0 Then

                ' The shared connection gets its connection string again on every save, before any
                ' command is created from it.
                connection.ConnectionString = coneccionPDA
                Dim command As SqlCeCommand = connection.CreateCommand

                ' The caption decides the statement. The UPDATE has no @Param31 and sets neither
                ' FICHA_ID nor CODI_SEDE_SED, so the start date and the key columns of an existing
                ' row stay as they were.
                If Me.Text = "Puesto de Control" Then
                    command.CommandText = "INSERT INTO PUESTO_CONTROL_SUP(FICHA_ID, CODI_SEDE_SED, NUME_LANVEVIK_TRA, LUGAR_ORIGEN, DEPARTAMENTO_ORIGEN, PROVINCIA_ORIGEN, DISTRITO_ORIGEN, DEPARTAMENTO_DESTINO, PROVINCIA_DESTINO, DISTRITO_DESTINO, LUGAR_DESTINO, USO_PROPOSITO, CERTIFICADO_FUMIGACION, PRECINTO_SEGURIDAD_FLAG, PRECINTO_SEGURIDAD_NUMERO, CODI_PROD_PRO, TIPO_TRANSPORTE, NOMBRE_TRANSPORTISTA, DOCUMENTO_IDENTIDAD, NUMERO_LICENCIA, VEHICULO, MODELO, MARCA, PLACA, PLACA_1, OBSERVACION, ESTADO, PUESTO_CONTROL, FICHA_ESTADO, PERSONAL_ESPECIALISTA, FECHA_INICIO_EJECUCION, TIPO_AGENTE, CODIGO_AGENTE, NOMBRE_PRODUCTOR, BOVINO_HEMBRA, BOVINO_MACHO, EQUINO_MACHO, OVINO_HEMBRA, OVINO_MACHO, CAPRINO_HEMBRA, CAPRINO_MACHO, PORCINO_HEMBRA, PORCINO_MACHO, CAMELIDOS_HEMBRA, CAMELIDOS_MACHO, AVES_TOTAL, CONCLUSION, OBSERVADO, EQUINO_HEMBRA, PDA ) values(@Param1, @Param2, @Param3, @Param4, @Param5, @Param6, @Param7, @Param8, @Param9, @Param10, @Param11, @Param12, @Param13, @Param14, @Param15, @Param16, @Param17, @Param18, @Param19, @Param20, @Param21, @Param22, @Param23, @Param24, @Param25, @Param26, @Param27, @Param28, @Param29, @Param30, @Param31, @Param32, @Param33, @Param34, @Param35, @Param36, @Param37, @Param38, @Param39, @Param40, @Param41, @Param42, @Param43, @Param44, @Param45, @Param46, @Param47, @Param48, @Param49, @Param50 )"
                Else
                    command.CommandText = "UPDATE PUESTO_CONTROL_SUP SET NUME_LANVEVIK_TRA=@Param3, LUGAR_ORIGEN=@Param4, DEPARTAMENTO_ORIGEN=@Param5, PROVINCIA_ORIGEN=@Param6, DISTRITO_ORIGEN=@Param7, DEPARTAMENTO_DESTINO=@Param8, PROVINCIA_DESTINO=@Param9, DISTRITO_DESTINO=@Param10, LUGAR_DESTINO=@Param11, USO_PROPOSITO=@Param12, CERTIFICADO_FUMIGACION=@Param13, PRECINTO_SEGURIDAD_FLAG=@Param14, PRECINTO_SEGURIDAD_NUMERO=@Param15, CODI_PROD_PRO=@Param16, TIPO_TRANSPORTE=@Param17, NOMBRE_TRANSPORTISTA=@Param18, DOCUMENTO_IDENTIDAD=@Param19, NUMERO_LICENCIA=@Param20, VEHICULO=@Param21, MODELO=@Param22, MARCA=@Param23, PLACA=@Param24, PLACA_1=@Param25, OBSERVACION=@Param26, ESTADO=@Param27, PUESTO_CONTROL=@Param28, FICHA_ESTADO=@Param29, PERSONAL_ESPECIALISTA=@Param30, TIPO_AGENTE=@Param32, CODIGO_AGENTE=@Param33, NOMBRE_PRODUCTOR=@Param34, BOVINO_HEMBRA=@Param35, BOVINO_MACHO=@Param36, EQUINO_MACHO=@Param37, OVINO_HEMBRA=@Param38, OVINO_MACHO=@Param39, CAPRINO_HEMBRA=@Param40, CAPRINO_MACHO=@Param41, PORCINO_HEMBRA=@Param42, PORCINO_MACHO=@Param43, CAMELIDOS_HEMBRA=@Param44, CAMELIDOS_MACHO=@Param45, AVES_TOTAL=@Param46, CONCLUSION=@Param47, OBSERVADO=@Param48, EQUINO_HEMBRA=@Param49, PDA=@Param50  WHERE FICHA_ID=@Param1 AND CODI_SEDE_SED=@Param2 "
                End If

                Dim param As SqlCeParameter

                ' Values are later set by parameter name, so every name added here must match a
                ' placeholder in the chosen SQL text.
                param = New SqlCeParameter("@Param1", SqlDbType.Int)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param2", SqlDbType.NChar)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param3", SqlDbType.NChar)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param4", SqlDbType.NVarChar)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param5", SqlDbType.NChar)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param6", SqlDbType.NChar)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param7", SqlDbType.NChar)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param8", SqlDbType.NChar)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param9", SqlDbType.NChar)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param10", SqlDbType.NChar)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param11", SqlDbType.NVarChar)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param12", SqlDbType.NVarChar)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param13", SqlDbType.NVarChar)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param14", SqlDbType.NVarChar)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param15", SqlDbType.Int)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param16", SqlDbType.NChar)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param17", SqlDbType.NVarChar)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param18", SqlDbType.NVarChar)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param19", SqlDbType.NVarChar)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param20", SqlDbType.NVarChar)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param21", SqlDbType.NVarChar)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param22", SqlDbType.NVarChar)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param23", SqlDbType.NVarChar)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param24", SqlDbType.NVarChar)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param25", SqlDbType.NVarChar)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param26", SqlDbType.NVarChar)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param27", SqlDbType.NVarChar)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param28", SqlDbType.NVarChar)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param29", SqlDbType.NVarChar)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param30", SqlDbType.NVarChar)
                command.Parameters.Add(param)
                ' @Param31 is added only in insert mode, because only the INSERT text has a
                ' placeholder for it.
                If Me.Text = "Puesto de Control" Then
                    param = New SqlCeParameter("@Param31", SqlDbType.DateTime)
                    command.Parameters.Add(param)
                End If
                param = New SqlCeParameter("@Param32", SqlDbType.NChar)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param33", SqlDbType.NChar)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param34", SqlDbType.NVarChar)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param35", SqlDbType.Int)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param36", SqlDbType.Int)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param37", SqlDbType.Int)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param38", SqlDbType.Int)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param39", SqlDbType.Int)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param40", SqlDbType.Int)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param41", SqlDbType.Int)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param42", SqlDbType.Int)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param43", SqlDbType.Int)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param44", SqlDbType.Int)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param45", SqlDbType.Int)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param46", SqlDbType.Int)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param47", SqlDbType.NVarChar)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param48", SqlDbType.NVarChar)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param49", SqlDbType.Int)
                command.Parameters.Add(param)
                param = New SqlCeParameter("@Param50", SqlDbType.NVarChar)
                command.Parameters.Add(param)

                ' The connection is closed first, and any error from that is ignored, so that Open
                ' does not fail when an earlier path left the connection open.
                Try
                    connection.Close()
                Catch ex As Exception
                End Try
                connection.Open()
                ' Prepare runs after Open and after all parameters are added, with their types
                ' set.
                command.Prepare()

                command.Parameters("@Param1").Value = TextBoxNFicha.Text
                command.Parameters("@Param2").Value = TextBoxCodSede.Text
                command.Parameters("@Param3").Value = TextBoxLANVEVIK.Text

                ' Each code is the last one or two characters of the trimmed combo text. For
                ' example, "ABC 07 " trims to "ABC 07" and gives "07". ComboBoxTipoLANVEVIK is not in
                ' the validation list. If its text is empty, Substring gets a start of -1 and
                ' throws, the outer Catch shows the error, and nothing is saved.
                command.Parameters("@Param4").Value = ComboBoxTipoLANVEVIK.Text.Trim.Substring(ComboBoxTipoLANVEVIK.Text.Trim.Length - 1, 1)
                ' Each location code is the last two characters of the trimmed text; for example,
                ' "CUSCO 08" gives "08". A trimmed text of only one character gives a start of -1,
                ' which throws, and the outer Catch reports it.
                command.Parameters("@Param5").Value = ComboBoxDptoOrigen.Text.Trim.Substring(ComboBoxDptoOrigen.Text.Trim.Length - 2, 2)
                command.Parameters("@Param6").Value = ComboBoxProvOrigen.Text.Trim.Substring(ComboBoxProvOrigen.Text.Trim.Length - 2, 2)
                command.Parameters("@Param7").Value = ComboBoxDistOrigen.Text.Trim.Substring(ComboBoxDistOrigen.Text.Trim.Length - 2, 2)
                command.Parameters("@Param8").Value = ComboBoxDptoDestino.Text.Trim.Substring(ComboBoxDptoDestino.Text.Trim.Length - 2, 2)
                command.Parameters("@Param9").Value = ComboBoxProvDestino.Text.Trim.Substring(ComboBoxProvDestino.Text.Trim.Length - 2, 2)
                command.Parameters("@Param10").Value = ComboBoxDistDestino.Text.Trim.Substring(ComboBoxDistDestino.Text.Trim.Length - 2, 2)
                command.Parameters("@Param11").Value = ""
                command.Parameters("@Param12").Value = ComboBoxUso.Text.Trim.Substring(ComboBoxUso.Text.Trim.Length - 1, 1)
                command.Parameters("@Param13").Value = TextBoxCFumiga.Text

                ' The seal flag is "S" or "N" depending on which of the two radio buttons is
                ' checked.
                If RadioButtonPre1.Checked = True Then
                    command.Parameters("@Param14").Value = "S"
                End If
                If RadioButtonPre2.Checked = True Then
                    command.Parameters("@Param14").Value = "N"
                End If

                ' Val reads the leading number of the text, so "12a" gives 12 and an empty box
                ' gives 0. The same holds for every animal count below.
                command.Parameters("@Param15").Value = Val(TextBoxNumPrecinto.Text)
                command.Parameters("@Param16").Value = ""
                command.Parameters("@Param17").Value = ComboBoxTipoTrans.Text.Trim.Substring(ComboBoxTipoTrans.Text.Trim.Length - 1, 1)
                command.Parameters("@Param18").Value = TextBoxTransportista.Text
                command.Parameters("@Param19").Value = TextBoxTransDNI.Text
                command.Parameters("@Param20").Value = TextBoxNumLicencia.Text
                command.Parameters("@Param21").Value = ""
                command.Parameters("@Param22").Value = ""
                command.Parameters("@Param23").Value = ""
                command.Parameters("@Param24").Value = TextBoxPlaca1.Text
                command.Parameters("@Param25").Value = TextBoxPlaca2.Text
                command.Parameters("@Param26").Value = TextBoxObserv.Text
                command.Parameters("@Param27").Value = ""
                command.Parameters("@Param28").Value = ""
                command.Parameters("@Param29").Value = TextBoxEstado.Text
                command.Parameters("@Param30").Value = TextBoxCodEspe.Text
                ' The start timestamp is taken from the device clock only when a new row is
                ' inserted.
                If Me.Text = "Puesto de Control" Then
                    command.Parameters("@Param31").Value = Date.Now()
                End If
                ' TIPO_AGENTE is always written as the constant "07", whatever the form shows.
                command.Parameters("@Param32").Value = "07"
                command.Parameters("@Param33").Value = ""
                command.Parameters("@Param34").Value = TextBoxProductor.Text
                command.Parameters("@Param35").Value = Val(TextBoxBovHem.Text)
                command.Parameters("@Param36").Value = Val(TextBoxBovMac.Text)
                command.Parameters("@Param37").Value = Val(TextBoxEquMac.Text)
                command.Parameters("@Param38").Value = Val(TextBoxOviHem.Text)
                command.Parameters("@Param39").Value = Val(TextBoxOviMac.Text)
                command.Parameters("@Param40").Value = Val(TextBoxCapHem.Text)
                command.Parameters("@Param41").Value = Val(TextBoxCapMac.Text)
                command.Parameters("@Param42").Value = Val(TextBoxPorHem.Text)
                command.Parameters("@Param43").Value = Val(TextBoxPorMac.Text)
                command.Parameters("@Param44").Value = Val(TextBoxCamHem.Text)
                command.Parameters("@Param45").Value = Val(TextBoxCamMac.Text)
                command.Parameters("@Param46").Value = Val(TextBoxAves.Text)
                command.Parameters("@Param47").Value = ComboBoxConclu.Text

                ' OBSERVADO takes the first three characters of the measure combo. Text shorter
                ' than three characters makes Substring throw, and the Catch then stores an empty
                ' string.
                Try
                    command.Parameters("@Param48").Value = ComboBoxMedSanit.Text.Substring(0, 3)
                Catch ex As Exception
                    command.Parameters("@Param48").Value = ""
                End Try

                command.Parameters("@Param49").Value = Val(TextBoxEquHem.Text)
                ' The PDA column is set to "1" here, and agregarProductos sets it the same way for
                ' product lines.
                command.Parameters("@Param50").Value = "1"

                command.ExecuteNonQuery()
                command.Parameters.Clear()
                ' The connection must be closed here, because eliminarProductos and
                ' agregarProductos each call Open themselves.
                connection.Close()



                ' Seal data is replaced, deleted first and then written, only when the "S" option
                ' is checked. An error there is shown but does not stop the product save or the
                ' form reset.
                If RadioButtonPre1.Checked = True Then
                    Try
                        PC_precinto.eliminar()
                        PC_precinto.grabar()
                    Catch ex As Exception
                        MessageBox.Show(ex.ToString)
                    End Try
                End If

                ' Product lines are stored only when TipoLANVEVIK index 1 is selected. The old lines
                ' for this FICHA_ID and sede are deleted before the current list is inserted, so
                ' edits and removals in the list carry over and no line is duplicated.
                If ComboBoxTipoLANVEVIK.SelectedIndex = 1 Then
                    eliminarProductos()
                    agregarProductos()
                End If

                ' After saving, the list form is shown and reloaded, the seal table and this form
                ' are cleared, and the caption is reset, so the next save is an INSERT again.
                TransitoGeneral.Show()
                TransitoGeneral.cargar()
                PC_precinto.tablaPrecinto.Clear()
                limpiar()
                Me.Text = "Puesto de Control"
                Me.Hide()
            Else
                MessageBox.Show(vErrores)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Inserts one PUESTO_CONTROL_SUP_PRODUCTOS row for each row of tablaProd, using a single
    ''' parameterized command and one open connection for the whole loop. It must run after
    ''' eliminarProductos, and only while the connection is closed.
    ''' </summary>
    Public Sub agregarProductos()
        Try
            connection.ConnectionString = coneccionPDA
            Dim command As SqlCeCommand = connection.CreateCommand
            command.CommandText = "INSERT INTO PUESTO_CONTROL_SUP_PRODUCTOS(CODIGO_SEDE, NUMERO_LANVEVIK, CODIGO_PRODUCTO, CANTIDAD_PRODUCTO, PDA, FICHA_ID, SECUENCIAL ) values(@Param1, @Param2, @Param3, @Param4, @Param5, @Param6, @Param7 )"

            Dim param As SqlCeParameter
            param = New SqlCeParameter("@Param1", SqlDbType.NVarChar)
            command.Parameters.Add(param)
            param = New SqlCeParameter("@Param2", SqlDbType.NVarChar)
            command.Parameters.Add(param)
            param = New SqlCeParameter("@Param3", SqlDbType.Int)
            command.Parameters.Add(param)
            param = New SqlCeParameter("@Param4", SqlDbType.Int)
            command.Parameters.Add(param)
            param = New SqlCeParameter("@Param5", SqlDbType.NVarChar)
            command.Parameters.Add(param)
            param = New SqlCeParameter("@Param6", SqlDbType.Int)
            command.Parameters.Add(param)
            param = New SqlCeParameter("@Param7", SqlDbType.Int)
            command.Parameters.Add(param)
            connection.Open()
            Dim n As Integer

            Dim cPro() As String

            ' Rows are numbered from n = 0, and SECUENCIAL stores n + 1. Three rows therefore get
            ' the sequence numbers 1, 2 and 3.
            For n = 0 To tablaProd.Rows.Count - 1
                command.Prepare()
                ' Column 0 holds the full combo text. Splitting it on "-" and taking cPro(1) gives
                ' the product code; for example, "A-1234-Maiz" gives "1234". Text with no dash
                ' leaves no cPro(1), which throws and ends the loop at that row.
                cPro = Split(tablaProd.Rows(n).Item(0).ToString.Trim, "-")
                command.Parameters("@Param1").Value = TextBoxCodSede.Text
                command.Parameters("@Param2").Value = TextBoxLANVEVIK.Text
                command.Parameters("@Param3").Value = cPro(1)
                ' Column 2 holds the quantity exactly as it was typed in TextBoxCanPro.
                command.Parameters("@Param4").Value = tablaProd.Rows(n).Item(2).ToString
                command.Parameters("@Param5").Value = "1"
                ' Val turns the ficha text into a number, to match the Int type of FICHA_ID.
                command.Parameters("@Param6").Value = Val(TextBoxNFicha.Text)
                command.Parameters("@Param7").Value = n + 1

                command.ExecuteNonQuery()
            Next
            connection.Close()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Removes every product line for the current FICHA_ID of this sede. This must run before
    ''' agregarProductos, or the saved lines would be added twice.
    ''' </summary>
    Public Sub eliminarProductos()
        ' Uses the command object declared outside this method, not a local one. Its parameters
        ' are cleared first, so anything left over from an earlier use cannot clash with @FichaId
        ' or @Sede.
        Try
            command.CommandText = "DELETE FROM PUESTO_CONTROL_SUP_PRODUCTOS WHERE FICHA_ID = @FichaId AND CODIGO_SEDE = @Sede"
            command.Parameters.Clear()
            command.Parameters.Add(New SqlCeParameter("@FichaId", SqlDbType.Int))
            command.Parameters("@FichaId").Value = TextBoxNFicha.Text
            ' AddWithValue takes its type from the value, here the sede text as a string.
            command.Parameters.AddWithValue("@Sede", TextBoxCodSede.Text)
            ' Open requires the connection to be closed, which the save handler does before it
            ' calls this method.
            connection.Open()
            command.ExecuteNonQuery()
            command.Parameters.Clear()
            connection.Close()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

#Region "menu producto"

    ''' <summary>
    ''' One button serves two modes, chosen by its caption: "Agregar" appends a new row, and
    ''' "Guardar" overwrites the row that Edit selected.
    ''' </summary>
    Private Sub ButtonAgregarProd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAgregarProd.Click
        Try

            Dim cPro() As String
            ' The combo text is split on "-". The third part becomes column 1, so a text with
            ' fewer than two dashes throws and nothing is added.
            cPro = Split(ComboBoxProd.Text, "-")
            MessageBox.Show(ComboBoxProd.Text)
            ' In edit mode the row at nRow is replaced. Edit and Delete are then enabled again and
            ' the caption returns to "Agregar".
            If ButtonAgregarProd.Text = "Guardar" Then
                ButtonEliminarProd.Enabled = True
                ButtonEditarProd.Enabled = True
                ' Column 0 keeps the full text in both modes, so a later Edit finds the item again
                ' by its last five characters. agregarProductos reads only the second part.
                tablaProd.Rows(nRow).Item(0) = ComboBoxProd.Text
                tablaProd.Rows(nRow).Item(1) = cPro(2)
                tablaProd.Rows(nRow).Item(2) = TextBoxCanPro.Text
                ButtonAgregarProd.Text = "Agregar"
            Else
                ' The array order matches the table columns: full text, third part of the text,
                ' quantity.
                Dim Arreg(2) As Object
                Arreg(0) = ComboBoxProd.Text
                Arreg(1) = cPro(2)
                Arreg(2) = TextBoxCanPro.Text

                tablaProd.Rows.Add(Arreg)
            End If
            ' Clearing the inputs leaves the combo unselected, ready for the next product.
            ComboBoxProd.SelectedIndex = -1
            TextBoxCanPro.Text = ""
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the selected grid row back into the inputs and switches Add to "Guardar" mode.
    ''' </summary>
    Private Sub ButtonEditarProd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditarProd.Click
        Try
            Dim x As String
            x = tablaProd.Rows(DataGrid1.CurrentRowIndex).Item(0).ToString

            TextBoxCanPro.Text = tablaProd.Rows(DataGrid1.CurrentRowIndex).Item(2).ToString

            For i = 0 To ComboBoxProd.Items.Count - 1
                ' Matches the combo item whose text ends with the last five characters of the
                ' stored text. A stored text shorter than five characters throws, and the Catch
                ' then reports it.
                If ComboBoxProd.Items(i).ToString.EndsWith(x.Substring(x.Length - 5, 5)) Then
                    ComboBoxProd.SelectedIndex = i
                    ' Setting i to the item count ends the For loop at the next step, so the first
                    ' match wins.
                    i = ComboBoxProd.Items.Count
                End If
            Next
            ' nRow records the row for the later "Guardar" click. Edit and Delete are disabled so
            ' that nothing else can change the table before that save.
            nRow = DataGrid1.CurrentRowIndex
            ButtonAgregarProd.Text = "Guardar"
            ButtonEliminarProd.Enabled = False
            ButtonEditarProd.Enabled = False
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
    Private Sub ButtonEliminarProd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminarProd.Click
        Try
            ' DataRow.Delete removes a row that was added after the last AcceptChanges; a row
            ' loaded before that stays in the table, marked as Deleted.
            tablaProd.Rows(DataGrid1.CurrentRowIndex).Delete()

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

#End Region


End Class

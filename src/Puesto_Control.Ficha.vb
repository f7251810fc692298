' Handles the checkpoint form's record entry against the device's SQL Server CE database. It
' either takes the route, transport and producer data by hand or looks a certificate number up and
' copies the stored values into the fields, combos, seal form and product grid. The search,
' cargarDatos and editarPCI share the class-level connection, command, adapter, dtset, dtset3,
' tablaProd and the PC_precinto form. Load must run first so tablaProd has its columns.
' cargarDatos fills the sede, the next number and every list, so it has to run before editarPCI,
' which selects items from those lists and reads TextBoxCodSede.
Imports System.Data.SqlServerCe

Partial Public Class Puesto_Control
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When the certificate option is chosen, only the certificate number, its search button and
    ''' the observations stay editable; the route, transport, producer and fumigation fields are
    ''' locked because the search fills them.
    ''' </summary>
    Private Sub RadioButtonLANVEVIK_SI_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonLANVEVIK_SI.CheckedChanged
        If RadioButtonLANVEVIK_SI.Checked = True Then
            TextBoxLANVEVIK.Enabled = True
            ButtonBuscarLANVEVIK.Enabled = True
            ComboBoxDptoOrigen.Enabled = False
            ComboBoxProvOrigen.Enabled = False
            ComboBoxDistOrigen.Enabled = False
            ComboBoxUso.Enabled = False
            ComboBoxDptoDestino.Enabled = False
            ComboBoxProvDestino.Enabled = False
            ComboBoxDistDestino.Enabled = False
            TextBoxCFumiga.Enabled = False
            ' Unchecking the other option raises its handler, which does nothing because it only
            ' acts when its button is checked.
            RadioButtonLANVEVIK_No.Checked = False
            TextBoxProductor.Enabled = False
            ComboBoxTipoTrans.Enabled = False
            TextBoxTransportista.Enabled = False
            TextBoxTransDNI.Enabled = False
            TextBoxNumLicencia.Enabled = False
            TextBoxPlaca1.Enabled = False
            TextBoxPlaca2.Enabled = False
            TextBoxObserv.Enabled = True
            TextBoxNumPrecinto.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Manual entry is the reverse of the certificate option: every data field opens and the
    ''' certificate box and its search button are locked.
    ''' </summary>
    Private Sub RadioButtonLANVEVIK_No_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonLANVEVIK_No.CheckedChanged
        If RadioButtonLANVEVIK_No.Checked = True Then
            TextBoxLANVEVIK.Enabled = False
            ButtonBuscarLANVEVIK.Enabled = False
            ComboBoxDptoOrigen.Enabled = True
            ComboBoxProvOrigen.Enabled = True
            ComboBoxDistOrigen.Enabled = True
            ComboBoxUso.Enabled = True
            ComboBoxDptoDestino.Enabled = True
            ComboBoxProvDestino.Enabled = True
            ComboBoxDistDestino.Enabled = True
            TextBoxCFumiga.Enabled = True
            RadioButtonLANVEVIK_No.Checked = True
            TextBoxProductor.Enabled = True
            ComboBoxTipoTrans.Enabled = True
            TextBoxTransportista.Enabled = True
            TextBoxTransDNI.Enabled = True
            TextBoxNumLicencia.Enabled = True
            TextBoxPlaca1.Enabled = True
            TextBoxPlaca2.Enabled = True
            TextBoxObserv.Enabled = True
            ' The seal number box is enabled here, but checking either seal option disables it
            ' again, so its final state depends on which handler ran last.
            TextBoxNumPrecinto.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Looks the typed certificate up in DEFENSA_TRANSITO. On a hit it fills the fields, then the
    ''' seals, then the certificate type, then the animal counts or product lines. On a miss it
    ''' opens the fields for manual entry. Any exception is shown in a message box.
    ''' </summary>
    Private Sub ButtonBuscarLANVEVIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscarLANVEVIK.Click
        Try

            ' Fill opens the connection when it is closed and closes it again afterwards, so no
            ' explicit Open is needed before the queries below.
            connection.ConnectionString = coneccionPDA

            command.Connection = connection
            adapter.SelectCommand = command

            ' The column order of this SELECT fixes the Item indexes read below: 0-2 origin codes,
            ' 3 use, 4-6 destination codes, 7 productor, 8 fumigation, 9 transport type, 10-14
            ' transporter, DNI, license and both plates, 16 certificate type. Single quotes are
            ' doubled so the typed number stays one SQL string literal.
            command.CommandText = "SELECT CODI_DEPA_ORI, CODI_PROV_ORI, CODI_DIST_ORI, FLAG_PROP_TRA, CODI_DEPA_DES, CODI_PROV_DES, CODI_DIST_DES,NOMB_RESP_CER, NUMERO_DESINFECCION, TIPO_TRAN_MOV, NOMB_TRAN_TRA, NUME_TRAN_DNI, NUME_BREV_TRA, " & _
            "NUME_PLAC_TRA, NUME_PLAC_TRA_2,OBSE_CERT_TRA, TIPO_LANVEVIK_TRA, CODI_PROD_PRO FROM DEFENSA_TRANSITO WHERE NUME_LANVEVIK_TRA = '" & TextBoxLANVEVIK.Text.ToString.Replace("'", "''") & "'"

            ' Fill merges into an existing table of the same name, so the tables are dropped first
            ' to make Tables(0) hold only this search's rows.
            dtset.Tables.Clear()

            adapter.Fill(dtset) 'AQUI CARGA DE ACUERDO AL QUE HICIMOS EN EL COMANDO QUERY Y SELECT
            ' Only row 0 is read when several rows match the number.
            If dtset.Tables(0).Rows.Count > 0 Then

                LabelLANVEVIKResultado.Text = "Ok"
                ' A NULL column reads as an empty text.
                TextBoxCFumiga.Text = dtset.Tables(0).Rows(0).Item(8).ToString
                TextBoxTransportista.Text = dtset.Tables(0).Rows(0).Item(10).ToString
                TextBoxTransDNI.Text = dtset.Tables(0).Rows(0).Item(11).ToString
                TextBoxNumLicencia.Text = dtset.Tables(0).Rows(0).Item(12).ToString
                TextBoxPlaca1.Text = dtset.Tables(0).Rows(0).Item(13).ToString
                TextBoxPlaca2.Text = dtset.Tables(0).Rows(0).Item(14).ToString
                TextBoxProductor.Text = dtset.Tables(0).Rows(0).Item(7).ToString
                ' Each combo item is matched by the stored code it ends with, e.g. a trimmed code
                ' "15" selects the first item whose text ends in "15". A NULL or blank code
                ' becomes an empty string, which every text ends with, so index 0 is selected.
                For i = 0 To ComboBoxDptoDestino.Items.Count - 1
                    If ComboBoxDptoDestino.Items.Item(i).ToString.EndsWith(dtset.Tables(0).Rows(0).Item(4).ToString.Trim) Then
                        ComboBoxDptoDestino.SelectedIndex = i
                        ' Setting i to Count makes Next step past the end, so the first matching
                        ' item is the one kept.
                        i = ComboBoxDptoDestino.Items.Count
                    End If
                Next

                ' Department, province and district are set in that order, the same order in which
                ' encadenar chains them in Load.
                For i = 0 To ComboBoxProvDestino.Items.Count - 1
                    If ComboBoxProvDestino.Items.Item(i).ToString.EndsWith(dtset.Tables(0).Rows(0).Item(5).ToString.Trim) Then
                        ComboBoxProvDestino.SelectedIndex = i
                        i = ComboBoxProvDestino.Items.Count
                    End If
                Next

                For i = 0 To ComboBoxDistDestino.Items.Count - 1
                    If ComboBoxDistDestino.Items.Item(i).ToString.EndsWith(dtset.Tables(0).Rows(0).Item(6).ToString.Trim) Then
                        ComboBoxDistDestino.SelectedIndex = i
                        i = ComboBoxDistDestino.Items.Count
                    End If
                Next

                For i = 0 To ComboBoxDptoOrigen.Items.Count - 1
                    If ComboBoxDptoOrigen.Items.Item(i).ToString.EndsWith(dtset.Tables(0).Rows(0).Item(0).ToString.Trim) Then
                        ComboBoxDptoOrigen.SelectedIndex = i
                        i = ComboBoxDptoOrigen.Items.Count
                    End If
                Next

                For i = 0 To ComboBoxProvOrigen.Items.Count - 1
                    If ComboBoxProvOrigen.Items.Item(i).ToString.EndsWith(dtset.Tables(0).Rows(0).Item(1).ToString.Trim) Then
                        ComboBoxProvOrigen.SelectedIndex = i
                        i = ComboBoxProvOrigen.Items.Count
                    End If
                Next

                For i = 0 To ComboBoxDistOrigen.Items.Count - 1
                    If ComboBoxDistOrigen.Items.Item(i).ToString.EndsWith(dtset.Tables(0).Rows(0).Item(2).ToString.Trim) Then
                        ComboBoxDistOrigen.SelectedIndex = i
                        i = ComboBoxDistOrigen.Items.Count
                    End If
                Next

                ' The transport type code is column 9 of the certificate query.
                For i = 0 To ComboBoxTipoTrans.Items.Count - 1
                    If ComboBoxTipoTrans.Items.Item(i).ToString.EndsWith(dtset.Tables(0).Rows(0).Item(9).ToString.Trim) Then
                        ComboBoxTipoTrans.SelectedIndex = i
                        i = ComboBoxTipoTrans.Items.Count
                    End If
                Next

                ' The use combo is matched against FLAG_PROP_TRA, column 3.
                For i = 0 To ComboBoxUso.Items.Count - 1
                    If ComboBoxUso.Items.Item(i).ToString.EndsWith(dtset.Tables(0).Rows(0).Item(3).ToString.Trim) Then
                        ComboBoxUso.SelectedIndex = i
                        i = ComboBoxUso.Items.Count
                    End If
                Next

                ' Seals are read into dtset3 so dtset still holds the certificate row, which the
                ' type selection further down reads.
                command.CommandText = "SELECT NUME_PREC_TRA FROM DEFENSA_PRECINTO " & _
                "WHERE NUME_LANVEVIK_TRA = '" & TextBoxLANVEVIK.Text.Replace("'", "''") & "'"
                adapter.SelectCommand = command 'COMANDO DE SQL CE
                dtset3.Tables.Clear()
                adapter.Fill(dtset3) 'AQUI CARGA DE ACUERDO AL QUE HICIMOS EN EL COMANDO QUERY Y SELECT

                If dtset3.Tables(0).Rows.Count > 0 Then
                    ' Show and then Hide makes the seal form go through its first Load without
                    ' staying on screen, so it is ready before cargar and cargarDelLANVEVIK use it.
                    PC_precinto.Show()
                    PC_precinto.Hide()
                    PC_precinto.cargar()
                    ' The seal table is emptied before cargarDelLANVEVIK so rows from a previously
                    ' searched certificate are not kept.
                    PC_precinto.tablaPrecinto.Clear()
                    PC_precinto.cargarDelLANVEVIK()
                    RadioButtonPre1.Checked = True
                    ' Only the first seal row's number is shown in this box.
                    TextBoxNumPrecinto.Text = dtset3.Tables(0).Rows(0).Item(0)
                    TextBoxNumPrecinto.Enabled = False
                    ' The seal form's input box is opened so seals can be added to those loaded.
                    PC_precinto.TextBoxPrecinto.Enabled = True
                Else
                    ' Without stored seals the no-seal option is checked and the seal form's add
                    ' and remove buttons are enabled.
                    RadioButtonPre2.Checked = True
                    TextBoxNumPrecinto.Text = ""
                    TextBoxNumPrecinto.Enabled = False
                    PC_precinto.ButtonAgregarPre.Enabled = True
                    PC_precinto.ButtonEliminarPre.Enabled = True
                End If

                ' Index 0 of the certificate type is handled as an animal certificate; any other
                ' index loads products. The type is the certificate's own.
                ComboBoxTipoLANVEVIK.SelectedIndex = If(dtset.Tables(0).Rows(0).Item(16).ToString.Trim = "A", 0, 1)
                ' Setting SelectedIndex raised ComboBoxTipoLANVEVIK_SelectedIndexChanged, which
                ' shows the Animal or Producto tab from the last character of the item text.
                If ComboBoxTipoLANVEVIK.SelectedIndex = 0 Then
                    ' The thirteen count columns come back in the same order as the thirteen boxes
                    ' filled below. Row 0 exists because the first query already found this
                    ' number.
                    command.CommandText = "SELECT BOVI_HEMB_TRA, BOVI_MACH_TRA, EQUI_HEMB_TRA, EQUI_MACH_TRA, OVIN_HEMB_TRA, OVIN_MACH_TRA, CAPR_HEMB_TRA, CAPR_MACH_TRA, PORC_HEMB_TRA, PORC_MACH_TRA, CAME_HEMB_TRA, CAME_MACH_TRA, AVES_TOTA_TRA FROM DEFENSA_TRANSITO " & _
                    "WHERE NUME_LANVEVIK_TRA = '" & TextBoxLANVEVIK.Text.Replace("'", "''") & "'"
                    adapter.SelectCommand = command 'COMANDO DE SQL CE
                    dtset3.Tables.Clear()
                    adapter.Fill(dtset3) 'AQUI CARGA DE ACUERDO AL QUE HICIMOS EN EL COMANDO QUERY Y SELECT

                    TextBoxBovHem.Text = dtset3.Tables(0).Rows(0).Item(0).ToString
                    TextBoxBovMac.Text = dtset3.Tables(0).Rows(0).Item(1).ToString
                    TextBoxEquHem.Text = dtset3.Tables(0).Rows(0).Item(2).ToString
                    TextBoxEquMac.Text = dtset3.Tables(0).Rows(0).Item(3).ToString
                    TextBoxOviHem.Text = dtset3.Tables(0).Rows(0).Item(4).ToString
                    TextBoxOviMac.Text = dtset3.Tables(0).Rows(0).Item(5).ToString
                    TextBoxCapHem.Text = dtset3.Tables(0).Rows(0).Item(6).ToString
                    TextBoxCapMac.Text = dtset3.Tables(0).Rows(0).Item(7).ToString
                    TextBoxPorHem.Text = dtset3.Tables(0).Rows(0).Item(8).ToString
                    TextBoxPorMac.Text = dtset3.Tables(0).Rows(0).Item(9).ToString
                    TextBoxCamHem.Text = dtset3.Tables(0).Rows(0).Item(10).ToString
                    TextBoxCamMac.Text = dtset3.Tables(0).Rows(0).Item(11).ToString
                    TextBoxAves.Text = dtset3.Tables(0).Rows(0).Item(12).ToString
                Else
                    ' Product lines are filtered by the sede code, the first three characters of
                    ' the login sede text, and joined to the product master by code for the short
                    ' name and unit.
                    command.CommandText = "SELECT  OG.CODI_PROD_PRO, OG.NOMB_CORT_PRO, OG.UNID_MEDI_PRO, " & _
                        "PR.CANT_PROD_TRA FROM PRODUCTOS_ORIGEN_ANIMAL AS OG, DEFENSA_TRANSITO_PRODUCTOS AS PR  " & _
                        "WHERE PR.CODI_SEDE_SED='" & Login.ComboBoxSede.Text.Substring(0, 3).Replace("'", "''") & _
                        "' AND PR.NUME_LANVEVIK_TRA = '" & TextBoxLANVEVIK.Text.Replace("'", "''") & "' AND PR.CODI_PROD_PRO = OG.CODI_PROD_PRO"
                    ' Clearing dtset drops the certificate row; nothing after this point reads it.
                    dtset.Tables.Clear()
                    adapter.Fill(dtset) 'AQUI CARGA DE ACUERDO AL QUE HICIMOS EN EL COMANDO QUERY Y SELECT

                    ' Clear removes only rows, so the three columns added in Load remain.
                    tablaProd.Clear() 'CARGAR LA INFORMACION A LA DATA TABLE
                    If dtset.Tables(0).Rows.Count > 0 Then
                        For i = 0 To dtset.Tables(0).Rows.Count - 1
                            ' The Producto cell is name, padding spaces, then "-code-unit", the
                            ' same format editarPCI builds. For example, name "LECHE", code "P01"
                            ' and unit "LT" give "LECHE" followed by the spaces and "-P01-LT".
                            tablaProd.Rows.Add(New Object() {dtset.Tables(0).Rows(i).Item(1).ToString & "                          -" & dtset.Tables(0).Rows(i).Item(0).ToString & "-" & dtset.Tables(0).Rows(i).Item(2).ToString, dtset.Tables(0).Rows(i).Item(2).ToString, dtset.Tables(0).Rows(i).Item(3).ToString})
                        Next
                    End If
                End If
                MessageBox.Show("Se Cargaron los datos correctamente")

            Else
                ' "X" marks a failed search and "Ok" a successful one in the result label.
                LabelLANVEVIKResultado.Text = "X"
                MessageBox.Show("No se encontro LANVEVIK ingrese los datos")
                ComboBoxDptoOrigen.Enabled = True
                ComboBoxProvOrigen.Enabled = True
                ComboBoxDistOrigen.Enabled = True
                ComboBoxUso.Enabled = True
                ComboBoxDptoDestino.Enabled = True
                ComboBoxProvDestino.Enabled = True
                ComboBoxDistDestino.Enabled = True
                TextBoxCFumiga.Enabled = True
                ' Checking this raises RadioButtonLANVEVIK_No_CheckedChanged when it was not already
                ' checked, which also disables the certificate box and the search button.
                RadioButtonLANVEVIK_No.Checked = True
                TextBoxProductor.Enabled = True
                ComboBoxTipoTrans.Enabled = True
                TextBoxTransportista.Enabled = True
                TextBoxTransDNI.Enabled = True
                TextBoxNumLicencia.Enabled = True
                TextBoxPlaca1.Enabled = True
                TextBoxPlaca2.Enabled = True
                TextBoxObserv.Enabled = True
            End If
            ' Close on a connection that is already closed has no effect.
            connection.Close()
        Catch ex As Exception
            ' ToString includes the exception type and stack trace, not only the message.
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' With seals, the number box stays locked and the button that opens the seal form is enabled.
    ''' </summary>
    Private Sub RadioButtonPre1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonPre1.CheckedChanged
        If RadioButtonPre1.Checked = True Then
            TextBoxNumPrecinto.Enabled = False
            ButtonPrecinto.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Without seals, the seal form cannot be opened from this form.
    ''' </summary>
    Private Sub RadioButtonPre2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonPre2.CheckedChanged
        If RadioButtonPre2.Checked = True Then
            TextBoxNumPrecinto.Enabled = False
            ButtonPrecinto.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' The first character must not be a digit: a digit is dropped, a lowercase letter is
    ''' upper-cased, and a control key passes. After that only digits and control keys are accepted.
    ''' For example, typing "a123" gives "A123", while a leading "1" is ignored.
    ''' </summary>
    Private Sub TextBoxLANVEVIK_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxLANVEVIK.KeyPress
        Try
            If Len(TextBoxLANVEVIK.Text) < 1 Then 'si esta sin caracter salta al sub case
                If Char.IsDigit(e.KeyChar) Then 'es el caracter un numero?
                    e.Handled = True : Exit Sub 'sale, se ha tecleado un numero
                ElseIf Char.IsLower(e.KeyChar) Then 'es una letra en minuscula?
                    ' The upper-cased letter is inserted at the caret, replacing any selection,
                    ' and Handled stops the original lowercase key.
                    Me.TextBoxLANVEVIK.SelectedText = Char.ToUpper(e.KeyChar)
                    e.Handled = True : Exit Sub 'letra convertida 
                ElseIf Char.IsControl(e.KeyChar) Then 'es control?
                    e.Handled = False : Exit Sub 'tecla de control (retroceso?)
                Else 'se ha tecleado otro caracter
                    ' An uppercase letter or any other first character reaches this branch: it is
                    ' accepted, but a beep sounds.
                    e.Handled = False : Beep()
                End If
                Exit Sub 'sale de sub
            Else 'ya no esta vacia prosigue

                If Char.IsDigit(e.KeyChar) Then 'es el caracter un numero?
                    e.Handled = False
                ElseIf Char.IsControl(e.KeyChar) Then 'es control?
                    e.Handled = False 'tecla de control (retroceso?)
                Else 'se ha tecleado otro caracter
                    e.Handled = True 'excluye otros caracteres
                End If
                Exit Sub 'sale de sub "case"
            End If ' fin de proceso textobox
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the seal form with its lists loaded and hides this form, leaving the seal form on
    ''' screen.
    ''' </summary>
    Private Sub ButtonPrecinto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrecinto.Click
        PC_precinto.Show()
        PC_precinto.cargar()
        PC_precinto.TextBoxPrecinto.Enabled = True
        Hide()
    End Sub

    Private Sub ComboBoxTipoLANVEVIK_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxTipoLANVEVIK.SelectedIndexChanged
        ' An item whose trimmed text ends in "A" shows the Animal tab; any other shows Producto.
        ' The unused tab is hidden and its caption blanked.
        If ComboBoxTipoLANVEVIK.Text.Trim.Substring(ComboBoxTipoLANVEVIK.Text.Trim.Length - 1, 1) Like "A" Then
            TabPage5.Show()
            TabPage5.Text = "Animal"

            TabPage6.Hide()
            TabPage6.Text = ""
        Else
            TabPage5.Hide()
            TabPage5.Text = ""

            TabPage6.Show()
            TabPage6.Text = "Producto"
        End If
    End Sub

    Private Sub ButtonCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCerrar.Click
        ' Only the text in the state box changes here; nothing is written to the database.
        TextBoxEstado.Text = "CERRADO"
    End Sub

    Private Sub ButtonRevertir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRevertir.Click
        ' As with closing, this only sets the state text.
        TextBoxEstado.Text = "ANULADO"
    End Sub

    ''' <summary>
    ''' Combo lists are emptied, not just deselected, so cargarDatos has to run again before the
    ''' form can be used for another record.
    ''' </summary>
    Public Sub limpiar()
        Try
            ' The seal rows on the seal form are removed too, so the next record starts with no
            ' seals.
            PC_precinto.tablaPrecinto.Rows.Clear()
            ComboBoxTipoLANVEVIK.Items.Clear()
            TextBoxLANVEVIK.Text = ""
            ComboBoxDptoOrigen.Items.Clear()
            ComboBoxProvOrigen.Items.Clear()
            ComboBoxDistOrigen.Items.Clear()
            ComboBoxUso.Items.Clear()
            ComboBoxDptoDestino.Items.Clear()
            ComboBoxProvDestino.Items.Clear()
            ComboBoxDistDestino.Items.Clear()
            TextBoxCFumiga.Text = ""
            TextBoxNumPrecinto.Text = ""
            TextBoxProductor.Text = ""
            ComboBoxTipoTrans.Items.Clear()
            TextBoxTransportista.Text = ""
            TextBoxTransDNI.Text = ""
            TextBoxNumLicencia.Text = ""
            TextBoxPlaca1.Text = ""
            TextBoxPlaca2.Text = ""
            TextBoxObserv.Text = ""
            ComboBoxConclu.Items.Clear()
            ComboBoxMedSanit.Items.Clear()

            ''''' ANIMAL 

            TextBoxBovHem.Text = ""
            TextBoxBovMac.Text = ""
            TextBoxEquHem.Text = ""
            TextBoxEquMac.Text = ""
            TextBoxOviHem.Text = ""
            TextBoxOviMac.Text = ""
            TextBoxCapHem.Text = ""
            TextBoxCapMac.Text = ""
            TextBoxPorHem.Text = ""
            TextBoxPorMac.Text = ""
            TextBoxCamHem.Text = ""
            TextBoxCamMac.Text = ""
            TextBoxAves.Text = ""

            ' Clear keeps the columns added in Load, so the grid stays bound and ready for new
            ' rows.
            tablaProd.Clear()

            ' The form goes back to its first tab for the next record.
            TabControl1.SelectedIndex = 0
            TextBoxCanPro.Text = ""
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub ComboBoxConclu_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxConclu.SelectedIndexChanged
        ' Index 1 enables the measure list; any other index, including -1 for no selection,
        ' disables it.
        If ComboBoxConclu.SelectedIndex = 1 Then
            ComboBoxMedSanit.Enabled = True
        Else
            ComboBoxMedSanit.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The columns are added before any code adds product rows, and the grid is bound to the same
    ''' table, so added rows appear in it. Columns added by name alone hold strings.
    ''' </summary>
    Private Sub Puesto_Control_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tablaProd.Columns.Add("Producto")
        tablaProd.Columns.Add("Unidad")
        tablaProd.Columns.Add("Cantidad")
        DataGrid1.DataSource = tablaProd
        ' encadenar links department, province and district combos, once for the origin and once
        ' for the destination.
        encadenar(ComboBoxDptoOrigen, ComboBoxProvOrigen, ComboBoxDistOrigen)
        encadenar(ComboBoxDptoDestino, ComboBoxProvDestino, ComboBoxDistDestino)
    End Sub

    ''' <summary>
    ''' Fills the form for a record: the next FICHA_ID on the device, the sede, its checkpoint and
    ''' specialist, the date, the open state, and every list that limpiar empties.
    ''' </summary>
    Public Sub cargarDatos()
        Try
            ' The shared command gets its connection here, as in the other forms' loaders;
            ' eliminarProductos uses it without setting one.
            connection.ConnectionString = coneccionPDA
            command.Connection = connection
            adapter.SelectCommand = command
            TextBoxCodSede.Text = Login.ComboBoxSede.Text.Substring(0, 3)
            ' With a sede text of "101 LIMA" the code is "101" and the description "LIMA". The
            ' next number is MAX(FICHA_ID)+1 through Val: an empty table gives NULL, read as ""
            ' and then 0, so the first record is 1; a maximum of 41 gives 42.
            TextBoxSedeDesc.Text = Login.ComboBoxSede.Text.Substring(4).Trim
            ' FICHA_ID is unique on the device: the list is keyed by it alone.
            TextBoxNFicha.Text = (Val(consultar(coneccionPDA, "SELECT MAX(FICHA_ID) FROM PUESTO_CONTROL_SUP").Rows(0).Item(0).ToString) + 1).ToString
            ' The sede's active checkpoint (agent type 07) and its active specialist, as downloaded.
            TextBoxPControl.Text = ""
            ' These boxes are blanked before the loop so they stay empty when no active checkpoint
            ' exists; when several rows come back, the last row's values remain.
            TextBoxCodEspe.Text = ""
            TextBoxDescEspe.Text = ""
            ' The LEFT JOINs keep the checkpoint row even without active personnel, and the
            ' specialist columns then read as empty. The value "A" in @p2 filters both the agent
            ' flag and the personnel state.
            For Each agente As DataRow In consultar(coneccionPDA, "SELECT AN.NOMB_AGEN_TAN, AP.CODIGO_EMPLEADO, MP.NOMB_CORT_PER FROM AGENTES_NOTIFICANTES AS AN LEFT JOIN AGENTES_NOTIFICANTES_PERSONAL AS AP ON AP.CODI_SEDE_SED = AN.CODI_SEDE_SED AND AP.TIPO_AGEN_NOT = AN.TIPO_AGEN_NOT AND AP.CODI_AGEN_TAN = AN.CODI_AGEN_TAN AND AP.ESTADO = @p2 " &
                                                            "LEFT JOIN MAESTRO_PERSONAL AS MP ON MP.CODI_EMPL_PER = AP.CODIGO_EMPLEADO WHERE AN.CODI_SEDE_SED = @p0 AND AN.TIPO_AGEN_NOT = @p1 AND AN.FLAG_ESTA_AGE = @p2", TextBoxCodSede.Text, "07", "A").Rows
                TextBoxPControl.Text = agente(0).ToString.Trim
                TextBoxCodEspe.Text = agente(1).ToString.Trim
                TextBoxDescEspe.Text = agente(2).ToString.Trim
            Next
            DateTimePicker1.Value = Date.Now
            TextBoxEstado.Text = "ABIERTO"
            ' Departments are loaded before provinces because cargarProvincias receives the
            ' department combo along with the province and district combos.
            cargarTipoLANVEVIK(ComboBoxTipoLANVEVIK)
            cargarDepartamentos(ComboBoxDptoOrigen, ComboBoxDptoDestino)
            cargarProvincias(ComboBoxDptoOrigen, ComboBoxProvOrigen, ComboBoxDistOrigen)
            cargarProvincias(ComboBoxDptoDestino, ComboBoxProvDestino, ComboBoxDistDestino)
            cargarUso(ComboBoxUso)
            cargarTipoTrans(ComboBoxTipoTrans)
            ' Index 1 is the conclusion that calls for a sanitary measure.
            llenar(ComboBoxConclu, "CONFORME", "NO CONFORME")
            ' Each measure item begins with the three-character code that editarPCI matches with
            ' StartsWith.
            llenar(ComboBoxMedSanit, "DEC DECOMISO", "RET RETORNO AL ORIGEN", "CUA CUARENTENA", "SAC SACRIFICIO")
            cargarProductos(ComboBoxProd)
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Loads record nficha of the sede, its product lines and its seals, so that Grabar's UPDATE
    ''' writes back unchanged what was not edited.
    ''' </summary>
    Public Sub editarPCI()
        Try
            ' Rows(0) throws when no record matches nficha and the sede, and the Catch shows the
            ' error. TextBoxCodSede must already hold the sede, as set by cargarDatos.
            Dim fila As DataRow = consultar(coneccionPDA, "SELECT * FROM PUESTO_CONTROL_SUP WHERE FICHA_ID = @p0 AND CODI_SEDE_SED = @p1", nficha, TextBoxCodSede.Text).Rows(0)
            TextBoxNFicha.Text = fila("FICHA_ID").ToString
            TextBoxLANVEVIK.Text = fila("NUME_LANVEVIK_TRA").ToString.Trim
            If TextBoxLANVEVIK.Text = "" Then
                ' Checking an option raises its handler, which opens or locks the fields like a
                ' manual choice would.
                RadioButtonLANVEVIK_No.Checked = True
            Else
                RadioButtonLANVEVIK_SI.Checked = True
            End If
            seleccionar(ComboBoxTipoLANVEVIK, fila("LUGAR_ORIGEN"))
            seleccionar(ComboBoxDptoOrigen, fila("DEPARTAMENTO_ORIGEN"))
            seleccionar(ComboBoxProvOrigen, fila("PROVINCIA_ORIGEN"))
            seleccionar(ComboBoxDistOrigen, fila("DISTRITO_ORIGEN"))
            seleccionar(ComboBoxDptoDestino, fila("DEPARTAMENTO_DESTINO"))
            seleccionar(ComboBoxProvDestino, fila("PROVINCIA_DESTINO"))
            seleccionar(ComboBoxDistDestino, fila("DISTRITO_DESTINO"))
            seleccionar(ComboBoxUso, fila("USO_PROPOSITO"))
            seleccionar(ComboBoxTipoTrans, fila("TIPO_TRANSPORTE"))
            TextBoxCFumiga.Text = fila("CERTIFICADO_FUMIGACION").ToString
            ' A flag of "S" checks the seal option; any other value, including NULL, checks the
            ' no-seal option, so exactly one of the two ends up checked.
            RadioButtonPre1.Checked = fila("PRECINTO_SEGURIDAD_FLAG").ToString = "S"
            RadioButtonPre2.Checked = Not RadioButtonPre1.Checked
            TextBoxNumPrecinto.Text = fila("PRECINTO_SEGURIDAD_NUMERO").ToString
            TextBoxTransportista.Text = fila("NOMBRE_TRANSPORTISTA").ToString
            TextBoxTransDNI.Text = fila("DOCUMENTO_IDENTIDAD").ToString
            TextBoxNumLicencia.Text = fila("NUMERO_LICENCIA").ToString
            TextBoxPlaca1.Text = fila("PLACA").ToString
            TextBoxPlaca2.Text = fila("PLACA_1").ToString
            TextBoxObserv.Text = fila("OBSERVACION").ToString
            TextBoxEstado.Text = fila("FICHA_ESTADO").ToString
            TextBoxCodEspe.Text = fila("PERSONAL_ESPECIALISTA").ToString
            TextBoxProductor.Text = fila("NOMBRE_PRODUCTOR").ToString
            DateTimePicker1.Value = fila("FECHA_INICIO_EJECUCION")
            ' The two arrays are parallel: box i receives column i, so both must keep the same
            ' thirteen entries in the same order.
            Dim cajas() As TextBox = {TextBoxBovHem, TextBoxBovMac, TextBoxEquHem, TextBoxEquMac, TextBoxOviHem, TextBoxOviMac, TextBoxCapHem, TextBoxCapMac, TextBoxPorHem, TextBoxPorMac, TextBoxCamHem, TextBoxCamMac, TextBoxAves}
            Dim columnas() As String = {"BOVINO_HEMBRA", "BOVINO_MACHO", "EQUINO_HEMBRA", "EQUINO_MACHO", "OVINO_HEMBRA", "OVINO_MACHO", "CAPRINO_HEMBRA", "CAPRINO_MACHO", "PORCINO_HEMBRA", "PORCINO_MACHO", "CAMELIDOS_HEMBRA", "CAMELIDOS_MACHO", "AVES_TOTAL"}
            For i = 0 To cajas.Length - 1
                cajas(i).Text = fila(columnas(i)).ToString
            Next
            ' IndexOf needs the exact item text. A stored value not in the list gives -1, leaving
            ' no selection, and the conclusion handler then disables the measure list.
            ComboBoxConclu.SelectedIndex = ComboBoxConclu.Items.IndexOf(fila("CONCLUSION").ToString)
            ' The measure is stored as the three-character code its item starts with.
            ComboBoxMedSanit.SelectedIndex = -1
            ' A blank OBSERVADO leaves no measure selected. The loop does not stop at a match, so
            ' when several items start with the code the last one wins; "CUA" selects "CUA
            ' CUARENTENA", index 2.
            For i = 0 To ComboBoxMedSanit.Items.Count - 1
                If fila("OBSERVADO").ToString <> "" AndAlso ComboBoxMedSanit.Items(i).ToString.StartsWith(fila("OBSERVADO").ToString) Then ComboBoxMedSanit.SelectedIndex = i
            Next

            tablaProd.Clear()
            ' Lines come back in SECUENCIAL order and use the same Producto text format as the
            ' certificate search, so both paths give identical grid rows.
            For Each producto As DataRow In consultar(coneccionPDA, "SELECT OG.NOMB_CORT_PRO, OG.CODI_PROD_PRO, OG.UNID_MEDI_PRO, PR.CANTIDAD_PRODUCTO FROM PUESTO_CONTROL_SUP_PRODUCTOS AS PR, PRODUCTOS_ORIGEN_ANIMAL AS OG WHERE PR.FICHA_ID = @p0 AND PR.CODIGO_SEDE = @p1 AND PR.CODIGO_PRODUCTO = OG.CODI_PROD_PRO ORDER BY PR.SECUENCIAL", nficha, TextBoxCodSede.Text).Rows
                tablaProd.Rows.Add(producto(0).ToString & "                          -" & producto(1).ToString & "-" & producto(2).ToString, producto(2).ToString, producto(3).ToString)
            Next

            ' Grabar rewrites the seals from the seal form, so the stored ones are loaded there.
            If RadioButtonPre1.Checked Then
                ' The same show, hide, load and clear sequence as the certificate search prepares
                ' the seal form before its seals are loaded.
                PC_precinto.Show()
                PC_precinto.Hide()
                PC_precinto.cargar()
                PC_precinto.tablaPrecinto.Clear()
                PC_precinto.cargarDelLANVEVIK()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

End Class

''' <summary>
''' The certificate editor BaseLANVEVIK opens for a new, edited, viewed or copied LANVEVIK. The
''' caption selects the save: the designer's caption inserts (a new certificate or a copy) and
''' "Editar LANVEVIK" updates. Puesto_Control was made from this form.
''' </summary>
Public Class LANVEVIK_Principal

    ''' <summary>
    ''' Product lines: column 0 the item text "NAME -code-unit", column 1 the unit, column 2 the
    ''' quantity as typed.
    ''' </summary>
    Dim tablaProd As New DataTable("tablaProd", "tablaProd")
    Dim coneccionPDA As String = Login.PDAConeccion
    ''' <summary>
    ''' The designer's caption, kept so MenuItem1_Click inserts while Me.Text equals it and updates
    ''' otherwise.
    ''' </summary>
    Dim titulo As String

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
        ' Taken after InitializeComponent, which sets the caption, and before any caller can
        ' change Text.
        titulo = Me.Text
    End Sub

    Private Sub LANVEVIK_Principal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tablaProd.Columns.Add("Producto")
        tablaProd.Columns.Add("Unidad")
        tablaProd.Columns.Add("Cantidad")
        DataGrid1.DataSource = tablaProd
        encadenar(ComboBoxDptoOrigen, ComboBoxProvOrigen, ComboBoxDistOrigen)
        encadenar(ComboBoxDptoDestino, ComboBoxProvDestino, ComboBoxDistDestino)
    End Sub

    ''' <summary>The text inputs and the DEFENSA_TRANSITO columns they hold.</summary>
    Private Function textos() As Object(,)
        ' Each pair is read by editarLANVEVIK and written by MenuItem1_Click, so a new text input
        ' needs only an entry here.
        Return {{TextBoxLugar, "LUGA_EXPE_TRA"}, {TextBoxActa, "NUME_ACTA_INS"}, {TextBoxResponsable, "NOMB_RESP_CER"}, {TextBoxDocuResp, "NUME_DOCU_DNI"},
                {TextBoxTransportista, "NOMB_TRAN_TRA"}, {TextBoxTransDNI, "NUME_TRAN_DNI"}, {TextBoxNumLicencia, "NUME_BREV_TRA"}, {TextBoxPlaca1, "NUME_PLAC_TRA"},
                {TextBoxPlaca2, "NUME_PLAC_TRA_2"}, {TextBoxCDesinf, "NUMERO_DESINFECCION"}, {TextBoxDireccion, "REFE_DEST_TRA"}, {TextBoxObserv, "OBSE_CERT_TRA"}}
    End Function

    ''' <summary>The lists, the columns of their codes and the code lengths; a department comes before its province and district.</summary>
    Private Function listas() As Object(,)
        ' The third value is the length codigo cuts; editarLANVEVIK selects in this order because
        ' choosing a department refills its provinces and empties the districts.
        Return {{ComboBoxTipoLANVEVIK, "TIPO_LANVEVIK_TRA", 1}, {ComboBoxTipoResp, "TIPO_RESP_CER", 1}, {ComboBoxTipoTrans, "TIPO_TRAN_MOV", 1}, {ComboBoxUso, "FLAG_PROP_TRA", 1},
                {ComboBoxDptoOrigen, "CODI_DEPA_ORI", 2}, {ComboBoxProvOrigen, "CODI_PROV_ORI", 2}, {ComboBoxDistOrigen, "CODI_DIST_ORI", 2},
                {ComboBoxDptoDestino, "CODI_DEPA_DES", 2}, {ComboBoxProvDestino, "CODI_PROV_DES", 2}, {ComboBoxDistDestino, "CODI_DIST_DES", 2}}
    End Function

    ''' <summary>The animal counts that Puesto_Control reads back from the certificate.</summary>
    Private Function animales() As Object(,)
        ' Saved as 0 on a product certificate.
        Return {{TextBoxBovHem, "BOVI_HEMB_TRA"}, {TextBoxBovMac, "BOVI_MACH_TRA"}, {TextBoxEquHem, "EQUI_HEMB_TRA"}, {TextBoxEquMac, "EQUI_MACH_TRA"},
                {TextBoxOviHem, "OVIN_HEMB_TRA"}, {TextBoxOviMac, "OVIN_MACH_TRA"}, {TextBoxCapHem, "CAPR_HEMB_TRA"}, {TextBoxCapMac, "CAPR_MACH_TRA"},
                {TextBoxPorHem, "PORC_HEMB_TRA"}, {TextBoxPorMac, "PORC_MACH_TRA"}, {TextBoxCamHem, "CAME_HEMB_TRA"}, {TextBoxCamMac, "CAME_MACH_TRA"}, {TextBoxAves, "AVES_TOTA_TRA"}}
    End Function

    ''' <summary>The lists, and the sede and date of a new record.</summary>
    Public Sub cargarDatos()
        TextBoxCodSede.Text = Login.ComboBoxSede.Text.Substring(0, 3)
        TextBoxSedeDesc.Text = Login.ComboBoxSede.Text.Substring(4).Trim
        ' A new record's date; editarLANVEVIK overwrites it with the stored one.
        DateTimePicker1.Value = Date.Now
        cargarTipoLANVEVIK(ComboBoxTipoLANVEVIK)
        ' Codes P and C, as Bucar_CBE selects them from TIPO_RESP_TRA.
        llenar(ComboBoxTipoResp, "Propietario" & Space(60) & "P", "Apoderado" & Space(60) & "C")
        cargarTipoTrans(ComboBoxTipoTrans)
        cargarUso(ComboBoxUso)
        cargarDepartamentos(ComboBoxDptoOrigen, ComboBoxDptoDestino)
        ' With no department chosen the code passed is "" and the district list is emptied.
        cargarProvincias(ComboBoxDptoOrigen, ComboBoxProvOrigen, ComboBoxDistOrigen)
        cargarProvincias(ComboBoxDptoDestino, ComboBoxProvDestino, ComboBoxDistDestino)
        cargarProductos(ComboBoxProd)
    End Sub

    ''' <summary>
    ''' The next number after the reserve code: its first six characters stay and the four-digit
    ''' sequence at positions 6 to 9 goes up by one, e.g. L024010041 gives L024010042.
    ''' </summary>
    Public Sub calcularLANVEVIK()
        Dim reserva As String = consultar(coneccionPDA, "SELECT T_RESERVA_CODIGO FROM T_RESERVA_CODIGO").Rows(0).Item(0).ToString.Trim
        ' Val gives 0 for a non-numeric sequence, so the number ends in 0001; "0000" pads but does
        ' not cut, so 9999 becomes 10000 and the number grows to eleven characters. A reserve
        ' shorter than ten characters throws.
        TextBoxNLanvevik.Text = reserva.Substring(0, 6) & (Val(reserva.Substring(6, 4)) + 1).ToString("0000")
    End Sub

    ''' <summary>Loads certificate TextBoxNLanvevik, with its product lines, into the inputs.</summary>
    Public Sub editarLANVEVIK()
        Try
            ' Found by number alone; SELECT * lets the columns be read by name below, and Rows(0)
            ' throws when the number is not stored.
            Dim fila As DataRow = consultar(coneccionPDA, "SELECT * FROM DEFENSA_TRANSITO WHERE NUME_LANVEVIK_TRA = @p0", TextBoxNLanvevik.Text.Trim).Rows(0)
            Dim campos = textos(), combos = listas(), cuentas = animales()
            DateTimePicker1.Value = fila("FECH_LANVEVIK_TRA")
            TextBoxDias.Text = fila("DIAS_AUTO_TRA").ToString
            For i As Integer = 0 To campos.GetLength(0) - 1
                ' The arrays hold Object, so .Text is resolved at run time.
                campos(i, 0).Text = fila(campos(i, 1)).ToString.Trim
            Next
            For i As Integer = 0 To combos.GetLength(0) - 1
                seleccionar(combos(i, 0), fila(combos(i, 1)))
            Next
            For i As Integer = 0 To cuentas.GetLength(0) - 1
                cuentas(i, 0).Text = fila(cuentas(i, 1)).ToString
            Next
            tablaProd.Clear()
            ' The implicit join rebuilds each line in cargarProductos' "NAME -code-unit" form,
            ' with the same 26 spaces, so MenuItem1_Click's Split(..., "-")(1) recovers the code.
            For Each producto As DataRow In consultar(coneccionPDA, "SELECT OG.NOMB_CORT_PRO, OG.CODI_PROD_PRO, OG.UNID_MEDI_PRO, PR.CANT_PROD_TRA FROM DEFENSA_TRANSITO_PRODUCTOS AS PR, PRODUCTOS_ORIGEN_ANIMAL AS OG WHERE PR.NUME_LANVEVIK_TRA = @p0 AND PR.CODI_PROD_PRO = OG.CODI_PROD_PRO", TextBoxNLanvevik.Text.Trim).Rows
                tablaProd.Rows.Add(producto(0).ToString & "                          -" & producto(1).ToString & "-" & producto(2).ToString, producto(2).ToString, producto(3).ToString)
            Next
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Public Sub bloquear()
        habilitar(False)
    End Sub

    Public Sub desbloquear()
        habilitar(True)
    End Sub

    ''' <summary>Locks or unlocks every input on the tabs, and Grabar; the tabs can still be browsed.</summary>
    Private Sub habilitar(ByVal valor As Boolean)
        ' Only direct children of each page are reached; labels are left as they are, and
        ' MenuItem2 is not touched, so a viewed certificate can still be left.
        For Each pagina As TabPage In TabControl1.TabPages
            For Each control As Control In pagina.Controls
                If Not TypeOf control Is Label Then control.Enabled = valor
            Next
        Next
        MenuItem1.Enabled = valor
    End Sub

    ''' <summary>
    ''' Checks the required fields and shows every missing one at once. Otherwise it inserts the
    ''' certificate (open, PDA '1', no copies, no product origin yet) and records its number as
    ''' the reserve code, or updates it under "Editar LANVEVIK"; then its product lines.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Try
            Dim vErrores As String = ""
            If ComboBoxTipoLANVEVIK.Text.Length = 0 Then vErrores = vErrores & "* Seleccione el Tipo de LANVEVIK." & Chr(13) & Chr(10)
            If TextBoxResponsable.Text.Trim.Length = 0 Then vErrores = vErrores & "* Ingrese el Responsable." & Chr(13) & Chr(10)
            If TextBoxTransportista.Text.Trim.Length = 0 Then vErrores = vErrores & "* Ingrese el Transportista." & Chr(13) & Chr(10)
            If ComboBoxTipoTrans.Text.Length = 0 Then vErrores = vErrores & "* Seleccione un Tipo de Transporte." & Chr(13) & Chr(10)
            ' A district is listed only after its department and province are chosen, so its text
            ' stands for all three.
            If ComboBoxDistOrigen.Text.Length = 0 Then vErrores = vErrores & "* Seleccione Departamento, Provincia y Distrito de Origen." & Chr(13) & Chr(10)
            If ComboBoxDistDestino.Text.Length = 0 Then vErrores = vErrores & "* Seleccione Departamento, Provincia y Distrito de Destino." & Chr(13) & Chr(10)
            If ComboBoxUso.Text.Length = 0 Then vErrores = vErrores & "* Seleccione un Uso o Propósito." & Chr(13) & Chr(10)
            If vErrores.Length > 0 Then
                MessageBox.Show(vErrores)
                Exit Sub
            End If

            ' The type item ends in A or P; the checks above ensure one is chosen.
            Dim animal As Boolean = codigo(ComboBoxTipoLANVEVIK, 1) = "A"
            Dim campos = textos(), combos = listas(), cuentas = animales()
            ' columnas and valores grow in step: the column at index n is bound to @pn.
            Dim columnas As New List(Of String) From {"FECH_LANVEVIK_TRA", "DIAS_AUTO_TRA"}
            ' Only the date part is stored; Val gives 0 for non-numeric days.
            Dim valores As New List(Of Object) From {DateTimePicker1.Value.Date, Val(TextBoxDias.Text)}
            For i As Integer = 0 To campos.GetLength(0) - 1
                columnas.Add(campos(i, 1))
                valores.Add(campos(i, 0).Text.Trim)
            Next
            For i As Integer = 0 To combos.GetLength(0) - 1
                columnas.Add(combos(i, 1))
                valores.Add(codigo(combos(i, 0), combos(i, 2)))
            Next
            ' A product certificate carries no animal counts.
            For i As Integer = 0 To cuentas.GetLength(0) - 1
                columnas.Add(cuentas(i, 1))
                ' Val gives a Double, so a non-numeric count is stored as 0.
                valores.Add(If(animal, Val(cuentas(i, 0).Text), 0))
            Next

            Dim sql As String
            If Me.Text = titulo Then
                columnas.AddRange({"CODI_SEDE_SED", "NUME_LANVEVIK_TRA", "FLAG_ESTA_TRA", "CODI_PROD_PRO", "CODIGO_PAIS_PROCEDENCIA", "CODI_DEPA_INI", "CODI_PROV_INI", "CODI_DIST_INI", "COPIAS", "PDA"})
                ' Open state "A", empty product-origin codes that LANVEVIK_Origen's save sets, no
                ' copies, PDA "1". The 37 shared columns plus these 10 give @p0 to @p46.
                valores.AddRange({TextBoxCodSede.Text, TextBoxNLanvevik.Text, "A", "", "", "", "", "", "0", "1"})
                sql = "INSERT INTO DEFENSA_TRANSITO (" & String.Join(", ", columnas) & ") VALUES (" & String.Join(", ", Enumerable.Range(0, columnas.Count).Select(Function(n) "@p" & n)) & ")"
            Else
                ' The 37 shared columns take @p0 to @p36 and the number, appended last, is @p37;
                ' sede, state, copies and origin are left unchanged.
                sql = "UPDATE DEFENSA_TRANSITO SET " & String.Join(", ", columnas.Select(Function(c, n) c & " = @p" & n)) & " WHERE NUME_LANVEVIK_TRA = @p" & columnas.Count
                valores.Add(TextBoxNLanvevik.Text)
            End If
            ejecutar(coneccionPDA, sql, valores.ToArray)
            If Me.Text = titulo Then
                ' Only a new number becomes the reserve, so the next calcularLANVEVIK gives the
                ' following one.
                ejecutar(coneccionPDA, "UPDATE T_RESERVA_CODIGO SET T_RESERVA_CODIGO = @p0", TextBoxNLanvevik.Text)
            End If

            ' Lines are replaced, not matched; an animal certificate ends with none.
            ejecutar(coneccionPDA, "DELETE FROM DEFENSA_TRANSITO_PRODUCTOS WHERE NUME_LANVEVIK_TRA = @p0", TextBoxNLanvevik.Text)
            If Not animal Then
                ' Rows removed by ButtonEliminarProd were added and never accepted, so Delete took
                ' them out of the table and they are not visited here.
                For Each producto As DataRow In tablaProd.Rows
                    ejecutar(coneccionPDA, "INSERT INTO DEFENSA_TRANSITO_PRODUCTOS (CODI_SEDE_SED, NUME_LANVEVIK_TRA, CODI_PROD_PRO, CANT_PROD_TRA, PDA) VALUES (@p0, @p1, @p2, @p3, @p4)",
                             TextBoxCodSede.Text, TextBoxNLanvevik.Text, Split(producto(0).ToString, "-")(1), Val(producto(2).ToString), "1")
                Next
            End If
            ' Reached only when every statement succeeded; an exception keeps the form open with
            ' its inputs.
            salir()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        salir()
    End Sub

    ''' <summary>Empties the form, gives it back the designer's caption and returns to the reloaded list.</summary>
    Private Sub salir()
        For Each pagina As TabPage In TabControl1.TabPages
            For Each control As Control In pagina.Controls
                ' Text inputs are emptied and lists cleared through vaciar; controls nested inside
                ' other controls are not reached.
                If TypeOf control Is TextBox Then control.Text = ""
                If TypeOf control Is ComboBox Then vaciar(control)
            Next
        Next
        tablaProd.Clear()
        TabControl1.SelectedIndex = 0
        ' Restoring the caption makes the next save an insert unless the caller sets "Editar
        ' LANVEVIK" again.
        Me.Text = titulo
        BaseLANVEVIK.Show()
        BaseLANVEVIK.cargar()
        Me.Hide()
    End Sub

    ''' <summary>Opens the registry search for the holder, the carrier or the slaughterhouse of destination.</summary>
    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscarResp.Click, ButtonBuscarTrans.Click, ButtonBuscarCBE.Click
        ' tipo is set before cargarNuevos, which picks its query by it, and the empty search text
        ' becomes "%%", matching every non-null name.
        Bucar_CBE.tipo = If(sender Is ButtonBuscarResp, "R", If(sender Is ButtonBuscarTrans, "T", "C"))
        Bucar_CBE.TextBoxBuscar.Text = ""
        Bucar_CBE.Show()
        Bucar_CBE.cargarNuevos()
        Me.Hide()
    End Sub

    Private Sub ButtonAgregarProd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAgregarProd.Click
        ' Val gives 0 for text that does not start with a number, so such quantities are rejected.
        If ComboBoxProd.SelectedIndex < 0 OrElse Val(TextBoxCanPro.Text) <= 0 Then
            MessageBox.Show("Seleccione un Producto e ingrese la Cantidad")
        Else
            ' Element 2 of the split is the unit: "LECHE -0123-LT" gives "LT"; the quantity is
            ' kept as typed and converted at save.
            tablaProd.Rows.Add(ComboBoxProd.Text, Split(ComboBoxProd.Text, "-")(2), TextBoxCanPro.Text)
            ComboBoxProd.SelectedIndex = -1
            TextBoxCanPro.Text = ""
        End If
    End Sub

    Private Sub ButtonEliminarProd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminarProd.Click
        ' Grilla reports -1 on an empty list; rows here are only added, so Delete removes the row
        ' outright.
        If DataGrid1.CurrentRowIndex >= 0 Then
            tablaProd.Rows(DataGrid1.CurrentRowIndex).Delete()
        End If
    End Sub

End Class

Imports System.Reflection

''' <summary>
''' Each test runs the checkpoint inspection screens. AbrirNuevo opens a new inspection from the
''' checkpoint list, and the test fills Puesto_Control and sometimes PC_precinto. It saves with
''' MenuItem1, then reads PUESTO_CONTROL_SUP and its related tables.
''' </summary>
<Collection("Interfaz")>
Public Class PuestoControlTests

    ''' <summary>
    ''' Needs a validated device, since the checkpoint button is disabled otherwise, as the login
    ''' tests show.
    ''' </summary>
    Private Shared Sub AbrirNuevo()
        Entrar()
        Formas.Login.ButtonPuestoControl.PerformClick()
        Formas.TransitoGeneral.ButtonNuevo.PerformClick()
    End Sub

    ''' <summary>
    ''' Each comma becomes the SQL text || '|' ||, so "A,B" reads A || '|' || B; column expressions
    ''' therefore cannot contain commas, and the tests that use it keep a single inspection in the
    ''' table.
    ''' </summary>
    Private Shared Function Inspeccion(ByVal columnas As String) As String
        Return Valor(Transito, "SELECT " & columnas.Replace(",", " || '|' || ") & " FROM PUESTO_CONTROL_SUP")
    End Function

    <Fact>
    Public Sub Una_inspeccion_con_LANVEVIK_se_llena_con_la_busqueda_y_se_graba_en_la_lista()
        Reiniciar()
        Validado()
        Certificado("L024010007", "A")
        ' Fields stored empty read as empty text.
        Sql(Transito, "UPDATE DEFENSA_TRANSITO SET NUMERO_DESINFECCION = NULL, EQUI_HEMB_TRA = NULL")
        ' Two seals for the certificate: the search puts the first in the text box and both in
        ' PC_precinto's list.
        Sql(Transito, "INSERT INTO DEFENSA_PRECINTO VALUES ('024', 'L024010007', 'P-100', '1'), ('024', 'L024010007', 'P-101', '1')")
        Ui(Sub()
               AbrirNuevo()
               With Formas.Puesto_Control
                   ' On an empty table the first inspection is number 1, under the device's sede,
                   ' LIMA CALLAO.
                   Assert.Equal("1", .TextBoxNFicha.Text)
                   Assert.Equal("LIMA CALLAO", .TextBoxSedeDesc.Text)
                   .TabControl1.SelectedTab = .TabPage2
                   .TextBoxLANVEVIK.Text = "L024010007"
                   ' Searching by number fills the inspection from the certificate and reports Ok.
                   .ButtonBuscarLANVEVIK.PerformClick()
                   Assert.Equal("Ok", .LabelLANVEVIKResultado.Text)
                   ' The certificate's origin is the inspection's origin, its destination the destination.
                   Assert.StartsWith("LIMA", .ComboBoxDptoOrigen.Text)
                   Assert.StartsWith("SANTIAGO DE SURCO", .ComboBoxDistOrigen.Text)
                   Assert.StartsWith("AREQUIPA", .ComboBoxDptoDestino.Text)
                   Assert.StartsWith("CAYMA", .ComboBoxDistDestino.Text)
                   Assert.StartsWith("Beneficio", .ComboBoxUso.Text)
                   Assert.StartsWith("Camión", .ComboBoxTipoTrans.Text)
                   Assert.Equal("CARLOS ROJAS DIAZ", .TextBoxTransportista.Text)
                   Assert.Equal("P-100", .TextBoxNumPrecinto.Text)
                   Assert.Equal({"P-100", "P-101"}, Formas.PC_precinto.tablaPrecinto.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString))
                   ' The animal counts come from the certificate; the stored row also gets
                   ' BOVINO_MACHO 2, which the form is not checked for.
                   Assert.Equal("3", .TextBoxBovHem.Text)
                   Assert.Equal("10", .TextBoxAves.Text)
                   ' Conclusion index 0 is stored as CONFORME.
                   .ComboBoxConclu.SelectedIndex = 0
                   .MenuItem1.PerformClick()
                   Assert.False(.Visible)
               End With
               Assert.True(Formas.TransitoGeneral.Visible)
               ' Saving closes the form and lists the new inspection as 1, ABIERTO.
               Assert.Equal("1|ABIERTO", Formas.TransitoGeneral.tablaPCI.Rows(0)(0).ToString & "|" & Formas.TransitoGeneral.tablaPCI.Rows(0)(1).ToString)
           End Sub)
        Assert.Equal({"Se Cargaron los datos correctamente"}, Mensajes.Where(Function(m) m <> "No hay"))
        ' The seal flag is S because seals were found, and the place type A follows the
        ' certificate; compare N for the manual entry with RadioButtonPre2.
        Assert.Equal("L024010007|A|15|01|40|04|01|03|B|S|C|CARLOS ROJAS DIAZ|3|2|10|CONFORME",
                     Inspeccion("TRIM(NUME_LANVEVIK_TRA),LUGAR_ORIGEN,DEPARTAMENTO_ORIGEN,PROVINCIA_ORIGEN,DISTRITO_ORIGEN,DEPARTAMENTO_DESTINO,PROVINCIA_DESTINO,DISTRITO_DESTINO,USO_PROPOSITO,PRECINTO_SEGURIDAD_FLAG,TIPO_TRANSPORTE,NOMBRE_TRANSPORTISTA,BOVINO_HEMBRA,BOVINO_MACHO,AVES_TOTAL,CONCLUSION"))
    End Sub

    <Fact>
    Public Sub Una_inspeccion_sin_LANVEVIK_se_ingresa_a_mano_con_sus_productos_renumerados()
        Reiniciar()
        Validado()
        Ui(Sub()
               AbrirNuevo()
               With Formas.Puesto_Control
                   ' With no certificate the place lists become editable, and every value below is
                   ' chosen by index.
                   .RadioButtonLANVEVIK_No.Checked = True
                   Assert.True(.ComboBoxDptoOrigen.Enabled)
                   .ComboBoxTipoLANVEVIK.SelectedIndex = 1
                   .ComboBoxDptoOrigen.SelectedIndex = 2
                   ' Department index 2 has two provinces; indices 2, 0, 0 are stored as 15, 08,
                   ' 01, and the destination's 0, 0, 1 as 04, 01, 03.
                   Assert.Equal(2, .ComboBoxProvOrigen.Items.Count)
                   .ComboBoxProvOrigen.SelectedIndex = 0
                   .ComboBoxDistOrigen.SelectedIndex = 0
                   .ComboBoxDptoDestino.SelectedIndex = 0
                   .ComboBoxProvDestino.SelectedIndex = 0
                   .ComboBoxDistDestino.SelectedIndex = 1
                   ' Uso index 5 is stored as C and transport index 4 as F.
                   .ComboBoxUso.SelectedIndex = 5
                   .ComboBoxTipoTrans.SelectedIndex = 4
                   .TextBoxTransportista.Text = "ANA MENDOZA SILVA"
                   .RadioButtonPre2.Checked = True
                   .TabControl1.SelectedTab = .TabPage6
                   ' Editar with no lines shows the error and leaves the form as it was.
                   .ButtonEditarProd.PerformClick()
                   ' The error leaves the add button labelled Agregar, so the form is not in edit
                   ' mode.
                   Assert.Equal("Agregar", .ButtonAgregarProd.Text)
                   For Each producto In {"CUERO", "LECHE", "QUESO"}
                       .ComboBoxProd.SelectedIndex = .ComboBoxProd.FindString(producto)
                       ' Each product gets quantity 5 and a new line, so the grid holds hides,
                       ' milk and cheese in that order.
                       .TextBoxCanPro.Text = "5"
                       .ButtonAgregarProd.PerformClick()
                   Next
                   ' The second line, milk, becomes 7 litres; the first, hides, is deleted.
                   .DataGrid1.CurrentRowIndex = 1
                   .ButtonEditarProd.PerformClick()
                   ' Editar loads the selected line and relabels the add button Guardar, whose
                   ' next click overwrites that line instead of adding one.
                   Assert.Equal("Guardar", .ButtonAgregarProd.Text)
                   .TextBoxCanPro.Text = "7"
                   .ButtonAgregarProd.PerformClick()
                   .DataGrid1.CurrentRowIndex = 0
                   .ButtonEliminarProd.PerformClick()
                   .ComboBoxConclu.SelectedIndex = 1
                   ' Conclusion 1 enables the sanitary measure, and its index 1 is stored as RET
                   ' in OBSERVADO.
                   .ComboBoxMedSanit.SelectedIndex = 1
                   .MenuItem1.PerformClick()
               End With
           End Sub)
        ' A manual inspection stores an empty certificate number, read back as the leading empty
        ' field.
        Assert.Equal("|P|15|08|01|04|01|03|C|N|F|ANA MENDOZA SILVA|NO CONFORME|RET",
                     Inspeccion("TRIM(NUME_LANVEVIK_TRA),LUGAR_ORIGEN,DEPARTAMENTO_ORIGEN,PROVINCIA_ORIGEN,DISTRITO_ORIGEN,DEPARTAMENTO_DESTINO,PROVINCIA_DESTINO,DISTRITO_DESTINO,USO_PROPOSITO,PRECINTO_SEGURIDAD_FLAG,TIPO_TRANSPORTE,NOMBRE_TRANSPORTISTA,CONCLUSION,OBSERVADO"))
        ' After the first line is deleted the rest are renumbered from 1: milk 101 with 7, cheese
        ' 102 with 5.
        Assert.Equal({"1|101|7", "2|102|5"}, Sql(Transito, "SELECT SECUENCIAL || '|' || CODIGO_PRODUCTO || '|' || CANTIDAD_PRODUCTO FROM PUESTO_CONTROL_SUP_PRODUCTOS ORDER BY SECUENCIAL").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString))
    End Sub

    <Fact>
    Public Sub Editar_una_inspeccion_guarda_el_cambio_y_deja_lo_demas_igual()
        Reiniciar()
        Validado()
        Certificado("L024010007", "A")
        Sql(Transito, "INSERT INTO DEFENSA_PRECINTO VALUES ('024', 'L024010007', 'P-100', '1')")
        Ui(Sub()
               AbrirNuevo()
               Formas.Puesto_Control.TabControl1.SelectedTab = Formas.Puesto_Control.TabPage2
               Formas.Puesto_Control.TextBoxLANVEVIK.Text = "L024010007"
               Formas.Puesto_Control.ButtonBuscarLANVEVIK.PerformClick()
               Formas.Puesto_Control.ComboBoxConclu.SelectedIndex = 0
               Formas.Puesto_Control.MenuItem1.PerformClick()
           End Sub)
        ' The whole row is captured before editing so that every column can be compared
        ' afterwards.
        Dim antes = Sql(Transito, "SELECT * FROM PUESTO_CONTROL_SUP").Rows(0).ItemArray
        Ui(Sub()
               Formas.TransitoGeneral.DataGrid1.CurrentRowIndex = 0
               ' Button1 opens the selected inspection for editing, with its certificate and seals
               ' loaded again.
               Formas.TransitoGeneral.Button1.PerformClick()
               With Formas.Puesto_Control
                   Assert.Equal("Editar PCI", .Text)
                   Assert.Equal("L024010007", .TextBoxLANVEVIK.Text)
                   Assert.Equal({"P-100"}, Formas.PC_precinto.tablaPrecinto.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString))
                   .TextBoxObserv.Text = "GUIA CONFORME"
                   .ButtonCerrar.PerformClick()
                   Assert.Equal("CERRADO", .TextBoxEstado.Text)
                   ' Cerrar sets CERRADO, and Revertir right after it leaves the inspection
                   ' ANULADO once saved.
                   .ButtonRevertir.PerformClick()
                   .MenuItem1.PerformClick()
                   ' After saving, the form's title is back to the new-inspection one.
                   Assert.Equal("Puesto de Control", .Text)
               End With
               Assert.Equal("ANULADO", Formas.TransitoGeneral.tablaPCI.Rows(0)(1))
           End Sub)
        Dim despues = Sql(Transito, "SELECT * FROM PUESTO_CONTROL_SUP").Rows(0).ItemArray
        Dim columnas = Sql(Transito, "SELECT * FROM PUESTO_CONTROL_SUP").Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).ToList
        ' The Where overload with an index pairs each column name with the values at the same
        ' position; the shared Equals compares boxed values, so equal numbers or two DBNulls count
        ' as unchanged.
        Dim cambios = columnas.Where(Function(c, i) Not Equals(antes(i), despues(i)))
        ' Only the observation and the state may differ; every other column must match.
        Assert.Equal({"OBSERVACION", "FICHA_ESTADO"}, cambios)
        Assert.Equal("GUIA CONFORME|ANULADO", Inspeccion("OBSERVACION,FICHA_ESTADO"))
        ' Saving again does not duplicate the seal: there is still one row.
        Assert.Equal("1", Valor(Transito, "SELECT COUNT(*) FROM DEFENSA_PRECINTO"))
    End Sub

    <Fact>
    Public Sub Los_precintos_agregados_se_graban_con_el_numero_del_LANVEVIK_inspeccionado()
        Reiniciar()
        Validado()
        Certificado("L024010007", "A")
        ' Another office's seal for the same certificate stays.
        Sql(Transito, "INSERT INTO DEFENSA_PRECINTO VALUES ('024', 'L024010007', 'P-100', '1'), ('011', 'L024010007', 'P-900', '1')")
        Ui(Sub()
               AbrirNuevo()
               Formas.Puesto_Control.TabControl1.SelectedTab = Formas.Puesto_Control.TabPage2
               Formas.Puesto_Control.TextBoxLANVEVIK.Text = "L024010007"
               Formas.Puesto_Control.ButtonBuscarLANVEVIK.PerformClick()
               Formas.Puesto_Control.TabControl1.SelectedTab = Formas.Puesto_Control.TabPage3
               ' Seals are added through PC_precinto from TabPage3, and its MenuItem1 returns to
               ' the inspection.
               Formas.Puesto_Control.ButtonPrecinto.PerformClick()
               Assert.True(Formas.PC_precinto.Visible)
               Formas.PC_precinto.TextBoxPrecinto.Text = "P-200"
               Formas.PC_precinto.ButtonAgregarPre.PerformClick()
               Formas.PC_precinto.MenuItem1.PerformClick()
               Assert.True(Formas.Puesto_Control.Visible)
               Formas.Puesto_Control.ComboBoxConclu.SelectedIndex = 0
               Formas.Puesto_Control.MenuItem1.PerformClick()
           End Sub)
        ' Sorted by seal number, so 011's P-900 comes last; P-100 is not written again, and the
        ' new P-200 gets sede 024 and the certificate's number.
        Assert.Equal({"024|L024010007|P-100|1", "024|L024010007|P-200|1", "011|L024010007|P-900|1"}, Sql(Transito, "SELECT CODI_SEDE_SED || '|' || NUME_LANVEVIK_TRA || '|' || NUME_PREC_TRA || '|' || PDA FROM DEFENSA_PRECINTO ORDER BY NUME_PREC_TRA").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString))
    End Sub

    <Fact>
    Public Sub El_numero_sigue_a_todas_las_inspecciones_del_dispositivo_y_no_toca_los_productos_de_otra_sede()
        Reiniciar()
        Validado()
        Certificado("L024010007", "P")
        ' An inspection of sede 011 already holds number 1, so the new one for 024 gets 2:
        ' numbering runs over every sede on the device.
        Sql(Transito, "INSERT INTO PUESTO_CONTROL_SUP (FICHA_ID, CODI_SEDE_SED, FICHA_ESTADO, FECHA_INICIO_EJECUCION) VALUES (1, '011', 'ABIERTO', '2026-12-14 00:00:00')")
        ' A product line of 011's inspection 1, which saving 024's inspection must leave as it is.
        Sql(Transito, "INSERT INTO PUESTO_CONTROL_SUP_PRODUCTOS VALUES ('011', '', 101, 9, '1', 1, 1)")
        Ui(Sub()
               AbrirNuevo()
               With Formas.Puesto_Control
                   Assert.Equal("2", .TextBoxNFicha.Text)
                   ' Nothing downloaded for the sede: no checkpoint and no specialist.
                   Assert.Equal("", .TextBoxPControl.Text & .TextBoxCodEspe.Text)
                   .TabControl1.SelectedTab = .TabPage2
                   .TextBoxLANVEVIK.Text = "L024010007"
                   .ButtonBuscarLANVEVIK.PerformClick()
                   .ComboBoxConclu.SelectedIndex = 0
                   .MenuItem1.PerformClick()
               End With
           End Sub)
        Assert.Equal({"1|011", "2|024"}, Sql(Transito, "SELECT FICHA_ID || '|' || CODI_SEDE_SED FROM PUESTO_CONTROL_SUP ORDER BY 1").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString))
        Assert.Equal("011|101|9", Valor(Transito, "SELECT group_concat(CODIGO_SEDE || '|' || CODIGO_PRODUCTO || '|' || CANTIDAD_PRODUCTO) FROM PUESTO_CONTROL_SUP_PRODUCTOS WHERE FICHA_ID = 1"))
        ' Sede 011 also holds a number 2, as numbering by sede left; saving 024's number 2 keeps its lines.
        Sql(Transito, "INSERT INTO PUESTO_CONTROL_SUP (FICHA_ID, CODI_SEDE_SED, FICHA_ESTADO, FECHA_INICIO_EJECUCION) VALUES (2, '011', 'ABIERTO', '2026-12-14 00:00:00'); " &
            "INSERT INTO PUESTO_CONTROL_SUP_PRODUCTOS VALUES ('011', '', 102, 6, '1', 2, 1)")
        Ui(Sub()
               ' The list's second row is opened and saved unchanged; sede 011's line for number 2
               ' must survive that save.
               Formas.TransitoGeneral.DataGrid1.CurrentRowIndex = 1
               Formas.TransitoGeneral.Button1.PerformClick()
               Formas.Puesto_Control.MenuItem1.PerformClick()
           End Sub)
        Assert.Equal("011|102|6", Valor(Transito, "SELECT group_concat(CODIGO_SEDE || '|' || CODIGO_PRODUCTO || '|' || CANTIDAD_PRODUCTO) FROM PUESTO_CONTROL_SUP_PRODUCTOS WHERE FICHA_ID = 2"))
    End Sub

    <Fact>
    Public Sub El_puesto_y_el_especialista_son_los_activos_de_la_sede_descargados()
        Reiniciar()
        Validado()
        ' Only AG001 is an active agent of sede 024 with type 07; AG003 is inactive, AG004 has
        ' another type and AG002 another sede.
        Sql(Transito, "INSERT INTO AGENTES_NOTIFICANTES VALUES ('AG001', '024', '07', 'A', 'PUESTO DE CONTROL ANCON', '15', '01', '01'), ('AG003', '024', '07', 'I', 'PUESTO CERRADO', '15', '01', '01'), " &
            "('AG004', '024', '05', 'A', 'OFICINA LIMA', '15', '01', '01'), ('AG002', '011', '07', 'A', 'PUESTO DE CONTROL AREQUIPA', '04', '01', '01')")
        ' AG001 has two staff entries and the first is inactive, so the specialist is 4510; its
        ' description is the full-name column, LUIS SALAS, not the name parts joined.
        Sql(Transito, "INSERT INTO AGENTES_NOTIFICANTES_PERSONAL VALUES ('024', '07', 'AG001', 1, '4499', 'I'), ('024', '07', 'AG001', 2, '4510', 'A'), ('011', '07', 'AG002', 1, '4500', 'A')")
        Sql(Transito, "INSERT INTO MAESTRO_PERSONAL VALUES ('4499', 'TORRES', 'LUNA', 'MARIO', 'MARIO TORRES LUNA'), ('4510', 'SALAS', 'VEGA', 'LUIS', 'LUIS SALAS'), ('4500', 'QUISPE', 'MAMANI', 'ROSA', 'ROSA QUISPE')")
        Ui(Sub()
               AbrirNuevo()
               With Formas.Puesto_Control
                   Assert.Equal("PUESTO DE CONTROL ANCON|4510|LUIS SALAS", .TextBoxPControl.Text & "|" & .TextBoxCodEspe.Text & "|" & .TextBoxDescEspe.Text)
               End With
           End Sub)
    End Sub

    <Fact>
    Public Sub Buscar_por_estado_lista_los_que_empiezan_con_el_texto_y_Editar_abre_el_elegido()
        Reiniciar()
        Validado()
        Sql(Transito, "INSERT INTO PUESTO_CONTROL_SUP (FICHA_ID, CODI_SEDE_SED, FICHA_ESTADO, FECHA_INICIO_EJECUCION, OBSERVACION) VALUES " &
            "(1, '024', 'ABIERTO', '2026-12-14 00:00:00', 'UNO'), (2, '024', 'CERRADO', '2026-12-14 00:00:00', 'DOS'), (3, '024', 'ANULADO', '2026-12-14 00:00:00', 'TRES')")
        Ui(Sub()
               Entrar()
               Formas.Login.ButtonPuestoControl.PerformClick()
               With Formas.TransitoGeneral
                   ' Search type index 1 filters by state, keeping the states that start with the
                   ' text.
                   .ComboBoxTipoBuscar.SelectedIndex = 1
                   .TextBoxBuscar.Text = "A"
                   ' "A" matches ABIERTO and ANULADO but not CERRADO, and the list refreshes as
                   ' the text changes.
                   Assert.Equal({"1", "3"}, .tablaPCI.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString))
                   .TextBoxBuscar.Text = "X"
                   Assert.Equal(0, .tablaPCI.Rows.Count)
                   ' Lower-case "an" still matches ANULADO, so the match ignores case; Editar then
                   ' opens it with its observation TRES.
                   .TextBoxBuscar.Text = "an"
                   .DataGrid1.CurrentRowIndex = 0
                   .Button1.PerformClick()
               End With
               Assert.Equal("TRES", Formas.Puesto_Control.TextBoxObserv.Text)
           End Sub)
        Assert.Equal({"No hay"}, Mensajes)
    End Sub

    <Fact>
    Public Sub Con_la_lista_vacia_Editar_pide_un_registro()
        Reiniciar()
        Validado()
        Ui(Sub()
               Entrar()
               Formas.Login.ButtonPuestoControl.PerformClick()
               ' With no rows, Editar shows a message and does not open the form.
               Formas.TransitoGeneral.Button1.PerformClick()
               Assert.False(Formas.Puesto_Control.Visible)
           End Sub)
        Assert.Equal({"No hay", "Selecciones un Registro"}, Mensajes)
    End Sub

    <Fact>
    Public Sub Grabar_con_listas_vacias_muestra_todos_los_mensajes_y_no_graba()
        Reiniciar()
        Validado()
        Ui(Sub()
               AbrirNuevo()
               Formas.Puesto_Control.RadioButtonLANVEVIK_No.Checked = True
               ' With no certificate and nothing chosen, one message lists all nine missing
               ' selections in this order; the three origin lines start with "* " and the others
               ' do not.
               Formas.Puesto_Control.MenuItem1.PerformClick()
               Assert.True(Formas.Puesto_Control.Visible)
           End Sub)
        Assert.Equal("* Seleccione un Departamento de Origen." & vbCrLf & "* Seleccione una Provincia de Origen." & vbCrLf & "* Seleccione un Distrito de Origen." & vbCrLf &
                     "Seleccione un Departamento de Destino" & vbCrLf & "Seleccione una Provincia de Destino" & vbCrLf & "Seleccione un Distrito de Destino" & vbCrLf &
                     "Seleccione un Tipo de Transporte" & vbCrLf & "Seleccione un Uso o Propósito" & vbCrLf & "Seleccione un Dictamen" & vbCrLf, Mensajes.Last)
        Assert.Equal("0", Valor(Transito, "SELECT COUNT(*) FROM PUESTO_CONTROL_SUP"))
    End Sub

    <Fact>
    Public Sub La_medida_sanitaria_se_habilita_solo_para_la_conclusion_1()
        Reiniciar()
        Validado()
        Ui(Sub()
               AbrirNuevo()
               With Formas.Puesto_Control
                   .ComboBoxConclu.SelectedIndex = 1
                   Assert.True(.ComboBoxMedSanit.Enabled)
                   ' Going back to conclusion 0 disables the measure again.
                   .ComboBoxConclu.SelectedIndex = 0
                   Assert.False(.ComboBoxMedSanit.Enabled)
               End With
           End Sub)
    End Sub

    <Fact>
    Public Sub El_numero_de_LANVEVIK_empieza_con_una_letra_en_mayuscula_y_sigue_con_digitos()
        Reiniciar()
        Validado()
        Ui(Sub()
               AbrirNuevo()
               Dim caja = Formas.Puesto_Control.TextBoxLANVEVIK
               Dim teclear = Function(tecla As Char) As Boolean
                                 Dim e As New KeyPressEventArgs(tecla)
                                 ' OnKeyPress is protected, so it is invoked by reflection to run
                                 ' the box's KeyPress handlers; Handled true means the key was
                                 ' refused or already dealt with.
                                 GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(caja, {e})
                                 Return e.Handled
                             End Function
               ' An empty box refuses a digit.
               Assert.True(teclear("7"c))
               ' A lower-case letter is handled by the box itself, which writes it upper-case.
               Assert.True(teclear("l"c))
               Assert.Equal("L", caja.Text)
               ' OnKeyPress only raises the event and does not insert the character, so the digit
               ' is allowed here, but the text has to be set by hand next.
               Assert.False(teclear("0"c))
               caja.Text = "L0"
               ' A letter after the first character is refused, while backspace, ChrW(8), is let
               ' through.
               Assert.True(teclear("x"c))
               Assert.False(teclear(ChrW(8)))
           End Sub)
    End Sub

End Class

''' <summary>
''' Drives the certificate screens end to end and then checks what they wrote to the two device
''' databases, Transito and Pda. Each test starts from Reiniciar and Validado, seeds certificates
''' with Certificado or rows with Sql, runs its form steps in the lambda handed to Ui, and
''' afterwards asserts on the collected Mensajes and on values read back with Valor or Sql. xUnit
''' does not run tests of one collection in parallel with each other. That matters here because
''' every test acts on the same Formas forms and database files.
''' </summary>
<Collection("Interfaz")>
Public Class CertificadosTests

    ''' <summary>
    ''' PerformClick does nothing on a disabled button, and Login enables this one only when
    ''' validarPDA matched the device code. That is why every test calls Validado before opening the
    ''' list.
    ''' </summary>
    Private Shared Sub AbrirLista()
        Entrar()
        Formas.Login.ButtonLANVEVIK.PerformClick()
    End Sub

    ''' <summary>Selects the list row of a certificate, as a tap on it does.</summary>
    Private Shared Sub Elegir(ByVal numero As String)
        With Formas.BaseLANVEVIK
            ' Sets the grid row to the row's position in tablaLANVEVIK, so it assumes the grid
            ' shows the table in its own order. Select(...)(0) throws when no certificate has that
            ' number.
            .DataGrid1.CurrentRowIndex = .tablaLANVEVIK.Rows.IndexOf(.tablaLANVEVIK.Select("[Nº LANVEVIK] = '" & numero & "'")(0))
        End With
    End Sub

    ''' <summary>
    ''' The row's values in SELECT * column order. The tests pair them by index with the column
    ''' names of the same query to find which columns changed. Rows(0) throws when the number is
    ''' absent.
    ''' </summary>
    Private Shared Function Fila(ByVal numero As String) As Object()
        Return Sql(Transito, "SELECT * FROM DEFENSA_TRANSITO WHERE NUME_LANVEVIK_TRA = '" & numero & "'").Rows(0).ItemArray
    End Function

    ''' <summary>
    ''' One holder and one slaughterhouse for Bucar_CBE. The slaughterhouse's place codes 04, 01 and
    ''' 03 reappear as the destination codes of the saved certificate.
    ''' </summary>
    Private Shared Sub Registros()
        Sql(Pda, "INSERT INTO DEFENSA_TRANSITO_RESPONSABLE VALUES ('01', 'JUAN PEREZ QUISPE', '40123456', 'PEREZ', 'QUISPE', 'JUAN', '2', 'P')")
        Sql(Pda, "INSERT INTO CENTRO_BENEFICIO_PADRON VALUES ('CB002', '011', 'CAMAL MUNICIPAL AREQUIPA', '04', '01', '03', 'CAYMA S/N', '2')")
    End Sub

    <Fact>
    Public Sub La_lista_muestra_estado_y_tipo_busca_por_prefijo_y_la_fila_elegida_fija_los_botones()
        Reiniciar()
        Validado()
        Certificado("L024010001", "A")
        Certificado("L024010002", "P", "C", "4010")
        Certificado("L024020003", "A", "N")
        Ui(Sub()
               AbrirLista()
               With Formas.BaseLANVEVIK
                   ' The third argument of Certificado shows as its state, C as CERRADO and N as
                   ' ANULADO; with none the certificate is ABIERTO. Type A lists as ANIMAL and P
                   ' as PRODUCTO.
                   Assert.Equal({"L024010001|ABIERTO|ANIMAL", "L024010002|CERRADO|PRODUCTO", "L024020003|ANULADO|ANIMAL"},
                                .tablaLANVEVIK.Rows.Cast(Of DataRow).Select(Function(r) r(0) & "|" & r(1) & "|" & r(2)))
                   ' The last row is selected, and a voided one only opens to be seen.
                   Assert.Equal("Ver", .MenuItem1.Text)
                   ' An open certificate may be edited and deleted but not voided.
                   Elegir("L024010001")
                   Assert.Equal("Editar", .MenuItem1.Text)
                   Assert.True(.ButtonEliminar.Enabled)
                   Assert.False(.ButtonAnular.Enabled)
                   ' An animal certificate with no animals: Ident. in red and no printing.
                   Assert.Equal(Color.Red, .ButtonIdentificacion.BackColor)
                   Assert.False(.ButtonImprimir.Enabled)
                   ' A closed one is only viewed, and only it can be voided.
                   Elegir("L024010002")
                   Assert.Equal("Ver", .MenuItem1.Text)
                   Assert.True(.ButtonAnular.Enabled)
                   Assert.True(.ButtonOrigenProd.Enabled)
                   Assert.Equal(SystemColors.Control, .ButtonOrigenProd.BackColor)
                   ' Only the numbers starting with L02401 stay. After the reload the last row,
                   ' the closed L024010002, is selected again, so the menu still reads Ver.
                   .TextBoxBuscar.Text = "L02401"
                   .ButtonBuscar.PerformClick()
                   Assert.Equal({"L024010001", "L024010002"}, .tablaLANVEVIK.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString))
                   Assert.Equal("Ver", .MenuItem1.Text)
               End With
           End Sub)
        ' The forms show caught exceptions with ex.ToString in a message box, so a handled failure
        ' would appear among Mensajes with "Exception" in its text.
        Assert.DoesNotContain(Mensajes, Function(m) m.Contains("Exception"))
    End Sub

    <Fact>
    Public Sub Un_LANVEVIK_nuevo_toma_el_numero_de_la_reserva_y_sus_registros_de_Bucar_CBE()
        Reiniciar()
        Validado()
        Registros()
        Ui(Sub()
               AbrirLista()
               Formas.BaseLANVEVIK.ButtonNuevo.PerformClick()
               With Formas.LANVEVIK_Principal
                   ' A new certificate takes its number from the reserve. T_RESERVA_CODIGO holds
                   ' the same number after saving.
                   Assert.Equal("L024010001", .TextBoxNLanvevik.Text)
                   ' Index 0 of cargarTipoLANVEVIK is "Animal ... A", which becomes
                   ' TIPO_LANVEVIK_TRA A in the saved row.
                   .ComboBoxTipoLANVEVIK.SelectedIndex = 0
                   .TextBoxDias.Text = "3"
                   .TextBoxLugar.Text = "ANCON"
                   .TabControl1.SelectedTab = .TabPage2
                   .ButtonBuscarResp.PerformClick()
               End With
               ' A new holder inserted from the search, then chosen.
               Formas.Bucar_CBE.ButtonNuevo.PerformClick()
               With Formas.Insertar_Responsable
                   .ComboBoxTipoResp.SelectedIndex = 1
                   .TextBoxRazonSocial.Text = "GANADERA LOS ANDES SAC"
                   .ComboBoxTipoDocu.SelectedIndex = 1
                   .TextBoxNumDocu.Text = "20555666777"
                   ' On saving, Insertar_Responsable returns to Bucar_CBE, which is asserted
                   ' visible next.
                   .MenuItem1.PerformClick()
               End With
               With Formas.Bucar_CBE
                   Assert.True(.Visible)
                   ' The next search, of slaughterhouses, starts again from the full list.
                   .TextBoxBuscar.Text = "GANADERA"
                   .ButtonBuscar.PerformClick()
                   ' After the LIKE search for %GANADERA% the inserted holder is row 0, and
                   ' MenuItem1 copies its name and document into the editor.
                   .DataGrid1.CurrentRowIndex = 0
                   .MenuItem1.PerformClick()
               End With
               Formas.LANVEVIK_Principal.ButtonBuscarTrans.PerformClick()
               Formas.Bucar_CBE.ButtonNuevo.PerformClick()
               With Formas.Insertar_Transportista
                   .TextBoxApePat.Text = "rojas"
                   .TextBoxApeMat.Text = "diaz"
                   .TextBoxNombres.Text = "carlos"
                   .TextBoxDNITran.Text = "41234567"
                   .TextBoxBrevTra.Text = "q41234567"
                   .TextBoxNumPlac.Text = "abc-123"
                   ' The lower-case input is stored upper-case, with the name ordered as given
                   ' names, then the paternal surname, then the maternal surname: CARLOS ROJAS
                   ' DIAZ, plate ABC-123.
                   .MenuItem1.PerformClick()
               End With
               Formas.Bucar_CBE.DataGrid1.CurrentRowIndex = 0
               Formas.Bucar_CBE.MenuItem1.PerformClick()
               With Formas.LANVEVIK_Principal
                   Assert.Equal("GANADERA LOS ANDES SAC", .TextBoxResponsable.Text)
                   Assert.Equal("CARLOS ROJAS DIAZ", .TextBoxTransportista.Text)
                   Assert.Equal("ABC-123", .TextBoxPlaca1.Text)
                   ' Index 1 of cargarTipoTrans is "Camión ... C", so TIPO_TRAN_MOV is saved as C.
                   .ComboBoxTipoTrans.SelectedIndex = 1
                   .TabControl1.SelectedTab = .TabPage3
                   .ButtonBuscarCBE.PerformClick()
               End With
               Formas.Bucar_CBE.DataGrid1.CurrentRowIndex = 0
               ' For a slaughterhouse, MenuItem1 joins name and address with " - " into the
               ' address box. seleccionar then picks the department, province and district items
               ' ending in 04, 01 and 03.
               Formas.Bucar_CBE.MenuItem1.PerformClick()
               With Formas.LANVEVIK_Principal
                   Assert.StartsWith("CAYMA", .ComboBoxDistDestino.Text)
                   ' The lists take no typed text, as on the device.
                   Assert.Equal(ComboBoxStyle.DropDownList, .ComboBoxDistDestino.DropDownStyle)
                   .ComboBoxDptoOrigen.SelectedIndex = 2
                   .ComboBoxProvOrigen.SelectedIndex = 1
                   .ComboBoxDistOrigen.SelectedIndex = 1
                   ' Index 2 of cargarUso is "Beneficio ... B", the B stored in FLAG_PROP_TRA.
                   .ComboBoxUso.SelectedIndex = 2
                   .TextBoxBovHem.Text = "4"
                   .MenuItem1.PerformClick()
                   Assert.False(.Visible)
               End With
               Assert.Equal("ABIERTO", Formas.BaseLANVEVIK.tablaLANVEVIK.Rows(0)(1))
           End Sub)
        ' Holder, carrier, transport, origin, destination and purpose all land in the one
        ' certificate row. The reference is the joined slaughterhouse text CAMAL MUNICIPAL
        ' AREQUIPA - CAYMA S/N.
        Assert.Equal("024|L024010001|A|A|1|0||GANADERA LOS ANDES SAC|C|20555666777|CARLOS ROJAS DIAZ|41234567|Q41234567|ABC-123|C|15|01|40|04|01|03|CAMAL MUNICIPAL AREQUIPA - CAYMA S/N|B|4|0",
                     Valor(Transito, "SELECT CODI_SEDE_SED || '|' || NUME_LANVEVIK_TRA || '|' || TIPO_LANVEVIK_TRA || '|' || FLAG_ESTA_TRA || '|' || PDA || '|' || COPIAS || '|' || CODIGO_PAIS_PROCEDENCIA || '|' || NOMB_RESP_CER || '|' || TIPO_RESP_CER || '|' || NUME_DOCU_DNI || '|' || NOMB_TRAN_TRA || '|' || NUME_TRAN_DNI || '|' || NUME_BREV_TRA || '|' || NUME_PLAC_TRA || '|' || TIPO_TRAN_MOV || '|' || CODI_DEPA_ORI || '|' || CODI_PROV_ORI || '|' || CODI_DIST_ORI || '|' || CODI_DEPA_DES || '|' || CODI_PROV_DES || '|' || CODI_DIST_DES || '|' || REFE_DEST_TRA || '|' || FLAG_PROP_TRA || '|' || BOVI_HEMB_TRA || '|' || AVES_TOTA_TRA FROM DEFENSA_TRANSITO"))
        Assert.Equal("L024010001", Valor(Transito, "SELECT T_RESERVA_CODIGO FROM T_RESERVA_CODIGO"))
        ' Rows created on the device carry PDA 1, as the seeded holder does not, and that is how
        ' this query isolates the new one.
        Assert.Equal("04|GANADERA LOS ANDES SAC|20555666777|1|C", Valor(Pda, "SELECT TIPO_DOCU_DOC || '|' || NOMB_PERS_RES || '|' || NUME_DOCU_DOC || '|' || PDA || '|' || TIPO_RESP_TRA FROM DEFENSA_TRANSITO_RESPONSABLE WHERE PDA = '1'"))
        Assert.Equal("1|CARLOS ROJAS DIAZ|1", Valor(Pda, "SELECT CODIGO_SOLICITUD || '|' || RAZON_SOCIAL || '|' || PDA FROM VEHICULOS_AGRARIOS_REGISTRO"))
    End Sub

    <Fact>
    Public Sub Editar_graba_solo_lo_cambiado_y_un_LANVEVIK_cerrado_se_ve_bloqueado()
        Reiniciar()
        Validado()
        Certificado("L024010001", "A")
        Certificado("L024010000", "A", "C")
        ' A full snapshot before editing. After saving, only OBSE_CERT_TRA may differ, proving
        ' that unchanged fields are written back as they were.
        Dim antes = Fila("L024010001")
        Ui(Sub()
               AbrirLista()
               Elegir("L024010001")
               Formas.BaseLANVEVIK.MenuItem1.PerformClick()
               With Formas.LANVEVIK_Principal
                   Assert.Equal("Editar LANVEVIK", .Text)
                   Assert.Equal("JUAN PEREZ QUISPE", .TextBoxResponsable.Text)
                   Assert.StartsWith("SANTIAGO DE SURCO", .ComboBoxDistOrigen.Text)
                   .TextBoxObserv.Text = "SIN NOVEDAD"
                   .MenuItem1.PerformClick()
                   ' After a save the editor's caption goes back to the new-certificate form.
                   Assert.Equal("Nuevo LANVEVIK", .Text)
               End With
               Elegir("L024010000")
               Formas.BaseLANVEVIK.MenuItem1.PerformClick()
               With Formas.LANVEVIK_Principal
                   ' A closed certificate opens with its data filled in, but with the fields and
                   ' the save menu disabled.
                   Assert.Equal("CARLOS ROJAS DIAZ", .TextBoxTransportista.Text)
                   Assert.False(.TextBoxTransportista.Enabled)
                   Assert.False(.ComboBoxUso.Enabled)
                   Assert.False(.MenuItem1.Enabled)
               End With
           End Sub)
        Dim despues = Fila("L024010001")
        Dim columnas = Sql(Transito, "SELECT * FROM DEFENSA_TRANSITO").Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).ToList
        Assert.Equal({"OBSE_CERT_TRA"}, columnas.Where(Function(c, i) Not Equals(antes(i), despues(i))))
        Assert.Equal("SIN NOVEDAD", despues(columnas.IndexOf("OBSE_CERT_TRA")))
    End Sub

    <Fact>
    Public Sub Copiar_graba_los_mismos_datos_con_el_numero_siguiente_de_la_reserva()
        Reiniciar()
        Validado()
        Certificado("L024010001", "A", "C")
        ' With the reserve at L024010099, the copy must take the next number, L024010100, and
        ' leave that number in the reserve.
        Sql(Transito, "UPDATE T_RESERVA_CODIGO SET T_RESERVA_CODIGO = 'L024010099'")
        Ui(Sub()
               AbrirLista()
               Elegir("L024010001")
               Formas.BaseLANVEVIK.ButtonCopiar.PerformClick()
               Assert.Equal("L024010100", Formas.LANVEVIK_Principal.TextBoxNLanvevik.Text)
               Formas.LANVEVIK_Principal.MenuItem1.PerformClick()
           End Sub)
        Dim original = Fila("L024010001"), copia = Fila("L024010100")
        Dim columnas = Sql(Transito, "SELECT * FROM DEFENSA_TRANSITO").Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).ToList
        ' Only the number and the state differ. The copy is open (A) even though its source is
        ' closed.
        Assert.Equal({"NUME_LANVEVIK_TRA", "FLAG_ESTA_TRA"}, columnas.Where(Function(c, i) Not Equals(original(i), copia(i))))
        Assert.Equal("A", copia(columnas.IndexOf("FLAG_ESTA_TRA")))
        Assert.Equal("L024010100", Valor(Transito, "SELECT T_RESERVA_CODIGO FROM T_RESERVA_CODIGO"))
    End Sub

    <Fact>
    Public Sub Con_la_lista_vacia_Editar_pide_un_registro()
        Reiniciar()
        Validado()
        Ui(Sub()
               AbrirLista()
               ' On an empty list the grid reports -1, so Editar shows its request for a row
               ' instead of opening the editor. The first message comes from loading the empty
               ' list.
               Formas.BaseLANVEVIK.MenuItem1.PerformClick()
               Assert.False(Formas.LANVEVIK_Principal.Visible)
           End Sub)
        Assert.Equal({"No hay", "Selecciones un Registro"}, Mensajes)
    End Sub

    <Fact>
    Public Sub Eliminar_borra_solo_un_registro_del_dispositivo_con_sus_filas_y_avisa_si_ya_esta_en_el_servidor()
        Reiniciar()
        Validado()
        Certificado("L024010001", "A")
        Certificado("L024010002", "A")
        Certificado("L024010003", "A")
        ' PDA 2 marks this certificate as already on the server, so Eliminar refuses it and shows
        ' the server message. L024010001, with PDA 1, is deleted.
        Sql(Transito, "UPDATE DEFENSA_TRANSITO SET PDA = '2' WHERE NUME_LANVEVIK_TRA = 'L024010002'")
        For Each numero In {"L024010001", "L024010003"}
            ' Child rows for the first and third certificates. Only the third's remain afterwards,
            ' so deletion removes the chosen certificate's animals and products and no one else's.
            Sql(Transito, "INSERT INTO DEFENSA_TRANSITO_ANIMAL (CODI_SEDE_SED, NUME_LANVEVIK_TRA, NSECUENCIAL, PDA) VALUES ('024', '" & numero & "', 1, '1')")
            Sql(Transito, "INSERT INTO DEFENSA_TRANSITO_PRODUCTOS VALUES ('024', '" & numero & "', '101', 20, '1')")
        Next
        Ui(Sub()
               AbrirLista()
               Elegir("L024010001")
               Formas.BaseLANVEVIK.ButtonEliminar.PerformClick()
               Elegir("L024010002")
               Formas.BaseLANVEVIK.ButtonEliminar.PerformClick()
           End Sub)
        Assert.Equal("L024010002,L024010003", Valor(Transito, "SELECT group_concat(NUME_LANVEVIK_TRA) FROM (SELECT NUME_LANVEVIK_TRA FROM DEFENSA_TRANSITO ORDER BY 1)"))
        Assert.Equal("L024010003|L024010003", Valor(Transito, "SELECT (SELECT group_concat(NUME_LANVEVIK_TRA) FROM DEFENSA_TRANSITO_ANIMAL) || '|' || (SELECT group_concat(NUME_LANVEVIK_TRA) FROM DEFENSA_TRANSITO_PRODUCTOS)"))
        Assert.Contains("No se puede eliminar el Registro porque ya esta registrado en el servidor de ELLADEX...", Mensajes)
    End Sub

    <Fact>
    Public Sub Anular_solo_un_LANVEVIK_cerrado_que_luego_se_lista_anulado()
        Reiniciar()
        Validado()
        Certificado("L024010001", "A")
        Certificado("L024010002", "A", "C")
        Ui(Sub()
               AbrirLista()
               Elegir("L024010001")
               ' The button is forced on for an open certificate, so the test checks that the
               ' handler itself refuses to void it. The result A,N shows only the closed one
               ' changed.
               Formas.BaseLANVEVIK.ButtonAnular.Enabled = True
               Formas.BaseLANVEVIK.ButtonAnular.PerformClick()
               Elegir("L024010002")
               Formas.BaseLANVEVIK.ButtonAnular.PerformClick()
               Assert.Equal("ANULADO", Formas.BaseLANVEVIK.tablaLANVEVIK.Rows(1)(1))
           End Sub)
        Assert.Equal("A,N", Valor(Transito, "SELECT group_concat(FLAG_ESTA_TRA) FROM (SELECT FLAG_ESTA_TRA FROM DEFENSA_TRANSITO ORDER BY NUME_LANVEVIK_TRA)"))
    End Sub

    <Fact>
    Public Sub Los_pagos_se_graban_y_reemplazan_bajo_su_propio_LANVEVIK()
        Reiniciar()
        Validado()
        Certificado("L024010001", "A")
        Certificado("L024010002", "A")
        ' An existing payment of another certificate. It must survive untouched while L024010002
        ' gets its own sequence starting at 1.
        Sql(Transito, "INSERT INTO DEFENSA_TRANSITO_PAGOS VALUES ('024', 'L024010001', 1, '2026-12-01 00:00:00', 'B-1', 'R-1', 50, '2026-12-01 00:00:00', '1')")
        Ui(Sub()
               AbrirLista()
               For Each vez In {1, 2}
                   Elegir("L024010002")
                   Formas.BaseLANVEVIK.ButtonPagos.PerformClick()
                   With Formas.LANVEVIK_Pago
                       Assert.Equal("L024010002", .TextBoxNLanvevik.Text)
                       Assert.Equal("JUAN PEREZ QUISPE", .TextBoxResp.Text)
                       ' The first visit finds no payments. The second finds the two saved the
                       ' first time, replaced rather than doubled.
                       Assert.Equal(If(vez = 1, 0, 2), .tablaPago.Rows.Count)
                       If vez = 1 Then
                           .TextBoxNdepo.Text = "B-7"
                           .TextBoxNreci.Text = "R-7"
                           .TextBoxPago.Text = "12.50"
                           .ButtonAgregar.PerformClick()
                           .TextBoxNdepo.Text = "B-8"
                           .TextBoxNreci.Text = "R-8"
                           .TextBoxPago.Text = "30"
                           .ButtonAgregar.PerformClick()
                       End If
                       .MenuItem1.PerformClick()
                   End With
               Next
           End Sub)
        ' Amounts come back as SQLite reals in text, so 12.50 reads 12.5 and 30 reads 30.0.
        Assert.Equal({"L024010001|1|B-1|50.0", "L024010002|1|B-7|12.5", "L024010002|2|B-8|30.0"},
                     Sql(Transito, "SELECT NUME_LANVEVIK_TRA || '|' || SECUENCIA || '|' || NUME_DEPO_BOL || '|' || PREC_PASE_TRA FROM DEFENSA_TRANSITO_PAGOS ORDER BY 1").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString))
    End Sub

    <Fact>
    Public Sub Insertar_Responsable_y_Transportista_piden_sus_campos_y_el_codigo_sigue_al_CONTADOR()
        Reiniciar()
        Validado()
        ' With three counter rows present, the carrier saved next gets code 4, and the counter's
        ' maximum is 4 afterwards.
        Sql(Pda, "INSERT INTO CONTADOR (MARCA) VALUES ('A'), ('A'), ('A')")
        Ui(Sub()
               Formas.Insertar_Responsable.Show()
               ' cargarDatos follows Show, in the same order Bucar_CBE's ButtonNuevo uses.
               Formas.Insertar_Responsable.cargarDatos()
               ' Saving with nothing filled in gives one message listing every missing field,
               ' asserted as Mensajes(0).
               Formas.Insertar_Responsable.MenuItem1.PerformClick()
               With Formas.Insertar_Transportista
                   .Show()
                   .MenuItem1.PerformClick()
                   .TextBoxApePat.Text = "MENDOZA"
                   .TextBoxApeMat.Text = "SILVA"
                   .TextBoxNombres.Text = "ANA"
                   .TextBoxDNITran.Text = "42345678"
                   .TextBoxBrevTra.Text = "Q42345678"
                   .TextBoxNumPlac.Text = "DEF-456"
                   .MenuItem1.PerformClick()
               End With
           End Sub)
        Assert.Equal("* Seleccione un Tipo de Responsable" & vbCrLf & "Ingrese el Nombre de Responsable o la Razón Social" & vbCrLf & "Seleccione Tipo de Documento" & vbCrLf & "Ingrese el Numero de Documento" & vbCrLf, Mensajes(0))
        Assert.Equal("* Ingrese el Nro DNI" & vbCrLf & "* Ingrese el Apellido Paterno" & vbCrLf & "* Ingrese el Apellido Materno" & vbCrLf & "Ingrese los  Nombres" & vbCrLf & "Ingrese el Nro Brevete" & vbCrLf & "Ingrese el Numero de Placa" & vbCrLf, Mensajes(1))
        Assert.Equal("4|ANA MENDOZA SILVA", Valor(Pda, "SELECT CODIGO_SOLICITUD || '|' || RAZON_SOCIAL FROM VEHICULOS_AGRARIOS_REGISTRO"))
        Assert.Equal("4", Valor(Pda, "SELECT MAX(CONTADOR) FROM CONTADOR"))
    End Sub

End Class

''' <summary>
''' Drives the certificate screens through their forms to check how animals and product origins are
''' recorded and how the base list reacts. Elegir picks a certificate in the base grid by its
''' number, Animal fills the identification form and clicks Agregar, and Animales reads the stored
''' animal rows back as pipe-joined strings in sequence order. Each test resets the data and seeds
''' one certificate, then runs the form steps inside Ui. Only after Ui returns does it check
''' database rows and Mensajes, so stored results are read once every click has finished.
''' </summary>
<Collection("Interfaz")>
Public Class IdentificacionOrigenTests

    Private Shared Sub Elegir(ByVal numero As String)
        With Formas.BaseLANVEVIK
            ' The column name is bracketed because it holds a space and º; Select returns an
            ' array, and indexing it with (0) throws when no row has that number, so a missing
            ' certificate stops the test here instead of selecting another row.
            .DataGrid1.CurrentRowIndex = .tablaLANVEVIK.Rows.IndexOf(.tablaLANVEVIK.Select("[Nº LANVEVIK] = '" & numero & "'")(0))
        End With
    End Sub

    ''' <summary>
    ''' The optional id, lot and quantity default to empty, so a call gives either an individual id
    ''' or a lot with its quantity; the age is always "2 AÑOS". FindString matches the first item
    ''' starting with the text, and a miss gives -1, which leaves the combo with no selection.
    ''' </summary>
    Private Shared Sub Animal(ByVal especie As String, ByVal raza As String, ByVal sexo As String, ByVal pais As String, Optional ByVal id As String = "", Optional ByVal lote As String = "", Optional ByVal cantidad As String = "")
        With Formas.LANVEVIK_Identificacion
            ' Species is set first because the breed list changes with it, as the third test shows
            ' by reading the breed items after each species change.
            .ComboBoxEspecie.SelectedIndex = .ComboBoxEspecie.FindString(especie)
            .ComboBoxRaza.SelectedIndex = .ComboBoxRaza.FindString(raza)
            .ComboBoxSexo.SelectedIndex = .ComboBoxSexo.FindString(sexo)
            .TextBoxEdad.Text = "2 AÑOS"
            .TextBoxIdentificacion.Text = id
            .TextBoxLote.Text = lote
            .TextBoxCantidad.Text = cantidad
            .ComboBoxPais.SelectedIndex = .ComboBoxPais.FindString(pais)
            ' Only Peru gets a place: the first test expects these picks stored as 15, 08 and 01,
            ' read back joined as 150801, while the Bolivian and Chilean rows keep that field
            ' empty.
            If pais = "PERU" Then
                .ComboBoxDpto.SelectedIndex = .ComboBoxDpto.FindString("LIMA")
                .ComboBoxProv.SelectedIndex = .ComboBoxProv.FindString("HUAURA")
                .ComboBoxDist.SelectedIndex = 0
            End If
            .ButtonAgregar.PerformClick()
        End With
    End Sub

    Private Shared Function Animales() As IEnumerable(Of String)
        ' Each row becomes sequence|species|breed|sex|quantity|id|lot|country|place|PDA, with the
        ' three origin codes joined without separators, so a Peruvian animal ends in
        ' |4028|150801|1.
        Return Sql(Transito, "SELECT NSECUENCIAL || '|' || ESPE_ANIM_ANI || '|' || RAZA_ANIM_RAZ || '|' || SEXO || '|' || NCANTIDAD || '|' || IDENTIFICACION_INDIVIDUAL || '|' || NUMERO_LOTE || '|' || CODIGO_PAIS_ORIGEN || '|' || CODI_DEPA_ORI || CODI_PROV_ORI || CODI_DIST_ORI || '|' || PDA FROM DEFENSA_TRANSITO_ANIMAL ORDER BY NSECUENCIAL").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString)
    End Function

    <Fact>
    Public Sub Los_animales_de_un_LANVEVIK_se_graban_y_quitan_la_marca_roja()
        Reiniciar()
        Validado()
        Certificado("L024010001", "A")
        Ui(Sub()
               Entrar()
               Formas.Login.ButtonLANVEVIK.PerformClick()
               Elegir("L024010001")
               ' Red marks a certificate whose identification is still pending; after saving, the
               ' button is back to SystemColors.Control.
               Assert.Equal(Color.Red, Formas.BaseLANVEVIK.ButtonIdentificacion.BackColor)
               Formas.BaseLANVEVIK.ButtonIdentificacion.PerformClick()
               Assert.Equal("L024010001", Formas.LANVEVIK_Identificacion.TextBoxNLanvevik.Text)
               Animal("BOVINO", "HOLSTEIN", "Hembra", "PERU", id:="PE-001")
               ' A lot animal with lot L-9 and quantity 12 is read back with an empty id and
               ' place, while the individual animal above is stored with quantity 1 although no
               ' quantity was typed.
               Animal("OVINO", "CORRIEDALE", "Macho", "BOLIVIA", lote:="L-9", cantidad:="12")
               Formas.LANVEVIK_Identificacion.MenuItem1.PerformClick()
               Assert.True(Formas.BaseLANVEVIK.Visible)
               Elegir("L024010001")
               Assert.Equal(SystemColors.Control, Formas.BaseLANVEVIK.ButtonIdentificacion.BackColor)
               ' The print button follows the pending data: the product test shows it disabled
               ' while the origin button is still red.
               Assert.True(Formas.BaseLANVEVIK.ButtonImprimir.Enabled)
           End Sub)
        Assert.Equal({"1|01|0101|H|1|PE-001||4028|150801|1", "2|02|0201|M|12||L-9|4005||1"}, Animales)
    End Sub

    <Fact>
    Public Sub Al_borrar_un_animal_los_demas_se_renumeran_desde_1()
        Reiniciar()
        Validado()
        Certificado("L024010001", "A")
        Ui(Sub()
               Entrar()
               Formas.Login.ButtonLANVEVIK.PerformClick()
               Elegir("L024010001")
               Formas.BaseLANVEVIK.ButtonIdentificacion.PerformClick()
               Animal("BOVINO", "HOLSTEIN", "Hembra", "CHILE", id:="PE-001")
               Animal("BOVINO", "BROWN", "Macho", "CHILE", id:="PE-002")
               Animal("PORCINO", "LANDRACE", "Macho", "CHILE", lote:="L-1", cantidad:="30")
               Formas.LANVEVIK_Identificacion.MenuItem1.PerformClick()
               Elegir("L024010001")
               Formas.BaseLANVEVIK.ButtonIdentificacion.PerformClick()
               With Formas.LANVEVIK_Identificacion
                   Assert.Equal(3, .tablaAnimal.Rows.Count)
                   .TabControl1.SelectedTab = .TabPage2
                   .DataGrid1.CurrentRowIndex = 0
                   .ButtonEliminar.PerformClick()
                   ' Deleting the first of three animals and saving leaves the Brown and the pig
                   ' lot renumbered 1 and 2, not 2 and 3.
                   .MenuItem1.PerformClick()
               End With
           End Sub)
        Assert.Equal({"1|01|0102|M|1|PE-002||4010||1", "2|03|0301|M|30||L-1|4010||1"}, Animales)
    End Sub

    <Fact>
    Public Sub Las_razas_son_las_de_la_especie_y_cada_animal_pide_su_identificacion_o_su_cantidad()
        Reiniciar()
        Validado()
        Certificado("L024010001", "A")
        Ui(Sub()
               Entrar()
               Formas.Login.ButtonLANVEVIK.PerformClick()
               Elegir("L024010001")
               Formas.BaseLANVEVIK.ButtonIdentificacion.PerformClick()
               With Formas.LANVEVIK_Identificacion
                   .ComboBoxEspecie.SelectedIndex = .ComboBoxEspecie.FindString("BOVINO")
                   ' Each breed item ends with four extra characters, which are cut off and
                   ' trimmed here so that only the names are compared.
                   Assert.Equal({"BROWN SWISS", "HOLSTEIN"}, .ComboBoxRaza.Items.Cast(Of String).Select(Function(r) r.Substring(0, r.Length - 4).Trim))
                   .ComboBoxEspecie.SelectedIndex = .ComboBoxEspecie.FindString("OVINO")
                   Assert.Equal({"CORRIEDALE"}, .ComboBoxRaza.Items.Cast(Of String).Select(Function(r) r.Substring(0, r.Length - 4).Trim))
               End With
               ' No id and no lot: rejected with the first message.
               Animal("OVINO", "CORRIEDALE", "Macho", "PERU")
               ' A lot without a quantity: rejected with the second message.
               Animal("OVINO", "CORRIEDALE", "Macho", "BOLIVIA", lote:="L-9")
               Assert.Equal(0, Formas.LANVEVIK_Identificacion.tablaAnimal.Rows.Count)
           End Sub)
        ' Every "No hay" message is dropped, leaving the two validation errors in the order of the
        ' calls.
        Assert.Equal({"* Ingrese la Identificación del animal o el Número de Lote." & vbCrLf, "* Ingrese la Cantidad del Lote." & vbCrLf}, Mensajes.Where(Function(m) m <> "No hay"))
    End Sub

    <Fact>
    Public Sub El_origen_de_los_productos_se_graba_y_para_4028_guarda_el_lugar()
        Reiniciar()
        Validado()
        Certificado("L024010002", "P")
        Ui(Sub()
               Entrar()
               Formas.Login.ButtonLANVEVIK.PerformClick()
               Elegir("L024010002")
               Assert.Equal(Color.Red, Formas.BaseLANVEVIK.ButtonOrigenProd.BackColor)
               Assert.False(Formas.BaseLANVEVIK.ButtonImprimir.Enabled)
               Formas.BaseLANVEVIK.ButtonOrigenProd.PerformClick()
               With Formas.LANVEVIK_Origen
                   ' The department list starts disabled, before any country is chosen.
                   Assert.False(.ComboBoxDpto.Enabled)
                   ' Bolivia saves without a place and clears the red mark.
                   .ComboBoxPais.SelectedIndex = .ComboBoxPais.FindString("BOLIVIA")
                   .MenuItem1.PerformClick()
               End With
               Elegir("L024010002")
               Assert.Equal(SystemColors.Control, Formas.BaseLANVEVIK.ButtonOrigenProd.BackColor)
               Assert.True(Formas.BaseLANVEVIK.ButtonImprimir.Enabled)
               Formas.BaseLANVEVIK.ButtonOrigenProd.PerformClick()
               With Formas.LANVEVIK_Origen
                   Assert.StartsWith("BOLIVIA", .ComboBoxPais.Text)
                   .ComboBoxPais.SelectedIndex = .ComboBoxPais.FindString("PERU")
                   ' Peru without a place is refused: the form stays open, and the last message
                   ' asks for department, province and district.
                   .MenuItem1.PerformClick()
                   Assert.True(.Visible)
                   .ComboBoxDpto.SelectedIndex = .ComboBoxDpto.FindString("AREQUIPA")
                   ' Province index 0 and Cayma are stored as 01 and 03 with Arequipa's 04, next
                   ' to the country 4028.
                   .ComboBoxProv.SelectedIndex = 0
                   .ComboBoxDist.SelectedIndex = .ComboBoxDist.FindString("CAYMA")
                   .MenuItem1.PerformClick()
               End With
           End Sub)
        Assert.Equal("* Seleccione Departamento, Provincia y Distrito de Origen.", Mensajes.Last)
        Assert.Equal("4028|04|01|03", Valor(Transito, "SELECT CODIGO_PAIS_PROCEDENCIA || '|' || CODI_DEPA_INI || '|' || CODI_PROV_INI || '|' || CODI_DIST_INI FROM DEFENSA_TRANSITO"))
    End Sub

End Class

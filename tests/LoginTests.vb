''' <summary>
''' Checks the login screen and the producer form through their controls. Before Validado, only
''' Transacciones is enabled, and one message points to downloading data. After it, each module
''' button opens its own screen, and that screen's exit brings the login back. The producer tests
''' fill EditarProductor and save with MenuItem1, then read PRODUCTORES_PADRON to see what was
''' stored, or that nothing was.
''' </summary>
<Collection("Interfaz")>
Public Class LoginTests

    <Fact>
    Public Sub Login_lista_las_sedes_de_la_tabla_y_cierra_los_modulos_a_un_dispositivo_desconocido()
        Reiniciar()
        Ui(Sub()
               Formas.Login.Show()
               ' Offices are listed as code and name, in code order.
               Assert.Equal({"011 AREQUIPA", "013 CUSCO", "024 LIMA CALLAO"}, Formas.Login.ComboBoxSede.Items.Cast(Of String))
               Assert.Equal("1.0", Formas.Login.LabelVersion.Text)
               Assert.False(Formas.Login.ButtonLANVEVIK.Enabled)
               Assert.False(Formas.Login.ButtonPuestoControl.Enabled)
               Assert.False(Formas.Login.ButtonProductores.Enabled)
               Assert.True(Formas.Login.ButtonTransacciones.Enabled)
           End Sub)
        ' Single also fails the test if more than one message appeared.
        Assert.Contains("Descargue los datos en Transacciones", Mensajes.Single)
    End Sub

    <Fact>
    Public Sub El_codigo_del_dispositivo_descargado_abre_los_modulos_y_cada_boton_abre_su_pantalla()
        Reiniciar()
        Validado()
        Ui(Sub()
               Formas.Login.Show()
               Assert.True(Formas.Login.ButtonLANVEVIK.Enabled)
               Formas.Login.ButtonLANVEVIK.PerformClick()
               Assert.True(Formas.BaseLANVEVIK.Visible)
               ' The base list replaces the login; its MenuItem2 leaves it, and the next module
               ' button is clicked on the login again.
               Assert.False(Formas.Login.Visible)
               Formas.BaseLANVEVIK.MenuItem2.PerformClick()
               Formas.Login.ButtonPuestoControl.PerformClick()
               Assert.True(Formas.TransitoGeneral.Visible)
               Formas.TransitoGeneral.MenuItem1.PerformClick()
               Formas.Login.ButtonTransacciones.PerformClick()
               Assert.True(Formas.Transacciones.Visible)
               Assert.NotNull(Formas.Transacciones.PictureBox1.Image)
               Formas.Transacciones.MenuItem2.PerformClick()
               Assert.True(Formas.Login.ButtonProductores.Enabled)
               Formas.Login.ButtonProductores.PerformClick()
               ' Productores opens the producer form as a new entry while the login stays visible.
               Assert.True(Formas.EditarProductor.Visible)
               Assert.Equal("Nuevo Productor.", Formas.EditarProductor.Text)
               Assert.True(Formas.Login.Visible)
           End Sub)
        ' The empty lists of a new device: no certificates, no inspections.
        Assert.Equal({"No hay", "No hay"}, Mensajes)
    End Sub

    <Fact>
    Public Sub EditarProductor_inserta_un_productor_con_la_sede_de_su_distrito()
        Reiniciar()
        Validado()
        Ui(Sub()
               Formas.Login.Show()
               Formas.Login.ButtonProductores.PerformClick()
               With Formas.EditarProductor
                   ' Lower-case input is stored upper-case, so the code is saved as P001 and the
                   ' names in capitals.
                   .TextBoxCodigo.Text = "p001"
                   .TextBoxDni.Text = "40123456"
                   .TextBoxApaterno.Text = "perez"
                   .TextBoxAmaterno.Text = "quispe"
                   .TextBoxNombres.Text = "juan"
                   .TextBoxDomicilio.Text = "jr. lima 123"
                   .ComboBoxDepartamento.SelectedItem = "AREQUIPA"
                   .ComboBoxProvincia.SelectedItem = "AREQUIPA"
                   ' The sede stored is 011, the one listed for Arequipa, taken from the chosen
                   ' place rather than 024, the sede the other tests save under.
                   .ComboBoxDistrito.SelectedItem = "CAYMA"
                   .MenuItem1.PerformClick()
                   Assert.False(.Visible)
               End With
           End Sub)
        Assert.Empty(Mensajes)
        ' TIPO_PERS_PRO is stored as N although the form sets no field for it.
        Assert.Equal("011|P001|N|PEREZ|QUISPE|JUAN|40123456|JR. LIMA 123|04|01|03|1",
                     Valor(Pda, "SELECT CODI_SEDE_SED || '|' || TRIM(CODI_PROD_PRO) || '|' || TIPO_PERS_PRO || '|' || APEL_PATE_PRO || '|' || APEL_MATE_PRO || '|' || NOMB_PROD_PRO || '|' || NUME_DOCU_PRO || '|' || DIRE_PROD_PRO || '|' || CODI_DEPA_PRO || '|' || CODI_PROV_PRO || '|' || CODI_DIST_PRO || '|' || PDA FROM PRODUCTORES_PADRON"))
    End Sub

    <Fact>
    Public Sub EditarProductor_rechaza_un_DNI_que_no_tiene_ocho_digitos_y_no_graba()
        Reiniciar()
        Validado()
        Ui(Sub()
               Formas.Login.Show()
               Formas.Login.ButtonProductores.PerformClick()
               With Formas.EditarProductor
                   ' Only the DNI error is reported, although the code box is left empty.
                   .TextBoxDni.Text = "1234"
                   .TextBoxApaterno.Text = "PEREZ"
                   .TextBoxAmaterno.Text = "QUISPE"
                   .TextBoxNombres.Text = "JUAN"
                   .TextBoxDomicilio.Text = "JR. LIMA 123"
                   .ComboBoxDepartamento.SelectedItem = "LIMA"
                   .ComboBoxProvincia.SelectedItem = "LIMA"
                   .ComboBoxDistrito.SelectedItem = "LIMA"
                   .MenuItem1.PerformClick()
                   Assert.True(.Visible)
               End With
           End Sub)
        Assert.Equal("* El DNI debe tener 8 digitos." & vbCrLf, Mensajes.Single)
        Assert.Equal("0", Valor(Pda, "SELECT COUNT(*) FROM PRODUCTORES_PADRON"))
    End Sub

End Class

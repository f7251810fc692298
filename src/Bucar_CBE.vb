''' <summary>
''' Searches the registries downloaded to the device (PDAConeccion2) for LANVEVIK_Principal:
''' holders (tipo "R"), carriers ("T") or slaughterhouses ("C", CENTRO_BENEFICIO_PADRON), and
''' hands the chosen row back to it. Insertar_Responsable and Insertar_Transportista come back
''' here after an insert.
''' </summary>
Public Class Bucar_CBE

    Public tipo As String = "R"
    Dim resultado As DataTable

    ''' <summary>Reloads the list for the search text, so a row just inserted shows.</summary>
    Public Sub cargarNuevos()
        Try
            Dim buscar As String = "%" & TextBoxBuscar.Text.Trim & "%"
            If tipo = "R" Then
                resultado = consultar(Login.PDAConeccion2, "SELECT NOMB_PERS_RES AS Nombre, NUME_DOCU_DOC AS Documento, TIPO_RESP_TRA AS Tipo FROM DEFENSA_TRANSITO_RESPONSABLE WHERE NOMB_PERS_RES LIKE @p0 ORDER BY NOMB_PERS_RES", buscar)
            ElseIf tipo = "T" Then
                resultado = consultar(Login.PDAConeccion2, "SELECT RAZON_SOCIAL AS Nombre, NUMERO_DOCUMENTO AS Documento, NUMERO_BREVETE AS Brevete, PLACA_VEHICULO AS Placa, PLACA_CARRETA AS Carreta FROM VEHICULOS_AGRARIOS_REGISTRO WHERE RAZON_SOCIAL LIKE @p0 ORDER BY RAZON_SOCIAL", buscar)
            Else
                resultado = consultar(Login.PDAConeccion2, "SELECT RAZO_SOCI_CBE AS Nombre, LOCA_CBEN_CBE AS Direccion, CODI_DEPA_CBE AS Dpto, CODI_PROV_CBE AS Prov, CODI_DIST_CBE AS Dist FROM CENTRO_BENEFICIO_PADRON WHERE RAZO_SOCI_CBE LIKE @p0 ORDER BY RAZO_SOCI_CBE", buscar)
            End If
            DataGrid1.DataSource = resultado
            ButtonNuevo.Enabled = tipo <> "C"
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        cargarNuevos()
    End Sub

    ''' <summary>Fills the editor's holder, carrier, or destination place and address with the chosen row.</summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If DataGrid1.CurrentRowIndex < 0 Then
            MessageBox.Show("Seleccione un Registro")
            Exit Sub
        End If
        Dim fila As DataRow = resultado.Rows(DataGrid1.CurrentRowIndex)
        With LANVEVIK_Principal
            If tipo = "R" Then
                .TextBoxResponsable.Text = fila(0).ToString.Trim
                .TextBoxDocuResp.Text = fila(1).ToString.Trim
                seleccionar(.ComboBoxTipoResp, fila(2))
            ElseIf tipo = "T" Then
                .TextBoxTransportista.Text = fila(0).ToString.Trim
                .TextBoxTransDNI.Text = fila(1).ToString.Trim
                .TextBoxNumLicencia.Text = fila(2).ToString.Trim
                .TextBoxPlaca1.Text = fila(3).ToString.Trim
                .TextBoxPlaca2.Text = fila(4).ToString.Trim
            Else
                .TextBoxDireccion.Text = fila(0).ToString.Trim & " - " & fila(1).ToString.Trim
                seleccionar(.ComboBoxDptoDestino, fila(2))
                seleccionar(.ComboBoxProvDestino, fila(3))
                seleccionar(.ComboBoxDistDestino, fila(4))
            End If
            .Show()
        End With
        Me.Hide()
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        LANVEVIK_Principal.Show()
        Me.Hide()
    End Sub

    ''' <summary>Insertar_Responsable's limpiar empties its lists, so cargarDatos refills them first.</summary>
    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        If tipo = "R" Then
            Insertar_Responsable.Show()
            Insertar_Responsable.cargarDatos()
        Else
            Insertar_Transportista.Show()
            Insertar_Transportista.cargarDatos()
        End If
        Me.Hide()
    End Sub

End Class

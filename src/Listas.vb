''' <summary>
''' The lists the certificate and checkpoint forms share, in the item form Puesto_Control reads:
''' the name first and the code last, so a code is cut from the end of the trimmed text and an
''' item is found by the code it ends with. Also the parameterised queries the forms share.
''' </summary>
Public Module Listas

    Public Function consultar(ByVal coneccion As String, ByVal sql As String, ByVal ParamArray valores() As Object) As DataTable
        Dim adapter As New SqlCeDataAdapter
        Dim dtset As New DataSet
        adapter.SelectCommand = New SqlCeCommand With {.Connection = New SqlCeConnection With {.ConnectionString = coneccion}, .CommandText = sql}
        For i As Integer = 0 To valores.Length - 1
            adapter.SelectCommand.Parameters.AddWithValue("@p" & i, valores(i))
        Next
        adapter.Fill(dtset)
        Return dtset.Tables(0)
    End Function

    Public Function ejecutar(ByVal coneccion As String, ByVal sql As String, ByVal ParamArray valores() As Object) As Integer
        Dim connection As New SqlCeConnection With {.ConnectionString = coneccion}
        Dim command As SqlCeCommand = connection.CreateCommand
        command.CommandText = sql
        For i As Integer = 0 To valores.Length - 1
            command.Parameters.AddWithValue("@p" & i, valores(i))
        Next
        connection.Open()
        Try
            Return command.ExecuteNonQuery()
        Finally
            connection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Empties a list and its text, as the device does; under Mono, Items.Clear leaves the text
    ''' of the last chosen item behind. The list takes no typed text and shows a chosen item from
    ''' its name, as the device's default style does; Mono's default is an editable box.
    ''' </summary>
    Public Sub vaciar(ByVal combo As ComboBox)
        combo.DropDownStyle = ComboBoxStyle.DropDownList
        combo.Items.Clear()
        combo.Text = ""
    End Sub

    ''' <summary>Fills a combo with "name ... code" items, one per row of name and code.</summary>
    Public Sub llenar(ByVal combo As ComboBox, ByVal filas As DataTable)
        vaciar(combo)
        For Each fila As DataRow In filas.Rows
            combo.Items.Add(fila.Item(0).ToString.Trim & Space(60) & fila.Item(1).ToString.Trim)
        Next
    End Sub

    Public Sub llenar(ByVal combo As ComboBox, ByVal ParamArray items() As String)
        vaciar(combo)
        combo.Items.AddRange(items)
    End Sub

    Public Sub cargarDepartamentos(ByVal ParamArray combos() As ComboBox)
        Dim filas As DataTable = consultar(Login.PDAConeccion, "SELECT NOMB_DPTO_DPT, CODI_DEPA_DPT FROM TDEPARTAMENTOS ORDER BY NOMB_DPTO_DPT")
        For Each combo In combos
            llenar(combo, filas)
        Next
    End Sub

    ''' <summary>The provinces of the department chosen in dpto; the districts are emptied.</summary>
    Public Sub cargarProvincias(ByVal dpto As ComboBox, ByVal prov As ComboBox, ByVal dist As ComboBox)
        llenar(prov, consultar(Login.PDAConeccion, "SELECT NOMB_PROV_TPR, CODI_PROV_TPR FROM TPROVINCIAS WHERE CODI_DEPA_DPT = @p0 ORDER BY NOMB_PROV_TPR", codigo(dpto, 2)))
        vaciar(dist)
    End Sub

    Public Sub cargarDistritos(ByVal dpto As ComboBox, ByVal prov As ComboBox, ByVal dist As ComboBox)
        llenar(dist, consultar(Login.PDAConeccion, "SELECT NOMB_DIST_TDI, CODI_DIST_TDI FROM TDISTRITOS WHERE CODI_DEPA_DPT = @p0 AND CODI_PROV_TPR = @p1 ORDER BY NOMB_DIST_TDI", codigo(dpto, 2), codigo(prov, 2)))
    End Sub

    ''' <summary>
    ''' Joins a place's lists: choosing the department loads its provinces, choosing the province
    ''' its districts; with a country list, the place applies only to 4028.
    ''' </summary>
    Public Sub encadenar(ByVal dpto As ComboBox, ByVal prov As ComboBox, ByVal dist As ComboBox, Optional ByVal pais As ComboBox = Nothing)
        AddHandler dpto.SelectedIndexChanged, Sub() cargarProvincias(dpto, prov, dist)
        AddHandler prov.SelectedIndexChanged, Sub() cargarDistritos(dpto, prov, dist)
        If pais IsNot Nothing Then AddHandler pais.SelectedIndexChanged, Sub() nacional(pais, dpto, prov, dist)
    End Sub

    Public Sub cargarPaises(ByVal combo As ComboBox)
        llenar(combo, consultar(Login.PDAConeccion, "SELECT NOMB_PAIS_TPA, CODI_PAIS_TPA FROM TPAISES ORDER BY NOMB_PAIS_TPA"))
    End Sub

    ''' <summary>Animal products as "NAME -code-unit", the form Puesto_Control's search builds.</summary>
    Public Sub cargarProductos(ByVal combo As ComboBox)
        vaciar(combo)
        For Each fila As DataRow In consultar(Login.PDAConeccion, "SELECT CODI_PROD_PRO, NOMB_CORT_PRO, UNID_MEDI_PRO FROM PRODUCTOS_ORIGEN_ANIMAL ORDER BY NOMB_CORT_PRO").Rows
            combo.Items.Add(fila.Item(1).ToString & "                          -" & fila.Item(0).ToString & "-" & fila.Item(2).ToString)
        Next
    End Sub

    ''' <summary>The codes BaseLANVEVIK prints for the purpose of the transit.</summary>
    Public Sub cargarUso(ByVal combo As ComboBox)
        llenar(combo, "Engorde" & Space(60) & "E", "Reproducción" & Space(60) & "R", "Beneficio" & Space(60) & "B", "Exhibición" & Space(60) & "F", "Comercio" & Space(60) & "O", "Consumo" & Space(60) & "C", "Otros" & Space(60) & "X")
    End Sub

    ''' <summary>The codes BaseLANVEVIK prints for the means of transport.</summary>
    Public Sub cargarTipoTrans(ByVal combo As ComboBox)
        llenar(combo, "Arreo/Tren" & Space(60) & "R", "Camión" & Space(60) & "C", "Camioneta" & Space(60) & "A", "Motonave" & Space(60) & "M", "Furgón" & Space(60) & "F", "Avión" & Space(60) & "V", "Otro" & Space(60) & "O")
    End Sub

    ''' <summary>Index 0 is an animal certificate (ending in A), index 1 a product one (P).</summary>
    Public Sub cargarTipoLANVEVIK(ByVal combo As ComboBox)
        llenar(combo, "Animal" & Space(60) & "A", "Producto" & Space(60) & "P")
    End Sub

    ''' <summary>
    ''' Department, province and district belong to 4028, the home country, and are printed
    ''' only for it; for any other country they are emptied and locked.
    ''' </summary>
    Public Function nacional(ByVal pais As ComboBox, ByVal ParamArray lugar() As ComboBox) As Boolean
        Dim esNacional As Boolean = codigo(pais, 4) = "4028"
        For Each combo In lugar
            If Not esNacional Then combo.SelectedIndex = -1
            combo.Enabled = esNacional
        Next
        Return esNacional
    End Function

    ''' <summary>The code at the end of the chosen item, or "" when nothing is chosen.</summary>
    Public Function codigo(ByVal combo As ComboBox, ByVal largo As Integer) As String
        Dim texto As String = combo.Text.Trim
        If texto.Length < largo Then Return ""
        Return texto.Substring(texto.Length - largo, largo)
    End Function

    ''' <summary>Chooses the item that ends with the stored code; none for an empty code.</summary>
    Public Sub seleccionar(ByVal combo As ComboBox, ByVal valor As Object)
        Dim buscado As String = valor.ToString.Trim
        combo.SelectedIndex = -1
        If buscado = "" Then Exit Sub
        For i As Integer = 0 To combo.Items.Count - 1
            If combo.Items(i).ToString.EndsWith(buscado) Then
                combo.SelectedIndex = i
                Exit Sub
            End If
        Next
    End Sub

End Module

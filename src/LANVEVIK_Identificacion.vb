''' <summary>
''' The animals of an animal certificate, kept in DEFENSA_TRANSITO_ANIMAL as BaseLANVEVIK.imprimir
''' reads them: an individual animal has its identification and no lot, a lot has a quantity.
''' </summary>
Public Class LANVEVIK_Identificacion

    ''' <summary>
    ''' Never assigned in this form; cargar shows it, and with TextBoxCodSede.Text it keys every
    ''' query and statement here on DEFENSA_TRANSITO_ANIMAL.
    ''' </summary>
    Public lanvevik As String
    ''' <summary>
    ''' The grid's working copy of the animals, all as text; its columns follow the order of the
    ''' SELECT in cargarTabla and the INSERT in MenuItem1, so positions 0 to 10 mean the same in all
    ''' three.
    ''' </summary>
    Public tablaAnimal As New DataTable("tablaAnimal", "tablaAnimal")
    Dim coneccionPDA As String = Login.PDAConeccion
    ''' <summary>The row that "Guardar" overwrites, or -1 while adding.</summary>
    Dim nRow As Integer = -1

    Private Sub LANVEVIK_Identificacion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For Each columna In {"Especie", "Raza", "Sexo", "Cant.", "Edad", "Ident.", "Lote", "País", "Dpto", "Prov", "Dist"}
            tablaAnimal.Columns.Add(columna)
        Next
        DataGrid1.DataSource = tablaAnimal
        ' Load is raised once for the form, so each list gets one set of handlers; attaching them
        ' in cargar would add another set on every call.
        encadenar(ComboBoxDpto, ComboBoxProv, ComboBoxDist, ComboBoxPais)
    End Sub

    ''' <summary>The header and the lists; the breeds follow the chosen species.</summary>
    Public Sub cargar()
        ' The sede item is read as a three-character code, one separator, then the description:
        ' "012 X" gives "012" and "X".
        TextBoxCodSede.Text = Login.ComboBoxSede.Text.Substring(0, 3)
        TextBoxSedeDesc.Text = Login.ComboBoxSede.Text.Substring(4).Trim
        TextBoxNLanvevik.Text = lanvevik
        llenar(ComboBoxEspecie, consultar(coneccionPDA, "SELECT NOMB_ESPE_ANI, ESPE_ANIM_ANI FROM ESPECIES_ANIMALES ORDER BY NOMB_ESPE_ANI"))
        vaciar(ComboBoxRaza)
        llenar(ComboBoxSexo, "Hembra" & Space(60) & "H", "Macho" & Space(60) & "M")
        cargarPaises(ComboBoxPais)
        cargarDepartamentos(ComboBoxDpto)
        ' No country is chosen yet, so codigo gives "" and the place lists start cleared and
        ' locked.
        nacional(ComboBoxPais, ComboBoxDpto, ComboBoxProv, ComboBoxDist)
        TabControl1.SelectedIndex = 0
    End Sub

    ''' <summary>The certificate's stored animals, in their order, into the grid.</summary>
    Public Sub cargarTabla()
        tablaAnimal.Clear()
        ' @p0 is the sede code and @p1 the certificate number; NSECUENCIAL gives back the order
        ' MenuItem1 saved.
        For Each fila As DataRow In consultar(coneccionPDA, "SELECT ESPE_ANIM_ANI, RAZA_ANIM_RAZ, SEXO, NCANTIDAD, EDAD, IDENTIFICACION_INDIVIDUAL, NUMERO_LOTE, CODIGO_PAIS_ORIGEN, CODI_DEPA_ORI, CODI_PROV_ORI, CODI_DIST_ORI FROM DEFENSA_TRANSITO_ANIMAL WHERE CODI_SEDE_SED = @p0 AND NUME_LANVEVIK_TRA = @p1 ORDER BY NSECUENCIAL", TextBoxCodSede.Text, lanvevik).Rows
            tablaAnimal.Rows.Add(fila.ItemArray)
        Next
    End Sub

    Private Sub ComboBoxEspecie_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEspecie.SelectedIndexChanged
        ' Also runs when ButtonAgregar clears the species: the code is then "" and llenar first
        ' empties the breed list and its text, so ButtonAgregar need not reset ComboBoxRaza.
        llenar(ComboBoxRaza, consultar(coneccionPDA, "SELECT NOMB_RAZA_RAZ, RAZA_ANIM_RAZ FROM RAZAS_ANIMALES WHERE ESPE_ANIM_ANI = @p0 ORDER BY NOMB_RAZA_RAZ", codigo(ComboBoxEspecie, 2)))
    End Sub

    ''' <summary>
    ''' Adds the animal, or overwrites the row being edited, once every field it needs is there;
    ''' otherwise every missing field is shown at once.
    ''' </summary>
    Private Sub ButtonAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAgregar.Click
        Dim lote As String = TextBoxLote.Text.Trim
        Dim vErrores As String = ""
        If ComboBoxEspecie.Text.Length = 0 Then vErrores = vErrores & "* Seleccione la Especie." & Chr(13) & Chr(10)
        If ComboBoxRaza.Text.Length = 0 Then vErrores = vErrores & "* Seleccione la Raza." & Chr(13) & Chr(10)
        If ComboBoxSexo.Text.Length = 0 Then vErrores = vErrores & "* Seleccione el Sexo." & Chr(13) & Chr(10)
        ' When both are given, the lot wins and the identification is dropped when the row is
        ' built.
        If lote = "" And TextBoxIdentificacion.Text.Trim = "" Then vErrores = vErrores & "* Ingrese la Identificación del animal o el Número de Lote." & Chr(13) & Chr(10)
        If lote <> "" And Val(TextBoxCantidad.Text) <= 0 Then vErrores = vErrores & "* Ingrese la Cantidad del Lote." & Chr(13) & Chr(10)
        If ComboBoxPais.Text.Length = 0 Then
            vErrores = vErrores & "* Seleccione el País de Origen." & Chr(13) & Chr(10)
        ElseIf ComboBoxDpto.Enabled And ComboBoxDist.Text.Length = 0 Then
            vErrores = vErrores & "* Seleccione Departamento, Provincia y Distrito de Origen." & Chr(13) & Chr(10)
        End If
        If vErrores.Length > 0 Then
            MessageBox.Show(vErrores)
            Exit Sub
        End If

        ' An individual animal gets quantity "1" and no lot; a lot gets its quantity through Val
        ' ("05" becomes "5") and no identification; outside 4028 the place codes come out "".
        Dim fila() As Object = {codigo(ComboBoxEspecie, 2), codigo(ComboBoxRaza, 4), codigo(ComboBoxSexo, 1), If(lote = "", "1", Val(TextBoxCantidad.Text).ToString), TextBoxEdad.Text.Trim,
                                If(lote = "", TextBoxIdentificacion.Text.Trim, ""), lote, codigo(ComboBoxPais, 4), codigo(ComboBoxDpto, 2), codigo(ComboBoxProv, 2), codigo(ComboBoxDist, 2)}
        If nRow >= 0 Then
            tablaAnimal.Rows(nRow).ItemArray = fila
        Else
            tablaAnimal.Rows.Add(fila)
        End If
        nRow = -1
        ButtonAgregar.Text = "Agregar"
        ' Clearing the country makes nacional clear and lock the place lists again.
        ComboBoxEspecie.SelectedIndex = -1
        ComboBoxSexo.SelectedIndex = -1
        ComboBoxPais.SelectedIndex = -1
        TextBoxEdad.Text = ""
        TextBoxIdentificacion.Text = ""
        TextBoxLote.Text = ""
        TextBoxCantidad.Text = ""
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        If DataGrid1.CurrentRowIndex < 0 Then Exit Sub
        nRow = DataGrid1.CurrentRowIndex
        Dim fila As DataRow = tablaAnimal.Rows(nRow)
        ' Order matters: species first so its handler loads the breeds, country before place so
        ' nacional unlocks it, and each department and province before the list it refills.
        seleccionar(ComboBoxEspecie, fila(0))
        seleccionar(ComboBoxRaza, fila(1))
        seleccionar(ComboBoxSexo, fila(2))
        TextBoxCantidad.Text = fila(3).ToString
        TextBoxEdad.Text = fila(4).ToString
        TextBoxIdentificacion.Text = fila(5).ToString
        TextBoxLote.Text = fila(6).ToString
        seleccionar(ComboBoxPais, fila(7))
        seleccionar(ComboBoxDpto, fila(8))
        seleccionar(ComboBoxProv, fila(9))
        seleccionar(ComboBoxDist, fila(10))
        ButtonAgregar.Text = "Guardar"
        TabControl1.SelectedIndex = 0
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        If DataGrid1.CurrentRowIndex >= 0 Then
            ' Rows here come from Rows.Add and are never accepted, so Delete removes the row
            ' outright rather than leaving it marked deleted for the save loop.
            tablaAnimal.Rows(DataGrid1.CurrentRowIndex).Delete()
        End If
    End Sub

    ''' <summary>Replaces the certificate's stored animals with the grid's, numbered from 1.</summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Try
            ' The stored animals are replaced rather than matched: all are deleted, then each grid
            ' row is inserted with NSECUENCIAL i + 1, so three rows become 1, 2 and 3.
            ejecutar(coneccionPDA, "DELETE FROM DEFENSA_TRANSITO_ANIMAL WHERE CODI_SEDE_SED = @p0 AND NUME_LANVEVIK_TRA = @p1", TextBoxCodSede.Text, lanvevik)
            For i As Integer = 0 To tablaAnimal.Rows.Count - 1
                Dim fila As DataRow = tablaAnimal.Rows(i)
                ' The quantity goes back to a number through Val, since the grid holds text.
                ejecutar(coneccionPDA, "INSERT INTO DEFENSA_TRANSITO_ANIMAL (CODI_SEDE_SED, NUME_LANVEVIK_TRA, NSECUENCIAL, ESPE_ANIM_ANI, RAZA_ANIM_RAZ, SEXO, NCANTIDAD, EDAD, IDENTIFICACION_INDIVIDUAL, NUMERO_LOTE, CODIGO_PAIS_ORIGEN, CODI_DEPA_ORI, CODI_PROV_ORI, CODI_DIST_ORI, PDA) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12, @p13, @p14)",
                         TextBoxCodSede.Text, lanvevik, i + 1, fila(0), fila(1), fila(2), Val(fila(3).ToString), fila(4), fila(5), fila(6), fila(7), fila(8), fila(9), fila(10), "1")
            Next
            ' Reached only when every statement succeeded; on an exception its text is shown and
            ' the form stays open with its grid.
            salir()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        salir()
    End Sub

    Private Sub salir()
        ' Drops the grid and the edit state so the next certificate starts empty, then shows the
        ' reloaded list.
        tablaAnimal.Clear()
        nRow = -1
        ButtonAgregar.Text = "Agregar"
        BaseLANVEVIK.Show()
        BaseLANVEVIK.cargar()
        Me.Hide()
    End Sub

End Class

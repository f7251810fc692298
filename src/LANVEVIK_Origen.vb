''' <summary>
''' Where the products of a product certificate come from: CODIGO_PAIS_PROCEDENCIA and, for 4028,
''' the home country, the department, province and district that BaseLANVEVIK prints instead.
''' </summary>
Public Class LANVEVIK_Origen

    ''' <summary>
    ''' Never assigned here; with TextBoxCodSede.Text it picks the DEFENSA_TRANSITO row that is read
    ''' and updated.
    ''' </summary>
    Public lanvevik As String
    Dim coneccionPDA As String = Login.PDAConeccion

    Private Sub LANVEVIK_Origen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load is raised once, so the country, department and province handlers are attached once.
        encadenar(ComboBoxDpto, ComboBoxProv, ComboBoxDist, ComboBoxPais)
    End Sub

    ''' <summary>The header and the lists, for a certificate with no origin yet.</summary>
    Public Sub cargar()
        TextBoxCodSede.Text = Login.ComboBoxSede.Text.Substring(0, 3)
        TextBoxSedeDesc.Text = Login.ComboBoxSede.Text.Substring(4).Trim
        TextBoxNLanvevik.Text = lanvevik
        cargarPaises(ComboBoxPais)
        cargarDepartamentos(ComboBoxDpto)
        ' With no country chosen yet, the place lists start cleared and locked.
        nacional(ComboBoxPais, ComboBoxDpto, ComboBoxProv, ComboBoxDist)
    End Sub

    ''' <summary>Shows the stored origin.</summary>
    Public Sub editar()
        ' Needs cargar to have run, for the sede code and the filled lists, and a stored
        ' certificate, else Rows(0) throws; the country is chosen first so nacional unlocks the
        ' place before the department is chosen.
        Dim fila As DataRow = consultar(coneccionPDA, "SELECT CODIGO_PAIS_PROCEDENCIA, CODI_DEPA_INI, CODI_PROV_INI, CODI_DIST_INI FROM DEFENSA_TRANSITO WHERE CODI_SEDE_SED = @p0 AND NUME_LANVEVIK_TRA = @p1", TextBoxCodSede.Text, lanvevik).Rows(0)
        seleccionar(ComboBoxPais, fila(0))
        seleccionar(ComboBoxDpto, fila(1))
        seleccionar(ComboBoxProv, fila(2))
        seleccionar(ComboBoxDist, fila(3))
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If ComboBoxPais.Text.Length = 0 Then
            MessageBox.Show("* Seleccione el País de Origen.")
        ElseIf ComboBoxDpto.Enabled And ComboBoxDist.Text.Length = 0 Then
            MessageBox.Show("* Seleccione Departamento, Provincia y Distrito de Origen.")
        Else
            Try
                ' Outside 4028 the place lists are empty, so their codes are stored as "".
                ejecutar(coneccionPDA, "UPDATE DEFENSA_TRANSITO SET CODIGO_PAIS_PROCEDENCIA = @p0, CODI_DEPA_INI = @p1, CODI_PROV_INI = @p2, CODI_DIST_INI = @p3 WHERE CODI_SEDE_SED = @p4 AND NUME_LANVEVIK_TRA = @p5",
                         codigo(ComboBoxPais, 4), codigo(ComboBoxDpto, 2), codigo(ComboBoxProv, 2), codigo(ComboBoxDist, 2), TextBoxCodSede.Text, lanvevik)
                salir()
            Catch ex As Exception
                MessageBox.Show(ex.ToString)
            End Try
        End If
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        salir()
    End Sub

    Private Sub salir()
        ' Reloads the list so it reflects the saved origin.
        BaseLANVEVIK.Show()
        BaseLANVEVIK.cargar()
        Me.Hide()
    End Sub

End Class

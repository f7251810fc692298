''' <summary>
''' Form for entering a producer record into a device database: it fills linked department, province
''' and district lists, checks either natural-person or legal-entity fields, and inserts one row
''' into productores_padron. Load fills the department combo, each department change reloads
''' provinces, each province change reloads districts, and the save handler looks up the district's
''' sede before inserting. One adapter, command and DataSet serve every query, so each Fill replaces
''' what the previous one left, and the insert depends on the sede query being the last Fill before
''' it. The radio buttons swap overlapping panels and enable or disable the location fields. The
''' menu handlers hide the form instead of closing it, so the fields and arrays persist across
''' showings.
''' </summary>
Public Class EditarProductor

    ''' <summary>
    ''' Its SelectCommand is the shared command field, wired in Load, so later handlers change only
    ''' CommandText and Parameters before calling Fill.
    ''' </summary>
    Private adapter As New SqlServerCe.SqlCeDataAdapter
    Private connection As New SqlServerCe.SqlCeConnection
    Private command As New SqlServerCe.SqlCeCommand
    ''' <summary>
    ''' Reused by every query; Tables.Clear before each Fill keeps Tables(0) equal to the result of
    ''' the most recent query.
    ''' </summary>
    Private dtset As New DataSet
    ''' <summary>
    ''' Shared loop counter for the three loops that fill the lists.
    ''' </summary>
    Private i As Integer
    ''' <summary>
    ''' Department codes kept parallel to ComboBoxDepartamento items: the item at index n shows the
    ''' name and depV(n) holds its code. ReDim to the row count gives one slot more than there are
    ''' items, and that last slot stays Nothing.
    ''' </summary>
    Private depV() As String
    ''' <summary>
    ''' Province codes, parallel to ComboBoxProvincia items in the same way.
    ''' </summary>
    Private proV() As String
    ''' <summary>
    ''' District codes, parallel to ComboBoxDistrito items in the same way.
    ''' </summary>
    Private disV() As String
    Private eBool As Boolean = True

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub TextBoxFecha_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxFecha.KeyPress

        ' Accepts digits and control keys such as backspace; any other key is swallowed with a
        ' beep.
        If Char.IsDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
            Beep()
        End If

    End Sub
    Private Sub TextBoxApaterno_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        ' Accepts letters, control keys and separators such as space, so names of several words
        ' can be typed; anything else is rejected with a beep.
        If Char.IsLetter(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        Else

            e.Handled = True
            Beep()
        End If
    End Sub
    Private Sub TextBoxAmaterno_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        ' Same letter, control and separator filter as the paternal surname box.
        If Char.IsLetter(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        Else

            e.Handled = True
            Beep()
        End If


    End Sub
    Private Sub TextBoxNombres_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        ' Same letter, control and separator filter as the surname boxes.
        If Char.IsLetter(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        Else

            e.Handled = True
            Beep()
        End If

    End Sub
    Private Sub EditarProductor_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Runs each time the form becomes active, so a department preselected through eDep and
        ' LabelDep.Tag is applied again when a hidden form is shown. Setting eDep to "F" makes it
        ' apply once. Selecting the item starts the province cascade, and any exception raised
        ' along the way is discarded.
        Try
            If eDep.Text = "T" Then
                ComboBoxDepartamento.SelectedItem = LabelDep.Tag
                eDep.Text = "F"
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub EditarProductor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' PanelPn and PanelPj get the same bounds, so they overlap and only one is visible at a
        ' time, starting with the natural-person panel.
        Me.PanelPn.Width = 222
        Me.PanelPn.Height = 104
        Me.PanelPn.Top = 54
        Me.PanelPn.Left = 9
        Me.PanelPn.Visible = True


        Me.PanelPj.Width = 222
        Me.PanelPj.Height = 104
        Me.PanelPj.Top = 54
        Me.PanelPj.Left = 9
        Me.PanelPj.Visible = False

        ' The legal-representative and company-name panels also share bounds inside the
        ' legal-entity panel; the company-name panel starts visible.
        Me.PanelRlegal.Top = 31
        Me.PanelRlegal.Left = 1
        Me.PanelRlegal.Width = 222
        Me.PanelRlegal.Height = 62
        Me.PanelRlegal.Visible = False

        Me.PanelRsocial.Top = 31
        Me.PanelRsocial.Left = 1
        Me.PanelRsocial.Width = 222
        Me.PanelRsocial.Height = 62
        Me.PanelRsocial.Visible = True

        ' 78 is the collapsed height; TabControl1_SelectedIndexChanged switches to 103 for the
        ' second tab.
        Me.TabControl1.Height = 78

        'longitudes
        Me.TextBoxDni.MaxLength = 8
        Me.TextBoxApaterno.MaxLength = 50
        Me.TextBoxAmaterno.MaxLength = 50
        Me.TextBoxNombres.MaxLength = 50
        Me.TextBoxDomicilio.MaxLength = 100
        Me.TextBoxTelefono.MaxLength = 20
        Me.TextBoxCorreo.MaxLength = 100
        '--------------------------------------------



        'cargar cbox

        connection.ConnectionString = Login.PDAConeccion2
        ' Wiring the command into the adapter once lets every later handler reuse adapter.Fill
        ' with only a new query text.
        command.Connection = connection
        adapter.SelectCommand = command


        command.CommandText = "SELECT * FROM TDEPARTAMENTOS "
        ' Clearing first keeps Tables(0) as this result rather than a leftover table.
        dtset.Tables.Clear()
        adapter.Fill(dtset)

        ReDim depV(dtset.Tables(0).Rows.Count)

        ComboBoxDepartamento.Items.Clear()
        ' By position in SELECT *, column 1 is the displayed name and column 0 is the code.
        For i = 0 To dtset.Tables(0).Rows.Count - 1
            ComboBoxDepartamento.Items.Add(dtset.Tables(0).Rows(i).Item(1))
            depV(i) = dtset.Tables(0).Rows(i).Item(0)
        Next

        ' A preselected department is applied only after the list exists; selecting it fires the
        ' province cascade.
        If eDep.Text = "T" Then
            ComboBoxDepartamento.SelectedItem = LabelDep.Tag
            eDep.Text = "F"
        End If

        '----------------------------------------------------
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Try
            ' Clearing the selection makes the next showing start blank. It raises
            ' SelectedIndexChanged, whose lookup of depV at -1 throws, and the Try absorbs that.
            ComboBoxDepartamento.SelectedIndex = -1
        Catch ex As Exception

        End Try
        ' Hidden, not closed, so the instance and its arrays remain for reuse.
        Me.Hide()

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Dim Param As SqlServerCe.SqlCeParameter

        '-----solicitando sede
        If ComboBoxDepartamento.SelectedIndex >= 0 AndAlso ComboBoxProvincia.SelectedIndex >= 0 AndAlso ComboBoxDistrito.SelectedIndex >= 0 Then
            ' Runs only when all three levels are chosen and looks up the district's sede. This
            ' Fill leaves the sede row in dtset.Tables(0), which the insert below reads as
            ' @Param1.
            command.Parameters.Clear()
            command.CommandText = "SELECT CODI_SEDE_SED FROM TDISTRITOS WHERE CODI_DEPA_DPT=@dep AND CODI_PROV_TPR=@pro AND CODI_DIST_TDI=@dis"
            command.Parameters.AddWithValue("@dep", depV(ComboBoxDepartamento.SelectedIndex))
            command.Parameters.AddWithValue("@pro", proV(ComboBoxProvincia.SelectedIndex))
            command.Parameters.AddWithValue("@dis", disV(ComboBoxDistrito.SelectedIndex))
            dtset.Tables.Clear()
            adapter.Fill(dtset)
        End If

        '--------------------------validacion valores---------------------------
        Dim mensaje = ""
        Dim comando2 As New SqlServerCe.SqlCeCommand
        ' Errors build up in mensaje, one line each, so the user sees every problem at once; any
        ' text at all blocks the save.
        If RadioButtonPn.Checked Then
            ' The DNI is optional: empty passes, otherwise it needs exactly 8 characters. For
            ' example, a 7-digit entry adds the message, while 12345678 passes.
            If TextBoxDni.Text.Length <> 8 AndAlso TextBoxDni.Text.Length > 0 Then
                mensaje = mensaje + "* El DNI debe tener 8 digitos." + vbCrLf
            End If
            If TextBoxApaterno.Text.Length = 0 Then
                mensaje = mensaje + "* El Campo Apellido Paterno esta vacío." + vbCrLf
            End If
            If TextBoxAmaterno.Text.Length = 0 Then
                mensaje = mensaje + "* El Campo Apellido Materno esta vacío." + vbCrLf
            End If
            If TextBoxNombres.Text.Length = 0 Then
                mensaje = mensaje + "* El Campo Nombres esta vacío." + vbCrLf
            End If
            If TextBoxDomicilio.Text.Length = 0 Then
                mensaje = mensaje + "* El Campo Domicilio esta vacío." + vbCrLf
            End If
        Else

            ' For legal entities the RUC is required and must be exactly 11 characters, so an
            ' empty box also fails.
            If TextBoxRuc.Text.Length <> 11 Then
                mensaje = mensaje + "* El RUC debe tener 11 digitos." + vbCrLf
            End If
            If TextBoxAprl.Text.Length = 0 Then
                mensaje = mensaje + "* El Campo Apellido Paterno (Rep. Legal) esta vacío." + vbCrLf
            End If
            If TextBoxAmrl.Text.Length = 0 Then
                mensaje = mensaje + "* El Campo Apellido Materno (Rep. Legal) esta vacío." + vbCrLf
            End If
            If TextBoxNnrl.Text.Length = 0 Then
                mensaje = mensaje + "* El Campo Nombres (Rep. Legal) esta vacío." + vbCrLf
            End If
            If TextBoxRsocial.Text.Length = 0 Then
                mensaje = mensaje + "* El Campo Razón Social esta vacío." + vbCrLf
            End If

        End If

        ' Checks the displayed text for both person types, even when the location combos are
        ' disabled for a legal representative.
        If ComboBoxDepartamento.Text = "" Or ComboBoxProvincia.Text = "" Or ComboBoxDistrito.Text = "" Then
            mensaje = mensaje + "* Seleccione Departamento, Provincia y Distrito." + vbCrLf
        End If
        '----------------------------------------------minimenu
        If mensaje.Length > 0 Then
            MessageBox.Show(mensaje)
        Else
            connection.ConnectionString = Login.PDAConeccion2
            comando2.Connection = connection
            ' The insert runs only when the form caption is exactly "Nuevo Productor."; with any
            ' other caption, a form that passes the checks is hidden without writing.
            If Me.Text = "Nuevo Productor." Then
                comando2.CommandText = "insert into productores_padron(CODI_SEDE_SED, CODI_PROD_PRO, TIPO_PERS_PRO, APEL_PATE_PRO, APEL_MATE_PRO, NOMB_PROD_PRO, NUME_DOCU_PRO, RAZO_SOCI_PRO, RUC_PROD_PRO, DIRE_PROD_PRO, TELF_PROD_PRO, EMAIL_PROD_PRO, EMAIL_PROD_ASE, CODI_DEPA_PRO, CODI_PROV_PRO, CODI_DIST_PRO, PDA) values(@Param1, @Param2, @Param3, @Param4, @Param5, @Param6, @Param7, @Param8, @Param9, @Param10, @Param11, @Param12, @Param13, @Param14, @Param15, @Param16, @Param17)"
                ' Parameters are declared with their types before Prepare and given values
                ' afterwards. Their order matches the column list, so @Param7 goes to
                ' NUME_DOCU_PRO and @Param9 to RUC_PROD_PRO.
                Param = New SqlServerCe.SqlCeParameter("@Param1", SqlDbType.NChar)
                comando2.Parameters.Add(Param)
                Param = New SqlServerCe.SqlCeParameter("@Param2", SqlDbType.NChar)
                comando2.Parameters.Add(Param)
                Param = New SqlServerCe.SqlCeParameter("@Param3", SqlDbType.NChar)
                comando2.Parameters.Add(Param)
                Param = New SqlServerCe.SqlCeParameter("@Param4", SqlDbType.NVarChar)
                comando2.Parameters.Add(Param)
                Param = New SqlServerCe.SqlCeParameter("@Param5", SqlDbType.NVarChar)
                comando2.Parameters.Add(Param)
                Param = New SqlServerCe.SqlCeParameter("@Param6", SqlDbType.NVarChar)
                comando2.Parameters.Add(Param)
                Param = New SqlServerCe.SqlCeParameter("@Param7", SqlDbType.NVarChar)
                comando2.Parameters.Add(Param)
                Param = New SqlServerCe.SqlCeParameter("@Param8", SqlDbType.NVarChar)
                comando2.Parameters.Add(Param)
                Param = New SqlServerCe.SqlCeParameter("@Param9", SqlDbType.NChar)
                comando2.Parameters.Add(Param)
                Param = New SqlServerCe.SqlCeParameter("@Param10", SqlDbType.NVarChar)
                comando2.Parameters.Add(Param)
                Param = New SqlServerCe.SqlCeParameter("@Param11", SqlDbType.NVarChar)
                comando2.Parameters.Add(Param)
                Param = New SqlServerCe.SqlCeParameter("@Param12", SqlDbType.NVarChar)
                comando2.Parameters.Add(Param)
                Param = New SqlServerCe.SqlCeParameter("@Param13", SqlDbType.NVarChar)
                comando2.Parameters.Add(Param)
                Param = New SqlServerCe.SqlCeParameter("@Param14", SqlDbType.NChar)
                comando2.Parameters.Add(Param)
                Param = New SqlServerCe.SqlCeParameter("@Param15", SqlDbType.NChar)
                comando2.Parameters.Add(Param)
                Param = New SqlServerCe.SqlCeParameter("@Param16", SqlDbType.NChar)
                comando2.Parameters.Add(Param)
                Param = New SqlServerCe.SqlCeParameter("@Param17", SqlDbType.Int)
                comando2.Parameters.Add(Param)
                connection.Open()
                Try
                    comando2.Prepare()

                    ' Takes row 0, column 0 of the sede query result, trimmed. If that query
                    ' matched no district row, Rows(0) throws, and the Finally still closes the
                    ' connection.
                    comando2.Parameters.Item("@Param1").Value = dtset.Tables(0).Rows(0).Item(0).ToString.Trim
                    comando2.Parameters.Item("@Param2").Value = TextBoxCodigo.Text.ToUpper
                    ' Natural person: type "N", the person's own surnames and names, and the DNI;
                    ' company name and RUC are stored as empty strings.
                    If RadioButtonPn.Checked Then
                        comando2.Parameters.Item("@Param3").Value = "N"
                        comando2.Parameters.Item("@Param4").Value = TextBoxApaterno.Text.ToUpper
                        comando2.Parameters.Item("@Param5").Value = TextBoxAmaterno.Text.ToUpper
                        comando2.Parameters.Item("@Param6").Value = TextBoxNombres.Text.ToUpper
                        comando2.Parameters.Item("@Param7").Value = TextBoxDni.Text
                        comando2.Parameters.Item("@Param8").Value = ""
                        comando2.Parameters.Item("@Param9").Value = ""
                    Else
                        ' Legal entity: type "J", the representative's names fill the same name
                        ' columns, the DNI is empty, and company name and RUC are filled.
                        comando2.Parameters.Item("@Param3").Value = "J"
                        comando2.Parameters.Item("@Param4").Value = TextBoxAprl.Text.ToUpper
                        comando2.Parameters.Item("@Param5").Value = TextBoxAmrl.Text.ToUpper
                        comando2.Parameters.Item("@Param6").Value = TextBoxNnrl.Text.ToUpper
                        comando2.Parameters.Item("@Param7").Value = ""
                        comando2.Parameters.Item("@Param8").Value = TextBoxRsocial.Text.ToUpper
                        comando2.Parameters.Item("@Param9").Value = TextBoxRuc.Text

                    End If

                    ' Names, address and email are stored uppercased; DNI, RUC and phone are
                    ' stored as typed.
                    comando2.Parameters.Item("@Param10").Value = TextBoxDomicilio.Text.ToUpper
                    comando2.Parameters.Item("@Param11").Value = TextBoxTelefono.Text
                    comando2.Parameters.Item("@Param12").Value = TextBoxCorreo.Text.ToUpper
                    ' @Param13 is always empty and @Param17 always 1 for rows created here.
                    comando2.Parameters.Item("@Param13").Value = ""
                    ' Codes come from the parallel arrays at the combo indexes; combo index n maps
                    ' to depV(n), proV(n) and disV(n).
                    comando2.Parameters.Item("@Param14").Value = depV(ComboBoxDepartamento.SelectedIndex)
                    comando2.Parameters.Item("@Param15").Value = proV(ComboBoxProvincia.SelectedIndex)
                    comando2.Parameters.Item("@Param16").Value = disV(ComboBoxDistrito.SelectedIndex)
                    comando2.Parameters.Item("@Param17").Value = 1
                    comando2.ExecuteNonQuery()
                Finally
                    ' Closed also when the insert fails, so the next save can open it again.
                    connection.Close()
                End Try
            End If
            comando2.Dispose()
            ' Closing an already closed connection has no effect, so this line changes nothing
            ' after the Finally above. It also covers the non-insert path, where the connection
            ' was never opened.
            connection.Close()
            Me.Hide()
        End If
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' The second tab (index 1) gets 103 pixels; every other tab uses the 78 set in Load.
        If Me.TabControl1.SelectedIndex = 1 Then
            Me.TabControl1.Height = 103
        Else
            Me.TabControl1.Height = 78
        End If
    End Sub
    Private Sub TextBoxDni_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' DNI box: digits and control keys only, which fits the 8-digit rule in the save check.
        If Char.IsDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
            Beep()
        End If
    End Sub

    Private Sub ComboBoxDepartamento_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxDepartamento.SelectedIndexChanged
        ' Reloads provinces for the chosen department. Both dependent lists are cleared so no
        ' district from the previous department stays selectable.
        command.Parameters.Clear()
        command.CommandText = "SELECT * FROM TPROVINCIAS WHERE CODI_DEPA_DPT=@dep "
        command.Parameters.AddWithValue("@dep", depV(ComboBoxDepartamento.SelectedIndex))
        dtset.Tables.Clear()
        adapter.Fill(dtset)

        ReDim proV(dtset.Tables(0).Rows.Count)

        ComboBoxProvincia.Items.Clear()
        ComboBoxDistrito.Items.Clear()
        For i = 0 To dtset.Tables(0).Rows.Count - 1
            ' Province rows: column 2 is shown, column 1 is the code.
            ComboBoxProvincia.Items.Add(dtset.Tables(0).Rows(i).Item(2))
            proV(i) = dtset.Tables(0).Rows(i).Item(1)
        Next
        ' Applies a preselected province once, which in turn fires the district cascade.
        If ePro.Text = "T" Then
            ComboBoxProvincia.SelectedItem = LabelPro.Tag
            ePro.Text = "F"
        End If
    End Sub

    Private Sub ComboBoxProvincia_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxProvincia.SelectedIndexChanged
        command.Parameters.Clear()
        ' Districts are keyed by both the department and province codes, taken through the
        ' parallel arrays.
        command.CommandText = "SELECT * FROM TDISTRITOS WHERE CODI_DEPA_DPT=@dep AND CODI_PROV_TPR=@pro"
        command.Parameters.AddWithValue("@dep", depV(ComboBoxDepartamento.SelectedIndex))
        command.Parameters.AddWithValue("@pro", proV(ComboBoxProvincia.SelectedIndex))
        dtset.Tables.Clear()
        adapter.Fill(dtset)

        ReDim disV(dtset.Tables(0).Rows.Count)

        ComboBoxDistrito.Items.Clear()
        For i = 0 To dtset.Tables(0).Rows.Count - 1
            ' District rows: column 3 is shown, column 2 is the code.
            ComboBoxDistrito.Items.Add(dtset.Tables(0).Rows(i).Item(3))
            disV(i) = dtset.Tables(0).Rows(i).Item(2)
        Next
        If eDis.Text = "T" Then
            ComboBoxDistrito.SelectedItem = LabelDis.Tag
            eDis.Text = "F"
        End If
    End Sub

    ''' <summary>
    ''' Natural person shows PanelPn and enables all location and contact fields. Legal entity shows
    ''' PanelPj and disables those fields only when the representative option is selected.
    ''' RadioButtonPj_CheckedChanged runs the same logic, so either button of the pair leaves the
    ''' same state.
    ''' </summary>
    Private Sub RadioButtonPn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonPn.CheckedChanged
        If Me.RadioButtonPn.Checked Then
            Me.PanelPn.Visible = True
            Me.PanelPj.Visible = False
            Me.ComboBoxDepartamento.Enabled = True
            Me.ComboBoxProvincia.Enabled = True
            Me.ComboBoxDistrito.Enabled = True
            Me.TextBoxDomicilio.Enabled = True
            Me.TextBoxTelefono.Enabled = True
            Me.TextBoxCorreo.Enabled = True
        Else
            Me.PanelPn.Visible = False
            Me.PanelPj.Visible = True
            If Me.RadioButtonRl.Checked Then
                Me.ComboBoxDepartamento.Enabled = False
                Me.ComboBoxProvincia.Enabled = False
                Me.ComboBoxDistrito.Enabled = False
                Me.TextBoxDomicilio.Enabled = False
                Me.TextBoxTelefono.Enabled = False
                Me.TextBoxCorreo.Enabled = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' The representative option shows PanelRlegal and disables the location and contact fields;
    ''' the company-name option shows PanelRsocial and enables them. Disabled combos keep their
    ''' current selection, which the save path still reads.
    ''' </summary>
    Private Sub RadioButtonRs_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonRs.CheckedChanged
        If Me.RadioButtonRl.Checked Then
            Me.PanelRlegal.Top = 31
            Me.PanelRlegal.Left = 1
            Me.PanelRlegal.Width = 222
            Me.PanelRlegal.Height = 62
            Me.PanelRlegal.Visible = True
            Me.ComboBoxDepartamento.Enabled = False
            Me.ComboBoxProvincia.Enabled = False
            Me.ComboBoxDistrito.Enabled = False
            Me.TextBoxDomicilio.Enabled = False
            Me.TextBoxTelefono.Enabled = False
            Me.TextBoxCorreo.Enabled = False
            Me.PanelRsocial.Visible = False
        Else
            Me.PanelRsocial.Top = 31
            Me.PanelRsocial.Left = 1
            Me.PanelRsocial.Width = 222
            Me.PanelRsocial.Height = 62
            Me.PanelRsocial.Visible = True
            Me.ComboBoxDepartamento.Enabled = True
            Me.ComboBoxProvincia.Enabled = True
            Me.ComboBoxDistrito.Enabled = True
            Me.TextBoxDomicilio.Enabled = True
            Me.TextBoxTelefono.Enabled = True
            Me.TextBoxCorreo.Enabled = True
            Me.PanelRlegal.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same branches as RadioButtonPn_CheckedChanged, so the layout ends up the same whichever
    ''' button of the pair raised the change.
    ''' </summary>
    Private Sub RadioButtonPj_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonPj.CheckedChanged
        If Me.RadioButtonPn.Checked Then
            Me.PanelPn.Visible = True
            Me.PanelPj.Visible = False
            Me.ComboBoxDepartamento.Enabled = True
            Me.ComboBoxProvincia.Enabled = True
            Me.ComboBoxDistrito.Enabled = True
            Me.TextBoxDomicilio.Enabled = True
            Me.TextBoxTelefono.Enabled = True
            Me.TextBoxCorreo.Enabled = True
        Else
            Me.PanelPn.Visible = False
            Me.PanelPj.Visible = True
            If Me.RadioButtonRl.Checked Then
                Me.ComboBoxDepartamento.Enabled = False
                Me.ComboBoxProvincia.Enabled = False
                Me.ComboBoxDistrito.Enabled = False
                Me.TextBoxDomicilio.Enabled = False
                Me.TextBoxTelefono.Enabled = False
                Me.TextBoxCorreo.Enabled = False
            End If
        End If
    End Sub

End Class

' Lists the records of the PUESTO_CONTROL_SUP table from a SQL Server Compact database in a grid
' and opens the Puesto_Control form to create a record or edit the selected one. Load adds the
' three display columns to tablaPCI and binds it to the grid. Each change to the search text calls
' cargar, which styles the grid, queries the table and refills tablaPCI.
Imports System.Data.SqlServerCe

Public Class TransitoGeneral
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The grid is bound to this table. Its name must equal the table style's MappingName, and its
    ''' column names must match the column-style lookups in cargar.
    ''' </summary>
    Public tablaPCI As New DataTable("tablaPCI", "tablaPCI")
    Private adapter As New SqlCeDataAdapter
    Private connection As New SqlCeConnection
    Private command As New SqlCeCommand
    Private dtset As New DataSet
    Private i As Integer
    ''' <summary>
    ''' Copied from Login when the form is created, so later changes on Login are not seen here.
    ''' </summary>
    Dim coneccionPDA As String = Login.PDAConeccion

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        ' cargarDatos runs after Show, and only then are the "yes" radio button and the first type
        ' entry set as defaults.
        My.Forms.Puesto_Control.Show()
        My.Forms.Puesto_Control.cargarDatos()
        My.Forms.Puesto_Control.RadioButtonLANVEVIK_SI.Checked = True
        My.Forms.Puesto_Control.ComboBoxTipoLANVEVIK.SelectedIndex = 0
        Me.Hide()
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        My.Forms.Login.Show()
        Me.Hide()
    End Sub

    Private Sub TransitoGeneral_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            tablaPCI.Columns.Add("Nº Ficha")
            tablaPCI.Columns.Add("Estado")
            tablaPCI.Columns.Add("Fecha")
            DataGrid1.DataSource = tablaPCI
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' CurrentRowIndex is -1 when no row is selected.
        If DataGrid1.CurrentRowIndex = -1 Then

            MessageBox.Show("Selecciones un Registro")

        Else
            My.Forms.Puesto_Control.Show()
            My.Forms.Puesto_Control.Text = "Editar PCI"
            ' Column 0 holds the record number. It must be set before cargarDatos and editarPCI
            ' run.
            My.Forms.Puesto_Control.nficha = tablaPCI.Rows(DataGrid1.CurrentRowIndex).Item(0).ToString.Trim
            My.Forms.Puesto_Control.cargarDatos()
            My.Forms.Puesto_Control.editarPCI()
            Me.Hide()
        End If
    End Sub

    ''' <summary>
    ''' This re-queries the database on every keystroke.
    ''' </summary>
    Private Sub TextBoxBuscar_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxBuscar.TextChanged
        cargar()
    End Sub

    Sub cargar()
        Dim TS As New DataGridTableStyle

        TS.MappingName = "tablaPCI"

        DataGrid1.TableStyles.Clear()
        DataGrid1.TableStyles.Add(TS)
        DataGrid1.TableStyles("tablaPCI").GridColumnStyles.Item("Nº Ficha").Width = 65
        DataGrid1.TableStyles("tablaPCI").GridColumnStyles.Item("Estado").Width = 90
        DataGrid1.TableStyles("tablaPCI").GridColumnStyles.Item("Fecha").Width = 65
        Try
            ' Clearing first stops rows from earlier searches from piling up.
            tablaPCI.Clear()
            connection.ConnectionString = coneccionPDA
            command.Connection = connection
            adapter.SelectCommand = command
            command.CommandText = "SELECT FICHA_ID,FICHA_ESTADO, FECHA_INICIO_EJECUCION  FROM PUESTO_CONTROL_SUP"
            ' "Buscar Por": the records whose number or state starts with the text typed.
            command.Parameters.Clear()
            ' A filter is added only when a search type is chosen and the text is not blank. Index
            ' 0 matches the number as text, so "12" becomes "12%" and matches 12, 120 and 1234.
            If ComboBoxTipoBuscar.SelectedIndex >= 0 AndAlso TextBoxBuscar.Text.Trim <> "" Then
                command.CommandText &= If(ComboBoxTipoBuscar.SelectedIndex = 0, " WHERE CAST(FICHA_ID AS NVARCHAR(10)) LIKE @buscar", " WHERE FICHA_ESTADO LIKE @buscar")
                command.Parameters.AddWithValue("@buscar", TextBoxBuscar.Text.Trim & "%")
            End If
            adapter.SelectCommand = command
            ' Removing old tables makes Fill create a fresh Tables(0) holding only this query's
            ' rows.
            dtset.Tables.Clear()
            adapter.Fill(dtset)
            If dtset.Tables(0).Rows.Count > 0 Then
                For i = 0 To dtset.Tables(0).Rows.Count - 1
                    ' The date is stored as text in the third column.
                    tablaPCI.Rows.Add(New Object() {dtset.Tables(0).Rows(i).Item(0), dtset.Tables(0).Rows(i).Item(1), dtset.Tables(0).Rows(i).Item(2).ToString})
                Next
            Else
                MessageBox.Show("No hay")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Sub
End Class

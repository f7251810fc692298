' Keeps a list of seal numbers for one document in memory, shows it in a grid, and syncs it with
' the DEFENSA_PRECINTO table in the SQL Server CE database. The document is identified by the text
' in Puesto_Control.TextBoxLANVEVIK and by the first three characters of the office chosen on
' Login. cargarDelLANVEVIK appends stored rows to tablaPrecinto, and the add and delete buttons
' change only that in-memory table. eliminar removes the stored rows for the document and office,
' and grabar then inserts every row of the table, so running them in that order replaces the
' stored set.
Imports System.Data.SqlServerCe

Public Class PC_precinto
    ''' <summary>
    ''' The table name matches the MappingName set in cargar, which is what ties the grid style to
    ''' this table.
    ''' </summary>
    Public tablaPrecinto As New DataTable("tablaPrecinto", "tablaPrecinto")
    Dim adapter As New SqlCeDataAdapter
    Dim connection As New SqlCeConnection
    Dim command As New SqlCeCommand
    Dim dtset As New DataSet
    ''' <summary>
    ''' The field i drives the loop in cargarDelLANVEVIK, while grabar declares its own local i.
    ''' </summary>
    Dim i, secu As Integer
    Public lanvevik As String
    ''' <summary>
    ''' Read once, when the form is created.
    ''' </summary>
    Dim coneccionPDA As String = Login.PDAConeccion

    Private Sub ButtonAgregarPre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAgregarPre.Click
        Try
            ' Creamos una nueva fila.
            tablaPrecinto.Rows.Add(New Object() {TextBoxPrecinto.Text})
            TextBoxPrecinto.Text = ""
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub PC_precinto_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Creamos las columnas.
        tablaPrecinto.Columns.Add("Precinto")

        ' Volcamos los datos a la rejilla.
        DataGrid1.DataSource = tablaPrecinto
    End Sub

    Private Sub ButtonEliminarPre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminarPre.Click
        Try
            If DataGrid1.CurrentRowIndex = -1 Then
                MessageBox.Show("Seleccione el Registro que desea eliminar")
            Else
                ' Rows in this table are never accepted, so Delete removes the row outright
                ' instead of marking it, and grabar never reads it.
                tablaPrecinto.Rows(DataGrid1.CurrentRowIndex).Delete()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
    Public Sub eliminar()
        Try
            connection.ConnectionString = coneccionPDA
            command.Connection = connection
            ' Matches the document number and the office, as the load and the insert do.
            command.CommandText = "DELETE FROM DEFENSA_PRECINTO WHERE NUME_LANVEVIK_TRA=@Lanvevik AND CODI_SEDE_SED = @Sede"
            ' The shared command may still hold @Sede and @Lanvevik from cargarDelLANVEVIK.
            command.Parameters.Clear()
            command.Parameters.Add(New SqlCeParameter("@Lanvevik", SqlDbType.NVarChar)).Value = Puesto_Control.TextBoxLANVEVIK.Text.Trim
            ' Substring(0, 3) throws when the office text is shorter than three characters, and
            ' that error goes to the caller.
            command.Parameters.Add(New SqlCeParameter("@Sede", SqlDbType.NVarChar)).Value = Login.ComboBoxSede.Text.Substring(0, 3)
            connection.Open()
            command.ExecuteNonQuery()
            connection.Close()
        Catch ex As Exception
            ' The caller shows the error, and grabar does not run after a failed delete.
            connection.Close()
            Throw
        End Try
    End Sub
    Public Sub grabar()
        Dim cn As New SqlCeConnection
        Try
            cn.ConnectionString = coneccionPDA
            Dim cmm2 As SqlCeCommand = cn.CreateCommand
            cmm2.Parameters.Clear()
            cmm2.CommandText = "INSERT INTO DEFENSA_PRECINTO (CODI_SEDE_SED, NUME_LANVEVIK_TRA, NUME_PREC_TRA, PDA ) values(@Param1, @Param2, @Param3, @Param4 )"
            Dim prm As SqlCeParameter = New SqlCeParameter("@Param1", SqlDbType.NVarChar)
            cmm2.Parameters.Add(prm)
            prm = New SqlCeParameter("@Param2", SqlDbType.NVarChar)
            cmm2.Parameters.Add(prm)
            prm = New SqlCeParameter("@Param3", SqlDbType.NVarChar)
            cmm2.Parameters.Add(prm)
            prm = New SqlCeParameter("@Param4", SqlDbType.NVarChar)
            cmm2.Parameters.Add(prm)


            Dim i As Integer
            cn.Open()

            ' A failing row ends the loop and goes to the caller, and rows already inserted stay.
            For i = 0 To tablaPrecinto.Rows.Count - 1
                cmm2.Prepare()
                cmm2.Parameters("@Param1").Value = Login.ComboBoxSede.Text.Substring(0, 3)
                cmm2.Parameters("@Param2").Value = Puesto_Control.TextBoxLANVEVIK.Text.Trim
                ' Column 0 is the only column, Precinto.
                cmm2.Parameters("@Param3").Value = (tablaPrecinto.Rows(i).Item(0)).ToString.Trim
                cmm2.Parameters("@Param4").Value = "1"
                cmm2.ExecuteNonQuery()

            Next

            cn.Close()
        Catch ex As Exception
            cn.Close()
            Throw
        End Try

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' The form is hidden rather than closed, so tablaPrecinto keeps its rows for the next
        ' visit.
        Puesto_Control.Show()
        Me.Hide()
    End Sub

    Public Sub cargar()
        Try
            Dim mystyle As New DataGridTableStyle()
            mystyle.MappingName = "tablaPrecinto"
            DataGrid1.TableStyles.Clear()
            DataGrid1.TableStyles.Add(mystyle)
            ' The column style is looked up by the column name created in Load.
            DataGrid1.TableStyles("tablaPrecinto").GridColumnStyles("Precinto").Width = 185

            ' The add and delete buttons follow the enabled state of Puesto_Control's MenuItem1.
            If Puesto_Control.MenuItem1.Enabled = False Then
                ButtonAgregarPre.Enabled = False
                ButtonEliminarPre.Enabled = False
            Else
                ButtonAgregarPre.Enabled = True
                ButtonEliminarPre.Enabled = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Sub

    Public Sub cargarDelLANVEVIK()
        Try
            connection.ConnectionString = coneccionPDA
            command.Connection = connection
            adapter.SelectCommand = command

            command.CommandText = "SELECT NUME_PREC_TRA FROM DEFENSA_PRECINTO WHERE CODI_SEDE_SED = @Sede AND NUME_LANVEVIK_TRA = @Lanvevik"
            command.Parameters.Clear()
            command.Parameters.Add(New SqlCeParameter("@Sede", SqlDbType.NVarChar)).Value = Login.ComboBoxSede.Text.Substring(0, 3)
            command.Parameters.Add(New SqlCeParameter("@Lanvevik", SqlDbType.NVarChar)).Value = Puesto_Control.TextBoxLANVEVIK.Text.Trim
            adapter.SelectCommand = command
            ' Clearing the tables makes Fill build a fresh Tables(0) instead of merging with the
            ' previous result.
            dtset.Tables.Clear()
            adapter.Fill(dtset)
            ' Rows are appended to whatever tablaPrecinto already holds, because it is not cleared
            ' here. When nothing is stored, the editing controls are enabled; otherwise they are
            ' left as they are.
            If dtset.Tables(0).Rows.Count > 0 Then
                For i = 0 To dtset.Tables(0).Rows.Count - 1
                    tablaPrecinto.Rows.Add(New Object() {dtset.Tables(0).Rows(i).Item(0)})
                Next
            Else
                ButtonAgregarPre.Enabled = True
                ButtonEliminarPre.Enabled = True
                TextBoxPrecinto.Enabled = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
End Class

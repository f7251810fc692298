''' <summary>
''' The start form: it chooses the sede, holds the two device connection strings and opens every
''' module. Each module comes back here with Login.Show().
''' </summary>
Public Class Login

    Public PDAConeccion As String = "Data Source =""\Archivos de programa\Transito\elladex_transito.sdf""; Password =""<password>"";"
    Public PDAConeccion2 As String = "Data Source =""\Archivos de programa\S_Animal\elladex_pda.sdf""; Password =""<password>"";"

    Private Sub Login_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LabelVersion.Text = My.Application.Info.Version.ToString(2)
        Try
            Dim adapter As New SqlCeDataAdapter
            Dim dtset As New DataSet
            adapter.SelectCommand = New SqlCeCommand With {.Connection = New SqlCeConnection With {.ConnectionString = PDAConeccion}}
            adapter.SelectCommand.CommandText = "SELECT CODI_SEDE_SED, NOMB_SEDE_SED FROM TSEDES ORDER BY CODI_SEDE_SED"
            adapter.Fill(dtset)
            ' Each item is "CCC Name": the other forms cut the code from the first three
            ' characters and the name from the fifth.
            ComboBoxSede.Items.Clear()
            For Each fila As DataRow In dtset.Tables(0).Rows
                ComboBoxSede.Items.Add(fila.Item(0).ToString.Trim & " " & fila.Item(1).ToString.Trim)
            Next
            ComboBoxSede.SelectedIndex = 0
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
        validarPDA()
    End Sub

    ''' <summary>
    ''' Opens the modules only when the device code left by the last download (T_VALIDAR_PDA)
    ''' is this device's ID, written as Transacciones sends it.
    ''' </summary>
    Public Sub validarPDA()
        Dim valido As Boolean = False
        Try
            Dim connection As New SqlCeConnection With {.ConnectionString = PDAConeccion}
            Dim command As SqlCeCommand = connection.CreateCommand
            command.CommandText = "SELECT CODIGO_PDA FROM T_VALIDAR_PDA"
            connection.Open()
            valido = command.ExecuteScalar().ToString.Trim = Device_ID.ID.ObtenerIDDispositivo.Replace("-", "")
            connection.Close()
        Catch ex As Exception
        End Try
        ButtonLANVEVIK.Enabled = valido
        ButtonPuestoControl.Enabled = valido
        ButtonProductores.Enabled = valido
        If Not valido Then
            MessageBox.Show("El dispositivo no esta validado." & Chr(13) & Chr(10) & "Descargue los datos en Transacciones.")
        End If
    End Sub

    Private Sub ButtonLANVEVIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLANVEVIK.Click
        BaseLANVEVIK.Show()
        BaseLANVEVIK.cargar()
        Me.Hide()
    End Sub

    Private Sub ButtonPuestoControl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPuestoControl.Click
        TransitoGeneral.Show()
        TransitoGeneral.cargar()
        Me.Hide()
    End Sub

    Private Sub ButtonTransacciones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTransacciones.Click
        Transacciones.Show()
        Me.Hide()
    End Sub

    ''' <summary>
    ''' EditarProductor inserts only under this caption, and it only hides itself on leaving, so
    ''' Login stays open behind it.
    ''' </summary>
    Private Sub ButtonProductores_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonProductores.Click
        EditarProductor.Text = "Nuevo Productor."
        EditarProductor.Show()
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Me.Close()
    End Sub

End Class

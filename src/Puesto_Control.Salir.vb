' Menu handler that shows and reloads TransitoGeneral, then resets this form's title and data and
' hides it.
Imports System.Data.SqlServerCe
Partial Public Class Puesto_Control
    Inherits System.Windows.Forms.Form

#Region "App Init/Final"

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        TransitoGeneral.Show()
        TransitoGeneral.cargar()
        Me.Text = "Puesto de Control"
        Call limpiar()
        ' Empties PC_precinto's table so its rows don't carry into this form's next use.
        PC_precinto.tablaPrecinto.Clear()
        Me.Hide()
    End Sub

#End Region

End Class

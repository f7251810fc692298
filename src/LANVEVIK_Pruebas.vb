''' <summary>
''' A menu click switches from this window to BaseLANVEVIK.
''' </summary>
Public Class LANVEVIK_Pruebas

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        BaseLANVEVIK.Show()
        ' Hide rather than Close keeps this window's instance in memory.
        Me.Hide()
    End Sub

End Class

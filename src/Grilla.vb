''' <summary>
''' The forms' DataGrid, reporting no current row (-1) on an empty list as the device's grid
''' does; Mono's reports 0, its row for adding, and the forms' "Seleccione un Registro" checks
''' rely on -1.
''' </summary>
Public Class Grilla
    Inherits System.Windows.Forms.DataGrid

    Public Shadows Property CurrentRowIndex() As Integer
        Get
            If ListManager IsNot Nothing AndAlso ListManager.Count = 0 Then Return -1
            Return MyBase.CurrentRowIndex
        End Get
        Set(ByVal value As Integer)
            MyBase.CurrentRowIndex = value
        End Set
    End Property

End Class

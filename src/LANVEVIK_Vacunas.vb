''' <summary>
''' The vaccination screen. Only BaseLANVEVIK.ButtonVacunas_Click names it, and no control raises
''' that handler, so it stays a bare form.
''' </summary>
Public Class LANVEVIK_Vacunas
    Inherits System.Windows.Forms.Form
End Class

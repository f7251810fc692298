<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Login
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer
    Private mainMenu1 As System.Windows.Forms.MainMenu

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.ComboBoxSede = New System.Windows.Forms.ComboBox
        Me.ButtonLANVEVIK = New System.Windows.Forms.Button
        Me.ButtonPuestoControl = New System.Windows.Forms.Button
        Me.ButtonProductores = New System.Windows.Forms.Button
        Me.ButtonTransacciones = New System.Windows.Forms.Button
        Me.LabelVersion = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.MenuItem1)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "Salir"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.DarkRed
        Me.Label1.Location = New System.Drawing.Point(3, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(234, 24)
        Me.Label1.Text = "LANVEVIK"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(6, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 20)
        Me.Label2.Text = "Sede:"
        '
        'ComboBoxSede
        '
        Me.ComboBoxSede.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxSede.Location = New System.Drawing.Point(48, 46)
        Me.ComboBoxSede.Name = "ComboBoxSede"
        Me.ComboBoxSede.Size = New System.Drawing.Size(185, 19)
        Me.ComboBoxSede.TabIndex = 0
        '
        'ButtonLANVEVIK
        '
        Me.ButtonLANVEVIK.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonLANVEVIK.Location = New System.Drawing.Point(30, 82)
        Me.ButtonLANVEVIK.Name = "ButtonLANVEVIK"
        Me.ButtonLANVEVIK.Size = New System.Drawing.Size(180, 26)
        Me.ButtonLANVEVIK.TabIndex = 1
        Me.ButtonLANVEVIK.Text = "LANVEVIK"
        '
        'ButtonPuestoControl
        '
        Me.ButtonPuestoControl.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonPuestoControl.Location = New System.Drawing.Point(30, 114)
        Me.ButtonPuestoControl.Name = "ButtonPuestoControl"
        Me.ButtonPuestoControl.Size = New System.Drawing.Size(180, 26)
        Me.ButtonPuestoControl.TabIndex = 2
        Me.ButtonPuestoControl.Text = "Puesto de Control"
        '
        'ButtonProductores
        '
        Me.ButtonProductores.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonProductores.Location = New System.Drawing.Point(30, 146)
        Me.ButtonProductores.Name = "ButtonProductores"
        Me.ButtonProductores.Size = New System.Drawing.Size(180, 26)
        Me.ButtonProductores.TabIndex = 3
        Me.ButtonProductores.Text = "Productores"
        '
        'ButtonTransacciones
        '
        Me.ButtonTransacciones.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonTransacciones.Location = New System.Drawing.Point(30, 178)
        Me.ButtonTransacciones.Name = "ButtonTransacciones"
        Me.ButtonTransacciones.Size = New System.Drawing.Size(180, 26)
        Me.ButtonTransacciones.TabIndex = 4
        Me.ButtonTransacciones.Text = "Transacciones"
        '
        'LabelVersion
        '
        Me.LabelVersion.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.LabelVersion.Location = New System.Drawing.Point(180, 240)
        Me.LabelVersion.Name = "LabelVersion"
        Me.LabelVersion.Size = New System.Drawing.Size(55, 16)
        Me.LabelVersion.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Login
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.LabelVersion)
        Me.Controls.Add(Me.ButtonTransacciones)
        Me.Controls.Add(Me.ButtonProductores)
        Me.Controls.Add(Me.ButtonPuestoControl)
        Me.Controls.Add(Me.ButtonLANVEVIK)
        Me.Controls.Add(Me.ComboBoxSede)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Menu = Me.mainMenu1
        Me.Name = "Login"
        Me.Text = "LANVEVIK"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxSede As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonLANVEVIK As System.Windows.Forms.Button
    Friend WithEvents ButtonPuestoControl As System.Windows.Forms.Button
    Friend WithEvents ButtonProductores As System.Windows.Forms.Button
    Friend WithEvents ButtonTransacciones As System.Windows.Forms.Button
    Friend WithEvents LabelVersion As System.Windows.Forms.Label
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LANVEVIK_Origen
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
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBoxCodSede = New System.Windows.Forms.TextBox
        Me.TextBoxSedeDesc = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBoxNLanvevik = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.ComboBoxPais = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.ComboBoxDpto = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.ComboBoxProv = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.ComboBoxDist = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.mainMenu1.MenuItems.Add(Me.MenuItem2)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "Grabar"
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "Salir"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(3, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 20)
        Me.Label1.Text = "Sede:"
        '
        'TextBoxCodSede
        '
        Me.TextBoxCodSede.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxCodSede.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBoxCodSede.ReadOnly = True
        Me.TextBoxCodSede.Location = New System.Drawing.Point(61, 2)
        Me.TextBoxCodSede.Name = "TextBoxCodSede"
        Me.TextBoxCodSede.Size = New System.Drawing.Size(26, 18)
        Me.TextBoxCodSede.TabIndex = 0
        '
        'TextBoxSedeDesc
        '
        Me.TextBoxSedeDesc.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxSedeDesc.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBoxSedeDesc.ReadOnly = True
        Me.TextBoxSedeDesc.Location = New System.Drawing.Point(92, 2)
        Me.TextBoxSedeDesc.Name = "TextBoxSedeDesc"
        Me.TextBoxSedeDesc.Size = New System.Drawing.Size(140, 18)
        Me.TextBoxSedeDesc.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(3, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 20)
        Me.Label2.Text = "Nº LANVEVIK:"
        '
        'TextBoxNLanvevik
        '
        Me.TextBoxNLanvevik.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxNLanvevik.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBoxNLanvevik.ReadOnly = True
        Me.TextBoxNLanvevik.Location = New System.Drawing.Point(86, 24)
        Me.TextBoxNLanvevik.Name = "TextBoxNLanvevik"
        Me.TextBoxNLanvevik.Size = New System.Drawing.Size(80, 18)
        Me.TextBoxNLanvevik.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.ForeColor = System.Drawing.Color.DarkRed
        Me.Label3.Location = New System.Drawing.Point(3, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(229, 20)
        Me.Label3.Text = "Origen de los Productos"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(3, 78)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 20)
        Me.Label4.Text = "País:"
        '
        'ComboBoxPais
        '
        Me.ComboBoxPais.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxPais.Location = New System.Drawing.Point(61, 76)
        Me.ComboBoxPais.Name = "ComboBoxPais"
        Me.ComboBoxPais.Size = New System.Drawing.Size(171, 19)
        Me.ComboBoxPais.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label5.Location = New System.Drawing.Point(3, 102)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 20)
        Me.Label5.Text = "Dpto.:"
        '
        'ComboBoxDpto
        '
        Me.ComboBoxDpto.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxDpto.Location = New System.Drawing.Point(61, 100)
        Me.ComboBoxDpto.Name = "ComboBoxDpto"
        Me.ComboBoxDpto.Size = New System.Drawing.Size(171, 19)
        Me.ComboBoxDpto.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label6.Location = New System.Drawing.Point(3, 126)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 20)
        Me.Label6.Text = "Prov.:"
        '
        'ComboBoxProv
        '
        Me.ComboBoxProv.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxProv.Location = New System.Drawing.Point(61, 124)
        Me.ComboBoxProv.Name = "ComboBoxProv"
        Me.ComboBoxProv.Size = New System.Drawing.Size(171, 19)
        Me.ComboBoxProv.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label7.Location = New System.Drawing.Point(3, 150)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 20)
        Me.Label7.Text = "Dist.:"
        '
        'ComboBoxDist
        '
        Me.ComboBoxDist.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxDist.Location = New System.Drawing.Point(61, 148)
        Me.ComboBoxDist.Name = "ComboBoxDist"
        Me.ComboBoxDist.Size = New System.Drawing.Size(171, 19)
        Me.ComboBoxDist.TabIndex = 6
        '
        'LANVEVIK_Origen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.ComboBoxDist)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ComboBoxProv)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ComboBoxDpto)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ComboBoxPais)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBoxNLanvevik)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBoxSedeDesc)
        Me.Controls.Add(Me.TextBoxCodSede)
        Me.Controls.Add(Me.Label1)
        Me.Menu = Me.mainMenu1
        Me.Name = "LANVEVIK_Origen"
        Me.Text = "LANVEVIK - Origen de Productos"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCodSede As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxSedeDesc As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxNLanvevik As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxPais As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxDpto As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxProv As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxDist As System.Windows.Forms.ComboBox
End Class

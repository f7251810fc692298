<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Insertar_Transportista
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
        Me.mainMenu1 = New System.Windows.Forms.MainMenu()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBoxNumePlac2 = New System.Windows.Forms.TextBox()
        Me.TextBoxNumPlac = New System.Windows.Forms.TextBox()
        Me.TextBoxBrevTra = New System.Windows.Forms.TextBox()
        Me.TextBoxDNITran = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBoxApePat = New System.Windows.Forms.TextBox()
        Me.TextBoxApeMat = New System.Windows.Forms.TextBox()
        Me.TextBoxNombres = New System.Windows.Forms.TextBox()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.mainMenu1.MenuItems.Add(Me.MenuItem2)
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(3, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 17)
        Me.Label2.Text = "Nombres"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(3, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 17)
        Me.Label1.Text = "Apellido Materno"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label5.Location = New System.Drawing.Point(3, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 17)
        Me.Label5.Text = "Apellido Paterno"
        '
        'TextBoxNumePlac2
        '
        Me.TextBoxNumePlac2.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxNumePlac2.Location = New System.Drawing.Point(165, 121)
        Me.TextBoxNumePlac2.Name = "TextBoxNumePlac2"
        Me.TextBoxNumePlac2.Size = New System.Drawing.Size(62, 18)
        Me.TextBoxNumePlac2.TabIndex = 48
        '
        'TextBoxNumPlac
        '
        Me.TextBoxNumPlac.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxNumPlac.Location = New System.Drawing.Point(50, 121)
        Me.TextBoxNumPlac.Name = "TextBoxNumPlac"
        Me.TextBoxNumPlac.Size = New System.Drawing.Size(62, 18)
        Me.TextBoxNumPlac.TabIndex = 47
        '
        'TextBoxBrevTra
        '
        Me.TextBoxBrevTra.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxBrevTra.Location = New System.Drawing.Point(165, 92)
        Me.TextBoxBrevTra.Name = "TextBoxBrevTra"
        Me.TextBoxBrevTra.Size = New System.Drawing.Size(62, 18)
        Me.TextBoxBrevTra.TabIndex = 46
        '
        'TextBoxDNITran
        '
        Me.TextBoxDNITran.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxDNITran.Location = New System.Drawing.Point(50, 92)
        Me.TextBoxDNITran.Name = "TextBoxDNITran"
        Me.TextBoxDNITran.Size = New System.Drawing.Size(62, 18)
        Me.TextBoxDNITran.TabIndex = 45
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(3, 93)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 17)
        Me.Label3.Text = "DNI"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(119, 94)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 17)
        Me.Label4.Text = "Brevete"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label7.Location = New System.Drawing.Point(3, 123)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(43, 17)
        Me.Label7.Text = "Placa 1"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label8.Location = New System.Drawing.Point(119, 122)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(43, 17)
        Me.Label8.Text = "Placa2"
        '
        'TextBoxApePat
        '
        Me.TextBoxApePat.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxApePat.Location = New System.Drawing.Point(101, 15)
        Me.TextBoxApePat.Name = "TextBoxApePat"
        Me.TextBoxApePat.Size = New System.Drawing.Size(126, 18)
        Me.TextBoxApePat.TabIndex = 57
        '
        'TextBoxApeMat
        '
        Me.TextBoxApeMat.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxApeMat.Location = New System.Drawing.Point(101, 38)
        Me.TextBoxApeMat.Name = "TextBoxApeMat"
        Me.TextBoxApeMat.Size = New System.Drawing.Size(126, 18)
        Me.TextBoxApeMat.TabIndex = 58
        '
        'TextBoxNombres
        '
        Me.TextBoxNombres.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxNombres.Location = New System.Drawing.Point(101, 62)
        Me.TextBoxNombres.Name = "TextBoxNombres"
        Me.TextBoxNombres.Size = New System.Drawing.Size(126, 18)
        Me.TextBoxNombres.TabIndex = 59
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "Guardar"
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "Salir"
        '
        'Insertar_Transportista
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.TextBoxNombres)
        Me.Controls.Add(Me.TextBoxApeMat)
        Me.Controls.Add(Me.TextBoxApePat)
        Me.Controls.Add(Me.TextBoxNumePlac2)
        Me.Controls.Add(Me.TextBoxNumPlac)
        Me.Controls.Add(Me.TextBoxBrevTra)
        Me.Controls.Add(Me.TextBoxDNITran)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label4)
        Me.Menu = Me.mainMenu1
        Me.Name = "Insertar_Transportista"
        Me.Text = "Insertar Transportista"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBoxNumePlac2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxNumPlac As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxBrevTra As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxDNITran As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBoxApePat As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxApeMat As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxNombres As System.Windows.Forms.TextBox
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
End Class

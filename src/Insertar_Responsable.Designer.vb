<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Insertar_Responsable
    Inherits System.Windows.Forms.Form

    'Quite espacio para liberar los recursos.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    Private mainMenu1 As System.Windows.Forms.MainMenu
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextBoxNumDocu = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.ComboBoxTipoDocu = New System.Windows.Forms.ComboBox
        Me.ComboBoxTipoResp = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TextBoxRazonSocial = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.mainMenu1.MenuItems.Add(Me.MenuItem2)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "Guardar"
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "Salir"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(3, 89)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 17)
        Me.Label3.Text = "Tipo Documento"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(3, 114)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(86, 17)
        Me.Label4.Text = "Nº Documento"
        '
        'TextBoxNumDocu
        '
        Me.TextBoxNumDocu.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxNumDocu.Location = New System.Drawing.Point(108, 114)
        Me.TextBoxNumDocu.Name = "TextBoxNumDocu"
        Me.TextBoxNumDocu.Size = New System.Drawing.Size(125, 18)
        Me.TextBoxNumDocu.TabIndex = 33
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label6.Location = New System.Drawing.Point(3, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 17)
        Me.Label6.Text = "Tipo Responsable"
        '
        'ComboBoxTipoDocu
        '
        Me.ComboBoxTipoDocu.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxTipoDocu.Location = New System.Drawing.Point(108, 89)
        Me.ComboBoxTipoDocu.Name = "ComboBoxTipoDocu"
        Me.ComboBoxTipoDocu.Size = New System.Drawing.Size(125, 19)
        Me.ComboBoxTipoDocu.TabIndex = 114
        '
        'ComboBoxTipoResp
        '
        Me.ComboBoxTipoResp.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxTipoResp.Location = New System.Drawing.Point(108, 18)
        Me.ComboBoxTipoResp.Name = "ComboBoxTipoResp"
        Me.ComboBoxTipoResp.Size = New System.Drawing.Size(125, 19)
        Me.ComboBoxTipoResp.TabIndex = 113
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label7.Location = New System.Drawing.Point(3, 44)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(230, 17)
        Me.Label7.Text = "Apellidos y Nombres / Razón Social"
        '
        'TextBoxRazonSocial
        '
        Me.TextBoxRazonSocial.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxRazonSocial.Location = New System.Drawing.Point(3, 63)
        Me.TextBoxRazonSocial.MaxLength = 250
        Me.TextBoxRazonSocial.Name = "TextBoxRazonSocial"
        Me.TextBoxRazonSocial.Size = New System.Drawing.Size(230, 18)
        Me.TextBoxRazonSocial.TabIndex = 123
        '
        'Insertar_Responsable
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.TextBoxRazonSocial)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ComboBoxTipoDocu)
        Me.Controls.Add(Me.ComboBoxTipoResp)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TextBoxNumDocu)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Menu = Me.mainMenu1
        Me.Name = "Insertar_Responsable"
        Me.Text = "Insertar Responsable"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBoxNumDocu As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents ComboBoxTipoDocu As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxTipoResp As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBoxRazonSocial As System.Windows.Forms.TextBox
End Class

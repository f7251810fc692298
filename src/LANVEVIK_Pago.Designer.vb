<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LANVEVIK_Pago
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    Private mainMenu1 As System.Windows.Forms.MainMenu

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBoxSedeDes = New System.Windows.Forms.TextBox
        Me.TextBoxCodSede = New System.Windows.Forms.TextBox
        Me.TextBoxNLanvevik = New System.Windows.Forms.TextBox
        Me.TextBoxResp = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker
        Me.TextBoxNdepo = New System.Windows.Forms.TextBox
        Me.TextBoxNreci = New System.Windows.Forms.TextBox
        Me.TextBoxPago = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.ButtonEliminar = New System.Windows.Forms.Button
        Me.ButtonAgregar = New System.Windows.Forms.Button
        Me.DataGrid1 = New Grilla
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
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label1.Location = New System.Drawing.Point(3, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 16)
        Me.Label1.Text = "Sede:"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label2.Location = New System.Drawing.Point(3, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 16)
        Me.Label2.Text = "Nº LANVEVIK:"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label3.Location = New System.Drawing.Point(2, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 16)
        Me.Label3.Text = "Propiet:"
        '
        'TextBoxSedeDes
        '
        Me.TextBoxSedeDes.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBoxSedeDes.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxSedeDes.Location = New System.Drawing.Point(80, 2)
        Me.TextBoxSedeDes.Name = "TextBoxSedeDes"
        Me.TextBoxSedeDes.Size = New System.Drawing.Size(157, 18)
        Me.TextBoxSedeDes.TabIndex = 11
        '
        'TextBoxCodSede
        '
        Me.TextBoxCodSede.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBoxCodSede.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxCodSede.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.TextBoxCodSede.Location = New System.Drawing.Point(56, 2)
        Me.TextBoxCodSede.Name = "TextBoxCodSede"
        Me.TextBoxCodSede.Size = New System.Drawing.Size(21, 18)
        Me.TextBoxCodSede.TabIndex = 10
        '
        'TextBoxNLanvevik
        '
        Me.TextBoxNLanvevik.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TextBoxNLanvevik.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBoxNLanvevik.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxNLanvevik.Location = New System.Drawing.Point(56, 23)
        Me.TextBoxNLanvevik.Name = "TextBoxNLanvevik"
        Me.TextBoxNLanvevik.Size = New System.Drawing.Size(70, 18)
        Me.TextBoxNLanvevik.TabIndex = 12
        '
        'TextBoxResp
        '
        Me.TextBoxResp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TextBoxResp.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBoxResp.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxResp.Location = New System.Drawing.Point(56, 44)
        Me.TextBoxResp.Name = "TextBoxResp"
        Me.TextBoxResp.Size = New System.Drawing.Size(181, 18)
        Me.TextBoxResp.TabIndex = 13
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label4.Location = New System.Drawing.Point(3, 65)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 16)
        Me.Label4.Text = "Fec. Depo:"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label5.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label5.Location = New System.Drawing.Point(138, 65)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 16)
        Me.Label5.Text = "Nº Depo:"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label6.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label6.Location = New System.Drawing.Point(138, 87)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(49, 16)
        Me.Label6.Text = "Nº Reci:"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label7.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label7.Location = New System.Drawing.Point(3, 87)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 16)
        Me.Label7.Text = "Fec. Reci:"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CalendarFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.DateTimePicker1.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker1.Location = New System.Drawing.Point(62, 65)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(70, 19)
        Me.DateTimePicker1.TabIndex = 39
        Me.DateTimePicker1.Value = New Date(2011, 8, 22, 13, 32, 53, 0)
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.CalendarFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.DateTimePicker2.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker2.Location = New System.Drawing.Point(62, 87)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(70, 19)
        Me.DateTimePicker2.TabIndex = 40
        Me.DateTimePicker2.Value = New Date(2011, 8, 22, 13, 32, 53, 0)
        '
        'TextBoxNdepo
        '
        Me.TextBoxNdepo.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxNdepo.Location = New System.Drawing.Point(193, 65)
        Me.TextBoxNdepo.Name = "TextBoxNdepo"
        Me.TextBoxNdepo.Size = New System.Drawing.Size(44, 18)
        Me.TextBoxNdepo.TabIndex = 43
        '
        'TextBoxNreci
        '
        Me.TextBoxNreci.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxNreci.Location = New System.Drawing.Point(193, 87)
        Me.TextBoxNreci.Name = "TextBoxNreci"
        Me.TextBoxNreci.Size = New System.Drawing.Size(44, 18)
        Me.TextBoxNreci.TabIndex = 44
        '
        'TextBoxPago
        '
        Me.TextBoxPago.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxPago.Location = New System.Drawing.Point(62, 108)
        Me.TextBoxPago.Name = "TextBoxPago"
        Me.TextBoxPago.Size = New System.Drawing.Size(44, 18)
        Me.TextBoxPago.TabIndex = 46
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label8.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label8.Location = New System.Drawing.Point(3, 108)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(49, 16)
        Me.Label8.Text = "Pago:"
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonEliminar.Location = New System.Drawing.Point(173, 108)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(64, 18)
        Me.ButtonEliminar.TabIndex = 49
        Me.ButtonEliminar.Text = "Eliminar"
        '
        'ButtonAgregar
        '
        Me.ButtonAgregar.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonAgregar.Location = New System.Drawing.Point(108, 108)
        Me.ButtonAgregar.Name = "ButtonAgregar"
        Me.ButtonAgregar.Size = New System.Drawing.Size(64, 18)
        Me.ButtonAgregar.TabIndex = 48
        Me.ButtonAgregar.Text = "Agregar"
        '
        'DataGrid1
        '
        Me.DataGrid1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DataGrid1.Location = New System.Drawing.Point(2, 132)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.Size = New System.Drawing.Size(234, 133)
        Me.DataGrid1.TabIndex = 50
        '
        'LANVEVIK_Pago
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.DataGrid1)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonAgregar)
        Me.Controls.Add(Me.TextBoxPago)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TextBoxNreci)
        Me.Controls.Add(Me.TextBoxNdepo)
        Me.Controls.Add(Me.DateTimePicker2)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBoxResp)
        Me.Controls.Add(Me.TextBoxNLanvevik)
        Me.Controls.Add(Me.TextBoxSedeDes)
        Me.Controls.Add(Me.TextBoxCodSede)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Menu = Me.mainMenu1
        Me.Name = "LANVEVIK_Pago"
        Me.Text = "LANVEVIK - Sustento de Pago"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBoxSedeDes As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxCodSede As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxNLanvevik As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxResp As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBoxNdepo As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxNreci As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxPago As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents ButtonAgregar As System.Windows.Forms.Button
    Friend WithEvents DataGrid1 As Grilla

End Class

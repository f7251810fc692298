<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class BaseLANVEVIK
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique usando el editor de código.
    Private mainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxTipoBuscar As System.Windows.Forms.ComboBox
    Friend WithEvents TextBoxBuscar As System.Windows.Forms.TextBox
    Friend WithEvents DataGrid1 As Grilla
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonIdentificacion As System.Windows.Forms.Button
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents ButtonAnular As System.Windows.Forms.Button
    Friend WithEvents ButtonOrigenProd As System.Windows.Forms.Button
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents ButtonCopiar As System.Windows.Forms.Button
    Friend WithEvents ButtonPagos As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.mainMenu1 = New System.Windows.Forms.MainMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBoxTipoBuscar = New System.Windows.Forms.ComboBox()
        Me.TextBoxBuscar = New System.Windows.Forms.TextBox()
        Me.DataGrid1 = New Grilla()
        Me.ButtonNuevo = New System.Windows.Forms.Button()
        Me.ButtonIdentificacion = New System.Windows.Forms.Button()
        Me.ButtonEliminar = New System.Windows.Forms.Button()
        Me.ButtonImprimir = New System.Windows.Forms.Button()
        Me.ButtonAnular = New System.Windows.Forms.Button()
        Me.ButtonOrigenProd = New System.Windows.Forms.Button()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.ButtonBuscar = New System.Windows.Forms.Button()
        Me.ButtonCopiar = New System.Windows.Forms.Button()
        Me.ButtonPagos = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'MenuItem1
        '
        Me.mainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.mainMenu1.MenuItems.Add(Me.MenuItem2)
        Me.MenuItem1.Text = "Editar"
        Me.MenuItem2.Text = "Salir"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(3, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 19)
        Me.Label1.Text = "Buscar Por:"
        '
        'ComboBoxTipoBuscar
        '
        Me.ComboBoxTipoBuscar.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxTipoBuscar.Location = New System.Drawing.Point(67, 4)
        Me.ComboBoxTipoBuscar.Name = "ComboBoxTipoBuscar"
        Me.ComboBoxTipoBuscar.Size = New System.Drawing.Size(61, 19)
        Me.ComboBoxTipoBuscar.TabIndex = 1
        '
        'TextBoxBuscar
        '
        Me.TextBoxBuscar.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxBuscar.Location = New System.Drawing.Point(130, 5)
        Me.TextBoxBuscar.Name = "TextBoxBuscar"
        Me.TextBoxBuscar.Size = New System.Drawing.Size(85, 18)
        Me.TextBoxBuscar.TabIndex = 2
        '
        'DataGrid1
        '
        Me.DataGrid1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DataGrid1.Location = New System.Drawing.Point(5, 26)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.Size = New System.Drawing.Size(228, 199)
        Me.DataGrid1.TabIndex = 3
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonNuevo.Location = New System.Drawing.Point(6, 228)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(50, 18)
        Me.ButtonNuevo.TabIndex = 4
        Me.ButtonNuevo.Text = "Nuevo"
        '
        'ButtonIdentificacion
        '
        Me.ButtonIdentificacion.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonIdentificacion.Location = New System.Drawing.Point(6, 247)
        Me.ButtonIdentificacion.Name = "ButtonIdentificacion"
        Me.ButtonIdentificacion.Size = New System.Drawing.Size(69, 18)
        Me.ButtonIdentificacion.TabIndex = 9
        Me.ButtonIdentificacion.Text = "Ident. Ani."
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonEliminar.Location = New System.Drawing.Point(57, 228)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(60, 18)
        Me.ButtonEliminar.TabIndex = 10
        Me.ButtonEliminar.Text = "Eliminar"
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonImprimir.Location = New System.Drawing.Point(169, 228)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(65, 18)
        Me.ButtonImprimir.TabIndex = 11
        Me.ButtonImprimir.Text = "Imprimir"
        '
        'ButtonAnular
        '
        Me.ButtonAnular.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonAnular.Location = New System.Drawing.Point(118, 228)
        Me.ButtonAnular.Name = "ButtonAnular"
        Me.ButtonAnular.Size = New System.Drawing.Size(50, 18)
        Me.ButtonAnular.TabIndex = 14
        Me.ButtonAnular.Text = "Anular"
        '
        'ButtonOrigenProd
        '
        Me.ButtonOrigenProd.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonOrigenProd.Location = New System.Drawing.Point(129, 247)
        Me.ButtonOrigenProd.Name = "ButtonOrigenProd"
        Me.ButtonOrigenProd.Size = New System.Drawing.Size(105, 18)
        Me.ButtonOrigenProd.TabIndex = 16
        Me.ButtonOrigenProd.Text = "Origen Productos"
        '
        'SerialPort1
        '
        Me.SerialPort1.BaudRate = 115200
        Me.SerialPort1.PortName = "COM2"
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonBuscar.Location = New System.Drawing.Point(217, 5)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(16, 18)
        Me.ButtonBuscar.TabIndex = 18
        Me.ButtonBuscar.Text = "..."
        '
        'ButtonCopiar
        '
        Me.ButtonCopiar.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonCopiar.Location = New System.Drawing.Point(77, 247)
        Me.ButtonCopiar.Name = "ButtonCopiar"
        Me.ButtonCopiar.Size = New System.Drawing.Size(50, 18)
        Me.ButtonCopiar.TabIndex = 20
        Me.ButtonCopiar.Text = "Copiar"
        '
        'ButtonPagos
        '
        Me.ButtonPagos.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonPagos.Location = New System.Drawing.Point(6, 266)
        Me.ButtonPagos.Name = "ButtonPagos"
        Me.ButtonPagos.Size = New System.Drawing.Size(69, 18)
        Me.ButtonPagos.TabIndex = 14
        Me.ButtonPagos.Text = "Pagos"
        '
        'BaseLANVEVIK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 288)
        Me.Controls.Add(Me.ButtonPagos)
        Me.Controls.Add(Me.ButtonCopiar)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.ButtonOrigenProd)
        Me.Controls.Add(Me.ButtonAnular)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonIdentificacion)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.DataGrid1)
        Me.Controls.Add(Me.TextBoxBuscar)
        Me.Controls.Add(Me.ComboBoxTipoBuscar)
        Me.Controls.Add(Me.Label1)
        Me.Menu = Me.mainMenu1
        Me.Name = "BaseLANVEVIK"
        Me.Text = "LANVEVIK"
        Me.ResumeLayout(False)

    End Sub

End Class

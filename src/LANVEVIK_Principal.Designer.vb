<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LANVEVIK_Principal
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
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBoxNLanvevik = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBoxCodSede = New System.Windows.Forms.TextBox
        Me.TextBoxSedeDesc = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextBoxDias = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TextBoxLugar = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TextBoxActa = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.ComboBoxTipoLANVEVIK = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.ButtonBuscarResp = New System.Windows.Forms.Button
        Me.TextBoxResponsable = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.ComboBoxTipoResp = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TextBoxDocuResp = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.ButtonBuscarTrans = New System.Windows.Forms.Button
        Me.TextBoxTransportista = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TextBoxTransDNI = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.TextBoxNumLicencia = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TextBoxPlaca1 = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.TextBoxPlaca2 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.ComboBoxTipoTrans = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.TextBoxCDesinf = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.ComboBoxDptoOrigen = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.ComboBoxProvOrigen = New System.Windows.Forms.ComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.ComboBoxDistOrigen = New System.Windows.Forms.ComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.ComboBoxDptoDestino = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.ComboBoxProvDestino = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.ComboBoxDistDestino = New System.Windows.Forms.ComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.ButtonBuscarCBE = New System.Windows.Forms.Button
        Me.TextBoxDireccion = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.ComboBoxUso = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.TextBoxObserv = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.TextBoxBovHem = New System.Windows.Forms.TextBox
        Me.TextBoxBovMac = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.TextBoxEquHem = New System.Windows.Forms.TextBox
        Me.TextBoxEquMac = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.TextBoxOviHem = New System.Windows.Forms.TextBox
        Me.TextBoxOviMac = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.TextBoxCapHem = New System.Windows.Forms.TextBox
        Me.TextBoxCapMac = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.TextBoxPorHem = New System.Windows.Forms.TextBox
        Me.TextBoxPorMac = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.TextBoxCamHem = New System.Windows.Forms.TextBox
        Me.TextBoxCamMac = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.TextBoxAves = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.ComboBoxProd = New System.Windows.Forms.ComboBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.TextBoxCanPro = New System.Windows.Forms.TextBox
        Me.ButtonAgregarProd = New System.Windows.Forms.Button
        Me.ButtonEliminarProd = New System.Windows.Forms.Button
        Me.DataGrid1 = New Grilla
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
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
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(240, 265)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.TextBoxNLanvevik)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.TextBoxCodSede)
        Me.TabPage1.Controls.Add(Me.TextBoxSedeDesc)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.DateTimePicker1)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.TextBoxDias)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.TextBoxLugar)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.TextBoxActa)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.ComboBoxTipoLANVEVIK)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(240, 242)
        Me.TabPage1.Text = "LANVEVIK"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.ButtonBuscarResp)
        Me.TabPage2.Controls.Add(Me.TextBoxResponsable)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.ComboBoxTipoResp)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.TextBoxDocuResp)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.ButtonBuscarTrans)
        Me.TabPage2.Controls.Add(Me.TextBoxTransportista)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.TextBoxTransDNI)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.TextBoxNumLicencia)
        Me.TabPage2.Controls.Add(Me.Label14)
        Me.TabPage2.Controls.Add(Me.TextBoxPlaca1)
        Me.TabPage2.Controls.Add(Me.Label15)
        Me.TabPage2.Controls.Add(Me.TextBoxPlaca2)
        Me.TabPage2.Controls.Add(Me.Label16)
        Me.TabPage2.Controls.Add(Me.ComboBoxTipoTrans)
        Me.TabPage2.Controls.Add(Me.Label17)
        Me.TabPage2.Controls.Add(Me.TextBoxCDesinf)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(240, 242)
        Me.TabPage2.Text = "Resp."
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label18)
        Me.TabPage3.Controls.Add(Me.ComboBoxDptoOrigen)
        Me.TabPage3.Controls.Add(Me.Label19)
        Me.TabPage3.Controls.Add(Me.ComboBoxProvOrigen)
        Me.TabPage3.Controls.Add(Me.Label20)
        Me.TabPage3.Controls.Add(Me.ComboBoxDistOrigen)
        Me.TabPage3.Controls.Add(Me.Label21)
        Me.TabPage3.Controls.Add(Me.ComboBoxDptoDestino)
        Me.TabPage3.Controls.Add(Me.Label22)
        Me.TabPage3.Controls.Add(Me.ComboBoxProvDestino)
        Me.TabPage3.Controls.Add(Me.Label23)
        Me.TabPage3.Controls.Add(Me.ComboBoxDistDestino)
        Me.TabPage3.Controls.Add(Me.Label24)
        Me.TabPage3.Controls.Add(Me.ButtonBuscarCBE)
        Me.TabPage3.Controls.Add(Me.TextBoxDireccion)
        Me.TabPage3.Controls.Add(Me.Label25)
        Me.TabPage3.Controls.Add(Me.ComboBoxUso)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(240, 242)
        Me.TabPage3.Text = "Ubic."
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label26)
        Me.TabPage4.Controls.Add(Me.TextBoxObserv)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(240, 242)
        Me.TabPage4.Text = "Obs."
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Label27)
        Me.TabPage5.Controls.Add(Me.Label28)
        Me.TabPage5.Controls.Add(Me.Label29)
        Me.TabPage5.Controls.Add(Me.TextBoxBovHem)
        Me.TabPage5.Controls.Add(Me.TextBoxBovMac)
        Me.TabPage5.Controls.Add(Me.Label30)
        Me.TabPage5.Controls.Add(Me.TextBoxEquHem)
        Me.TabPage5.Controls.Add(Me.TextBoxEquMac)
        Me.TabPage5.Controls.Add(Me.Label31)
        Me.TabPage5.Controls.Add(Me.TextBoxOviHem)
        Me.TabPage5.Controls.Add(Me.TextBoxOviMac)
        Me.TabPage5.Controls.Add(Me.Label32)
        Me.TabPage5.Controls.Add(Me.TextBoxCapHem)
        Me.TabPage5.Controls.Add(Me.TextBoxCapMac)
        Me.TabPage5.Controls.Add(Me.Label33)
        Me.TabPage5.Controls.Add(Me.TextBoxPorHem)
        Me.TabPage5.Controls.Add(Me.TextBoxPorMac)
        Me.TabPage5.Controls.Add(Me.Label34)
        Me.TabPage5.Controls.Add(Me.TextBoxCamHem)
        Me.TabPage5.Controls.Add(Me.TextBoxCamMac)
        Me.TabPage5.Controls.Add(Me.Label35)
        Me.TabPage5.Controls.Add(Me.TextBoxAves)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(240, 242)
        Me.TabPage5.Text = "Animal"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Label36)
        Me.TabPage6.Controls.Add(Me.ComboBoxProd)
        Me.TabPage6.Controls.Add(Me.Label37)
        Me.TabPage6.Controls.Add(Me.TextBoxCanPro)
        Me.TabPage6.Controls.Add(Me.ButtonAgregarProd)
        Me.TabPage6.Controls.Add(Me.ButtonEliminarProd)
        Me.TabPage6.Controls.Add(Me.DataGrid1)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(240, 242)
        Me.TabPage6.Text = "Producto"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(3, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 20)
        Me.Label1.Text = "Nº LANVEVIK:"
        '
        'TextBoxNLanvevik
        '
        Me.TextBoxNLanvevik.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxNLanvevik.BackColor = System.Drawing.SystemColors.MenuText
        Me.TextBoxNLanvevik.ForeColor = System.Drawing.Color.Gold
        Me.TextBoxNLanvevik.ReadOnly = True
        Me.TextBoxNLanvevik.Location = New System.Drawing.Point(86, 6)
        Me.TextBoxNLanvevik.Name = "TextBoxNLanvevik"
        Me.TextBoxNLanvevik.Size = New System.Drawing.Size(80, 18)
        Me.TextBoxNLanvevik.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(3, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 20)
        Me.Label2.Text = "Sede:"
        '
        'TextBoxCodSede
        '
        Me.TextBoxCodSede.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxCodSede.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBoxCodSede.ReadOnly = True
        Me.TextBoxCodSede.Location = New System.Drawing.Point(61, 30)
        Me.TextBoxCodSede.Name = "TextBoxCodSede"
        Me.TextBoxCodSede.Size = New System.Drawing.Size(26, 18)
        Me.TextBoxCodSede.TabIndex = 2
        '
        'TextBoxSedeDesc
        '
        Me.TextBoxSedeDesc.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxSedeDesc.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBoxSedeDesc.ReadOnly = True
        Me.TextBoxSedeDesc.Location = New System.Drawing.Point(92, 30)
        Me.TextBoxSedeDesc.Name = "TextBoxSedeDesc"
        Me.TextBoxSedeDesc.Size = New System.Drawing.Size(140, 18)
        Me.TextBoxSedeDesc.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(3, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 20)
        Me.Label3.Text = "Fecha:"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker1.Location = New System.Drawing.Point(86, 54)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(85, 19)
        Me.DateTimePicker1.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(3, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 20)
        Me.Label4.Text = "Días Válidos:"
        '
        'TextBoxDias
        '
        Me.TextBoxDias.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxDias.Location = New System.Drawing.Point(86, 78)
        Me.TextBoxDias.Name = "TextBoxDias"
        Me.TextBoxDias.Size = New System.Drawing.Size(40, 18)
        Me.TextBoxDias.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label5.Location = New System.Drawing.Point(3, 104)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(82, 20)
        Me.Label5.Text = "Lugar Exp.:"
        '
        'TextBoxLugar
        '
        Me.TextBoxLugar.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxLugar.Location = New System.Drawing.Point(86, 102)
        Me.TextBoxLugar.Name = "TextBoxLugar"
        Me.TextBoxLugar.Size = New System.Drawing.Size(146, 18)
        Me.TextBoxLugar.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label6.Location = New System.Drawing.Point(3, 128)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(82, 20)
        Me.Label6.Text = "Nº Acta Insp.:"
        '
        'TextBoxActa
        '
        Me.TextBoxActa.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxActa.Location = New System.Drawing.Point(86, 126)
        Me.TextBoxActa.Name = "TextBoxActa"
        Me.TextBoxActa.Size = New System.Drawing.Size(146, 18)
        Me.TextBoxActa.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label7.Location = New System.Drawing.Point(3, 152)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(82, 20)
        Me.Label7.Text = "Tipo LANVEVIK:"
        '
        'ComboBoxTipoLANVEVIK
        '
        Me.ComboBoxTipoLANVEVIK.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxTipoLANVEVIK.Location = New System.Drawing.Point(86, 150)
        Me.ComboBoxTipoLANVEVIK.Name = "ComboBoxTipoLANVEVIK"
        Me.ComboBoxTipoLANVEVIK.Size = New System.Drawing.Size(120, 19)
        Me.ComboBoxTipoLANVEVIK.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label8.ForeColor = System.Drawing.Color.DarkRed
        Me.Label8.Location = New System.Drawing.Point(3, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 20)
        Me.Label8.Text = "Responsable"
        '
        'ButtonBuscarResp
        '
        Me.ButtonBuscarResp.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonBuscarResp.Location = New System.Drawing.Point(170, 4)
        Me.ButtonBuscarResp.Name = "ButtonBuscarResp"
        Me.ButtonBuscarResp.Size = New System.Drawing.Size(62, 18)
        Me.ButtonBuscarResp.TabIndex = 9
        Me.ButtonBuscarResp.Text = "Buscar"
        '
        'TextBoxResponsable
        '
        Me.TextBoxResponsable.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxResponsable.Location = New System.Drawing.Point(3, 26)
        Me.TextBoxResponsable.Name = "TextBoxResponsable"
        Me.TextBoxResponsable.Size = New System.Drawing.Size(229, 18)
        Me.TextBoxResponsable.TabIndex = 10
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label9.Location = New System.Drawing.Point(3, 50)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(55, 20)
        Me.Label9.Text = "Tipo:"
        '
        'ComboBoxTipoResp
        '
        Me.ComboBoxTipoResp.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxTipoResp.Location = New System.Drawing.Point(61, 48)
        Me.ComboBoxTipoResp.Name = "ComboBoxTipoResp"
        Me.ComboBoxTipoResp.Size = New System.Drawing.Size(120, 19)
        Me.ComboBoxTipoResp.TabIndex = 11
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label10.Location = New System.Drawing.Point(3, 74)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(55, 20)
        Me.Label10.Text = "DNI/RUC:"
        '
        'TextBoxDocuResp
        '
        Me.TextBoxDocuResp.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxDocuResp.Location = New System.Drawing.Point(61, 72)
        Me.TextBoxDocuResp.Name = "TextBoxDocuResp"
        Me.TextBoxDocuResp.Size = New System.Drawing.Size(120, 18)
        Me.TextBoxDocuResp.TabIndex = 12
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label11.ForeColor = System.Drawing.Color.DarkRed
        Me.Label11.Location = New System.Drawing.Point(3, 100)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(100, 20)
        Me.Label11.Text = "Transportista"
        '
        'ButtonBuscarTrans
        '
        Me.ButtonBuscarTrans.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonBuscarTrans.Location = New System.Drawing.Point(170, 98)
        Me.ButtonBuscarTrans.Name = "ButtonBuscarTrans"
        Me.ButtonBuscarTrans.Size = New System.Drawing.Size(62, 18)
        Me.ButtonBuscarTrans.TabIndex = 13
        Me.ButtonBuscarTrans.Text = "Buscar"
        '
        'TextBoxTransportista
        '
        Me.TextBoxTransportista.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxTransportista.Location = New System.Drawing.Point(3, 120)
        Me.TextBoxTransportista.Name = "TextBoxTransportista"
        Me.TextBoxTransportista.Size = New System.Drawing.Size(229, 18)
        Me.TextBoxTransportista.TabIndex = 14
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label12.Location = New System.Drawing.Point(3, 144)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(35, 20)
        Me.Label12.Text = "DNI:"
        '
        'TextBoxTransDNI
        '
        Me.TextBoxTransDNI.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxTransDNI.Location = New System.Drawing.Point(40, 142)
        Me.TextBoxTransDNI.Name = "TextBoxTransDNI"
        Me.TextBoxTransDNI.Size = New System.Drawing.Size(75, 18)
        Me.TextBoxTransDNI.TabIndex = 15
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label13.Location = New System.Drawing.Point(120, 144)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(30, 20)
        Me.Label13.Text = "Lic.:"
        '
        'TextBoxNumLicencia
        '
        Me.TextBoxNumLicencia.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxNumLicencia.Location = New System.Drawing.Point(152, 142)
        Me.TextBoxNumLicencia.Name = "TextBoxNumLicencia"
        Me.TextBoxNumLicencia.Size = New System.Drawing.Size(80, 18)
        Me.TextBoxNumLicencia.TabIndex = 16
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label14.Location = New System.Drawing.Point(3, 168)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(35, 20)
        Me.Label14.Text = "Placa:"
        '
        'TextBoxPlaca1
        '
        Me.TextBoxPlaca1.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxPlaca1.Location = New System.Drawing.Point(40, 166)
        Me.TextBoxPlaca1.Name = "TextBoxPlaca1"
        Me.TextBoxPlaca1.Size = New System.Drawing.Size(75, 18)
        Me.TextBoxPlaca1.TabIndex = 17
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label15.Location = New System.Drawing.Point(120, 168)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(48, 20)
        Me.Label15.Text = "Carreta:"
        '
        'TextBoxPlaca2
        '
        Me.TextBoxPlaca2.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxPlaca2.Location = New System.Drawing.Point(170, 166)
        Me.TextBoxPlaca2.Name = "TextBoxPlaca2"
        Me.TextBoxPlaca2.Size = New System.Drawing.Size(62, 18)
        Me.TextBoxPlaca2.TabIndex = 18
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label16.Location = New System.Drawing.Point(3, 192)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(55, 20)
        Me.Label16.Text = "Transp:"
        '
        'ComboBoxTipoTrans
        '
        Me.ComboBoxTipoTrans.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxTipoTrans.Location = New System.Drawing.Point(61, 190)
        Me.ComboBoxTipoTrans.Name = "ComboBoxTipoTrans"
        Me.ComboBoxTipoTrans.Size = New System.Drawing.Size(120, 19)
        Me.ComboBoxTipoTrans.TabIndex = 19
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label17.Location = New System.Drawing.Point(3, 216)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(82, 20)
        Me.Label17.Text = "Cert. Desinf.:"
        '
        'TextBoxCDesinf
        '
        Me.TextBoxCDesinf.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxCDesinf.Location = New System.Drawing.Point(86, 214)
        Me.TextBoxCDesinf.Name = "TextBoxCDesinf"
        Me.TextBoxCDesinf.Size = New System.Drawing.Size(146, 18)
        Me.TextBoxCDesinf.TabIndex = 20
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label18.Location = New System.Drawing.Point(3, 6)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(82, 20)
        Me.Label18.Text = "Dpto. Origen:"
        '
        'ComboBoxDptoOrigen
        '
        Me.ComboBoxDptoOrigen.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxDptoOrigen.Location = New System.Drawing.Point(86, 4)
        Me.ComboBoxDptoOrigen.Name = "ComboBoxDptoOrigen"
        Me.ComboBoxDptoOrigen.Size = New System.Drawing.Size(146, 19)
        Me.ComboBoxDptoOrigen.TabIndex = 21
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label19.Location = New System.Drawing.Point(3, 28)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(82, 20)
        Me.Label19.Text = "Prov. Origen:"
        '
        'ComboBoxProvOrigen
        '
        Me.ComboBoxProvOrigen.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxProvOrigen.Location = New System.Drawing.Point(86, 26)
        Me.ComboBoxProvOrigen.Name = "ComboBoxProvOrigen"
        Me.ComboBoxProvOrigen.Size = New System.Drawing.Size(146, 19)
        Me.ComboBoxProvOrigen.TabIndex = 22
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label20.Location = New System.Drawing.Point(3, 50)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(82, 20)
        Me.Label20.Text = "Dist. Origen:"
        '
        'ComboBoxDistOrigen
        '
        Me.ComboBoxDistOrigen.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxDistOrigen.Location = New System.Drawing.Point(86, 48)
        Me.ComboBoxDistOrigen.Name = "ComboBoxDistOrigen"
        Me.ComboBoxDistOrigen.Size = New System.Drawing.Size(146, 19)
        Me.ComboBoxDistOrigen.TabIndex = 23
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label21.Location = New System.Drawing.Point(3, 78)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(82, 20)
        Me.Label21.Text = "Dpto. Destino:"
        '
        'ComboBoxDptoDestino
        '
        Me.ComboBoxDptoDestino.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxDptoDestino.Location = New System.Drawing.Point(86, 76)
        Me.ComboBoxDptoDestino.Name = "ComboBoxDptoDestino"
        Me.ComboBoxDptoDestino.Size = New System.Drawing.Size(146, 19)
        Me.ComboBoxDptoDestino.TabIndex = 24
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label22.Location = New System.Drawing.Point(3, 100)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(82, 20)
        Me.Label22.Text = "Prov. Destino:"
        '
        'ComboBoxProvDestino
        '
        Me.ComboBoxProvDestino.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxProvDestino.Location = New System.Drawing.Point(86, 98)
        Me.ComboBoxProvDestino.Name = "ComboBoxProvDestino"
        Me.ComboBoxProvDestino.Size = New System.Drawing.Size(146, 19)
        Me.ComboBoxProvDestino.TabIndex = 25
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label23.Location = New System.Drawing.Point(3, 122)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(82, 20)
        Me.Label23.Text = "Dist. Destino:"
        '
        'ComboBoxDistDestino
        '
        Me.ComboBoxDistDestino.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxDistDestino.Location = New System.Drawing.Point(86, 120)
        Me.ComboBoxDistDestino.Name = "ComboBoxDistDestino"
        Me.ComboBoxDistDestino.Size = New System.Drawing.Size(146, 19)
        Me.ComboBoxDistDestino.TabIndex = 26
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label24.Location = New System.Drawing.Point(3, 146)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(70, 20)
        Me.Label24.Text = "Dirección:"
        '
        'ButtonBuscarCBE
        '
        Me.ButtonBuscarCBE.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonBuscarCBE.Location = New System.Drawing.Point(140, 144)
        Me.ButtonBuscarCBE.Name = "ButtonBuscarCBE"
        Me.ButtonBuscarCBE.Size = New System.Drawing.Size(92, 18)
        Me.ButtonBuscarCBE.TabIndex = 27
        Me.ButtonBuscarCBE.Text = "C. Beneficio"
        '
        'TextBoxDireccion
        '
        Me.TextBoxDireccion.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxDireccion.Location = New System.Drawing.Point(3, 166)
        Me.TextBoxDireccion.Name = "TextBoxDireccion"
        Me.TextBoxDireccion.Size = New System.Drawing.Size(229, 18)
        Me.TextBoxDireccion.TabIndex = 28
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label25.Location = New System.Drawing.Point(3, 192)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(82, 20)
        Me.Label25.Text = "Uso/Proposito:"
        '
        'ComboBoxUso
        '
        Me.ComboBoxUso.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxUso.Location = New System.Drawing.Point(86, 190)
        Me.ComboBoxUso.Name = "ComboBoxUso"
        Me.ComboBoxUso.Size = New System.Drawing.Size(146, 19)
        Me.ComboBoxUso.TabIndex = 29
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label26.Location = New System.Drawing.Point(3, 6)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(100, 20)
        Me.Label26.Text = "Observaciones"
        '
        'TextBoxObserv
        '
        Me.TextBoxObserv.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxObserv.Multiline = True
        Me.TextBoxObserv.Location = New System.Drawing.Point(3, 26)
        Me.TextBoxObserv.Name = "TextBoxObserv"
        Me.TextBoxObserv.Size = New System.Drawing.Size(229, 120)
        Me.TextBoxObserv.TabIndex = 30
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label27.Location = New System.Drawing.Point(86, 6)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(60, 20)
        Me.Label27.Text = "Hembra"
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label28.Location = New System.Drawing.Point(160, 6)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(60, 20)
        Me.Label28.Text = "Macho"
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label29.Location = New System.Drawing.Point(3, 28)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(80, 20)
        Me.Label29.Text = "Bovinos:"
        '
        'TextBoxBovHem
        '
        Me.TextBoxBovHem.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxBovHem.Location = New System.Drawing.Point(86, 26)
        Me.TextBoxBovHem.Name = "TextBoxBovHem"
        Me.TextBoxBovHem.Size = New System.Drawing.Size(60, 18)
        Me.TextBoxBovHem.TabIndex = 31
        '
        'TextBoxBovMac
        '
        Me.TextBoxBovMac.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxBovMac.Location = New System.Drawing.Point(160, 26)
        Me.TextBoxBovMac.Name = "TextBoxBovMac"
        Me.TextBoxBovMac.Size = New System.Drawing.Size(60, 18)
        Me.TextBoxBovMac.TabIndex = 32
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label30.Location = New System.Drawing.Point(3, 50)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(80, 20)
        Me.Label30.Text = "Equinos:"
        '
        'TextBoxEquHem
        '
        Me.TextBoxEquHem.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxEquHem.Location = New System.Drawing.Point(86, 48)
        Me.TextBoxEquHem.Name = "TextBoxEquHem"
        Me.TextBoxEquHem.Size = New System.Drawing.Size(60, 18)
        Me.TextBoxEquHem.TabIndex = 33
        '
        'TextBoxEquMac
        '
        Me.TextBoxEquMac.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxEquMac.Location = New System.Drawing.Point(160, 48)
        Me.TextBoxEquMac.Name = "TextBoxEquMac"
        Me.TextBoxEquMac.Size = New System.Drawing.Size(60, 18)
        Me.TextBoxEquMac.TabIndex = 34
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label31.Location = New System.Drawing.Point(3, 72)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(80, 20)
        Me.Label31.Text = "Ovinos:"
        '
        'TextBoxOviHem
        '
        Me.TextBoxOviHem.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxOviHem.Location = New System.Drawing.Point(86, 70)
        Me.TextBoxOviHem.Name = "TextBoxOviHem"
        Me.TextBoxOviHem.Size = New System.Drawing.Size(60, 18)
        Me.TextBoxOviHem.TabIndex = 35
        '
        'TextBoxOviMac
        '
        Me.TextBoxOviMac.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxOviMac.Location = New System.Drawing.Point(160, 70)
        Me.TextBoxOviMac.Name = "TextBoxOviMac"
        Me.TextBoxOviMac.Size = New System.Drawing.Size(60, 18)
        Me.TextBoxOviMac.TabIndex = 36
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label32.Location = New System.Drawing.Point(3, 94)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(80, 20)
        Me.Label32.Text = "Caprinos:"
        '
        'TextBoxCapHem
        '
        Me.TextBoxCapHem.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxCapHem.Location = New System.Drawing.Point(86, 92)
        Me.TextBoxCapHem.Name = "TextBoxCapHem"
        Me.TextBoxCapHem.Size = New System.Drawing.Size(60, 18)
        Me.TextBoxCapHem.TabIndex = 37
        '
        'TextBoxCapMac
        '
        Me.TextBoxCapMac.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxCapMac.Location = New System.Drawing.Point(160, 92)
        Me.TextBoxCapMac.Name = "TextBoxCapMac"
        Me.TextBoxCapMac.Size = New System.Drawing.Size(60, 18)
        Me.TextBoxCapMac.TabIndex = 38
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label33.Location = New System.Drawing.Point(3, 116)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(80, 20)
        Me.Label33.Text = "Porcinos:"
        '
        'TextBoxPorHem
        '
        Me.TextBoxPorHem.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxPorHem.Location = New System.Drawing.Point(86, 114)
        Me.TextBoxPorHem.Name = "TextBoxPorHem"
        Me.TextBoxPorHem.Size = New System.Drawing.Size(60, 18)
        Me.TextBoxPorHem.TabIndex = 39
        '
        'TextBoxPorMac
        '
        Me.TextBoxPorMac.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxPorMac.Location = New System.Drawing.Point(160, 114)
        Me.TextBoxPorMac.Name = "TextBoxPorMac"
        Me.TextBoxPorMac.Size = New System.Drawing.Size(60, 18)
        Me.TextBoxPorMac.TabIndex = 40
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label34.Location = New System.Drawing.Point(3, 138)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(80, 20)
        Me.Label34.Text = "Camelidos:"
        '
        'TextBoxCamHem
        '
        Me.TextBoxCamHem.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxCamHem.Location = New System.Drawing.Point(86, 136)
        Me.TextBoxCamHem.Name = "TextBoxCamHem"
        Me.TextBoxCamHem.Size = New System.Drawing.Size(60, 18)
        Me.TextBoxCamHem.TabIndex = 41
        '
        'TextBoxCamMac
        '
        Me.TextBoxCamMac.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxCamMac.Location = New System.Drawing.Point(160, 136)
        Me.TextBoxCamMac.Name = "TextBoxCamMac"
        Me.TextBoxCamMac.Size = New System.Drawing.Size(60, 18)
        Me.TextBoxCamMac.TabIndex = 42
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label35.Location = New System.Drawing.Point(3, 160)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(80, 20)
        Me.Label35.Text = "Aves:"
        '
        'TextBoxAves
        '
        Me.TextBoxAves.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxAves.Location = New System.Drawing.Point(86, 158)
        Me.TextBoxAves.Name = "TextBoxAves"
        Me.TextBoxAves.Size = New System.Drawing.Size(60, 18)
        Me.TextBoxAves.TabIndex = 43
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label36.Location = New System.Drawing.Point(3, 6)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(35, 20)
        Me.Label36.Text = "Prod:"
        '
        'ComboBoxProd
        '
        Me.ComboBoxProd.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxProd.Location = New System.Drawing.Point(40, 4)
        Me.ComboBoxProd.Name = "ComboBoxProd"
        Me.ComboBoxProd.Size = New System.Drawing.Size(192, 19)
        Me.ComboBoxProd.TabIndex = 44
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label37.Location = New System.Drawing.Point(3, 30)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(35, 20)
        Me.Label37.Text = "Cant:"
        '
        'TextBoxCanPro
        '
        Me.TextBoxCanPro.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxCanPro.Location = New System.Drawing.Point(40, 28)
        Me.TextBoxCanPro.Name = "TextBoxCanPro"
        Me.TextBoxCanPro.Size = New System.Drawing.Size(60, 18)
        Me.TextBoxCanPro.TabIndex = 45
        '
        'ButtonAgregarProd
        '
        Me.ButtonAgregarProd.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonAgregarProd.Location = New System.Drawing.Point(110, 28)
        Me.ButtonAgregarProd.Name = "ButtonAgregarProd"
        Me.ButtonAgregarProd.Size = New System.Drawing.Size(60, 18)
        Me.ButtonAgregarProd.TabIndex = 46
        Me.ButtonAgregarProd.Text = "Agregar"
        '
        'ButtonEliminarProd
        '
        Me.ButtonEliminarProd.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonEliminarProd.Location = New System.Drawing.Point(172, 28)
        Me.ButtonEliminarProd.Name = "ButtonEliminarProd"
        Me.ButtonEliminarProd.Size = New System.Drawing.Size(60, 18)
        Me.ButtonEliminarProd.TabIndex = 47
        Me.ButtonEliminarProd.Text = "Eliminar"
        '
        'DataGrid1
        '
        Me.DataGrid1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DataGrid1.Location = New System.Drawing.Point(3, 52)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.Size = New System.Drawing.Size(229, 170)
        Me.DataGrid1.TabIndex = 48
        '
        'LANVEVIK_Principal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.TabControl1)
        Me.Menu = Me.mainMenu1
        Me.Name = "LANVEVIK_Principal"
        Me.Text = "Nuevo LANVEVIK"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxNLanvevik As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCodSede As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxSedeDesc As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBoxDias As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBoxLugar As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBoxActa As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxTipoLANVEVIK As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ButtonBuscarResp As System.Windows.Forms.Button
    Friend WithEvents TextBoxResponsable As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxTipoResp As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBoxDocuResp As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ButtonBuscarTrans As System.Windows.Forms.Button
    Friend WithEvents TextBoxTransportista As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBoxTransDNI As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextBoxNumLicencia As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextBoxPlaca1 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextBoxPlaca2 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxTipoTrans As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCDesinf As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxDptoOrigen As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxProvOrigen As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxDistOrigen As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxDptoDestino As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxProvDestino As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxDistDestino As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents ButtonBuscarCBE As System.Windows.Forms.Button
    Friend WithEvents TextBoxDireccion As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxUso As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TextBoxObserv As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TextBoxBovHem As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxBovMac As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TextBoxEquHem As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxEquMac As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TextBoxOviHem As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxOviMac As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCapHem As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxCapMac As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TextBoxPorHem As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxPorMac As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCamHem As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxCamMac As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents TextBoxAves As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxProd As System.Windows.Forms.ComboBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCanPro As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAgregarProd As System.Windows.Forms.Button
    Friend WithEvents ButtonEliminarProd As System.Windows.Forms.Button
    Friend WithEvents DataGrid1 As Grilla
End Class

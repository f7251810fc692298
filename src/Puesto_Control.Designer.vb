Partial Public Class Puesto_Control
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.ComboBoxTipoLANVEVIK = New System.Windows.Forms.ComboBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.RadioButtonLANVEVIK_No = New System.Windows.Forms.RadioButton
        Me.RadioButtonLANVEVIK_SI = New System.Windows.Forms.RadioButton
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.ButtonRevertir = New System.Windows.Forms.Button
        Me.ButtonCerrar = New System.Windows.Forms.Button
        Me.TextBoxNFicha = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TextBoxDescEspe = New System.Windows.Forms.TextBox
        Me.TextBoxCodEspe = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextBoxPControl = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBoxSedeDesc = New System.Windows.Forms.TextBox
        Me.TextBoxCodSede = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBoxEstado = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.LANVEVIK = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.ComboBoxDistOrigen = New System.Windows.Forms.ComboBox
        Me.LabelLANVEVIKResultado = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.TextBoxCFumiga = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.ComboBoxDistDestino = New System.Windows.Forms.ComboBox
        Me.ComboBoxProvDestino = New System.Windows.Forms.ComboBox
        Me.ComboBoxDptoDestino = New System.Windows.Forms.ComboBox
        Me.ComboBoxUso = New System.Windows.Forms.ComboBox
        Me.ComboBoxProvOrigen = New System.Windows.Forms.ComboBox
        Me.ComboBoxDptoOrigen = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.ButtonBuscarLANVEVIK = New System.Windows.Forms.Button
        Me.TextBoxLANVEVIK = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.codigoProductor = New System.Windows.Forms.Label
        Me.TextBoxPlaca2 = New System.Windows.Forms.TextBox
        Me.TextBoxPlaca1 = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.TextBoxNumLicencia = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.TextBoxTransDNI = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.ComboBoxTipoTrans = New System.Windows.Forms.ComboBox
        Me.TextBoxTransportista = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.TextBoxProductor = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.ButtonPrecinto = New System.Windows.Forms.Button
        Me.TextBoxNumPrecinto = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.RadioButtonPre2 = New System.Windows.Forms.RadioButton
        Me.RadioButtonPre1 = New System.Windows.Forms.RadioButton
        Me.Label14 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.TextBoxObserv = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.ComboBoxMedSanit = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.ComboBoxConclu = New System.Windows.Forms.ComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.TextBoxCamMac = New System.Windows.Forms.TextBox
        Me.TextBoxPorMac = New System.Windows.Forms.TextBox
        Me.TextBoxCapMac = New System.Windows.Forms.TextBox
        Me.TextBoxOviMac = New System.Windows.Forms.TextBox
        Me.TextBoxEquMac = New System.Windows.Forms.TextBox
        Me.TextBoxAves = New System.Windows.Forms.TextBox
        Me.TextBoxCamHem = New System.Windows.Forms.TextBox
        Me.TextBoxPorHem = New System.Windows.Forms.TextBox
        Me.TextBoxCapHem = New System.Windows.Forms.TextBox
        Me.TextBoxOviHem = New System.Windows.Forms.TextBox
        Me.TextBoxEquHem = New System.Windows.Forms.TextBox
        Me.TextBoxBovMac = New System.Windows.Forms.TextBox
        Me.TextBoxBovHem = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.ComboBoxProd = New System.Windows.Forms.ComboBox
        Me.TextBoxCanPro = New System.Windows.Forms.TextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.ButtonEliminarProd = New System.Windows.Forms.Button
        Me.ButtonEditarProd = New System.Windows.Forms.Button
        Me.ButtonAgregarProd = New System.Windows.Forms.Button
        Me.DataGrid1 = New Grilla
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle
        Me.Label52 = New System.Windows.Forms.Label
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
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.None
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(240, 265)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Menu
        Me.TabPage1.Controls.Add(Me.ComboBoxTipoLANVEVIK)
        Me.TabPage1.Controls.Add(Me.Label41)
        Me.TabPage1.Controls.Add(Me.RadioButtonLANVEVIK_No)
        Me.TabPage1.Controls.Add(Me.RadioButtonLANVEVIK_SI)
        Me.TabPage1.Controls.Add(Me.Label36)
        Me.TabPage1.Controls.Add(Me.Label38)
        Me.TabPage1.Controls.Add(Me.ButtonRevertir)
        Me.TabPage1.Controls.Add(Me.ButtonCerrar)
        Me.TabPage1.Controls.Add(Me.TextBoxNFicha)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.TextBoxDescEspe)
        Me.TabPage1.Controls.Add(Me.TextBoxCodEspe)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.TextBoxPControl)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.TextBoxSedeDesc)
        Me.TabPage1.Controls.Add(Me.TextBoxCodSede)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.TextBoxEstado)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.DateTimePicker1)
        Me.TabPage1.Controls.Add(Me.LANVEVIK)
        Me.TabPage1.Location = New System.Drawing.Point(0, 0)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(240, 242)
        Me.TabPage1.Text = "P_Cont."
        '
        'ComboBoxTipoLANVEVIK
        '
        Me.ComboBoxTipoLANVEVIK.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxTipoLANVEVIK.Location = New System.Drawing.Point(87, 220)
        Me.ComboBoxTipoLANVEVIK.Name = "ComboBoxTipoLANVEVIK"
        Me.ComboBoxTipoLANVEVIK.Size = New System.Drawing.Size(97, 19)
        Me.ComboBoxTipoLANVEVIK.TabIndex = 38
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label41.Location = New System.Drawing.Point(3, 220)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(61, 20)
        Me.Label41.Text = "Tipo LANVEVIK:"
        '
        'RadioButtonLANVEVIK_No
        '
        Me.RadioButtonLANVEVIK_No.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.RadioButtonLANVEVIK_No.Location = New System.Drawing.Point(142, 196)
        Me.RadioButtonLANVEVIK_No.Name = "RadioButtonLANVEVIK_No"
        Me.RadioButtonLANVEVIK_No.Size = New System.Drawing.Size(54, 20)
        Me.RadioButtonLANVEVIK_No.TabIndex = 27
        Me.RadioButtonLANVEVIK_No.Text = "No"
        '
        'RadioButtonLANVEVIK_SI
        '
        Me.RadioButtonLANVEVIK_SI.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.RadioButtonLANVEVIK_SI.Location = New System.Drawing.Point(93, 196)
        Me.RadioButtonLANVEVIK_SI.Name = "RadioButtonLANVEVIK_SI"
        Me.RadioButtonLANVEVIK_SI.Size = New System.Drawing.Size(40, 20)
        Me.RadioButtonLANVEVIK_SI.TabIndex = 26
        Me.RadioButtonLANVEVIK_SI.Text = "Si"
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label36.ForeColor = System.Drawing.Color.DarkRed
        Me.Label36.Location = New System.Drawing.Point(3, 198)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(84, 20)
        Me.Label36.Text = "¿Tiene LANVEVIK?"
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label38.ForeColor = System.Drawing.Color.DarkRed
        Me.Label38.Location = New System.Drawing.Point(3, 7)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(143, 20)
        Me.Label38.Text = "Datos Puesto de Control"
        '
        'ButtonRevertir
        '
        Me.ButtonRevertir.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonRevertir.Location = New System.Drawing.Point(149, 169)
        Me.ButtonRevertir.Name = "ButtonRevertir"
        Me.ButtonRevertir.Size = New System.Drawing.Size(83, 18)
        Me.ButtonRevertir.TabIndex = 17
        Me.ButtonRevertir.Text = "ANULAR"
        '
        'ButtonCerrar
        '
        Me.ButtonCerrar.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonCerrar.Location = New System.Drawing.Point(61, 169)
        Me.ButtonCerrar.Name = "ButtonCerrar"
        Me.ButtonCerrar.Size = New System.Drawing.Size(83, 18)
        Me.ButtonCerrar.TabIndex = 16
        Me.ButtonCerrar.Text = "CERRAR"
        '
        'TextBoxNFicha
        '
        Me.TextBoxNFicha.BackColor = System.Drawing.SystemColors.MenuText
        Me.TextBoxNFicha.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxNFicha.ForeColor = System.Drawing.Color.Gold
        Me.TextBoxNFicha.Location = New System.Drawing.Point(61, 33)
        Me.TextBoxNFicha.Name = "TextBoxNFicha"
        Me.TextBoxNFicha.Size = New System.Drawing.Size(45, 18)
        Me.TextBoxNFicha.TabIndex = 15
        Me.TextBoxNFicha.Text = "1004"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label5.Location = New System.Drawing.Point(3, 144)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 20)
        Me.Label5.Text = "Fecha:"
        '
        'TextBoxDescEspe
        '
        Me.TextBoxDescEspe.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBoxDescEspe.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxDescEspe.Location = New System.Drawing.Point(61, 121)
        Me.TextBoxDescEspe.MaxLength = 100
        Me.TextBoxDescEspe.Name = "TextBoxDescEspe"
        Me.TextBoxDescEspe.ReadOnly = True
        Me.TextBoxDescEspe.Size = New System.Drawing.Size(171, 18)
        Me.TextBoxDescEspe.TabIndex = 13
        Me.TextBoxDescEspe.Text = "MARIO TORRES LUNA"
        '
        'TextBoxCodEspe
        '
        Me.TextBoxCodEspe.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBoxCodEspe.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxCodEspe.Location = New System.Drawing.Point(61, 99)
        Me.TextBoxCodEspe.Name = "TextBoxCodEspe"
        Me.TextBoxCodEspe.ReadOnly = True
        Me.TextBoxCodEspe.Size = New System.Drawing.Size(44, 18)
        Me.TextBoxCodEspe.TabIndex = 12
        Me.TextBoxCodEspe.Text = "4499"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(3, 99)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 20)
        Me.Label4.Text = "Espec:"
        '
        'TextBoxPControl
        '
        Me.TextBoxPControl.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBoxPControl.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxPControl.Location = New System.Drawing.Point(61, 77)
        Me.TextBoxPControl.MaxLength = 50
        Me.TextBoxPControl.Name = "TextBoxPControl"
        Me.TextBoxPControl.ReadOnly = True
        Me.TextBoxPControl.Size = New System.Drawing.Size(171, 18)
        Me.TextBoxPControl.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(3, 77)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 20)
        Me.Label3.Text = "P. Cont:"
        '
        'TextBoxSedeDesc
        '
        Me.TextBoxSedeDesc.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBoxSedeDesc.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxSedeDesc.Location = New System.Drawing.Point(92, 55)
        Me.TextBoxSedeDesc.MaxLength = 50
        Me.TextBoxSedeDesc.Name = "TextBoxSedeDesc"
        Me.TextBoxSedeDesc.ReadOnly = True
        Me.TextBoxSedeDesc.Size = New System.Drawing.Size(140, 18)
        Me.TextBoxSedeDesc.TabIndex = 8
        Me.TextBoxSedeDesc.Text = "LIMACALLAO"
        '
        'TextBoxCodSede
        '
        Me.TextBoxCodSede.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBoxCodSede.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxCodSede.Location = New System.Drawing.Point(61, 55)
        Me.TextBoxCodSede.Name = "TextBoxCodSede"
        Me.TextBoxCodSede.ReadOnly = True
        Me.TextBoxCodSede.Size = New System.Drawing.Size(26, 18)
        Me.TextBoxCodSede.TabIndex = 7
        Me.TextBoxCodSede.Text = "024"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(3, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 20)
        Me.Label2.Text = "Sede:"
        '
        'TextBoxEstado
        '
        Me.TextBoxEstado.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBoxEstado.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxEstado.ForeColor = System.Drawing.Color.Black
        Me.TextBoxEstado.Location = New System.Drawing.Point(173, 33)
        Me.TextBoxEstado.MaxLength = 7
        Me.TextBoxEstado.Name = "TextBoxEstado"
        Me.TextBoxEstado.ReadOnly = True
        Me.TextBoxEstado.Size = New System.Drawing.Size(59, 18)
        Me.TextBoxEstado.TabIndex = 5
        Me.TextBoxEstado.Text = "ABIERTO"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(123, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 19)
        Me.Label1.Text = "Estado:"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CalendarFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.DateTimePicker1.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker1.Location = New System.Drawing.Point(61, 144)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(85, 19)
        Me.DateTimePicker1.TabIndex = 2
        Me.DateTimePicker1.Value = New Date(2011, 8, 22, 13, 32, 53, 0)
        '
        'LANVEVIK
        '
        Me.LANVEVIK.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.LANVEVIK.ForeColor = System.Drawing.SystemColors.ActiveBorder
        Me.LANVEVIK.Location = New System.Drawing.Point(3, 31)
        Me.LANVEVIK.Name = "LANVEVIK"
        Me.LANVEVIK.Size = New System.Drawing.Size(61, 20)
        Me.LANVEVIK.Text = "Nº Ficha:"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.ComboBoxDistOrigen)
        Me.TabPage2.Controls.Add(Me.LabelLANVEVIKResultado)
        Me.TabPage2.Controls.Add(Me.Label40)
        Me.TabPage2.Controls.Add(Me.Label39)
        Me.TabPage2.Controls.Add(Me.TextBoxCFumiga)
        Me.TabPage2.Controls.Add(Me.Label37)
        Me.TabPage2.Controls.Add(Me.ComboBoxDistDestino)
        Me.TabPage2.Controls.Add(Me.ComboBoxProvDestino)
        Me.TabPage2.Controls.Add(Me.ComboBoxDptoDestino)
        Me.TabPage2.Controls.Add(Me.ComboBoxUso)
        Me.TabPage2.Controls.Add(Me.ComboBoxProvOrigen)
        Me.TabPage2.Controls.Add(Me.ComboBoxDptoOrigen)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.ButtonBuscarLANVEVIK)
        Me.TabPage2.Controls.Add(Me.TextBoxLANVEVIK)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Location = New System.Drawing.Point(0, 0)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(240, 242)
        Me.TabPage2.Text = "LANVEVIK_1"
        '
        'ComboBoxDistOrigen
        '
        Me.ComboBoxDistOrigen.Enabled = False
        Me.ComboBoxDistOrigen.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxDistOrigen.Location = New System.Drawing.Point(93, 89)
        Me.ComboBoxDistOrigen.Name = "ComboBoxDistOrigen"
        Me.ComboBoxDistOrigen.Size = New System.Drawing.Size(140, 19)
        Me.ComboBoxDistOrigen.TabIndex = 48
        '
        'LabelLANVEVIKResultado
        '
        Me.LabelLANVEVIKResultado.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.LabelLANVEVIKResultado.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.LabelLANVEVIKResultado.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.LabelLANVEVIKResultado.Location = New System.Drawing.Point(204, 7)
        Me.LabelLANVEVIKResultado.Name = "LabelLANVEVIKResultado"
        Me.LabelLANVEVIKResultado.Size = New System.Drawing.Size(29, 19)
        Me.LabelLANVEVIKResultado.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label40.ForeColor = System.Drawing.Color.DarkRed
        Me.Label40.Location = New System.Drawing.Point(5, 136)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(230, 18)
        Me.Label40.Text = "Ubicación Destino"
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label39.ForeColor = System.Drawing.Color.DarkRed
        Me.Label39.Location = New System.Drawing.Point(3, 28)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(230, 16)
        Me.Label39.Text = "Ubicación Procedencia"
        '
        'TextBoxCFumiga
        '
        Me.TextBoxCFumiga.Enabled = False
        Me.TextBoxCFumiga.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxCFumiga.Location = New System.Drawing.Point(93, 220)
        Me.TextBoxCFumiga.Name = "TextBoxCFumiga"
        Me.TextBoxCFumiga.Size = New System.Drawing.Size(79, 18)
        Me.TextBoxCFumiga.TabIndex = 38
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label37.Location = New System.Drawing.Point(5, 220)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(68, 13)
        Me.Label37.Text = "Cert. Fumig:"
        '
        'ComboBoxDistDestino
        '
        Me.ComboBoxDistDestino.Enabled = False
        Me.ComboBoxDistDestino.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxDistDestino.Location = New System.Drawing.Point(93, 199)
        Me.ComboBoxDistDestino.Name = "ComboBoxDistDestino"
        Me.ComboBoxDistDestino.Size = New System.Drawing.Size(140, 19)
        Me.ComboBoxDistDestino.TabIndex = 22
        '
        'ComboBoxProvDestino
        '
        Me.ComboBoxProvDestino.Enabled = False
        Me.ComboBoxProvDestino.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxProvDestino.Location = New System.Drawing.Point(93, 178)
        Me.ComboBoxProvDestino.Name = "ComboBoxProvDestino"
        Me.ComboBoxProvDestino.Size = New System.Drawing.Size(140, 19)
        Me.ComboBoxProvDestino.TabIndex = 21
        '
        'ComboBoxDptoDestino
        '
        Me.ComboBoxDptoDestino.Enabled = False
        Me.ComboBoxDptoDestino.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxDptoDestino.Location = New System.Drawing.Point(93, 157)
        Me.ComboBoxDptoDestino.Name = "ComboBoxDptoDestino"
        Me.ComboBoxDptoDestino.Size = New System.Drawing.Size(140, 19)
        Me.ComboBoxDptoDestino.TabIndex = 20
        '
        'ComboBoxUso
        '
        Me.ComboBoxUso.Enabled = False
        Me.ComboBoxUso.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxUso.Location = New System.Drawing.Point(93, 111)
        Me.ComboBoxUso.Name = "ComboBoxUso"
        Me.ComboBoxUso.Size = New System.Drawing.Size(140, 19)
        Me.ComboBoxUso.TabIndex = 19
        '
        'ComboBoxProvOrigen
        '
        Me.ComboBoxProvOrigen.Enabled = False
        Me.ComboBoxProvOrigen.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxProvOrigen.Location = New System.Drawing.Point(93, 68)
        Me.ComboBoxProvOrigen.Name = "ComboBoxProvOrigen"
        Me.ComboBoxProvOrigen.Size = New System.Drawing.Size(140, 19)
        Me.ComboBoxProvOrigen.TabIndex = 17
        '
        'ComboBoxDptoOrigen
        '
        Me.ComboBoxDptoOrigen.Enabled = False
        Me.ComboBoxDptoOrigen.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxDptoOrigen.Location = New System.Drawing.Point(93, 47)
        Me.ComboBoxDptoOrigen.Name = "ComboBoxDptoOrigen"
        Me.ComboBoxDptoOrigen.Size = New System.Drawing.Size(140, 19)
        Me.ComboBoxDptoOrigen.TabIndex = 16
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label13.Location = New System.Drawing.Point(5, 199)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(90, 20)
        Me.Label13.Text = "Dist. Destino:"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label12.Location = New System.Drawing.Point(5, 178)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(84, 20)
        Me.Label12.Text = "Prov. Destino"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label11.Location = New System.Drawing.Point(5, 157)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(84, 20)
        Me.Label11.Text = "Dpto. Destino:"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label10.Location = New System.Drawing.Point(5, 111)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(90, 20)
        Me.Label10.Text = "Uso/Proposito:"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label9.Location = New System.Drawing.Point(5, 68)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 20)
        Me.Label9.Text = "Prov. Origen:"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label8.Location = New System.Drawing.Point(5, 89)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 20)
        Me.Label8.Text = "Dist. Origen:"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label7.Location = New System.Drawing.Point(5, 47)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 20)
        Me.Label7.Text = "Dpto. Origen:"
        '
        'ButtonBuscarLANVEVIK
        '
        Me.ButtonBuscarLANVEVIK.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonBuscarLANVEVIK.Location = New System.Drawing.Point(145, 7)
        Me.ButtonBuscarLANVEVIK.Name = "ButtonBuscarLANVEVIK"
        Me.ButtonBuscarLANVEVIK.Size = New System.Drawing.Size(50, 19)
        Me.ButtonBuscarLANVEVIK.TabIndex = 2
        Me.ButtonBuscarLANVEVIK.Text = "Buscar"
        '
        'TextBoxLANVEVIK
        '
        Me.TextBoxLANVEVIK.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxLANVEVIK.BackColor = System.Drawing.SystemColors.MenuText
        Me.TextBoxLANVEVIK.Enabled = False
        Me.TextBoxLANVEVIK.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxLANVEVIK.ForeColor = System.Drawing.Color.Gold
        Me.TextBoxLANVEVIK.Location = New System.Drawing.Point(63, 7)
        Me.TextBoxLANVEVIK.MaxLength = 10
        Me.TextBoxLANVEVIK.Name = "TextBoxLANVEVIK"
        Me.TextBoxLANVEVIK.Size = New System.Drawing.Size(76, 19)
        Me.TextBoxLANVEVIK.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label6.Location = New System.Drawing.Point(5, 5)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 20)
        Me.Label6.Text = "Nº LANVEVIK:"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.codigoProductor)
        Me.TabPage3.Controls.Add(Me.TextBoxPlaca2)
        Me.TabPage3.Controls.Add(Me.TextBoxPlaca1)
        Me.TabPage3.Controls.Add(Me.Label22)
        Me.TabPage3.Controls.Add(Me.Label21)
        Me.TabPage3.Controls.Add(Me.TextBoxNumLicencia)
        Me.TabPage3.Controls.Add(Me.Label20)
        Me.TabPage3.Controls.Add(Me.TextBoxTransDNI)
        Me.TabPage3.Controls.Add(Me.Label19)
        Me.TabPage3.Controls.Add(Me.Label18)
        Me.TabPage3.Controls.Add(Me.ComboBoxTipoTrans)
        Me.TabPage3.Controls.Add(Me.TextBoxTransportista)
        Me.TabPage3.Controls.Add(Me.Label17)
        Me.TabPage3.Controls.Add(Me.TextBoxProductor)
        Me.TabPage3.Controls.Add(Me.Label16)
        Me.TabPage3.Controls.Add(Me.ButtonPrecinto)
        Me.TabPage3.Controls.Add(Me.TextBoxNumPrecinto)
        Me.TabPage3.Controls.Add(Me.Label15)
        Me.TabPage3.Controls.Add(Me.RadioButtonPre2)
        Me.TabPage3.Controls.Add(Me.RadioButtonPre1)
        Me.TabPage3.Controls.Add(Me.Label14)
        Me.TabPage3.Location = New System.Drawing.Point(0, 0)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(240, 242)
        Me.TabPage3.Text = "LANVEVIK_2"
        '
        'codigoProductor
        '
        Me.codigoProductor.BackColor = System.Drawing.Color.Blue
        Me.codigoProductor.Location = New System.Drawing.Point(7, 219)
        Me.codigoProductor.Name = "codigoProductor"
        Me.codigoProductor.Size = New System.Drawing.Size(8, 8)
        Me.codigoProductor.Visible = False
        '
        'TextBoxPlaca2
        '
        Me.TextBoxPlaca2.Enabled = False
        Me.TextBoxPlaca2.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxPlaca2.Location = New System.Drawing.Point(182, 162)
        Me.TextBoxPlaca2.Name = "TextBoxPlaca2"
        Me.TextBoxPlaca2.Size = New System.Drawing.Size(52, 18)
        Me.TextBoxPlaca2.TabIndex = 24
        '
        'TextBoxPlaca1
        '
        Me.TextBoxPlaca1.Enabled = False
        Me.TextBoxPlaca1.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxPlaca1.Location = New System.Drawing.Point(68, 162)
        Me.TextBoxPlaca1.Name = "TextBoxPlaca1"
        Me.TextBoxPlaca1.Size = New System.Drawing.Size(52, 18)
        Me.TextBoxPlaca1.TabIndex = 23
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label22.Location = New System.Drawing.Point(128, 162)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(43, 20)
        Me.Label22.Text = "Carreta:"
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label21.Location = New System.Drawing.Point(3, 162)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(43, 20)
        Me.Label21.Text = "Placa:"
        '
        'TextBoxNumLicencia
        '
        Me.TextBoxNumLicencia.Enabled = False
        Me.TextBoxNumLicencia.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxNumLicencia.Location = New System.Drawing.Point(183, 136)
        Me.TextBoxNumLicencia.Name = "TextBoxNumLicencia"
        Me.TextBoxNumLicencia.Size = New System.Drawing.Size(52, 18)
        Me.TextBoxNumLicencia.TabIndex = 16
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label20.Location = New System.Drawing.Point(128, 136)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(43, 20)
        Me.Label20.Text = "Nº Lic.:"
        '
        'TextBoxTransDNI
        '
        Me.TextBoxTransDNI.Enabled = False
        Me.TextBoxTransDNI.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxTransDNI.Location = New System.Drawing.Point(68, 136)
        Me.TextBoxTransDNI.Name = "TextBoxTransDNI"
        Me.TextBoxTransDNI.Size = New System.Drawing.Size(52, 18)
        Me.TextBoxTransDNI.TabIndex = 13
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label19.Location = New System.Drawing.Point(3, 136)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(43, 20)
        Me.Label19.Text = "D.N.I.:"
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label18.Location = New System.Drawing.Point(3, 110)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(51, 20)
        Me.Label18.Text = "Transp:"
        '
        'ComboBoxTipoTrans
        '
        Me.ComboBoxTipoTrans.Enabled = False
        Me.ComboBoxTipoTrans.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxTipoTrans.Location = New System.Drawing.Point(68, 86)
        Me.ComboBoxTipoTrans.Name = "ComboBoxTipoTrans"
        Me.ComboBoxTipoTrans.Size = New System.Drawing.Size(167, 19)
        Me.ComboBoxTipoTrans.TabIndex = 10
        '
        'TextBoxTransportista
        '
        Me.TextBoxTransportista.Enabled = False
        Me.TextBoxTransportista.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxTransportista.Location = New System.Drawing.Point(68, 110)
        Me.TextBoxTransportista.Name = "TextBoxTransportista"
        Me.TextBoxTransportista.Size = New System.Drawing.Size(167, 18)
        Me.TextBoxTransportista.TabIndex = 9
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label17.Location = New System.Drawing.Point(3, 62)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(61, 20)
        Me.Label17.Text = "Propietario"
        '
        'TextBoxProductor
        '
        Me.TextBoxProductor.Enabled = False
        Me.TextBoxProductor.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxProductor.Location = New System.Drawing.Point(68, 62)
        Me.TextBoxProductor.Name = "TextBoxProductor"
        Me.TextBoxProductor.Size = New System.Drawing.Size(167, 18)
        Me.TextBoxProductor.TabIndex = 7
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label16.Location = New System.Drawing.Point(3, 86)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(64, 20)
        Me.Label16.Text = "Med. Trans:"
        '
        'ButtonPrecinto
        '
        Me.ButtonPrecinto.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonPrecinto.Location = New System.Drawing.Point(179, 39)
        Me.ButtonPrecinto.Name = "ButtonPrecinto"
        Me.ButtonPrecinto.Size = New System.Drawing.Size(56, 18)
        Me.ButtonPrecinto.TabIndex = 5
        Me.ButtonPrecinto.Text = "Precinto"
        '
        'TextBoxNumPrecinto
        '
        Me.TextBoxNumPrecinto.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxNumPrecinto.Location = New System.Drawing.Point(68, 39)
        Me.TextBoxNumPrecinto.Name = "TextBoxNumPrecinto"
        Me.TextBoxNumPrecinto.Size = New System.Drawing.Size(107, 18)
        Me.TextBoxNumPrecinto.TabIndex = 4
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label15.Location = New System.Drawing.Point(3, 39)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(64, 20)
        Me.Label15.Text = "Nº Precinto"
        '
        'RadioButtonPre2
        '
        Me.RadioButtonPre2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.RadioButtonPre2.Location = New System.Drawing.Point(188, 13)
        Me.RadioButtonPre2.Name = "RadioButtonPre2"
        Me.RadioButtonPre2.Size = New System.Drawing.Size(42, 20)
        Me.RadioButtonPre2.TabIndex = 2
        Me.RadioButtonPre2.TabStop = False
        Me.RadioButtonPre2.Text = "No"
        '
        'RadioButtonPre1
        '
        Me.RadioButtonPre1.Checked = True
        Me.RadioButtonPre1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.RadioButtonPre1.Location = New System.Drawing.Point(140, 13)
        Me.RadioButtonPre1.Name = "RadioButtonPre1"
        Me.RadioButtonPre1.Size = New System.Drawing.Size(42, 20)
        Me.RadioButtonPre1.TabIndex = 1
        Me.RadioButtonPre1.Text = "Si"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label14.Location = New System.Drawing.Point(3, 17)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(119, 20)
        Me.Label14.Text = "Precinto de Seguridad:"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.TextBoxObserv)
        Me.TabPage4.Controls.Add(Me.Label23)
        Me.TabPage4.Controls.Add(Me.ComboBoxMedSanit)
        Me.TabPage4.Controls.Add(Me.Label25)
        Me.TabPage4.Controls.Add(Me.ComboBoxConclu)
        Me.TabPage4.Controls.Add(Me.Label24)
        Me.TabPage4.Location = New System.Drawing.Point(0, 0)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(232, 239)
        Me.TabPage4.Text = "Concl."
        '
        'TextBoxObserv
        '
        Me.TextBoxObserv.Enabled = False
        Me.TextBoxObserv.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxObserv.Location = New System.Drawing.Point(7, 84)
        Me.TextBoxObserv.Multiline = True
        Me.TextBoxObserv.Name = "TextBoxObserv"
        Me.TextBoxObserv.Size = New System.Drawing.Size(225, 47)
        Me.TextBoxObserv.TabIndex = 27
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label23.Location = New System.Drawing.Point(3, 67)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(77, 20)
        Me.Label23.Text = "Observaciones"
        '
        'ComboBoxMedSanit
        '
        Me.ComboBoxMedSanit.Enabled = False
        Me.ComboBoxMedSanit.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxMedSanit.Location = New System.Drawing.Point(98, 41)
        Me.ComboBoxMedSanit.Name = "ComboBoxMedSanit"
        Me.ComboBoxMedSanit.Size = New System.Drawing.Size(134, 19)
        Me.ComboBoxMedSanit.TabIndex = 4
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label25.Location = New System.Drawing.Point(3, 43)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(89, 20)
        Me.Label25.Text = "Medida Sanitaria:"
        '
        'ComboBoxConclu
        '
        Me.ComboBoxConclu.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxConclu.Location = New System.Drawing.Point(98, 12)
        Me.ComboBoxConclu.Name = "ComboBoxConclu"
        Me.ComboBoxConclu.Size = New System.Drawing.Size(134, 19)
        Me.ComboBoxConclu.TabIndex = 1
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label24.ForeColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label24.Location = New System.Drawing.Point(3, 6)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(81, 29)
        Me.Label24.Text = "Dictamen de la Inspección"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.TextBoxCamMac)
        Me.TabPage5.Controls.Add(Me.TextBoxPorMac)
        Me.TabPage5.Controls.Add(Me.TextBoxCapMac)
        Me.TabPage5.Controls.Add(Me.TextBoxOviMac)
        Me.TabPage5.Controls.Add(Me.TextBoxEquMac)
        Me.TabPage5.Controls.Add(Me.TextBoxAves)
        Me.TabPage5.Controls.Add(Me.TextBoxCamHem)
        Me.TabPage5.Controls.Add(Me.TextBoxPorHem)
        Me.TabPage5.Controls.Add(Me.TextBoxCapHem)
        Me.TabPage5.Controls.Add(Me.TextBoxOviHem)
        Me.TabPage5.Controls.Add(Me.TextBoxEquHem)
        Me.TabPage5.Controls.Add(Me.TextBoxBovMac)
        Me.TabPage5.Controls.Add(Me.TextBoxBovHem)
        Me.TabPage5.Controls.Add(Me.Label35)
        Me.TabPage5.Controls.Add(Me.Label34)
        Me.TabPage5.Controls.Add(Me.Label33)
        Me.TabPage5.Controls.Add(Me.Label32)
        Me.TabPage5.Controls.Add(Me.Label31)
        Me.TabPage5.Controls.Add(Me.Label30)
        Me.TabPage5.Controls.Add(Me.Label29)
        Me.TabPage5.Controls.Add(Me.Label28)
        Me.TabPage5.Controls.Add(Me.Label27)
        Me.TabPage5.Controls.Add(Me.Label26)
        Me.TabPage5.Location = New System.Drawing.Point(0, 0)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(232, 239)
        Me.TabPage5.Text = "Animal"
        '
        'TextBoxCamMac
        '
        Me.TextBoxCamMac.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxCamMac.Location = New System.Drawing.Point(172, 178)
        Me.TextBoxCamMac.Name = "TextBoxCamMac"
        Me.TextBoxCamMac.Size = New System.Drawing.Size(40, 19)
        Me.TextBoxCamMac.TabIndex = 30
        '
        'TextBoxPorMac
        '
        Me.TextBoxPorMac.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxPorMac.Location = New System.Drawing.Point(172, 153)
        Me.TextBoxPorMac.Name = "TextBoxPorMac"
        Me.TextBoxPorMac.Size = New System.Drawing.Size(40, 19)
        Me.TextBoxPorMac.TabIndex = 29
        '
        'TextBoxCapMac
        '
        Me.TextBoxCapMac.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxCapMac.Location = New System.Drawing.Point(172, 128)
        Me.TextBoxCapMac.Name = "TextBoxCapMac"
        Me.TextBoxCapMac.Size = New System.Drawing.Size(40, 19)
        Me.TextBoxCapMac.TabIndex = 28
        '
        'TextBoxOviMac
        '
        Me.TextBoxOviMac.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxOviMac.Location = New System.Drawing.Point(172, 103)
        Me.TextBoxOviMac.Name = "TextBoxOviMac"
        Me.TextBoxOviMac.Size = New System.Drawing.Size(40, 19)
        Me.TextBoxOviMac.TabIndex = 27
        '
        'TextBoxEquMac
        '
        Me.TextBoxEquMac.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxEquMac.Location = New System.Drawing.Point(172, 78)
        Me.TextBoxEquMac.Name = "TextBoxEquMac"
        Me.TextBoxEquMac.Size = New System.Drawing.Size(40, 19)
        Me.TextBoxEquMac.TabIndex = 26
        '
        'TextBoxAves
        '
        Me.TextBoxAves.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxAves.Location = New System.Drawing.Point(98, 203)
        Me.TextBoxAves.Name = "TextBoxAves"
        Me.TextBoxAves.Size = New System.Drawing.Size(40, 19)
        Me.TextBoxAves.TabIndex = 25
        '
        'TextBoxCamHem
        '
        Me.TextBoxCamHem.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxCamHem.Location = New System.Drawing.Point(98, 178)
        Me.TextBoxCamHem.Name = "TextBoxCamHem"
        Me.TextBoxCamHem.Size = New System.Drawing.Size(40, 19)
        Me.TextBoxCamHem.TabIndex = 24
        '
        'TextBoxPorHem
        '
        Me.TextBoxPorHem.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxPorHem.Location = New System.Drawing.Point(98, 153)
        Me.TextBoxPorHem.Name = "TextBoxPorHem"
        Me.TextBoxPorHem.Size = New System.Drawing.Size(40, 19)
        Me.TextBoxPorHem.TabIndex = 23
        '
        'TextBoxCapHem
        '
        Me.TextBoxCapHem.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxCapHem.Location = New System.Drawing.Point(98, 128)
        Me.TextBoxCapHem.Name = "TextBoxCapHem"
        Me.TextBoxCapHem.Size = New System.Drawing.Size(40, 19)
        Me.TextBoxCapHem.TabIndex = 22
        '
        'TextBoxOviHem
        '
        Me.TextBoxOviHem.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxOviHem.Location = New System.Drawing.Point(98, 103)
        Me.TextBoxOviHem.Name = "TextBoxOviHem"
        Me.TextBoxOviHem.Size = New System.Drawing.Size(40, 19)
        Me.TextBoxOviHem.TabIndex = 21
        '
        'TextBoxEquHem
        '
        Me.TextBoxEquHem.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxEquHem.Location = New System.Drawing.Point(98, 78)
        Me.TextBoxEquHem.Name = "TextBoxEquHem"
        Me.TextBoxEquHem.Size = New System.Drawing.Size(40, 19)
        Me.TextBoxEquHem.TabIndex = 20
        '
        'TextBoxBovMac
        '
        Me.TextBoxBovMac.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxBovMac.Location = New System.Drawing.Point(172, 53)
        Me.TextBoxBovMac.Name = "TextBoxBovMac"
        Me.TextBoxBovMac.Size = New System.Drawing.Size(40, 19)
        Me.TextBoxBovMac.TabIndex = 19
        '
        'TextBoxBovHem
        '
        Me.TextBoxBovHem.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxBovHem.Location = New System.Drawing.Point(98, 53)
        Me.TextBoxBovHem.Name = "TextBoxBovHem"
        Me.TextBoxBovHem.Size = New System.Drawing.Size(40, 19)
        Me.TextBoxBovHem.TabIndex = 18
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label35.Location = New System.Drawing.Point(21, 203)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(49, 20)
        Me.Label35.Text = "Aves:"
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label34.Location = New System.Drawing.Point(21, 178)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(60, 20)
        Me.Label34.Text = "Camelidos:"
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label33.Location = New System.Drawing.Point(21, 153)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(49, 20)
        Me.Label33.Text = "Porcinos:"
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label32.Location = New System.Drawing.Point(21, 128)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(60, 20)
        Me.Label32.Text = "Caprinos:"
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label31.Location = New System.Drawing.Point(21, 103)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(49, 20)
        Me.Label31.Text = "Ovinos:"
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label30.Location = New System.Drawing.Point(21, 78)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(49, 20)
        Me.Label30.Text = "Equinos:"
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label29.Location = New System.Drawing.Point(21, 53)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(49, 20)
        Me.Label29.Text = "Bovinos:"
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Underline)
        Me.Label28.Location = New System.Drawing.Point(172, 30)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(49, 20)
        Me.Label28.Text = "Macho"
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Underline)
        Me.Label27.Location = New System.Drawing.Point(95, 30)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(49, 20)
        Me.Label27.Text = "Hembra"
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label26.ForeColor = System.Drawing.Color.DarkRed
        Me.Label26.Location = New System.Drawing.Point(5, 5)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(156, 20)
        Me.Label26.Text = "Población Animal en Pie"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.ComboBoxProd)
        Me.TabPage6.Controls.Add(Me.TextBoxCanPro)
        Me.TabPage6.Controls.Add(Me.Label54)
        Me.TabPage6.Controls.Add(Me.Label53)
        Me.TabPage6.Controls.Add(Me.ButtonEliminarProd)
        Me.TabPage6.Controls.Add(Me.ButtonEditarProd)
        Me.TabPage6.Controls.Add(Me.ButtonAgregarProd)
        Me.TabPage6.Controls.Add(Me.DataGrid1)
        Me.TabPage6.Controls.Add(Me.Label52)
        Me.TabPage6.Location = New System.Drawing.Point(0, 0)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(232, 239)
        Me.TabPage6.Text = "Producto"
        '
        'ComboBoxProd
        '
        Me.ComboBoxProd.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxProd.Location = New System.Drawing.Point(35, 23)
        Me.ComboBoxProd.Name = "ComboBoxProd"
        Me.ComboBoxProd.Size = New System.Drawing.Size(128, 19)
        Me.ComboBoxProd.TabIndex = 76
        '
        'TextBoxCanPro
        '
        Me.TextBoxCanPro.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxCanPro.Location = New System.Drawing.Point(201, 23)
        Me.TextBoxCanPro.Name = "TextBoxCanPro"
        Me.TextBoxCanPro.Size = New System.Drawing.Size(33, 18)
        Me.TextBoxCanPro.TabIndex = 75
        '
        'Label54
        '
        Me.Label54.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label54.Location = New System.Drawing.Point(169, 23)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(35, 18)
        Me.Label54.Text = "Cant:"
        '
        'Label53
        '
        Me.Label53.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label53.Location = New System.Drawing.Point(3, 23)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(34, 18)
        Me.Label53.Text = "Prod:"
        '
        'ButtonEliminarProd
        '
        Me.ButtonEliminarProd.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonEliminarProd.Location = New System.Drawing.Point(163, 51)
        Me.ButtonEliminarProd.Name = "ButtonEliminarProd"
        Me.ButtonEliminarProd.Size = New System.Drawing.Size(72, 19)
        Me.ButtonEliminarProd.TabIndex = 74
        Me.ButtonEliminarProd.Text = "Eliminar"
        '
        'ButtonEditarProd
        '
        Me.ButtonEditarProd.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonEditarProd.Location = New System.Drawing.Point(85, 51)
        Me.ButtonEditarProd.Name = "ButtonEditarProd"
        Me.ButtonEditarProd.Size = New System.Drawing.Size(72, 19)
        Me.ButtonEditarProd.TabIndex = 73
        Me.ButtonEditarProd.Text = "Editar"
        '
        'ButtonAgregarProd
        '
        Me.ButtonAgregarProd.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonAgregarProd.Location = New System.Drawing.Point(5, 51)
        Me.ButtonAgregarProd.Name = "ButtonAgregarProd"
        Me.ButtonAgregarProd.Size = New System.Drawing.Size(72, 19)
        Me.ButtonAgregarProd.TabIndex = 72
        Me.ButtonAgregarProd.Text = "Agregar"
        '
        'DataGrid1
        '
        Me.DataGrid1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DataGrid1.Location = New System.Drawing.Point(5, 73)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.Size = New System.Drawing.Size(230, 158)
        Me.DataGrid1.TabIndex = 71
        Me.DataGrid1.TableStyles.Add(Me.DataGridTableStyle1)
        '
        'Label52
        '
        Me.Label52.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label52.ForeColor = System.Drawing.Color.DarkRed
        Me.Label52.Location = New System.Drawing.Point(4, 2)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(154, 20)
        Me.Label52.Text = "Productos Origen Animal"
        '
        'Puesto_Control
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.TabControl1)
        Me.Menu = Me.mainMenu1
        Me.Name = "Puesto_Control"
        Me.Text = "Puesto de Control"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class

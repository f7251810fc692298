Imports System.Data.SqlServerCe

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Puesto_Control
    Inherits System.Windows.Forms.Form

    'Descripción: Metodos y funciones para el formulario de Puesto de Control 

    'Cambios:
    'Se agrego los controles para manejar las caracteristicas de los productos y se 
    'ajustaron los controles en las lista de seleccion simple y combobox con los datos de las tablas de referencias
    'ahora sincronizadas con los datos del servidor central.

    'Se cambio el nombre del formulario a Puesto_Control

    Private components As System.ComponentModel.IContainer
    Private mainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents ComboBoxConclu As ComboBox
    Friend WithEvents Label24 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents TextBoxCamMac As TextBox
    Friend WithEvents TextBoxPorMac As TextBox
    Friend WithEvents TextBoxCapMac As TextBox
    Friend WithEvents TextBoxOviMac As TextBox
    Friend WithEvents TextBoxEquMac As TextBox
    Friend WithEvents TextBoxAves As TextBox
    Friend WithEvents TextBoxCamHem As TextBox
    Friend WithEvents TextBoxPorHem As TextBox
    Friend WithEvents TextBoxCapHem As TextBox
    Friend WithEvents TextBoxOviHem As TextBox
    Friend WithEvents TextBoxEquHem As TextBox
    Friend WithEvents TextBoxBovMac As TextBox
    Friend WithEvents TextBoxBovHem As TextBox
    Friend WithEvents Label35 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents TextBoxCFumiga As TextBox
    Friend WithEvents Label37 As Label
    Friend WithEvents Label39 As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents Label52 As Label
    Friend WithEvents ComboBoxProd As ComboBox
    Friend WithEvents TextBoxCanPro As TextBox
    Friend WithEvents Label54 As Label
    Friend WithEvents Label53 As Label
    Friend WithEvents ButtonEliminarProd As Button
    Friend WithEvents ButtonEditarProd As Button
    Friend WithEvents ButtonAgregarProd As Button
    Friend WithEvents DataGrid1 As Grilla
    Friend WithEvents DataGridTableStyle1 As DataGridTableStyle
    Friend WithEvents RadioButtonLANVEVIK_No As RadioButton
    Friend WithEvents RadioButtonLANVEVIK_SI As RadioButton
    Friend WithEvents Label36 As Label
    Friend WithEvents LabelLANVEVIKResultado As Label
    Friend WithEvents Label41 As Label
    Friend WithEvents ComboBoxTipoLANVEVIK As ComboBox
    Friend WithEvents ComboBoxDistOrigen As System.Windows.Forms.ComboBox
    Friend WithEvents codigoProductor As Label
    Friend WithEvents TextBoxObserv As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label

    ''' <summary>
    ''' This adapter, connection and command are built once per form instance and shared by every
    ''' method, so each use must set its own command text and connection state.
    ''' </summary>
    Dim adapter As New SqlCeDataAdapter
    Dim connection As New SqlCeConnection
    Dim command As New SqlCeCommand
    ''' <summary>
    ''' These are separate DataSets, so loading one does not clear or replace the others.
    ''' </summary>
    Dim dtset As New DataSet
    Dim dtset2 As New DataSet
    Dim dtset3 As New DataSet
    Dim dtset4 As New DataSet
    Dim dtset5 As New DataSet
    ''' <summary>
    ''' Starts as "A" for every new form instance.
    ''' </summary>
    Dim busqueda As String = "A"
    Dim i As Integer
    ''' <summary>
    ''' The second argument is the table's namespace, not another name. The table is Public, so
    ''' other code can read or fill the product rows directly.
    ''' </summary>
    Public tablaProd As New DataTable("tablaProd", "tablaProd")
    ''' <summary>
    ''' Starts at zero for every new form instance.
    ''' </summary>
    Dim nRow As Integer = 0
    Public nficha As String
    Dim codigo As Integer
    ''' <summary>
    ''' Field initializers run after MyBase.New and before InitializeComponent, so this value is
    ''' read once, when the form is constructed. A connection string set on Login afterwards is not
    ''' seen by an instance that already exists.
    ''' </summary>
    Dim coneccionPDA As String = Login.PDAConeccion


    ''' <summary>
    ''' InitializeComponent must run before any control field is touched; until then every
    ''' WithEvents control is Nothing.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'The InitializeComponent() is necessary in the .NET Framework Windows Forms
        InitializeComponent()

    End Sub

    'Dispose method from the Form overloads the Dispose method to cleans the up list of components. 
    'Do not modify this section.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)

        ' This is True only on an explicit Dispose call; on the finalizer path, managed members
        ' may already be collected and must not be touched.
        If disposing Then
            ' The container is Nothing when the designer added no component that needs one.
            If Not (components Is Nothing) Then
                components.Dispose()

            End If

        End If

        ' The base form must release its own resources on both paths, so this call stays outside
        ' the If.
        MyBase.Dispose(disposing)

    End Sub

End Class

' Declares the purchase invoice entry form: its controls, plus the form-level data it keeps while
' an invoice is being built. The controls are WithEvents fields that start as Nothing; the
' constructor fills them by calling InitializeComponent, after the field initializers have run.
' The five BindingSource fields are created with the form. The three DataTable fields and the two
' state strings are not assigned here, so they stay Nothing until something sets them. Dispose
' releases the designer component container and then the base form.
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports System.Resources
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormNewPurchaseInvoice
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form still releases its window handle and child
        ' controls, even if disposing the component container throws.
        Try
            ' When disposing is False, the call comes from finalization, and other managed objects
            ' must not be touched. The container can also be Nothing when the designer created
            ' nothing that needed it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Dispose disposes the form's controls, so the control fields here are
            ' released through it rather than one by one.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are declared WithEvents, Handles clauses can wire their events, and the
    ''' wiring moves to a new control whenever a field is reassigned. Friend scope lets code
    ''' elsewhere in the assembly reach the controls directly.
    ''' </summary>
    Friend WithEvents ComboBoxCustomer As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelTotal As System.Windows.Forms.Label
    Friend WithEvents LabelinWords As System.Windows.Forms.Label
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBoxBAddGSTIN As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBoxBAddPIN As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBoxBAddCity As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBoxBAdd3 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBoxBAdd1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxBAdd2 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBoxBAddState As System.Windows.Forms.ComboBox
    Friend WithEvents LabelTaxesApplicable As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxBAddPhone As System.Windows.Forms.TextBox
    Friend WithEvents DateTimePickerInvoiceDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBoxSupplierInvoiceNumber As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextBoxPO As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TextBoxDiscount_pc As System.Windows.Forms.TextBox
    Friend WithEvents ComboBoxUOM As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TextBoxDiscountValue As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxQuantity As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxUnitPrice As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxItems As System.Windows.Forms.ComboBox
    Friend WithEvents TextBoxHSN As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents ButtonAdd As System.Windows.Forms.Button
    Friend WithEvents TextBoxTotalItemValue As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCessRate As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTotalTaxableValue As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerPODate As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBoxNarration As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel5 As System.Windows.Forms.LinkLabel
    Friend WithEvents ComboBoxGSTRate As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBoxExport As System.Windows.Forms.GroupBox
    Friend WithEvents DateTimePickerExportDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBoxExportNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents TextBoxPortCode As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxReverseCharge As System.Windows.Forms.ComboBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxTab1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxTab2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxTab5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxInvoiceType As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBoxTab4P As System.Windows.Forms.GroupBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxGS As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TextBoxPOC As System.Windows.Forms.TextBox
    ''' <summary>
    ''' These fields use bare type names, unlike the ones above. They compile only because
    ''' System.Windows.Forms is imported at project level, since this file does not import it
    ''' itself.
    ''' </summary>
    Friend WithEvents TextBoxItemCode As TextBox
    Friend WithEvents Label30 As Label
    ''' <summary>
    ''' The context menu and its delete item are created like every other control. Until
    ''' InitializeComponent runs they are Nothing, so any handler using them needs a constructed
    ''' form.
    ''' </summary>
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents DeleteToolStripMenuItem As ToolStripMenuItem

    ' Add Temp Datatable to store Data before Save
    Dim TempDatatable As DataTable

    'For BindingSource for Customer Names
    Dim ActiveDataSourceForNameCustomers As New BindingSource

    ' For BindingSource for State Billing Address
    Dim ActiveDataSourceForStateBilling As New BindingSource

    ' For BindingSource for State Delivery Address
    Dim ActiveDataSourceForStateDelivery As New BindingSource

    'For BindingSource for Items
    Dim ActiveDataSourceForItems As New BindingSource

    'For BindingSource for UOM
    Dim ActiveDataSourceForUOM As New BindingSource

    ' Datatable temp for prepopulating Datagrid with items
    Dim TmpItemDatatablePrePopulate As DataTable

    'Temporary Datatable to take items from the Datagrid + Latest Item
    Dim TmpItemDatatablewithDataGrid As DataTable

    'Used in multiple spots
    Dim CustomerDeliveryState As String
    ''' <summary>
    ''' Both state strings start as Nothing, not as an empty string. Code that compares or
    ''' concatenates them before they are set should allow for that.
    ''' </summary>
    Dim CustomerBillingState As String

    ''' <summary>
    ''' As an instance field, this flag is reset to False for each new form object. A reopened
    ''' invoice form therefore never inherits the flag from an earlier instance.
    ''' </summary>
    Dim isFormActive As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run before any control field is touched; otherwise those fields are
    ''' still Nothing. The BindingSource objects and isFormActive are initialized before this
    ''' constructor body runs, so they already exist when InitializeComponent executes.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class

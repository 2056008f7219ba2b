' Declares the controls and per-form state of a Windows Forms window, and releases them when the
' form is disposed. The Friend WithEvents fields let handlers in this partial class attach to the
' text boxes, combo boxes, date pickers, link labels and the context-menu delete item through
' Handles clauses. Separate BindingSource fields give each lookup list its own data source, and
' two DataTable fields hold item rows beside the grid. Construction must run InitializeComponent
' before any control field is used, and Dispose frees the components container before the base
' form tears down.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormNewInvoice
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are declared WithEvents, assigning a different control to one of them
    ''' moves every Handles-bound handler to the new control and detaches it from the old one.
    ''' </summary>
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
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerPODate As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBoxNarration As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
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
    Friend WithEvents TextBoxECOMGSTIN As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents TextBoxTransportMode As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents TextBoxVehicleNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents TextBoxTransporterName As System.Windows.Forms.TextBox
    Friend WithEvents GroupBoxTab1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxTab2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxTab3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxTab5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxInvoiceType As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' The group boxes named by tab (Tab1, Tab2, Tab3, Tab4P, Tab5) are separate fields, so code
    ''' that shows or hides one section's group box leaves the others unchanged.
    ''' </summary>
    Friend WithEvents GroupBoxTab4P As System.Windows.Forms.GroupBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxGS As System.Windows.Forms.ComboBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents TextBoxItemCode As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Dim TempDatatable As DataTable
    'This datasource will be different for different business types
    Dim ActiveDataSourceForNameCustomers As New BindingSource
    ''' <summary>
    ''' Each list gets its own BindingSource, and so its own current position. If two combo boxes
    ''' shared one source, choosing a billing state would also change the delivery selection.
    ''' </summary>
    Dim ActiveDataSourceForStateBilling As New BindingSource
    Dim ActiveDataSourceForStateDelivery As New BindingSource
    Dim ActiveDataSourceForItems As New BindingSource
    Dim ActiveDataSourceForUOM As New BindingSource

    'Holding data in a new datatable inline with the 
    'datagridview data source so that there is no change in the item name between the tsm, datatable, datagridview
    Dim TmpItemDatatablePrePopulate As DataTable
    Dim TmpItemDatatablewithDataGrid As DataTable

    ''' <summary>
    ''' Both strings start as Nothing and keep that value until something assigns them, so any code
    ''' that reads them before a customer is picked must allow for an unset value.
    ''' </summary>
    Dim CustomerDeliveryState As String
    Dim CustomerBillingState As String

    'To handle form activate issue
    Dim isFormActive As Boolean = False

    'Variable to hold the value of the invoice which has been created
    Dim ThisInvoice As Long

    ''' <summary>
    ''' InitializeComponent must run first. Until it does, every control field above is Nothing, and
    ''' touching one would raise a NullReferenceException.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees that MyBase.Dispose runs even if disposing the components
        ' container throws. Without it, the window handle and the base resources would be left
        ' alive.
        Try
            ' When disposing is False, the call comes from the finalizer, where other managed
            ' objects may already be finalized. The container is therefore only disposed on an
            ' explicit Dispose and only when one was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

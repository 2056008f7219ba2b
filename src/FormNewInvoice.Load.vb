' Sets up the new-invoice form on load and again each time it is activated. Load proposes the next
' invoice number, binds the customer and item combo boxes to their tables through binding sources,
' gives the grid an empty table with the invoice-items schema, and clears the selections.
' Activated sets isFormActive and hides the grid's first four columns.
Partial Public Class FormNewInvoice
    Inherits System.Windows.Forms.Form

    Private Sub FormNewInvoice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The value is one more than what GetmaxInvoice returns for the Invoice_Number column, so
        ' a result of 41 shows 42.
        TextBoxInvoiceNumber.Text = (GetmaxInvoice("Invoice_Number", DataTable_Invoice) + 1)

        ActiveDataSourceForNameCustomers.DataSource = DataTable_Customers
        ComboBoxCustomer.DataSource = ActiveDataSourceForNameCustomers
        ComboBoxCustomer.DisplayMember = "Customer_Name"
        ComboBoxCustomer.ValueMember = "ID"

        ActiveDataSourceForItems.DataSource = DataTable_Items
        ComboBoxItems.DataSource = ActiveDataSourceForItems
        ComboBoxItems.DisplayMember = "Item_Name"
        ComboBoxItems.ValueMember = "ID"


        TmpItemDatatablePrePopulate = DataTable_Invoice_items.Clone

        ' Clone copies only the columns, not the rows, so the grid starts empty.
        TmpItemDatatablewithDataGrid = DataTable_Invoice_items.Clone
        DataGridView1.DataSource = TmpItemDatatablewithDataGrid


        ComboBoxCustomer.Focus()
        ComboBoxCustomer.Text = ""
        ' Binding selects the first row by default, so the index is reset to show no customer.
        ComboBoxCustomer.SelectedIndex = -1
        ComboBoxItems.Text = ""
        ComboBoxItems.SelectedIndex = -1
        For i = 0 To TmpItemDatatablePrePopulate.Rows.Count - 1

            DataTable_Invoice_items.Rows.Add(TmpItemDatatablePrePopulate.Rows(i).ItemArray)


        Next

        ComboBoxBAddState.Text = ""
        ComboBoxDAddState.Text = ""

        ComboBoxReverseCharge.SelectedIndex = 0
        ComboBoxInvoiceType.SelectedIndex = 0

        TmpItemDatatablePrePopulate.Rows.Add()
    End Sub


    Private Sub FormNewInvoice_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        isFormActive = True

        ' The grid needs at least four columns here, or indexing them throws.
        DataGridView1.Columns(0).Visible = False
        DataGridView1.Columns(1).Visible = False
        DataGridView1.Columns(2).Visible = False
        DataGridView1.Columns(3).Visible = False
        ComboBoxCustomer.Focus()

    End Sub
End Class

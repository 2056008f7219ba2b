' Drives the opening and the customer and item pickers of a new purchase invoice form. Load
' proposes the next invoice counter, binds both pickers to the shared customer and item tables,
' and gives the grid an empty working copy of the invoice item table's columns. Activated sets
' isFormActive. Until then, both selection handlers return before filling any fields. Once it is
' set, picking a customer fills the billing address, and picking an item fills price, tax and code
' fields before doCalc runs.
Partial Class FormNewPurchaseInvoice
    Inherits System.Windows.Forms.Form



    Private Sub FormNewPurchaseInvoice_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ' The counter shown is one above what GetmaxInvoice returns for Counter_ID, so a highest
        ' value of 41 proposes 42.
        TextBoxPOC.Text = (GetmaxInvoice("Counter_ID", DataTable_Purchase_Invoice) + 1)

        ActiveDataSourceForNameCustomers.DataSource = DataTable_Customers
        ComboBoxCustomer.DataSource = ActiveDataSourceForNameCustomers
        ComboBoxCustomer.DisplayMember = "Customer_Name"
        ComboBoxCustomer.ValueMember = "ID"


        ActiveDataSourceForItems.DataSource = DataTable_Items
        ComboBoxItems.DataSource = ActiveDataSourceForItems
        ComboBoxItems.DisplayMember = "Item_Name"
        ComboBoxItems.ValueMember = "ID"



        ' Clone copies only the columns, not the rows, so both working tables start empty with the
        ' item table's layout, and grid edits stay out of the shared table.
        TmpItemDatatablePrePopulate = DataTable_Purchase_Invoice_items.Clone
        TmpItemDatatablewithDataGrid = DataTable_Purchase_Invoice_items.Clone

        DataGridView1.DataSource = TmpItemDatatablewithDataGrid
        TextBoxSupplierInvoiceNumber.Focus()
        ComboBoxCustomer.Text = ""
        ' Setting -1 runs the customer handler's else branch, which puts gOrgState into the state
        ' box; the clear further down runs afterwards and wins.
        ComboBoxCustomer.SelectedIndex = -1
        ComboBoxItems.Text = ""
        ComboBoxItems.SelectedIndex = -1

        For i = 0 To TmpItemDatatablePrePopulate.Rows.Count - 1
            DataTable_Purchase_Invoice_items.Rows.Add(TmpItemDatatablePrePopulate.Rows(i).ItemArray)
        Next

        ComboBoxBAddState.Text = ""

        ComboBoxReverseCharge.SelectedIndex = 0

        ComboBoxInvoiceType.SelectedIndex = 0

        TmpItemDatatablePrePopulate.Rows.Add()

    End Sub

    Private Sub FormNewPurchaseInvoice_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        isFormActive = True

        ' Columns are hidden by position and again on every activation, so this needs at least
        ' four grid columns in the item table's order.
        DataGridView1.Columns(0).Visible = False
        DataGridView1.Columns(1).Visible = False
        DataGridView1.Columns(2).Visible = False
        DataGridView1.Columns(3).Visible = False
        ComboBoxCustomer.Focus()
    End Sub

    Private Sub ComboBoxCustomer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxCustomer.SelectedIndexChanged
        If ComboBoxCustomer.SelectedIndex >= 0 Then
            Try
                ' Exit Sub leaves the whole handler, so DetermineIntraOrInterSupply is also
                ' skipped while the form is not yet active. The DataSource binding in Load raises
                ' this event, and this guard keeps that from filling the address fields.
                If Not isFormActive Then Exit Sub
                Dim Result() As DataRow
                ' Apostrophes are doubled for the filter syntax, so "Joe's Store" is searched as
                ' 'Joe''s Store'; with duplicate names only the first match is used.
                Result = DataTable_Customers.Select("Customer_Name = '" & ComboBoxCustomer.Text.Replace("'", "''") & "'")
                If Result.Length > 0 Then

                    TextBoxBAdd1.Text = Result(0)("Billing_Address1").ToString
                    TextBoxBAdd2.Text = Result(0)("Billing_Address2").ToString
                    TextBoxBAdd3.Text = Result(0)("Billing_Address3").ToString
                    TextBoxBAddCity.Text = Result(0)("Billing_City").ToString
                    TextBoxBAddPIN.Text = Result(0)("Billing_PIN").ToString
                    TextBoxBAddGSTIN.Text = Result(0)("GSTIN_of_Billing_Address").ToString
                    TextBoxBAddPhone.Text = Result(0)("Billing_Phone").ToString
                    ComboBoxBAddState.Text = Result(0)("Billing_State").ToString

                End If
            Catch ex As Exception

            End Try
        Else
            ' No customer is selected here, so the billing state falls back to gOrgState, and the
            ' supply check below still runs.
            ComboBoxBAddState.Text = gOrgState
        End If
        DetermineIntraOrInterSupply()

    End Sub

    Private Sub ComboBoxItems_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxItems.SelectedIndexChanged

        Try
            If ComboBoxItems.SelectedIndex > -1 Then
                If Not isFormActive Then Exit Sub
                Dim Result() As DataRow
                Result = DataTable_Items.Select("Item_Name = '" & ComboBoxItems.Text.Replace("'", "''") & "'")
                If Result.Length > 0 Then

                    TextBoxUnitPrice.Text = Format(ToNumber(Result(0)("Unit_Price").ToString), "0.00")
                    ' Quantity and discount are defaulted only when blank, so values the user
                    ' already typed survive a change of item.
                    If TextBoxQuantity.Text = "" Then TextBoxQuantity.Text = "1.00"
                    If TextBoxDiscount_pc.Text = "" Then TextBoxDiscount_pc.Text = "0.00"

                    ComboBoxGSTRate.Text = Format(ToNumber(Result(0)("GST_Rate").ToString), "0.00")
                    TextBoxCessRate.Text = Format(ToNumber(Result(0)("Cess_Rate").ToString), "0.00")
                    TextBoxItemCode.Text = Result(0)("Item_Code").ToString
                    ComboBoxGS.Text = Result(0)("Goods_Service").ToString
                    TextBoxHSN.Text = Result(0)("HSN_SAC").ToString
                    ComboBoxUOM.Text = Result(0)("UOM").ToString
                End If
            End If
        Catch ex As Exception

        End Try
        ' Runs after any item pick or a cleared pick, but the inactive-form Exit Sub leaves the
        ' handler before reaching it.
        doCalc()

    End Sub

End Class

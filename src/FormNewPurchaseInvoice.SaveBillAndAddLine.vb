' Handles item entry and saving for the purchase invoice form. The add button validates the
' supplier and item fields and appends the staged entry row to the grid's item table. It then
' creates or updates the matching item in the shared item master, refreshes the one-row totals
' grid and clears the entry. The header totals, the totals grid and the amount in words all come
' from sums over the item grid, with the price total taken as unit price times quantity over every
' grid row. Saving appends one header row, copies each staged item row into the invoice item table
' stamped with the header's counter, and writes both tables through their data adapters, items
' first.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Windows.Forms

Partial Public Class FormNewPurchaseInvoice
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The supplier details come from the first row of tmpdatatable, so it must hold at least one
    ''' row or the first Rows(0) read throws. Each header field is written to the last row of
    ''' DataTable_Purchase_Invoice, which is the row added just below, so no other rows may be added
    ''' to that table during the call.
    ''' </summary>
    Public Sub SaveBill(ByVal tmpdatatable As DataTable)

        Dim i As Integer


        DataTable_Purchase_Invoice.Rows.Add()
        DataTable_Purchase_Invoice.Rows(DataTable_Purchase_Invoice.Rows.Count - 1).Item("Counter_ID") = ToNumber(TextBoxPOC.Text)
        DataTable_Purchase_Invoice.Rows(DataTable_Purchase_Invoice.Rows.Count - 1).Item("Supplier_Invoice_Number") = TextBoxSupplierInvoiceNumber.Text
        DataTable_Purchase_Invoice.Rows(DataTable_Purchase_Invoice.Rows.Count - 1).Item("Supplier_Invoice_Date") = DateTimePickerInvoiceDate.Value.ToShortDateString
        DataTable_Purchase_Invoice.Rows(DataTable_Purchase_Invoice.Rows.Count - 1).Item("PO_Number") = Trim(TextBoxPO.Text)
        DataTable_Purchase_Invoice.Rows(DataTable_Purchase_Invoice.Rows.Count - 1).Item("PO_Date") = DateTimePickerPODate.Value.ToShortDateString
        ' The customer ID is stored empty, while the name and billing fields are copied from
        ' tmpdatatable.
        DataTable_Purchase_Invoice.Rows(DataTable_Purchase_Invoice.Rows.Count - 1).Item("Customer_ID") = ""
        DataTable_Purchase_Invoice.Rows(DataTable_Purchase_Invoice.Rows.Count - 1).Item("Customer_Name") = tmpdatatable.Rows(0).Item("Customer_Name")
        DataTable_Purchase_Invoice.Rows(DataTable_Purchase_Invoice.Rows.Count - 1).Item("GSTIN_of_Billing_Address") = tmpdatatable.Rows(0).Item("GSTIN_of_Billing_Address")
        DataTable_Purchase_Invoice.Rows(DataTable_Purchase_Invoice.Rows.Count - 1).Item("Billing_Phone") = tmpdatatable.Rows(0).Item("Billing_Phone")
        DataTable_Purchase_Invoice.Rows(DataTable_Purchase_Invoice.Rows.Count - 1).Item("Billing_Address1") = tmpdatatable.Rows(0).Item("Billing_Address1")
        DataTable_Purchase_Invoice.Rows(DataTable_Purchase_Invoice.Rows.Count - 1).Item("Billing_Address2") = tmpdatatable.Rows(0).Item("Billing_Address2")
        DataTable_Purchase_Invoice.Rows(DataTable_Purchase_Invoice.Rows.Count - 1).Item("Billing_Address3") = tmpdatatable.Rows(0).Item("Billing_Address3")
        DataTable_Purchase_Invoice.Rows(DataTable_Purchase_Invoice.Rows.Count - 1).Item("Billing_PIN") = tmpdatatable.Rows(0).Item("Billing_PIN")
        DataTable_Purchase_Invoice.Rows(DataTable_Purchase_Invoice.Rows.Count - 1).Item("Billing_City") = tmpdatatable.Rows(0).Item("Billing_City")
        DataTable_Purchase_Invoice.Rows(DataTable_Purchase_Invoice.Rows.Count - 1).Item("Billing_State") = tmpdatatable.Rows(0).Item("Billing_State")
        ' Keeps the last two characters of the state text, because Mid starts at Len - 1; for
        ' example, a state ending in "27" yields "27". The state text must be at least two
        ' characters long, as Mid rejects a start below 1.
        DataTable_Purchase_Invoice.Rows(DataTable_Purchase_Invoice.Rows.Count - 1).Item("Billing_State_Code") = Mid(tmpdatatable.Rows(0).Item("Billing_State"), Len(tmpdatatable.Rows(0).Item("Billing_State")) - 1)
        DataTable_Purchase_Invoice.Rows(DataTable_Purchase_Invoice.Rows.Count - 1).Item("Billing_Country") = tmpdatatable.Rows(0).Item("Billing_Country")
        ' The total price is unit price times quantity summed over the item grid. Every other
        ' total sums one grid column through SumGridCol, so the header matches what
        ' LoadTotalValues shows in the totals grid.
        DataTable_Purchase_Invoice.Rows(DataTable_Purchase_Invoice.Rows.Count - 1).Item("Total_Price") = PriceXQuantity()
        DataTable_Purchase_Invoice.Rows(DataTable_Purchase_Invoice.Rows.Count - 1).Item("Total_Discount") = SumGridCol("Discount_Value")
        DataTable_Purchase_Invoice.Rows(DataTable_Purchase_Invoice.Rows.Count - 1).Item("Taxable_Value") = SumGridCol("Taxable_Value")
        DataTable_Purchase_Invoice.Rows(DataTable_Purchase_Invoice.Rows.Count - 1).Item("Total_CGST") = SumGridCol("CGST")
        DataTable_Purchase_Invoice.Rows(DataTable_Purchase_Invoice.Rows.Count - 1).Item("Total_SGST") = SumGridCol("SGST")
        DataTable_Purchase_Invoice.Rows(DataTable_Purchase_Invoice.Rows.Count - 1).Item("Total_IGST") = SumGridCol("IGST")
        DataTable_Purchase_Invoice.Rows(DataTable_Purchase_Invoice.Rows.Count - 1).Item("Total_GST") = SumGridCol("GST")
        DataTable_Purchase_Invoice.Rows(DataTable_Purchase_Invoice.Rows.Count - 1).Item("Total_Cess") = SumGridCol("Cess")
        DataTable_Purchase_Invoice.Rows(DataTable_Purchase_Invoice.Rows.Count - 1).Item("Total_GST_with_Cess") = SumGridCol("Total_Tax_and_Cess")
        DataTable_Purchase_Invoice.Rows(DataTable_Purchase_Invoice.Rows.Count - 1).Item("Total_Invoice_Value") = SumGridCol("Total_Item_Value")
        DataTable_Purchase_Invoice.Rows(DataTable_Purchase_Invoice.Rows.Count - 1).Item("Narration") = Trim(TextBoxNarration.Text)
        DataTable_Purchase_Invoice.Rows(DataTable_Purchase_Invoice.Rows.Count - 1).Item("Is_ReverseCharge") = Trim(ComboBoxReverseCharge.Text)
        ' Invoice type entries after the fourth (index above 3) count as imports. The same test
        ' picks the branch below that fills the shipping bill fields.
        DataTable_Purchase_Invoice.Rows(DataTable_Purchase_Invoice.Rows.Count - 1).Item("Is_Import_Invoice") = IIf(ComboBoxInvoiceType.SelectedIndex > 3, "Yes", "No")
        DataTable_Purchase_Invoice.Rows(DataTable_Purchase_Invoice.Rows.Count - 1).Item("Invoice_Type") = Trim(ComboBoxInvoiceType.Text)
        If ComboBoxInvoiceType.SelectedIndex > 3 Then
            DataTable_Purchase_Invoice.Rows(DataTable_Purchase_Invoice.Rows.Count - 1).Item("Shipping_Bill_No") = Trim(TextBoxExportNumber.Text)
            DataTable_Purchase_Invoice.Rows(DataTable_Purchase_Invoice.Rows.Count - 1).Item("Shipping_Bill_Date") = DateTimePickerExportDate.Value.ToShortDateString
            DataTable_Purchase_Invoice.Rows(DataTable_Purchase_Invoice.Rows.Count - 1).Item("Port_Code") = Trim(TextBoxPortCode.Text)
            DataTable_Purchase_Invoice.Rows(DataTable_Purchase_Invoice.Rows.Count - 1).Item("Import_Type") = Trim(ComboBoxInvoiceType.Text)
        Else
            ' Non-import invoices still get a shipping bill date, taken from the export picker
            ' whatever it shows, while the number, port code and import type are left blank.
            DataTable_Purchase_Invoice.Rows(DataTable_Purchase_Invoice.Rows.Count - 1).Item("Shipping_Bill_No") = ""
            DataTable_Purchase_Invoice.Rows(DataTable_Purchase_Invoice.Rows.Count - 1).Item("Shipping_Bill_Date") = DateTimePickerExportDate.Value.ToShortDateString
            DataTable_Purchase_Invoice.Rows(DataTable_Purchase_Invoice.Rows.Count - 1).Item("Port_Code") = ""
            DataTable_Purchase_Invoice.Rows(DataTable_Purchase_Invoice.Rows.Count - 1).Item("Import_Type") = ""
        End If


        ' Each staged row is tied to the header by its counter and numbered from 1 in grid order;
        ' for example, three rows get Item_IDs 1, 2 and 3. The row is stamped in the staging table
        ' first and then appended by ItemArray, so the invoice item table must share the staging
        ' table's column order.
        For i = 0 To TmpItemDatatablewithDataGrid.Rows.Count - 1
            TmpItemDatatablewithDataGrid.Rows(i).Item("Invoice_ID") = DataTable_Purchase_Invoice.Rows(DataTable_Purchase_Invoice.Rows.Count - 1).Item("Counter_ID")
            TmpItemDatatablewithDataGrid.Rows(i).Item("Item_ID") = i + 1
            TmpItemDatatablewithDataGrid.Rows(i).Item("HSN_Description") = ""

            DataTable_Purchase_Invoice_items.Rows.Add(TmpItemDatatablewithDataGrid.Rows(i).ItemArray)
        Next i

        ' Items are written to the database before the header. If this update throws, the header
        ' update is not reached and the new header row stays only in memory.
        DataAdapter_Purchase_Invoice_items.Update(DataTable_Purchase_Invoice_items)

        DataAdapter_Purchase_Invoice.Update(DataTable_Purchase_Invoice)


    End Sub

    ''' <summary>
    ''' Passes the invoice number straight to DoInvoicePrint.
    ''' </summary>
    Public Sub callprint(ByVal InvoiceNumber As String)

        DoInvoicePrint(InvoiceNumber)

    End Sub

    ''' <summary>
    ''' Validates the entry, then commits one item line. A failed check shows a message, and where
    ''' one applies it switches to the tab holding the field and focuses it. It then returns before
    ''' any table is touched.
    ''' </summary>
    Private Sub ButtonAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdd.Click

        ' A blank reverse-charge choice defaults to "No" before the checks run.
        If ComboBoxReverseCharge.Text = "" Then
            ComboBoxReverseCharge.Text = "No"
        End If

        TextBoxBAddGSTIN.Text = Trim(TextBoxBAddGSTIN.Text)

        ComboBoxCustomer.Text = Trim(ComboBoxCustomer.Text)
        ' Replace works on non-overlapping pairs in one pass, so two spaces become one but four
        ' become two. The blank check below sees the cleaned name.
        ComboBoxCustomer.Text = Replace(ComboBoxCustomer.Text, "  ", " ")


        If ComboBoxCustomer.Text = "" Then
            MsgBox("Enter Customer Name", vbExclamation, gProductName)
            TabControl1.SelectedIndex = 0
            ComboBoxCustomer.Focus()
            Return
        End If

        If ComboBoxItems.Text = "" Then
            MsgBox("Enter Item Name", vbExclamation, gProductName)
            ComboBoxItems.Focus()
            Return
        End If

        If TextBoxBAddGSTIN.Text <> "" Then
            ' Only a non-empty GSTIN goes through Sko_GSTIN; a blank one is handled by the rule
            ' that follows.
            If Sko_GSTIN(TextBoxBAddGSTIN.Text) = False Then
                MsgBox("Check GSTIN Number of Supplier.", vbExclamation, gProductName)
                TabControl1.SelectedIndex = 1
                TextBoxBAddGSTIN.Focus()
                Return
            End If
        End If

        ' Without a supplier GSTIN, the first reverse-charge entry is accepted only together with
        ' the first GST rate entry, and any later rate is refused.
        If TextBoxBAddGSTIN.Text = "" Then
            If ComboBoxReverseCharge.SelectedIndex = 0 Then
                If ComboBoxGSTRate.SelectedIndex > 0 Then
                    MsgBox("If GSTIN of the Supplier is not there then it has to be a Reverse Charge or GST Rate has to be 0 (zero)", vbExclamation, gProductName)
                    TabControl1.SelectedIndex = 1
                    TextBoxBAddGSTIN.Focus()
                    Return
                End If
            End If
        End If

        If TextBoxBAddGSTIN.Text <> "" AndAlso ComboBoxBAddState.Text <> "" Then

            ' The first two characters of a GSTIN must equal the two-digit code at the end of the
            ' chosen state text, e.g. GSTIN "27…" needs a state ending in "27". A blank state is
            ' caught by its own check below.
            If Mid(TextBoxBAddGSTIN.Text, 1, 2) <> Mid(ComboBoxBAddState.Text, Len(ComboBoxBAddState.Text) - 1, 2) Then
                MsgBox("Check GSTIN Number of Delivery Address. It should Match with the State that you have chosen.", vbExclamation, gProductName)
                TabControl1.SelectedIndex = 1
                TextBoxBAddGSTIN.Focus()
                Return
            End If


        End If
        doCalc()

        If ComboBoxBAddState.Text = "" Then
            MsgBox("Billing State cannot be blank.", vbCritical, gProductName)
            TabControl1.SelectedIndex = 1
            ComboBoxBAddState.Focus()
            Return
        End If

        If ComboBoxGS.Text = "" Then
            MsgBox("Select Goods or Services", vbExclamation, gProductName)
            ComboBoxGS.Focus()
            Return
        End If

        If ComboBoxUOM.Text = "" Then
            MsgBox("Unit of Measurement cannot be blank.", vbCritical, gProductName)
            ComboBoxUOM.Focus()
            Return
        End If

        ' Import entries (index above 3, the same test SaveBill uses) also need a shipping bill
        ' number and a port code, both on the third tab.
        If ComboBoxInvoiceType.SelectedIndex > 3 Then
            If TextBoxExportNumber.Text = "" Then
                MsgBox("Shipping Bill Number cannot be blank", vbCritical, gProductName)
                TabControl1.SelectedIndex = 2
                TextBoxExportNumber.Focus()
                Return

            End If

            If TextBoxPortCode.Text = "" Then
                MsgBox("Shipping Port Code cannot be blank", vbCritical, gProductName)
                TabControl1.SelectedIndex = 2
                TextBoxPortCode.Focus()
                Return

            End If

        End If

        ' The counterpart of the no-GSTIN rule: the second reverse-charge entry cannot be paired
        ' with the first GST rate entry.
        If ComboBoxReverseCharge.SelectedIndex = 1 AndAlso ComboBoxGSTRate.SelectedIndex = 0 Then
            MsgBox("If it is a Reverse Charge Invoice, GST Rate cannot be zero.", vbExclamation, gProductName)
            TabControl1.SelectedIndex = 3
            Return
        End If

        ' The field checks have all passed at this point. The group boxes are disabled before the
        ' value checks below, so they stay disabled whichever way the method returns.
        TabControl1.SelectedIndex = 0

        GroupBoxTab1.Enabled = False
        GroupBoxTab2.Enabled = False
        GroupBoxTab4P.Enabled = False
        GroupBoxTab5.Enabled = False


        If ToNumber(TextBoxTotalTaxableValue.Text) <= 0 Then
            MsgBox("Total Taxable Value cannot be zero", vbCritical, TextBoxTotalTaxableValue.Focus())
            Return
        End If


        If ToNumber(TextBoxQuantity.Text) <= 0 Then
            MsgBox("Total Quantity cannot be zero", vbCritical, TextBoxQuantity.Focus())
            Return
        End If

        If ToNumber(TextBoxTotalItemValue.Text) <= 0 Then
            MsgBox("Total Total Item Value  cannot be zero", vbCritical, TextBoxTotalItemValue.Focus())
            Return
        End If


        ' The staged entry sits in row 0 of TmpItemDatatablePrePopulate. Its values are appended
        ' to the grid's item table here, before the item master is touched, and SaveBill later
        ' copies the rows of that table.
        TmpItemDatatablewithDataGrid.Rows.Add(TmpItemDatatablePrePopulate.Rows(0).ItemArray)


        'Add a new item to the item master or update the existing one
        If ComboBoxItems.SelectedIndex < 0 Then

            ' A SelectedIndex below zero means the typed name matches no list entry. The new item
            ' is built on a clone so it has the master's columns. Its values are then added to the
            ' master, saved, and the item list is reloaded.
            Dim dtAddItem As DataTable
            dtAddItem = ModuleMain.DataTable_Items.Clone

            dtAddItem.Rows.Add()

            dtAddItem.Rows(0).Item("Item_Code") = TextBoxItemCode.Text
            dtAddItem.Rows(0).Item("Item_Name") = ComboBoxItems.Text
            dtAddItem.Rows(0).Item("Goods_Service") = ComboBoxGS.Text
            dtAddItem.Rows(0).Item("HSN_SAC") = TextBoxHSN.Text
            dtAddItem.Rows(0).Item("UOM") = ComboBoxUOM.Text
            dtAddItem.Rows(0).Item("Unit_Price") = ToNumber(TextBoxUnitPrice.Text)
            dtAddItem.Rows(0).Item("GST_Rate") = ToNumber(ComboBoxGSTRate.Text)
            dtAddItem.Rows(0).Item("Cess_Rate") = ToNumber(TextBoxCessRate.Text)

            ModuleMain.DataTable_Items.Rows.Add(dtAddItem.Rows(0).ItemArray)
            ModuleMain.DataAdapter_Items.Update(ModuleMain.DataTable_Items)
            LoadItems()

        Else

            Dim dtSelectedRow() As DataRow

            ' Single quotes are doubled for the filter expression; for example, O'Ring becomes
            ' 'O''Ring'. Only the first match is updated, and its unit price and cess rate are
            ' left as stored, unlike the new-item path.
            dtSelectedRow = ModuleMain.DataTable_Items.Select("Item_Name = '" & Replace(ComboBoxItems.Text, "'", "''") & "'")


            If dtSelectedRow.Length > 0 Then
                dtSelectedRow(0).Item("Item_Code") = TextBoxItemCode.Text
                dtSelectedRow(0).Item("Item_Name") = ComboBoxItems.Text
                dtSelectedRow(0).Item("Goods_Service") = ComboBoxGS.Text
                dtSelectedRow(0).Item("HSN_SAC") = TextBoxHSN.Text
                dtSelectedRow(0).Item("UOM") = ComboBoxUOM.Text
                dtSelectedRow(0).Item("GST_Rate") = ToNumber(ComboBoxGSTRate.Text)
                ModuleMain.DataAdapter_Items.Update(ModuleMain.DataTable_Items)
            End If

        End If

        ' The staging table is emptied and given one blank row, so the next add again finds a row
        ' 0.
        TmpItemDatatablePrePopulate.Clear()
        TmpItemDatatablePrePopulate.Rows.Add()

        ' Totals are refreshed after the row was added, so they include the new line.
        LoadTotalValues()

        ' Suspending and resuming binding makes the bound item controls read the data source again
        ' after the table changed. Resuming can move the item list back to its first row and fill the
        ' entry from that item, so the entry is cleared after it.
        ActiveDataSourceForItems.SuspendBinding()
        ActiveDataSourceForItems.ResumeBinding()
        ClearItems()


        ComboBoxItems.SelectedIndex = -1


        ' The answer only decides where focus goes; the line is already committed either way.
        If MsgBox("Do you wish to add another item to this Bill?", vbQuestion + vbYesNo, "Add another Item?") = vbYes Then
            ComboBoxItems.Focus()
        Else
            TextBoxSupplierInvoiceNumber.Focus()

        End If

    End Sub

    ''' <summary>
    ''' Empties every item entry field: text boxes are set to empty text and lists lose their
    ''' selection. The supplier and invoice fields are left as they are.
    ''' </summary>
    Public Sub ClearItems()
        ' Under Mono, the first SelectedIndex = -1 of a bound list can move it to its first row, which
        ' fills the entry from that item; the fields are cleared after it and the index is reset again.
        ComboBoxItems.SelectedIndex = -1
        ComboBoxItems.Text = ""
        ComboBoxGS.SelectedIndex = -1
        TextBoxItemCode.Text = ""
        TextBoxUnitPrice.Text = ""
        TextBoxQuantity.Text = ""
        TextBoxDiscount_pc.Text = ""
        ComboBoxGSTRate.SelectedIndex = -1
        TextBoxCessRate.Text = ""
        TextBoxHSN.Text = ""
        ComboBoxUOM.SelectedIndex = -1
        TextBoxTotalItemValue.Text = ""
        TextBoxDiscountValue.Text = ""
        TextBoxTotalTaxableValue.Text = ""
        ComboBoxItems.SelectedIndex = -1

    End Sub

    ''' <summary>
    ''' Fills the one-row summary grid DataGridView2. On the first call the grid has no rows, so the
    ''' ten columns and the single row are created as the values are written. Later calls overwrite
    ''' the same cells by position, so both branches must keep the same column order.
    ''' </summary>
    Public Sub LoadTotalValues()

        Dim newColNo As Integer = -1

        If DataGridView2.Rows.Count = 0 Then
            DataGridView2.Columns.Add("Total Price", "Total Price")

            DataGridView2.Rows.Add(1)

            newColNo = newColNo + 1
            ' The price total is written as PriceXQuantity returns it, while every other cell goes
            ' through the two-decimal thousands format.
            DataGridView2.Rows(0).Cells(newColNo).Value = PriceXQuantity()


            newColNo = newColNo + 1
            DataGridView2.Columns.Add("Total Discount", "Total Discount")
            DataGridView2.Rows(0).Cells(newColNo).Value = Format(ToNumber(SumGridCol("Discount_Value")), "#,##0.00")


            newColNo = newColNo + 1
            DataGridView2.Columns.Add("Total Taxable Value", "Total Taxable Value")
            DataGridView2.Rows(0).Cells(newColNo).Value = Format(ToNumber(SumGridCol("Taxable_Value")), "#,##0.00")

            newColNo = newColNo + 1
            DataGridView2.Columns.Add("Total IGST", "Total IGST")
            DataGridView2.Rows(0).Cells(newColNo).Value = Format(ToNumber(SumGridCol("IGST")), "#,##0.00")

            newColNo = newColNo + 1
            DataGridView2.Columns.Add("Total CGST", "Total CGST")
            DataGridView2.Rows(0).Cells(newColNo).Value = Format(ToNumber(SumGridCol("CGST")), "#,##0.00")

            newColNo = newColNo + 1
            DataGridView2.Columns.Add("Total SGST", "Total SGST")
            DataGridView2.Rows(0).Cells(newColNo).Value = Format(ToNumber(SumGridCol("SGST")), "#,##0.00")

            newColNo = newColNo + 1
            DataGridView2.Columns.Add("Total GST", "Total GST")
            DataGridView2.Rows(0).Cells(newColNo).Value = Format(ToNumber(SumGridCol("GST")), "#,##0.00")

            newColNo = newColNo + 1
            DataGridView2.Columns.Add("Total Cess", "Total Cess")
            DataGridView2.Rows(0).Cells(newColNo).Value = Format(ToNumber(SumGridCol("Cess")), "#,##0.00")

            newColNo = newColNo + 1
            DataGridView2.Columns.Add("Total Tax and Cess", "Total Tax and Cess")
            DataGridView2.Rows(0).Cells(newColNo).Value = Format(ToNumber(SumGridCol("Total_Tax_and_Cess")), "#,##0.00")

            newColNo = newColNo + 1
            DataGridView2.Columns.Add("Total Invoice Value", "Total Invoice Value")
            DataGridView2.Rows(0).Cells(newColNo).Value = Format(ToNumber(SumGridCol("Total_Item_Value")), "#,##0.00")

        Else
            newColNo = newColNo + 1
            DataGridView2.Rows(0).Cells(newColNo).Value = PriceXQuantity()

            newColNo = newColNo + 1
            DataGridView2.Rows(0).Cells(newColNo).Value = Format(ToNumber(SumGridCol("Discount_Value")), "#,##0.00")

            newColNo = newColNo + 1
            DataGridView2.Rows(0).Cells(newColNo).Value = Format(ToNumber(SumGridCol("Taxable_Value")), "#,##0.00")

            newColNo = newColNo + 1
            DataGridView2.Rows(0).Cells(newColNo).Value = Format(ToNumber(SumGridCol("IGST")), "#,##0.00")

            newColNo = newColNo + 1
            DataGridView2.Rows(0).Cells(newColNo).Value = Format(ToNumber(SumGridCol("CGST")), "#,##0.00")

            newColNo = newColNo + 1
            DataGridView2.Rows(0).Cells(newColNo).Value = Format(ToNumber(SumGridCol("SGST")), "#,##0.00")

            newColNo = newColNo + 1
            DataGridView2.Rows(0).Cells(newColNo).Value = Format(ToNumber(SumGridCol("GST")), "#,##0.00")

            newColNo = newColNo + 1
            DataGridView2.Rows(0).Cells(newColNo).Value = Format(ToNumber(SumGridCol("Cess")), "#,##0.00")

            newColNo = newColNo + 1
            DataGridView2.Rows(0).Cells(newColNo).Value = Format(ToNumber(SumGridCol("Total_Tax_and_Cess")), "#,##0.00")

            newColNo = newColNo + 1
            DataGridView2.Rows(0).Cells(newColNo).Value = Format(ToNumber(SumGridCol("Total_Item_Value")), "#,##0.00")

        End If

        ' The total label and the words label both use the summed Total_Item_Value, the same
        ' figure that SaveBill stores as the header's invoice value.
        LabelTotal.Text = "Rs. " & Format(ToNumber(SumGridCol("Total_Item_Value")), "#,##0.00")

        LabelinWords.Text = numtowords(SumGridCol("Total_Item_Value"))

    End Sub

    ''' <summary>
    ''' Sums unit price times quantity over every DataGridView1 row, reading the cells by column
    ''' name with late binding; an empty grid returns 0. The sum passes through the two-decimal
    ''' format before it is returned, so 1234.567 comes back as 1234.57.
    ''' </summary>
    Public Function PriceXQuantity() As Double
        Dim alltotals As Double = 0

        For i As Integer = 0 To DataGridView1.Rows.Count - 1
            alltotals = alltotals + (DataGridView1.Rows(i).Cells("Unit_Price").Value * DataGridView1.Rows(i).Cells("Quantity").Value)
        Next
        alltotals = Format(alltotals, "#,##0.00")

        Return alltotals
    End Function

End Class

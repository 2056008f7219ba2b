' Builds an invoice from the form in two stages. ButtonAdd_Click checks the current item entry and
' the header tabs, appends the first row of TmpItemDatatablePrePopulate to
' TmpItemDatatablewithDataGrid as a new line, creates or updates the matching DataTable_Items
' record, and then resets the entry for the next item. SaveBill turns the header controls and the
' lines gathered so far into one new DataTable_Invoice row plus numbered DataTable_Invoice_items
' rows, and pushes both tables through their data adapters. Items must be added before SaveBill
' runs, because it reads the lines that ButtonAdd_Click appended. callprint passes an invoice
' number on to DoInvoicePrint.
Partial Public Class FormNewInvoice
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends one row to DataTable_Invoice and fills it column by column. Each assignment
    ''' addresses Rows.Count - 1, which is the row just added. Customer and address columns come
    ''' from row 0 of tmpdatatable, so that table needs at least one row that has every named
    ''' column. Totals come from the item lines, and the rest comes from form controls.
    ''' </summary>
    Public Sub SaveBill(ByVal tmpdatatable As DataTable)
        DataTable_Invoice.Rows.Add()

        ' ThisInvoice is stored in the shared field so the line loop further down can stamp every
        ' item row with the same invoice number.
        ThisInvoice = ToNumber(TextBoxInvoiceNumber.Text)

        DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("Invoice_Number") = ThisInvoice

        DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("PO_Number") = Trim(TextBoxPO.Text)

        ' PO_Date is set only when a PO number was typed. Otherwise the new row keeps its default
        ' for that column.
        If Trim(TextBoxPO.Text) <> "" Then
            ' Dates are stored as ToShortDateString text, so their format follows the current
            ' culture's short date pattern.
            DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("PO_Date") = DateTimePickerPODate.Value.ToShortDateString
        End If

        DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("Invoice_Date") = DateTimePickerInvoiceDate.Value.ToShortDateString

        ' Customer_ID is written as an empty string rather than looked up. Only the name and
        ' addresses are copied from tmpdatatable.
        DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("Customer_ID") = ""
        DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("Customer_Name") = tmpdatatable.Rows(0).Item("Customer_Name")

        DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("GSTIN_of_Billing_Address") = tmpdatatable.Rows(0).Item("GSTIN_of_Billing_Address")
        DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("Billing_Phone") = tmpdatatable.Rows(0).Item("Billing_Phone")
        DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("Billing_Address1") = tmpdatatable.Rows(0).Item("Billing_Address1")
        DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("Billing_Address2") = tmpdatatable.Rows(0).Item("Billing_Address2")
        DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("Billing_Address3") = tmpdatatable.Rows(0).Item("Billing_Address3")
        DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("Billing_PIN") = tmpdatatable.Rows(0).Item("Billing_PIN")
        DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("Billing_City") = tmpdatatable.Rows(0).Item("Billing_City")
        DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("Billing_State") = tmpdatatable.Rows(0).Item("Billing_State")
        DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("Billing_Country") = tmpdatatable.Rows(0).Item("Billing_Country")
        DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("GSTIN_of_Delivery_Address") = tmpdatatable.Rows(0).Item("GSTIN_of_Delivery_Address")
        DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("Delivery_Phone") = tmpdatatable.Rows(0).Item("Delivery_Phone")
        DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("Delivery_Address1") = tmpdatatable.Rows(0).Item("Delivery_Address1")
        DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("Delivery_Address2") = tmpdatatable.Rows(0).Item("Delivery_Address2")
        DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("Delivery_Address3") = tmpdatatable.Rows(0).Item("Delivery_Address3")
        DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("Delivery_PIN") = tmpdatatable.Rows(0).Item("Delivery_PIN")
        DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("Delivery_City") = tmpdatatable.Rows(0).Item("Delivery_City")
        DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("Delivery_State") = tmpdatatable.Rows(0).Item("Delivery_State")
        DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("Delivery_Country") = tmpdatatable.Rows(0).Item("Delivery_Country")

        ' Total_Price comes from PriceXQuantity. Every other total is the SumGridCol result for
        ' the named item column, so the header totals follow the lines already added. The column
        ' names differ in two pairs: Total_GST_with_Cess takes Total_Tax_and_Cess, and
        ' Total_Invoice_Value takes Total_Item_Value.
        DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("Total_Price") = PriceXQuantity()
        DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("Total_Discount") = SumGridCol("Discount_Value")
        DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("Taxable_Value") = SumGridCol("Taxable_Value")
        DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("Total_CGST") = SumGridCol("CGST")
        DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("Total_SGST") = SumGridCol("SGST")
        DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("Total_IGST") = SumGridCol("IGST")
        DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("Total_GST") = SumGridCol("GST")
        DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("Total_Cess") = SumGridCol("Cess")
        DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("Total_GST_with_Cess") = SumGridCol("Total_Tax_and_Cess")
        DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("Total_Invoice_Value") = SumGridCol("Total_Item_Value")
        DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("Narration") = Trim(TextBoxNarration.Text)
        ' The reverse-charge combo text is stored as is. ButtonAdd_Click sets a blank combo to
        ' "No", so after an item has been added this column is not blank.
        DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("Is_ReverseCharge") = Trim(ComboBoxReverseCharge.Text)
        DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("e_Commerce_GSTIN") = Trim(TextBoxECOMGSTIN.Text)

        DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("Transporter_Name") = Trim(TextBoxTransporterName.Text)

        DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("Transport_Mode") = Trim(TextBoxTransportMode.Text)
        DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("Vehicle_Number") = Trim(TextBoxVehicleNumber.Text)

        ' Both IIf branches are constants, so evaluating both has no side effect. SelectedIndex 4
        ' gives "Yes"; 3, or -1 when nothing is selected, gives "No".
        DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("Is_Export_Invoice") = IIf(ComboBoxInvoiceType.SelectedIndex > 3, "Yes", "No")
        DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("Invoice_Type") = Trim(ComboBoxInvoiceType.Text)

        ' Invoice types from the fifth list entry onward (SelectedIndex 4 and up) count as
        ' exports. ButtonAdd_Click uses the same threshold for its shipping checks, so both places
        ' must change together.
        If ComboBoxInvoiceType.SelectedIndex > 3 Then
            DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("Shipping_Bill_No") = Trim(TextBoxExportNumber.Text)
            DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("Shipping_Bill_Date") = DateTimePickerExportDate.Value.ToShortDateString
            DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("Port_Code") = Trim(TextBoxPortCode.Text)
            DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("Export_Type") = Trim(ComboBoxInvoiceType.Text)
        Else
            DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("Shipping_Bill_No") = ""
            ' Shipping_Bill_Date is taken from the picker in both branches, so non-export invoices
            ' also carry a date. The other three shipping columns are blanked.
            DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("Shipping_Bill_Date") = DateTimePickerExportDate.Value.ToShortDateString
            DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("Port_Code") = ""
            DataTable_Invoice.Rows(DataTable_Invoice.Rows.Count - 1).Item("Export_Type") = ""
        End If

        ' Each line gets the invoice number and a 1-based position; with three lines, Item_ID runs
        ' 1, 2, 3. Rows.Add with an ItemArray maps values by column position, so
        ' TmpItemDatatablewithDataGrid and DataTable_Invoice_items need the same column order.
        For i = 0 To TmpItemDatatablewithDataGrid.Rows.Count - 1

            TmpItemDatatablewithDataGrid.Rows(i).Item("Invoice_ID") = ThisInvoice
            TmpItemDatatablewithDataGrid.Rows(i).Item("Item_ID") = i + 1

            DataTable_Invoice_items.Rows.Add(TmpItemDatatablewithDataGrid.Rows(i).ItemArray)
        Next

        ' Item rows are sent before the header row. If the header Update throws, the item Update
        ' has already run.
        DataAdapter_Invoice_items.Update(DataTable_Invoice_items)
        DataAdapter_Invoice.Update(DataTable_Invoice)

    End Sub
    ''' <summary>
    ''' Forwards the invoice number to DoInvoicePrint without changing it.
    ''' </summary>
    Sub callprint(ByVal InvoiceNumber As String)
        DoInvoicePrint(InvoiceNumber)
    End Sub

    ''' <summary>
    ''' Runs the checks in a fixed order and stops at the first failure. Each failure shows a
    ''' message, switches TabControl1 to the tab that holds the field, and focuses it. Once all
    ''' checks pass, it records the line, saves the item master and clears the entry.
    ''' </summary>
    Private Sub ButtonAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdd.Click

        Dim dtSelectedRow() As DataRow
        Dim TmpDataTable_Item As DataTable

        ' A blank reverse-charge choice becomes "No" before any check runs, so later steps and
        ' SaveBill see "No" rather than an empty value.
        If ComboBoxReverseCharge.Text = "" Then ComboBoxReverseCharge.Text = "No"

        TextBoxBAddGSTIN.Text = Trim(TextBoxBAddGSTIN.Text)
        ComboBoxCustomer.Text = Trim(ComboBoxCustomer.Text)
        ' Replace makes a single non-overlapping pass. Two spaces become one, but three spaces
        ' become two, and four become two.
        ComboBoxCustomer.Text = Replace(ComboBoxCustomer.Text, "  ", " ")

        If ComboBoxCustomer.Text = "" Then
            MsgBox("Enter Customer Name", MsgBoxStyle.Exclamation, gProductName)
            TabControl1.SelectedIndex = 0
            ComboBoxCustomer.Focus()
            Exit Sub
        End If

        If ComboBoxItems.Text = "" Then
            MsgBox("Enter Item Name", MsgBoxStyle.Exclamation, gProductName)
            ComboBoxItems.Focus()
            Exit Sub
        End If

        ' The GSTIN checks run only on non-empty text. A blank GSTIN passes here; the
        ' reverse-charge check further down is the only place that demands one.
        If Not TextBoxBAddGSTIN.Text = "" Then
            If Not Sko_GSTIN(TextBoxBAddGSTIN.Text) Then
                MsgBox("Check GSTIN Number of Billing Address", MsgBoxStyle.Exclamation, gProductName)
                TabControl1.SelectedIndex = 1
                TextBoxBAddGSTIN.Focus()
                Exit Sub
            End If
        End If

        If Not TextBoxDAddGSTIN.Text = "" Then
            If Not Sko_GSTIN(TextBoxDAddGSTIN.Text) Then
                MsgBox("Check GSTIN Number of Delivery Address", MsgBoxStyle.Exclamation, gProductName)
                TabControl1.SelectedIndex = 2
                TextBoxDAddGSTIN.Focus()
                Exit Sub
            End If
        End If


        If Not TextBoxBAddGSTIN.Text = "" AndAlso ComboBoxBAddState.Text <> "" Then
            ' The last two characters of the chosen state text must equal the first two characters
            ' of the GSTIN. A state entry ending in "27" needs a GSTIN that starts with "27". A
            ' blank state is caught by its own check below.
            If Not Mid(TextBoxBAddGSTIN.Text, 1, 2) = Mid(ComboBoxBAddState.Text, Len(ComboBoxBAddState.Text) - 1, 2) Then
                MsgBox("Check GSTIN Number of Billing Address. It should Match with the State that you have chosen.", MsgBoxStyle.Exclamation, gProductName)
                TabControl1.SelectedIndex = 1
                TextBoxBAddGSTIN.Focus()
                Exit Sub
            End If
        End If

        ' Applies the same last-two-characters state rule as the billing check, but reports on the
        ' delivery tab.
        If Not TextBoxDAddGSTIN.Text = "" AndAlso ComboBoxDAddState.Text <> "" Then
            If Not Mid(TextBoxDAddGSTIN.Text, 1, 2) = Mid(ComboBoxDAddState.Text, Len(ComboBoxDAddState.Text) - 1, 2) Then
                MsgBox("Check GSTIN Number of Delivery Address. It should Match with the State that you have chosen.", MsgBoxStyle.Exclamation, gProductName)
                TabControl1.SelectedIndex = 2
                TextBoxDAddGSTIN.Focus()
                Exit Sub
            End If
        End If

        ' doCalc runs after the GSTIN checks and before the total text boxes are read by the value
        ' checks further down.
        doCalc()

        If ComboBoxBAddState.Text = "" Then
            MsgBox("Billing State cannot be blank.", MsgBoxStyle.Critical, gProductName)
            TabControl1.SelectedIndex = 1
            ComboBoxBAddState.Focus()
            Exit Sub
        End If
        If ComboBoxDAddState.Text = "" Then
            MsgBox("Delivery State cannot be blank.", MsgBoxStyle.Critical, gProductName)
            TabControl1.SelectedIndex = 2
            ComboBoxDAddState.Focus()
            Exit Sub
        End If

        If ComboBoxGS.Text = "" Then
            MsgBox("Select Goods or Services", MsgBoxStyle.Exclamation, gProductName)
            ComboBoxGS.Focus()
            Exit Sub
        End If

        If ComboBoxUOM.Text = "" Then
            MsgBox("Unit of Measurement cannot be blank.", MsgBoxStyle.Critical, gProductName)
            ComboBoxUOM.Focus()
            Exit Sub
        End If

        ' Export entries need a shipping bill number and a port code. The export date has no check
        ' because a DateTimePicker always holds a value.
        If ComboBoxInvoiceType.SelectedIndex > 3 Then
            If TextBoxExportNumber.Text = "" Then
                MsgBox("Shipping Bill Number cannot be blank", MsgBoxStyle.Critical, gProductName)
                TabControl1.SelectedIndex = 3
                TextBoxExportNumber.Focus()
                Exit Sub
            End If
            If TextBoxPortCode.Text = "" Then
                MsgBox("Shipping Port Code cannot be blank", MsgBoxStyle.Critical, gProductName)
                TabControl1.SelectedIndex = 3
                TextBoxPortCode.Focus()
                Exit Sub
            End If
        End If

        ' Reverse charge is detected here by SelectedIndex 1, whereas SaveBill stores the combo's
        ' text.
        If (ComboBoxReverseCharge.SelectedIndex = 1) And (TextBoxDAddGSTIN.Text = "") Then
            MsgBox("If it is a Reverse Charge Bill, Delivery GSTIN is mandatory", MsgBoxStyle.Critical, gProductName)
            TabControl1.SelectedIndex = 2
            TextBoxDAddGSTIN.Focus()
            Exit Sub
        End If

        If Not TextBoxECOMGSTIN.Text = "" Then
            If Not Sko_GSTIN(TextBoxECOMGSTIN.Text) Then
                MsgBox("Check GSTIN Number of E-commerce", MsgBoxStyle.Exclamation, gProductName)
                TabControl1.SelectedIndex = 4
                TextBoxECOMGSTIN.Focus()
                Exit Sub
            End If
        End If

        ' Returns to the first tab and disables the header group boxes, which locks the customer
        ' and invoice details once an item has passed the header checks.
        TabControl1.SelectedIndex = 0
        GroupBoxTab1.Enabled = False
        GroupBoxTab2.Enabled = False
        GroupBoxTab3.Enabled = False
        GroupBoxTab4P.Enabled = False
        GroupBoxTab5.Enabled = False

        ' Zero and negative totals are both rejected, so each value must be strictly above 0.
        If ToNumber(TextBoxTotalTaxableValue.Text) <= 0 Then
            MsgBox("Total Taxable Value cannot be zero", MsgBoxStyle.Critical, gProductName)
            TextBoxTotalTaxableValue.Focus()
            Exit Sub
        End If

        If ToNumber(TextBoxQuantity.Text) <= 0 Then
            MsgBox("Total Quantity cannot be zero", MsgBoxStyle.Critical, gProductName)
            TextBoxQuantity.Focus()
            Exit Sub
        End If

        If ToNumber(TextBoxTotalItemValue.Text) <= 0 Then
            MsgBox("Total Total Item Value  cannot be zero", MsgBoxStyle.Critical, gProductName)
            TextBoxTotalItemValue.Focus()
            Exit Sub
        End If


        ' Copies the entry row into the line table by position, so both temporary tables must
        ' share a column order. The line is appended before the item master is touched, so it is
        ' recorded even when the typed name matches no DataTable_Items row.
        TmpItemDatatablewithDataGrid.Rows.Add(TmpItemDatatablePrePopulate.Rows(0).ItemArray)

        ' A SelectedIndex below zero means the typed name is not a list entry, so a new master
        ' item is built. Clone copies the schema but no rows, which gives a one-row scratch table
        ' in DataTable_Items' column order. Its ItemArray is then added to DataTable_Items, saved,
        ' and LoadItems is called.
        If ComboBoxItems.SelectedIndex < 0 Then
            TmpDataTable_Item = DataTable_Items.Clone() ' Copy Table Structure
            TmpDataTable_Item.Rows.Add()
            TmpDataTable_Item.Rows(0).Item("Item_Name") = ComboBoxItems.Text
            TmpDataTable_Item.Rows(0).Item("Item_Code") = TextBoxItemCode.Text
            TmpDataTable_Item.Rows(0).Item("Goods_Service") = ComboBoxGS.Text
            TmpDataTable_Item.Rows(0).Item("HSN_SAC") = TextBoxHSN.Text
            TmpDataTable_Item.Rows(0).Item("UOM") = ComboBoxUOM.Text
            TmpDataTable_Item.Rows(0).Item("Unit_Price") = ToNumber(TextBoxUnitPrice.Text)
            TmpDataTable_Item.Rows(0).Item("GST_Rate") = ToNumber(ComboBoxGSTRate.Text)
            TmpDataTable_Item.Rows(0).Item("Cess_Rate") = ToNumber(TextBoxCessRate.Text)
            DataTable_Items.Rows.Add(TmpDataTable_Item.Rows(0).ItemArray)
            DataAdapter_Items.Update(DataTable_Items)
            LoadItems()
        Else
            ' Single quotes are doubled for the filter expression, so the name Men's Shirt becomes
            ' Item_Name = 'Men''s Shirt'. Only the first match is overwritten. If there is no
            ' match, the master table is left unchanged and no Update runs.
            dtSelectedRow = DataTable_Items.Select("Item_Name = '" & Replace(ComboBoxItems.Text, "'", "''") & "'")

            If dtSelectedRow.Length > 0 Then
                dtSelectedRow(0).Item("Item_Code") = TextBoxItemCode.Text
                dtSelectedRow(0).Item("Item_Name") = ComboBoxItems.Text
                dtSelectedRow(0).Item("Goods_Service") = ComboBoxGS.Text
                dtSelectedRow(0).Item("HSN_SAC") = TextBoxHSN.Text
                dtSelectedRow(0).Item("UOM") = ComboBoxUOM.Text
                dtSelectedRow(0).Item("Unit_Price") = ToNumber(TextBoxUnitPrice.Text)
                dtSelectedRow(0).Item("GST_Rate") = ToNumber(ComboBoxGSTRate.Text)
                dtSelectedRow(0).Item("Cess_Rate") = ToNumber(TextBoxCessRate.Text)
                DataAdapter_Items.Update(DataTable_Items)
            End If
        End If


        ' Clear removes the used entry row, and Rows.Add puts back one blank row. The next call
        ' reads Rows(0) of this table, so it must never be left empty.
        TmpItemDatatablePrePopulate.Clear()
        TmpItemDatatablePrePopulate.Rows.Add()

        ' LoadTotalValues is called only after the new line has been appended, so it sees this
        ' item among the lines.
        LoadTotalValues()


        ' Suspending and resuming the binding makes controls bound through
        ' ActiveDataSourceForItems pick up the reset row. Resuming can move the item list back to its
        ' first row and fill the entry from that item, so the entry is cleared after it.
        ActiveDataSourceForItems.SuspendBinding()
        ActiveDataSourceForItems.ResumeBinding()
        ClearItems()

        ' The answer only decides which control gets focus. The entry is already cleared either
        ' way.
        If MsgBox("Do you wish to add another item to this Bill?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Add another Item?") = MsgBoxResult.Yes Then
            ComboBoxItems.Focus()
        Else
            ButtonSave.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Resets each item entry control to an empty text or to no selection. Customer, address and
    ''' header controls are not touched, so they carry over to the next item.
    ''' </summary>
    Sub ClearItems()
        ' Under Mono, the first SelectedIndex = -1 of a bound list can move it to its first row, which
        ' fills the entry from that item; the fields are cleared after it and the index is reset again.
        ComboBoxItems.SelectedIndex = -1
        ComboBoxItems.Text = ""
        TextBoxItemCode.Text = ""
        ComboBoxGS.SelectedIndex = -1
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
End Class

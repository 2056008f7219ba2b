' Turns the purchase-invoice entry fields into one calculated item row and then validates and
' saves the bill. Each numeric text box filters keystrokes on KeyPress and calls doCalc on
' LostFocus, so every field edit recomputes taxable value, GST split, cess and item total into the
' first row of TmpItemDatatablePrePopulate. The two discount boxes update each other before
' recalculating. ButtonSave_Click checks the header fields and item list, builds a one-row
' customer table from the address fields, and after confirmation writes a new customer if needed,
' calls SaveBill, then updates the item and invoice adapters in that order before reloading and
' closing.
Partial Public Class FormNewPurchaseInvoice
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Only row 0 is used. Nothing is written unless the form is active and that row exists, but
    ''' the grid formatting at the end runs in either case.
    ''' </summary>
    Public Sub doCalc()

        If isFormActive = True AndAlso TmpItemDatatablePrePopulate.Rows.Count > 0 Then
            'assuming that there is only one row in this datagrid. This function should be called when that one row needs to recalculated, save or update db.
            TmpItemDatatablePrePopulate.Rows(0)("Item_Name") = ComboBoxItems.Text
            TmpItemDatatablePrePopulate.Rows(0)("Goods_Service") = ComboBoxGS.Text
            TmpItemDatatablePrePopulate.Rows(0)("Item_Code") = TextBoxItemCode.Text
            ' ToNumber turns the box text into a number before storing it.
            TmpItemDatatablePrePopulate.Rows(0)("Unit_Price") = ToNumber(TextBoxUnitPrice.Text)
            TmpItemDatatablePrePopulate.Rows(0)("Quantity") = ToNumber(TextBoxQuantity.Text)
            TmpItemDatatablePrePopulate.Rows(0)("Discount_percentage") = ToNumber(TextBoxDiscount_pc.Text)
            ' Only the discount amount reduces the taxable value below. The percentage is stored
            ' for reference and reaches the amount only through the percentage box's LostFocus
            ' handler.
            TmpItemDatatablePrePopulate.Rows(0)("Discount_Value") = ToNumber(TextBoxDiscountValue.Text)
            ' Taxable value is price times quantity minus the discount amount, for example 50 x
            ' 100 - 500 = 4500.
            Dim ItemTaxableValue As Double = ToNumber(ToNumber(TextBoxUnitPrice.Text) * ToNumber(TextBoxQuantity.Text) - ToNumber(TextBoxDiscountValue.Text))
            If DataTable_Organisation.Rows(0)("RoundOff") = "Yes" Then
                ' CLng rounds to the nearest whole number, with halves going to the even number,
                ' so 4500.5 becomes 4500 and 4501.5 becomes 4502.
                ItemTaxableValue = CLng(ItemTaxableValue)
            End If
            TmpItemDatatablePrePopulate.Rows(0)("Taxable_Value") = ItemTaxableValue

            ' The total taxable box shows just this one row's value, to two decimals.
            TextBoxTotalTaxableValue.Text = Format(ItemTaxableValue, "0.00")
            TmpItemDatatablePrePopulate.Rows(0)("HSN_SAC") = TextBoxHSN.Text

            TmpItemDatatablePrePopulate.Rows(0)("UOM") = ComboBoxUOM.Text
            TmpItemDatatablePrePopulate.Rows(0)("GST_Rate") = ToNumber(ComboBoxGSTRate.Text)

            ' When the supplier state matches the organisation state, the rate is split evenly
            ' between CGST and SGST. For example, 18% on 1000 gives CGST_Rate and SGST_Rate of
            ' 9.00, and CGST and SGST of 90.00 each.
            If ComboBoxBAddState.Text = gOrgState Then
                TmpItemDatatablePrePopulate.Rows(0)("IGST_Rate") = "0"
                TmpItemDatatablePrePopulate.Rows(0)("IGST") = "0"
                TmpItemDatatablePrePopulate.Rows(0)("CGST_Rate") = Format((ToNumber(ComboBoxGSTRate.Text) / 2), "0.00")
                TmpItemDatatablePrePopulate.Rows(0)("CGST") = Format((ToNumber(ComboBoxGSTRate.Text) / 200 * ItemTaxableValue), "0.00")
                TmpItemDatatablePrePopulate.Rows(0)("SGST_Rate") = Format((ToNumber(ComboBoxGSTRate.Text) / 2), "0.00")
                TmpItemDatatablePrePopulate.Rows(0)("SGST") = Format((ToNumber(ComboBoxGSTRate.Text) / 200 * ItemTaxableValue), "0.00")
            Else
                ' The split also applies when the typed state differs but no delivery state is set
                ' and the stored billing state matches the organisation. Otherwise the full rate
                ' goes to IGST, so 18% on 1000 gives IGST of 180.00.
                If CustomerDeliveryState = "" AndAlso CustomerBillingState = gOrgState Then
                    TmpItemDatatablePrePopulate.Rows(0)("IGST_Rate") = "0"
                    TmpItemDatatablePrePopulate.Rows(0)("IGST") = "0"
                    TmpItemDatatablePrePopulate.Rows(0)("CGST_Rate") = Format((ToNumber(ComboBoxGSTRate.Text) / 2), "0.00")
                    TmpItemDatatablePrePopulate.Rows(0)("CGST") = Format((ToNumber(ComboBoxGSTRate.Text) / 200 * ItemTaxableValue), "0.00")
                    TmpItemDatatablePrePopulate.Rows(0)("SGST_Rate") = Format((ToNumber(ComboBoxGSTRate.Text) / 2), "0.00")
                    TmpItemDatatablePrePopulate.Rows(0)("SGST") = Format((ToNumber(ComboBoxGSTRate.Text) / 200 * ItemTaxableValue), "0.00")
                Else
                    TmpItemDatatablePrePopulate.Rows(0)("IGST_Rate") = Format(ToNumber(ComboBoxGSTRate.Text), "0.00")
                    TmpItemDatatablePrePopulate.Rows(0)("IGST") = Format((ToNumber(ComboBoxGSTRate.Text) / 100 * ItemTaxableValue), "0.00")
                    TmpItemDatatablePrePopulate.Rows(0)("CGST_Rate") = "0"
                    TmpItemDatatablePrePopulate.Rows(0)("CGST") = "0"
                    TmpItemDatatablePrePopulate.Rows(0)("SGST_Rate") = "0"
                    TmpItemDatatablePrePopulate.Rows(0)("SGST") = "0"
                End If
            End If

            TmpItemDatatablePrePopulate.Rows(0)("Cess_Rate") = ToNumber(TextBoxCessRate.Text)
            ' Cess is stored unformatted at full precision, for example 1% of 1000 = 10.
            TmpItemDatatablePrePopulate.Rows(0)("Cess") = ToNumber(TextBoxCessRate.Text) / 100 * ItemTaxableValue

            ' Prefixing "0" turns an empty cell into "0" before conversion, and "090.00" still
            ' reads as 90.
            TmpItemDatatablePrePopulate.Rows(0)("GST") = ToNumber("0" & TmpItemDatatablePrePopulate.Rows(0)("IGST")) + CDbl("0" & TmpItemDatatablePrePopulate.Rows(0)("CGST")) + CDbl("0" & TmpItemDatatablePrePopulate.Rows(0)("SGST"))
            TmpItemDatatablePrePopulate.Rows(0)("Total_Tax_and_Cess") = ToNumber(TmpItemDatatablePrePopulate.Rows(0)("GST") + TmpItemDatatablePrePopulate.Rows(0)("Cess"))
            If DataTable_Organisation.Rows(0)("RoundOff") = "Yes" Then
                ' With round-off on, each tax part is rounded to a whole number and GST and the
                ' total are rebuilt from the rounded parts. CGST and SGST of 45.45 each become 45
                ' + 45 = 90, not a rounded 90.90 = 91.
                TmpItemDatatablePrePopulate.Rows(0)("IGST") = CLng(TmpItemDatatablePrePopulate.Rows(0)("IGST"))
                TmpItemDatatablePrePopulate.Rows(0)("CGST") = CLng(TmpItemDatatablePrePopulate.Rows(0)("CGST"))
                TmpItemDatatablePrePopulate.Rows(0)("SGST") = CLng(TmpItemDatatablePrePopulate.Rows(0)("SGST"))
                TmpItemDatatablePrePopulate.Rows(0)("Cess") = CLng(TmpItemDatatablePrePopulate.Rows(0)("Cess"))
                TmpItemDatatablePrePopulate.Rows(0)("GST") = CLng(TmpItemDatatablePrePopulate.Rows(0)("IGST")) + CLng("0" & TmpItemDatatablePrePopulate.Rows(0)("CGST")) + CLng("0" & TmpItemDatatablePrePopulate.Rows(0)("SGST"))
                TmpItemDatatablePrePopulate.Rows(0)("Total_Tax_and_Cess") = TmpItemDatatablePrePopulate.Rows(0)("GST") + CLng(TmpItemDatatablePrePopulate.Rows(0)("Cess"))
            End If
            ' The reverse-charge combo at index 0 multiplies tax by 1, and any other index by 0.
            ' So 1000 taxable with 180 tax gives a total of 1180 or 1000.
            Dim ItemTotalValue As Double = ToNumber(ItemTaxableValue + ToNumber(TmpItemDatatablePrePopulate.Rows(0)("Total_Tax_and_Cess")) * IIf(ComboBoxReverseCharge.SelectedIndex = 0, 1, 0))
            'special round off code:
            If DataTable_Organisation.Rows(0)("RoundOff") = "Yes" Then
                ItemTotalValue = CLng(ItemTotalValue)
            End If

            TextBoxTotalItemValue.Text = Format(ToNumber(ItemTotalValue), "0.00")
            TmpItemDatatablePrePopulate.Rows(0)("Total_Item_Value") = ToNumber(ItemTotalValue)
        End If
        Dim iCol As Integer
        ' Columns from index 10 onward get right alignment and two-decimal number format. The
        ' first ten keep their default style.
        For iCol = 10 To DataGridView1.Columns.Count - 1
            DataGridView1.Columns(iCol).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DataGridView1.Columns(iCol).DefaultCellStyle.Format = "#,##0.00"
        Next
        For iCol = 0 To DataGridView2.Columns.Count - 1
            DataGridView2.Columns(iCol).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DataGridView2.Columns(iCol).DefaultCellStyle.Format = "#,##0.00"
        Next
    End Sub


    Private Sub TextBoxUnitPrice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxUnitPrice.KeyPress
        ' Enter (13), Backspace (8), digits and the full stop (46) are let through. Any other key
        ' shows a message, and e.Handled stops it from reaching the box.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) AndAlso Asc(e.KeyChar) <> 46 Then
            MessageBox.Show("Please enter numbers only")
            e.Handled = True
        End If
    End Sub


    Private Sub TextBoxUnitPrice_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxUnitPrice.LostFocus
        ' Leaving the price box triggers a full recalculation of the row.
        doCalc()
    End Sub


    Private Sub TextBoxQuantity_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxQuantity.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) AndAlso Asc(e.KeyChar) <> 46 Then
            MessageBox.Show("Please enter numbers only")
            e.Handled = True
        End If
    End Sub

    Private Sub TextBoxQuantity_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxQuantity.LostFocus
        doCalc()
    End Sub

    Private Sub TextBoxDiscount_pc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxDiscount_pc.KeyPress

    End Sub

    ''' <summary>
    ''' Recomputes the discount amount from the percentage before doCalc, since doCalc reads only
    ''' the amount. For example, 50 x 100 x 10 / 100 = 500.00.
    ''' </summary>
    Private Sub TextBoxDiscount_pc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxDiscount_pc.LostFocus
        'change discount value in text box
        TextBoxDiscountValue.Text = Format(ToNumber(TextBoxUnitPrice.Text) * ToNumber(TextBoxQuantity.Text) * ToNumber(TextBoxDiscount_pc.Text) / 100, "0.00")
        doCalc()
    End Sub

    Private Sub TextBoxDiscountValue_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxDiscountValue.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) AndAlso Asc(e.KeyChar) <> 46 Then
            MessageBox.Show("Please enter numbers only")
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Setting the percentage box here does not fire its LostFocus handler, so the typed amount is
    ''' kept.
    ''' </summary>
    Private Sub TextBoxDiscountValue_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxDiscountValue.LostFocus
        ' This is the reverse of the percentage handler. Example: 50 x 100 / (100 x 5) = 10.00.
        ' With price or quantity at zero there is no percentage and 0.00 is shown. doCalc then
        ' uses the typed amount.
        Dim PriceTimesQuantity As Double = ToNumber(TextBoxUnitPrice.Text) * ToNumber(TextBoxQuantity.Text)
        TextBoxDiscount_pc.Text = Format(IIf(PriceTimesQuantity = 0, 0, ToNumber(TextBoxDiscountValue.Text) * 100 / PriceTimesQuantity), "0.00")
        doCalc()
    End Sub

    ''' <summary>
    ''' This handler and the other price-after-discount and freight handlers carry no Handles
    ''' clause, so they run only when attached with AddHandler.
    ''' </summary>
    Private Sub TextBoxPriceAfterDiscount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) AndAlso Asc(e.KeyChar) <> 46 Then
            MessageBox.Show("Please enter numbers only")
            e.Handled = True
        End If
    End Sub

    Private Sub TextBoxPriceAfterDiscount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        doCalc()
    End Sub

    Private Sub TextBoxFreight_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) AndAlso Asc(e.KeyChar) <> 46 Then
            MessageBox.Show("Please enter numbers only")
            e.Handled = True
        End If
    End Sub

    Private Sub TextBoxFreight_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        doCalc()
    End Sub

    Private Sub TextBoxCessRate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxCessRate.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) AndAlso Asc(e.KeyChar) <> 46 Then
            MessageBox.Show("Please enter numbers only")
            e.Handled = True
        End If
    End Sub

    Private Sub TextBoxCessRate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxCessRate.LostFocus
        doCalc()
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order and each one exits before anything is written, leaving the form
    ''' open with focus on the field to correct.
    ''' </summary>
    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        If TextBoxSupplierInvoiceNumber.Text = "" Then
            MsgBox("Check Invoice Number.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, gProductName)
            TextBoxSupplierInvoiceNumber.Focus()
            Exit Sub
        End If
        ' With more than ten purchase invoices loaded and no registration, the register dialog
        ' opens and the save stops. Save has to be clicked again afterwards.
        If DataTable_Purchase_Invoice.Rows.Count > 10 AndAlso gIsRegistered = False Then
            MsgBox("Kindly Register the software to continue using.", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, gProductName)
            DialogRegister.ShowDialog()
            Exit Sub
        End If
        If ComboBoxBAddState.Text = "" Then
            MsgBox("Supplier State cannot be blank.", MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, gProductName)
            ' Switches to the second tab so the state combo is visible before it takes focus.
            TabControl1.SelectedIndex = 1
            ComboBoxBAddState.Focus()
            Exit Sub
        End If
        If ComboBoxCustomer.Text = "" Then
            MsgBox("Enter Customer Name", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, gProductName)
            ComboBoxCustomer.Focus()
            Exit Sub
        End If
        If TmpItemDatatablewithDataGrid.Rows.Count = 0 Then
            MsgBox("Enter some items for this bill.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, gProductName)
            ComboBoxItems.Focus()
            Exit Sub
        End If
        Dim tmpCustomerDatatable As DataTable
        ' Clone copies only the customer table's columns. That lets the new row's ItemArray be
        ' added to DataTable_Customers below with matching column order.
        tmpCustomerDatatable = DataTable_Customers.Clone
        tmpCustomerDatatable.Rows.Add()
        tmpCustomerDatatable.Rows(0)("Customer_Name") = ComboBoxCustomer.Text
        tmpCustomerDatatable.Rows(0)("Billing_Address1") = TextBoxBAdd1.Text
        tmpCustomerDatatable.Rows(0)("Billing_Address2") = TextBoxBAdd2.Text
        tmpCustomerDatatable.Rows(0)("Billing_Address3") = TextBoxBAdd3.Text
        tmpCustomerDatatable.Rows(0)("Billing_City") = TextBoxBAddCity.Text
        tmpCustomerDatatable.Rows(0)("Billing_PIN") = TextBoxBAddPIN.Text
        tmpCustomerDatatable.Rows(0)("GSTIN_of_Billing_Address") = TextBoxBAddGSTIN.Text
        tmpCustomerDatatable.Rows(0)("Billing_Phone") = TextBoxBAddPhone.Text
        tmpCustomerDatatable.Rows(0)("Billing_State") = ComboBoxBAddState.Text
        ' Mid from Len - 1 keeps the last two characters of the state text as the state code.
        tmpCustomerDatatable.Rows(0)("Billing_State_Code") = Mid(ComboBoxBAddState.Text, Len(ComboBoxBAddState.Text) - 1)
        tmpCustomerDatatable.Rows(0)("Billing_Country") = "INDIA-IN"

        ' Answering No leaves the form open and nothing is saved.
        If MsgBox("Do you wish to save this Bill?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Save?") = MsgBoxResult.Yes Then
            ' A negative index means the typed name is not in the list. The new customer is written
            ' to the database only with the bill.
            If ComboBoxCustomer.SelectedIndex < 0 Then
                'this is a new customer, so create a new entry in customer table.
                DataTable_Customers.Rows.Add(tmpCustomerDatatable.Rows(0).ItemArray)
                ' The customer adapter is written before SaveBill runs.
                DataAdapter_Customers.Update(DataTable_Customers)
            End If

            ' SaveBill receives the one-row customer table. The item rows are then written before
            ' the invoice rows, and LoadPurchaseInvoice runs only after both adapters have
            ' updated.
            SaveBill(tmpCustomerDatatable)
            DataAdapter_Purchase_Invoice_items.Update(DataTable_Purchase_Invoice_items)
            DataAdapter_Purchase_Invoice.Update(DataTable_Purchase_Invoice)
            LoadPurchaseInvoice()
            MsgBox("Purchase Bill Saved", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, gProductName)
            ' The form closes only after the success message is dismissed.
            Me.Close()
        End If
    End Sub


End Class

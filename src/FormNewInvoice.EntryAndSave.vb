' Fills in a new invoice from the customer and item lists, recalculates the line being entered and
' saves the bill. Picking a customer copies its billing and delivery addresses into the text
' boxes. Picking an item copies its price, rates and codes, then calls doCalc. doCalc reads the
' entry boxes into row 0 of TmpItemDatatablePrePopulate, works out taxable value, the tax split by
' comparing states with gOrgState, cess and the item total, then formats both grids. The numeric
' boxes filter keystrokes and call doCalc when they lose focus, and the two discount boxes first
' bring each other into step. Saving checks the fields in a fixed order, builds a one-row customer
' table and, once confirmed, writes the customer, items and invoice through their data adapters.
Partial Public Class FormNewInvoice
    Inherits System.Windows.Forms.Form

    Private Sub ComboBoxCustomer_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxCustomer.SelectedIndexChanged
        ' An index of -1 means no list entry is chosen, for example a typed name or a cleared box.
        ' In that case the address boxes keep their text and only the two state boxes are reset to
        ' gOrgState.
        If ComboBoxCustomer.SelectedIndex >= 0 Then
            Try
                ' Exit Sub here leaves the whole handler, so DetermineIntraOrInterSupply below is
                ' also skipped while the form is inactive.
                If Not isFormActive Then Exit Sub

                Dim DataRow_Customers() As DataRow

                ' Single quotes in the name are doubled so the filter expression stays valid for
                ' names with an apostrophe. If names repeat, only the first matching row is used.
                DataRow_Customers = DataTable_Customers.Select("Customer_Name = '" & Replace(ComboBoxCustomer.Text, "'", "''") & "'")

                ' With no match the boxes keep what they held. An exception during the lookup ends
                ' in the Catch, and execution still goes on to DetermineIntraOrInterSupply.
                If DataRow_Customers.Length > 0 Then
                    TextBoxBAdd1.Text = DataRow_Customers(0)("Billing_Address1").ToString
                    TextBoxBAdd2.Text = DataRow_Customers(0)("Billing_Address2").ToString
                    TextBoxBAdd3.Text = DataRow_Customers(0)("Billing_Address3").ToString
                    TextBoxBAddCity.Text = DataRow_Customers(0)("Billing_City").ToString
                    TextBoxBAddPIN.Text = DataRow_Customers(0)("Billing_PIN").ToString
                    TextBoxBAddGSTIN.Text = DataRow_Customers(0)("GSTIN_of_Billing_Address").ToString
                    TextBoxBAddPhone.Text = DataRow_Customers(0)("Billing_Phone").ToString
                    ComboBoxBAddState.Text = DataRow_Customers(0)("Billing_State").ToString

                    TextBoxDAdd1.Text = DataRow_Customers(0)("Delivery_Address1").ToString
                    TextBoxDAdd2.Text = DataRow_Customers(0)("Delivery_Address2").ToString
                    TextBoxDAdd3.Text = DataRow_Customers(0)("Delivery_Address3").ToString
                    TextBoxDAddCity.Text = DataRow_Customers(0)("Delivery_City").ToString
                    TextBoxDAddPIN.Text = DataRow_Customers(0)("Delivery_PIN").ToString
                    TextBoxDAddGSTIN.Text = DataRow_Customers(0)("GSTIN_of_Delivery_Address").ToString
                    TextBoxDAddPhone.Text = DataRow_Customers(0)("Delivery_Phone").ToString
                    ComboBoxDAddState.Text = DataRow_Customers(0)("Delivery_State").ToString

                End If

            Catch ex As Exception

            End Try
        Else
            ComboBoxBAddState.Text = gOrgState
            ComboBoxDAddState.Text = gOrgState
        End If

        ' Runs after either branch, so the supply check sees the state boxes as they were just
        ' filled or reset.
        DetermineIntraOrInterSupply()

    End Sub
    Private Sub ComboBoxItems_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxItems.SelectedIndexChanged
        Try

            ' Only a real selection is looked up. The inactive-form exit below leaves the whole
            ' handler, so doCalc is skipped as well.
            If ComboBoxItems.SelectedIndex > -1 Then


                If Not isFormActive Then Exit Sub

                Dim DataRow_Items() As DataRow

                ' Same lookup pattern as for customers: quotes are doubled and the first matching
                ' row wins.
                DataRow_Items = DataTable_Items.Select("Item_Name = '" & Replace(ComboBoxItems.Text, "'", "''") & "'")

                If DataRow_Items.Length > 0 Then

                    ' Price, GST rate and cess rate pass through ToNumber and are shown with two
                    ' decimals, so a stored 250 becomes 250.00.
                    TextBoxUnitPrice.Text = Format(ToNumber(DataRow_Items(0)("Unit_Price").ToString), "0.00")

                    ' Quantity and discount get defaults only when they are empty, so values
                    ' already typed for this line survive a change of item.
                    If TextBoxQuantity.Text = Nothing Then TextBoxQuantity.Text = "1.00"
                    If TextBoxDiscount_pc.Text = Nothing Then TextBoxDiscount_pc.Text = "0.00"

                    ComboBoxGSTRate.Text = Format(ToNumber(DataRow_Items(0)("GST_Rate").ToString), "0.00")
                    TextBoxCessRate.Text = Format(ToNumber(DataRow_Items(0)("Cess_Rate").ToString), "0.00")
                    ComboBoxGS.Text = DataRow_Items(0)("Goods_Service").ToString
                    TextBoxHSN.Text = DataRow_Items(0)("HSN_SAC").ToString
                    TextBoxItemCode.Text = DataRow_Items(0)("Item_Code").ToString
                    ComboBoxUOM.Text = DataRow_Items(0)("UOM").ToString

                End If

            End If
        Catch ex As Exception

        End Try

        ' Reached even when no item matched or the lookup threw, so the line totals follow
        ' whatever the boxes now hold.
        doCalc()
    End Sub
    ''' <summary>
    ''' Recomputes the line in row 0 of TmpItemDatatablePrePopulate from the entry boxes, then
    ''' reapplies the grid number formats. The row work happens only while the form is active and
    ''' that table has at least one row.
    ''' </summary>
    Public Sub doCalc()
        Dim TaxableValue As Double
        Dim TotalItemValue As Double
        Dim ColIndex As Integer = 10


        If isFormActive AndAlso TmpItemDatatablePrePopulate.Rows.Count > 0 Then

            TmpItemDatatablePrePopulate.Rows(0)("Item_Name") = ComboBoxItems.Text
            TmpItemDatatablePrePopulate.Rows(0)("Unit_Price") = ToNumber(TextBoxUnitPrice.Text)
            TmpItemDatatablePrePopulate.Rows(0)("Quantity") = ToNumber(TextBoxQuantity.Text)
            TmpItemDatatablePrePopulate.Rows(0)("Discount_percentage") = ToNumber(TextBoxDiscount_pc.Text)
            TmpItemDatatablePrePopulate.Rows(0)("Discount_Value") = ToNumber(TextBoxDiscountValue.Text)
            ' Taxable value is price times quantity less the discount value, for example 250 × 4 −
            ' 100 = 900. The result is passed back through ToNumber as text, the same parser used
            ' for the boxes.
            TaxableValue = ToNumber(CStr(ToNumber(TextBoxUnitPrice.Text) * ToNumber(TextBoxQuantity.Text) - ToNumber(TextBoxDiscountValue.Text)))
            TmpItemDatatablePrePopulate.Rows(0)("Taxable_Value") = TaxableValue
            TextBoxTotalTaxableValue.Text = Format(TaxableValue, "0.00")
            TmpItemDatatablePrePopulate.Rows(0)("HSN_SAC") = TextBoxHSN.Text
            TmpItemDatatablePrePopulate.Rows(0)("UOM") = ComboBoxUOM.Text
            TmpItemDatatablePrePopulate.Rows(0)("GST_Rate") = ToNumber(ComboBoxGSTRate.Text)

            ' Delivery into the organisation's own state splits the GST rate evenly between CGST
            ' and SGST. For example, 18% on 900 gives rates of 9.00 and amounts of 18 / 200 × 900
            ' = 81.00 each, with IGST at 0.
            If ComboBoxDAddState.Text = gOrgState Then
                TmpItemDatatablePrePopulate.Rows(0)("IGST_Rate") = "0"
                TmpItemDatatablePrePopulate.Rows(0)("IGST") = "0"
                TmpItemDatatablePrePopulate.Rows(0)("CGST_Rate") = Format(ToNumber(ComboBoxGSTRate.Text) / 2, "0.00")
                TmpItemDatatablePrePopulate.Rows(0)("CGST") = Format(ToNumber(ComboBoxGSTRate.Text) / 200 * TaxableValue, "0.00")
                TmpItemDatatablePrePopulate.Rows(0)("SGST_Rate") = Format(ToNumber(ComboBoxGSTRate.Text) / 2, "0.00")
                TmpItemDatatablePrePopulate.Rows(0)("SGST") = Format(ToNumber(ComboBoxGSTRate.Text) / 200 * TaxableValue, "0.00")
            Else
                ' When the delivery state differs, the even split is still used if
                ' CustomerDeliveryState is empty and CustomerBillingState equals gOrgState.
                ' Otherwise the whole rate goes to IGST, for example 18 / 100 × 900 = 162.00.
                If CustomerDeliveryState = "" AndAlso CustomerBillingState = gOrgState Then
                    TmpItemDatatablePrePopulate.Rows(0)("IGST_Rate") = "0"
                    TmpItemDatatablePrePopulate.Rows(0)("IGST") = "0"
                    TmpItemDatatablePrePopulate.Rows(0)("CGST_Rate") = Format(ToNumber(ComboBoxGSTRate.Text) / 2, "0.00")
                    TmpItemDatatablePrePopulate.Rows(0)("CGST") = Format(ToNumber(ComboBoxGSTRate.Text) / 200 * TaxableValue, "0.00")
                    TmpItemDatatablePrePopulate.Rows(0)("SGST_Rate") = Format(ToNumber(ComboBoxGSTRate.Text) / 2, "0.00")
                    TmpItemDatatablePrePopulate.Rows(0)("SGST") = Format(ToNumber(ComboBoxGSTRate.Text) / 200 * TaxableValue, "0.00")
                Else
                    TmpItemDatatablePrePopulate.Rows(0)("IGST_Rate") = Format(ToNumber(ComboBoxGSTRate.Text), "0.00")
                    TmpItemDatatablePrePopulate.Rows(0)("IGST") = Format(ToNumber(ComboBoxGSTRate.Text) / 100 * TaxableValue, "0.00")
                    TmpItemDatatablePrePopulate.Rows(0)("CGST_Rate") = "0"
                    TmpItemDatatablePrePopulate.Rows(0)("CGST") = "0"
                    TmpItemDatatablePrePopulate.Rows(0)("SGST_Rate") = "0"
                    TmpItemDatatablePrePopulate.Rows(0)("SGST") = "0"
                End If
            End If
            ' Cess is a plain percentage of taxable value and is stored unrounded, for example 1%
            ' of 900 = 9.
            TmpItemDatatablePrePopulate.Rows(0)("Cess_Rate") = ToNumber(TextBoxCessRate.Text)
            TmpItemDatatablePrePopulate.Rows(0)("Cess") = ToNumber(TextBoxCessRate.Text) / 100 * TaxableValue

            ' The tax amounts were stored as formatted text, so prefixing "0" lets an empty value
            ' read as zero while "081.00" still reads as 81. Both state cases of the example total
            ' 162.
            TmpItemDatatablePrePopulate.Rows(0)("GST") = ToNumber("0" & TmpItemDatatablePrePopulate.Rows(0)("IGST")) + CDbl("0" & TmpItemDatatablePrePopulate.Rows(0)("CGST")) + CDbl("0" & TmpItemDatatablePrePopulate.Rows(0)("SGST"))
            TmpItemDatatablePrePopulate.Rows(0)("Total_Tax_and_Cess") = ToNumber(CStr(TmpItemDatatablePrePopulate.Rows(0)("GST") + TmpItemDatatablePrePopulate.Rows(0)("Cess")))

            ' Reverse charge at index 0 adds tax and cess to the taxable value. Any other index
            ' multiplies them by 0, leaving the taxable value alone, for example 900 + 171 = 1071
            ' versus 900.
            TotalItemValue = ToNumber(CStr(TaxableValue + ToNumber(CStr(TmpItemDatatablePrePopulate.Rows(0)("Total_Tax_and_Cess"))) * IIf(ComboBoxReverseCharge.SelectedIndex = 0, 1, 0)))

            ' With RoundOff set to Yes in the first organisation row, CLng rounds to a whole
            ' number and sends halves to the even neighbour, so 1071.5 becomes 1072 and 1070.5
            ' becomes 1070.
            If DataTable_Organisation.Rows(0)("RoundOff") = "Yes" Then TotalItemValue = CLng(TotalItemValue)
            TextBoxTotalItemValue.Text = Format(ToNumber(CStr(TotalItemValue)), "0.00")

            TmpItemDatatablePrePopulate.Rows(0)("Total_Item_Value") = ToNumber(CStr(TotalItemValue))
        End If


        'FORMATTING OF DATAGRID
        For i = ColIndex To (DataGridView1.Columns.Count - 1)

            DataGridView1.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DataGridView1.Columns(i).DefaultCellStyle.Format = "#,##0.00"
        Next


        ' Every column of the second grid gets the same numeric style.
        For i = 0 To (DataGridView2.Columns.Count - 1)
            DataGridView2.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DataGridView2.Columns(i).DefaultCellStyle.Format = "#,##0.00"
        Next


    End Sub


    Private Sub TextBoxUnitPrice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxUnitPrice.KeyPress
        ' Lets through Enter (13), Backspace (8), the period (46) and any character IsNumeric
        ' accepts. Any other key shows a message and is discarded by setting e.Handled.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) AndAlso Asc(e.KeyChar) <> 46 Then
            MessageBox.Show("Please enter numbers only")
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Leaving the price box recomputes the line, so totals follow an edited price without
    ''' re-picking the item.
    ''' </summary>
    Private Sub TextBoxUnitPrice_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxUnitPrice.LostFocus
        doCalc()
    End Sub
    Private Sub TextBoxQuantity_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxQuantity.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) AndAlso Asc(e.KeyChar) <> 46 Then
            MessageBox.Show("Please enter numbers only")
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Leaving the quantity box recomputes the line in the same way.
    ''' </summary>
    Private Sub TextBoxQuantity_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxQuantity.LostFocus
        doCalc()
    End Sub
    Private Sub TextBoxDiscount_pc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxDiscount_pc.KeyPress
    End Sub
    Private Sub TextBoxDiscount_pc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxDiscount_pc.LostFocus
        ' Here the percentage drives the value: price × quantity × percent / 100, for example 250
        ' × 4 × 10 / 100 = 100.00. doCalc then uses that value.
        TextBoxDiscountValue.Text = Format(ToNumber(TextBoxUnitPrice.Text) * ToNumber(TextBoxQuantity.Text) * ToNumber(TextBoxDiscount_pc.Text) / 100, "0.00")
        doCalc()
    End Sub
    Private Sub TextBoxDiscountValue_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxDiscountValue.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) AndAlso Asc(e.KeyChar) <> 46 Then
            MessageBox.Show("Please enter numbers only")
            e.Handled = True
        End If
    End Sub
    Private Sub TextBoxDiscountValue_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxDiscountValue.LostFocus
        ' This is the reverse step: percentage = value × 100 / (price × quantity), e.g. 100 × 100
        ' / 1000 = 10.00. With price or quantity at zero there is no percentage, and 0.00 is
        ' shown.
        Dim PriceTimesQuantity As Double = ToNumber(TextBoxUnitPrice.Text) * ToNumber(TextBoxQuantity.Text)
        ' IIf evaluates both branches, but dividing Doubles by zero gives infinity or NaN rather
        ' than an error, and the 0 branch is the one chosen.
        TextBoxDiscount_pc.Text = Format(IIf(PriceTimesQuantity = 0, 0, ToNumber(TextBoxDiscountValue.Text) * 100 / PriceTimesQuantity), "0.00")
        doCalc()
    End Sub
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
    ''' <summary>
    ''' The cess rate uses the same keystroke filter as the other numeric boxes.
    ''' </summary>
    Private Sub TextBoxCessRate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxCessRate.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) AndAlso Asc(e.KeyChar) <> 46 Then
            MessageBox.Show("Please enter numbers only")
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Leaving the cess box recomputes cess and the item total.
    ''' </summary>
    Private Sub TextBoxCessRate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxCessRate.LostFocus
        doCalc()
    End Sub
    ''' <summary>
    ''' The checks run in a fixed order. Each failure shows a message, moves focus and stops before
    ''' anything is written.
    ''' </summary>
    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        Dim tmpDataTable As DataTable

        If TextBoxInvoiceNumber.Text = "" Then
            MsgBox("Check Invoice Number.", MsgBoxStyle.Exclamation, gProductName)
            TextBoxInvoiceNumber.Focus()
            Exit Sub

        End If

        ' An unregistered copy stops once the invoice table holds more than ten rows. The
        ' registration dialog is shown and nothing is saved.
        If DataTable_Invoice.Rows.Count > 10 AndAlso Not gIsRegistered Then
            MsgBox("Kindly Register the software to continue using.", MsgBoxStyle.Information, gProductName)
            My.Forms.DialogRegister.ShowDialog()

            Exit Sub
        End If
        ' The number is trimmed for the duplicate check, while the emptiness check above uses the
        ' untrimmed text.
        If CheckDuplicateInvoiceNumber(Trim(TextBoxInvoiceNumber.Text), "Invoice_Number", DataTable_Invoice) Then
            MsgBox("This invoice number already exists.", MsgBoxStyle.Exclamation, gProductName)
            TextBoxInvoiceNumber.Focus()
            Exit Sub

        End If

        If ComboBoxDAddState.Text = "" Then
            MsgBox("Delivery State cannot be blank.", MsgBoxStyle.Critical, gProductName)
            ' The delivery state sits on tab 2 and the billing state on tab 1, so the tab is
            ' switched before the box gets focus.
            TabControl1.SelectedIndex = 2
            ComboBoxDAddState.Focus()
            Exit Sub
        End If
        If ComboBoxBAddState.Text = "" Then
            MsgBox("Billing State cannot be blank.", MsgBoxStyle.Critical, gProductName)
            TabControl1.SelectedIndex = 1
            ComboBoxBAddState.Focus()
            Exit Sub
        End If
        If ComboBoxCustomer.Text = "" Then
            MsgBox("Enter Customer Name", MsgBoxStyle.Exclamation, gProductName)
            ComboBoxCustomer.Focus()
            Exit Sub
        End If
        ' The bill's lines live in TmpItemDatatablewithDataGrid, and at least one is required.
        If TmpItemDatatablewithDataGrid.Rows.Count = 0 Then
            MsgBox("Enter some items for this bill.", MsgBoxStyle.Exclamation, gProductName)
            ComboBoxItems.Focus()
            Exit Sub
        End If

        ' A vehicle number without a transport mode stops the save, but a mode without a vehicle
        ' number is accepted.
        If TextBoxVehicleNumber.Text <> Nothing And TextBoxTransportMode.Text = Nothing Then
            MsgBox("Please enter Transport Mode. e.g. Truck, Hand, Lorry etc.", MsgBoxStyle.Exclamation, gProductName)
            TextBoxTransportMode.Focus()
            Exit Sub

        End If

        ' Clone copies the customer table's columns without its rows. The single added row then
        ' takes the address boxes exactly as they now stand.
        tmpDataTable = DataTable_Customers.Clone
        tmpDataTable.Rows.Add()
        tmpDataTable.Rows(0)("Customer_Name") = ComboBoxCustomer.Text
        tmpDataTable.Rows(0)("Billing_Address1") = TextBoxBAdd1.Text
        tmpDataTable.Rows(0)("Billing_Address2") = TextBoxBAdd2.Text
        tmpDataTable.Rows(0)("Billing_Address3") = TextBoxBAdd3.Text
        tmpDataTable.Rows(0)("Billing_City") = TextBoxBAddCity.Text
        tmpDataTable.Rows(0)("Billing_PIN") = TextBoxBAddPIN.Text
        tmpDataTable.Rows(0)("GSTIN_of_Billing_Address") = TextBoxBAddGSTIN.Text
        tmpDataTable.Rows(0)("Billing_Phone") = TextBoxBAddPhone.Text
        tmpDataTable.Rows(0)("Billing_State") = ComboBoxBAddState.Text
        ' The state code is the last two characters of the state text.
        tmpDataTable.Rows(0)("Billing_State_Code") = Mid(ComboBoxBAddState.Text, Len(ComboBoxBAddState.Text) - 1)
        tmpDataTable.Rows(0)("Billing_Country") = "INDIA-IN"
        tmpDataTable.Rows(0)("Delivery_Address1") = TextBoxDAdd1.Text
        tmpDataTable.Rows(0)("Delivery_Address2") = TextBoxDAdd2.Text
        tmpDataTable.Rows(0)("Delivery_Address3") = TextBoxDAdd3.Text
        tmpDataTable.Rows(0)("Delivery_City") = TextBoxDAddCity.Text
        tmpDataTable.Rows(0)("Delivery_PIN") = TextBoxDAddPIN.Text
        tmpDataTable.Rows(0)("GSTIN_of_Delivery_Address") = TextBoxDAddGSTIN.Text
        tmpDataTable.Rows(0)("Delivery_Phone") = TextBoxDAddPhone.Text
        tmpDataTable.Rows(0)("Delivery_State") = ComboBoxDAddState.Text
        tmpDataTable.Rows(0)("Delivery_State_Code") = Mid(ComboBoxDAddState.Text, Len(ComboBoxDAddState.Text) - 1)
        tmpDataTable.Rows(0)("Delivery_Country") = "INDIA-IN"

        ' Only after a Yes: a customer not picked from the list is written to the database, the
        ' invoice items before the invoice header, and the data is then reloaded, printed and the
        ' form closed.
        If MsgBox("Do you wish to save this Bill?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Save?") = MsgBoxResult.Yes Then
            ' A negative index means the customer name was typed rather than picked. Its row is
            ' then appended to DataTable_Customers by copying its values and saved at once, while
            ' a picked customer's stored record is left unchanged.
            If ComboBoxCustomer.SelectedIndex < 0 Then
                DataTable_Customers.Rows.Add(tmpDataTable.Rows(0).ItemArray)
                DataAdapter_Customers.Update(DataTable_Customers)

            End If

            ' SaveBill receives the one-row address table whether or not the customer was new.
            SaveBill(tmpDataTable)

            DataAdapter_Invoice_items.Update(DataTable_Invoice_items)
            DataAdapter_Invoice.Update(DataTable_Invoice)
            LoadInvoice()
            ' ThisInvoice is passed to callprint as text.
            callprint(CStr(ThisInvoice))
            Me.Close()
        End If

    End Sub

End Class

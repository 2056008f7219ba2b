' Works out and shows the invoice totals, decides whether intra-state (CGST + SGST) or inter-state
' (IGST) tax applies, and handles input filtering and address copying on the new-invoice form.
' LoadTotalValues fills a one-row summary grid and two labels. For most figures it uses
' SumGridCol, which totals a named column of TmpItemDatatablewithDataGrid; the gross figure comes
' from PriceXQuantity, which reads DataGridView1 directly. Changes to either state combo, the
' customer text or the delivery GSTIN all lead to DetermineIntraOrInterSupply, which rewrites the
' tax label. Deleting an item and then calling LoadTotalValues keeps the totals in step with the
' remaining items.
Partial Public Class FormNewInvoice
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' On the first call the summary grid has no rows, so ten columns and one row are created.
    ''' Later calls write into cells by position 0 to 9 only, so both branches must keep the same
    ''' order of figures, or totals land under the wrong headers.
    ''' </summary>
    Public Sub LoadTotalValues() 'Taxable_Value, IGST, CGST, SGST, Total_Tax_and_Cess, Total_Item_Value
        Dim newColNo As Integer
        newColNo = -1
        If DataGridView2.Rows.Count = 0 Then
            DataGridView2.Columns.Add("Total Price", "Total Price")
            DataGridView2.Rows.Add(1)
            newColNo = newColNo + 1
            ' The gross total is stored as the Double from PriceXQuantity, while the other cells
            ' receive strings formatted with Format.
            DataGridView2.Rows(0).Cells(newColNo).Value = PriceXQuantity()

            newColNo = newColNo + 1
            DataGridView2.Columns.Add("Total Discount", "Total Discount")
            ' SumGridCol returns text, so ToNumber converts it back before formatting; a sum of
            ' 1234.5 is shown as "1,234.50".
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
            ' The columns already exist here, so only values are written, from position 0 upward
            ' in the same order as the first branch.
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
        ' Uses the same Total_Item_Value sum as the last summary cell, with "Rs. " in front.
        LabelTotal.Text = "Rs. " & Format(ToNumber(SumGridCol("Total_Item_Value")), "#,##0.00")
        ' numtowords receives the unformatted sum text from SumGridCol, not the grouped string
        ' shown above.
        LabelinWords.Text = numtowords(SumGridCol("Total_Item_Value"))
    End Sub

    ''' <summary>
    ''' Multiplies Unit_Price by Quantity for every grid row and adds up the products; rows (100, 2)
    ''' and (50.5, 3) give 200 + 151.5 = 351.5. The cell values are multiplied through late binding,
    ''' without explicit conversion.
    ''' </summary>
    Public Function PriceXQuantity() As Double
        Dim total As Double
        total = 0
        For rws As Integer = 0 To DataGridView1.Rows.Count - 1
            total = total + DataGridView1.Rows(rws).Cells("Unit_Price").Value * DataGridView1.Rows(rws).Cells("Quantity").Value
        Next
        ' Format rounds to two decimals as text, and assigning that text to the Double converts it
        ' back, so 351.456 comes out as 351.46.
        total = Format(total, "#,##0.00")
        Return total
    End Function
    ''' <summary>
    ''' Looks for the column whose name equals ColumnNm exactly and adds the ToNumber value of every
    ''' row in it. A name that matches no column leaves the total at 0. Each cell is turned into a
    ''' string first, so ToNumber decides how empty or non-numeric cells count.
    ''' </summary>
    Public Function SumGridCol(ByVal ColumnNm As String) As String
        Dim ColNo, rows As Integer
        Dim colTotal As Double
        ColNo = 0
        colTotal = 0
        For ColNo = 0 To TmpItemDatatablewithDataGrid.Columns.Count - 1 Step 1
            If TmpItemDatatablewithDataGrid.Columns(ColNo).ColumnName = ColumnNm Then
                For rows = 0 To TmpItemDatatablewithDataGrid.Rows.Count - 1 Step 1
                    colTotal = colTotal + ToNumber(TmpItemDatatablewithDataGrid.Rows(rows).Item(ColNo).ToString)
                Next
            End If
        Next
        ' The Double total is returned as the declared String, which is why callers pass the
        ' result through ToNumber again.
        Return colTotal
    End Function

    Private Sub ComboBoxDAddState_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxDAddState.SelectedIndexChanged
        DetermineIntraOrInterSupply()
    End Sub

    Private Sub ComboBoxBAddState_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxBAddState.SelectedIndexChanged
        DetermineIntraOrInterSupply()
    End Sub
    ''' <summary>
    ''' Returns 1 for CGST + SGST and 2 for IGST, and rewrites LabelTaxesApplicable to match. A
    ''' delivery state equal to the organisation's state means intra-state. If the delivery state is
    ''' blank, the billing state decides. If both are blank, the result is also intra-state.
    ''' </summary>
    Function DetermineIntraOrInterSupply() As Integer
        Dim cond1 As Boolean
        cond1 = ComboBoxDAddState.Text = ModuleMain.gOrgState
        ' Worked case with organisation state "X": billing "X" and delivery "Y" gives 2, because a
        ' filled delivery state overrides billing. Billing "Y" with a blank delivery state also
        ' gives 2. Billing "X" with a blank delivery state gives 1. The states are compared as
        ' exact text.
        If cond1 Or (ComboBoxDAddState.Text = "" AndAlso ComboBoxBAddState.Text = ModuleMain.gOrgState) Or (ComboBoxDAddState.Text = "" AndAlso ComboBoxBAddState.Text = "") Then
            LabelTaxesApplicable.Text = "Taxes Applicable: CGST + SGST" & vbCrLf & "Customer Billing State: " & ComboBoxBAddState.Text & vbCrLf & "Customer Delivery State: " & ComboBoxDAddState.Text & vbCrLf & "Your State: " & ModuleMain.gOrgState
            Return 1
        Else
            LabelTaxesApplicable.Text = "Taxes Applicable: IGST" & vbCrLf & "Customer Billing State: " & ComboBoxBAddState.Text & vbCrLf & "Customer Delivery State: " & ComboBoxDAddState.Text & vbCrLf & "Your State: " & ModuleMain.gOrgState
            Return 2
        End If
    End Function

    ''' <summary>
    ''' A SelectedIndex of -1 means the typed text matches no list entry, so every billing and
    ''' delivery field is emptied. The tax check then runs on those blank states.
    ''' </summary>
    Private Sub ComboBoxCustomer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxCustomer.TextChanged
        If ComboBoxCustomer.SelectedIndex = -1 Then
            ComboBoxBAddState.Text = ""
            ComboBoxDAddState.Text = ""
            TextBoxBAdd1.Text = ""
            TextBoxBAdd2.Text = ""
            TextBoxBAdd3.Text = ""
            TextBoxBAddCity.Text = ""
            TextBoxBAddPIN.Text = ""
            TextBoxBAddGSTIN.Text = ""
            TextBoxBAddPhone.Text = ""
            TextBoxDAdd1.Text = ""
            TextBoxDAdd2.Text = ""
            TextBoxDAdd3.Text = ""
            TextBoxDAddCity.Text = ""
            TextBoxDAddPIN.Text = ""
            TextBoxDAddGSTIN.Text = ""
            TextBoxDAddPhone.Text = ""
        End If
        ' Runs whether or not the fields were cleared, so the tax label always reflects the
        ' current customer's states.
        DetermineIntraOrInterSupply()
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    ''' <summary>
    ''' Allows Enter (13), Backspace (8) and any character IsNumeric accepts. Any other key shows a
    ''' message, and setting Handled stops it from reaching the box.
    ''' </summary>
    Private Sub TextBoxInvoiceNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxInvoiceNumber.KeyPress
        If Not Asc(e.KeyChar) = 13 AndAlso Not Asc(e.KeyChar) = 8 AndAlso Not IsNumeric(e.KeyChar) Then
            MessageBox.Show("Please enter numbers only")
            e.Handled = True
        End If
    End Sub

    Private Sub TextBoxInvoiceNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxInvoiceNumber.TextChanged

    End Sub

    Private Sub TextBoxUnitPrice_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxUnitPrice.TextChanged
    End Sub

    Private Sub TextBoxQuantity_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxQuantity.TextChanged
    End Sub

    Private Sub TextBoxDAddPIN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxDAddPIN.KeyPress
        ' Same filter as the invoice number, except that a full stop (46) is also let through.
        If Not Asc(e.KeyChar) = 13 AndAlso Not Asc(e.KeyChar) = 8 AndAlso Not IsNumeric(e.KeyChar) AndAlso Not Asc(e.KeyChar) = 46 Then
            MessageBox.Show("Please enter numbers only")
            e.Handled = True
        End If
    End Sub

    Private Sub TextBoxDAddPIN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxDAddPIN.TextChanged

    End Sub

    Private Sub TextBoxBAddPIN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxBAddPIN.KeyPress
        ' Same filter as the delivery PIN, including the full stop.
        If Not Asc(e.KeyChar) = 13 AndAlso Not Asc(e.KeyChar) = 8 AndAlso Not IsNumeric(e.KeyChar) AndAlso Not Asc(e.KeyChar) = 46 Then
            MessageBox.Show("Please enter numbers only")
            e.Handled = True
        End If
    End Sub

    Private Sub TextBoxBAddPIN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxBAddPIN.TextChanged

    End Sub

    Private Sub TextBoxPO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxTransporterName.TextChanged, TextBoxTransportMode.TextChanged, TextBoxVehicleNumber.TextChanged, _
         TextBoxPO.TextChanged

    End Sub

    Private Sub TextBoxBAdd1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxBAdd1.TextChanged

    End Sub

    ''' <summary>
    ''' Copies each billing field into its delivery counterpart. Setting the delivery GSTIN raises
    ''' its TextChanged handler when the value differs, which reruns the tax check.
    ''' </summary>
    Public Sub CopytoDelivery()
        TextBoxDAdd1.Text = TextBoxBAdd1.Text
        TextBoxDAdd2.Text = TextBoxBAdd2.Text
        TextBoxDAdd3.Text = TextBoxBAdd3.Text
        TextBoxDAddCity.Text = TextBoxBAddCity.Text
        TextBoxDAddPIN.Text = TextBoxBAddPIN.Text
        TextBoxDAddPhone.Text = TextBoxBAddPhone.Text
        ComboBoxDAddState.Text = ComboBoxBAddState.Text
        TextBoxDAddGSTIN.Text = TextBoxBAddGSTIN.Text
    End Sub
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        CopytoDelivery()
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        CopytoDelivery()
    End Sub

    Private Sub TextBoxHSN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxHSN.KeyPress
        ' Same character filter as the PIN boxes, full stop included.
        If Not Asc(e.KeyChar) = 13 AndAlso Not Asc(e.KeyChar) = 8 AndAlso Not IsNumeric(e.KeyChar) AndAlso Not Asc(e.KeyChar) = 46 Then
            MessageBox.Show("Please enter numbers only")
            e.Handled = True
        End If
    End Sub

    Private Sub TextBoxHSN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxHSN.TextChanged

    End Sub
    Private Sub LinkLabel4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        CheckGSTIN()
    End Sub
    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        CheckGSTIN()
    End Sub
    Private Sub LinkLabel5_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        CheckHSN()
    End Sub
    Private Sub ComboBoxGSTRate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxGSTRate.SelectedIndexChanged
        doCalc()
    End Sub

    Private Sub Label23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label23.Click

    End Sub

    Private Sub TextBoxDiscount_pc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxDiscount_pc.TextChanged

    End Sub

    ''' <summary>
    ''' Invoice types above index 3 show the export group. Any type other than the first clears the
    ''' e-commerce GSTIN and resets reverse charge to its first entry.
    ''' </summary>
    Private Sub ComboBoxInvoiceType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxInvoiceType.SelectedIndexChanged
        If ComboBoxInvoiceType.SelectedIndex > 3 Then
            GroupBoxExport.Visible = True
        Else
            GroupBoxExport.Visible = False
        End If
        If ComboBoxInvoiceType.SelectedIndex > 0 Then
            TextBoxECOMGSTIN.Text = "" : ComboBoxReverseCharge.SelectedIndex = 0
        End If
        ' Types 2 and 5 lock the GST rate at its first entry, and the others unlock it. Both paths
        ' reset the rate to index 0, which runs doCalc through the rate handler only when the
        ' index actually changes.
        If ComboBoxInvoiceType.SelectedIndex = 2 Or ComboBoxInvoiceType.SelectedIndex = 5 Then
            ComboBoxGSTRate.SelectedIndex = 0
            ComboBoxGSTRate.Enabled = False
        Else
            ComboBoxGSTRate.SelectedIndex = 0
            ComboBoxGSTRate.Enabled = True
        End If
    End Sub


    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        ' Nothing is deleted without a current row.
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        ' The second button (No) is the default, so pressing Enter does not delete.
        If MsgBox("Do you wish to delete this Item?", vbQuestion + vbYesNo + vbDefaultButton2, gProductName) = vbYes Then
            'ok delete: the table row behind the grid row, which a sorted grid shows elsewhere
            CType(DataGridView1.CurrentRow.DataBoundItem, DataRowView).Row.Delete()
            DataGridView1.Refresh()
            ' Totals are recomputed after the row is marked deleted, so the summary grid and the
            ' amount in words follow the change.
            LoadTotalValues()
        End If
    End Sub

    Private Sub DateTimePickerInvoiceDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePickerInvoiceDate.ValueChanged
        ' The PO date follows the invoice date only while no PO number has been entered.
        If TextBoxPO.Text = "" Then DateTimePickerPODate.Value = DateTimePickerInvoiceDate.Value
    End Sub

    Private Sub TextBoxDAddGSTIN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxDAddGSTIN.TextChanged
        ' The tax check runs here too, which is how copying addresses to delivery refreshes the
        ' tax label.
        DetermineIntraOrInterSupply()
    End Sub
End Class

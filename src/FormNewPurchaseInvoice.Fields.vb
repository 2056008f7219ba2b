' Code-behind for the purchase invoice form. It keeps a tax label in step with the supplier's
' state, filters key presses in the numeric code boxes, and adjusts export, reverse-charge and
' GST-rate controls when the invoice type changes. It also deletes item rows and keeps the totals
' current. DetermineIntraOrInterSupply is the one place that sets the tax label; the state combo,
' the supplier combo and the GSTIN box all call it. Item totals go through LoadTotalValues, both
' after a menu delete and whenever the grid reports removed rows.
Partial Public Class FormNewPurchaseInvoice
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Finds the column whose name matches ColumnNm and adds every row's cell in it, each passed
    ''' through ToNumber as text. If ToNumber gives 10 and 2.5 for two rows, the result is "12.5".
    ''' When no column matches, or the table has no rows, the result is "0". CStr formats the total
    ''' with the current culture.
    ''' </summary>
    Public Function SumGridCol(ByVal ColumnNm As String) As String
        Dim rowno As Integer = 0
        Dim colno As Integer = 0
        Dim total As Double = 0
        For colno = 0 To TmpItemDatatablewithDataGrid.Columns.Count - 1
            If TmpItemDatatablewithDataGrid.Columns.Item(colno).ColumnName = ColumnNm Then
                For rowno = 0 To TmpItemDatatablewithDataGrid.Rows.Count - 1
                    total += ToNumber(TmpItemDatatablewithDataGrid.Rows(rowno)(colno).ToString)
                Next
            End If
        Next
        Return CStr(total)
    End Function

    ''' <summary>
    ''' There is no Handles clause here, so this runs only if it is attached with AddHandler.
    ''' </summary>
    Private Sub ComboBoxDAddState_SelectedIndexChanged(sender As Object, e As System.EventArgs)
        DetermineIntraOrInterSupply()
    End Sub

    Private Sub ComboBoxBAddState_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxBAddState.SelectedIndexChanged
        DetermineIntraOrInterSupply()
    End Sub

    ''' <summary>
    ''' Returns 1 for an intra-state supply (CGST + SGST) and 2 for an inter-state supply (IGST),
    ''' and rewrites LabelTaxesApplicable to match. The callers in this class ignore the return
    ''' value and use it only for the label.
    ''' </summary>
    Function DetermineIntraOrInterSupply() As Integer


        ' A blank supplier state counts as the organisation's own state, so a new or cleared
        ' supplier shows CGST + SGST. For example, if the supplier state equals gOrgState, the
        ' result is 1; any other non-empty state gives 2.
        If ComboBoxBAddState.Text = gOrgState Or ComboBoxBAddState.Text = "" Then
            LabelTaxesApplicable.Text = "Taxes Applicable: CGST + SGST" & vbNewLine & "Supplier State: " & ComboBoxBAddState.Text & vbNewLine & "Your State: " & gOrgState
            Return 1
        Else
            LabelTaxesApplicable.Text = "Taxes Applicable: IGST" & vbNewLine & "Supplier State: " & ComboBoxBAddState.Text & vbNewLine & "Your State: " & gOrgState
            Return 2
        End If
    End Function


    Private Sub ComboBoxCustomer_TextChanged(sender As Object, e As EventArgs) Handles ComboBoxCustomer.TextChanged

        ' A SelectedIndex of -1 means the typed text matches no listed supplier. Clearing the
        ' address keeps the last supplier's details from staying on an invoice for someone else.
        ' Because the state becomes blank, the call below then reports an intra-state supply.
        If ComboBoxCustomer.SelectedIndex = -1 Then   'not selected then clear fields

            ComboBoxBAddState.Text = ""
            TextBoxBAdd1.Text = ""
            TextBoxBAdd2.Text = ""
            TextBoxBAdd3.Text = ""
            TextBoxBAddCity.Text = ""
            TextBoxBAddPIN.Text = ""
            TextBoxBAddGSTIN.Text = ""
            TextBoxBAddPhone.Text = ""

        End If
        DetermineIntraOrInterSupply()

    End Sub

    Private Sub DataGridView1_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub TextBoxSupplierInvoiceNumber_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxSupplierInvoiceNumber.KeyPress

    End Sub

    Private Sub TextBoxSupplierInvoiceNumber_TextChanged(sender As Object, e As EventArgs) Handles TextBoxSupplierInvoiceNumber.TextChanged


    End Sub

    Private Sub TextBoxUnitPrice_TextChanged(sender As Object, e As EventArgs) Handles TextBoxUnitPrice.TextChanged

    End Sub

    Private Sub TextBoxQuantity_TextChanged(sender As Object, e As EventArgs) Handles TextBoxQuantity.TextChanged


    End Sub

    ''' <summary>
    ''' There is no Handles clause, so this filter is active only where it is attached elsewhere.
    ''' </summary>
    Private Sub TextBoxDAddPIN_KeyPress(sender As Object, e As KeyPressEventArgs)
        Dim isTrue As Integer
        ' Keys.Enter and Keys.Back are compared as character codes 13 and 8.
        If Asc(e.KeyChar) = System.Windows.Forms.Keys.Enter OrElse Asc(e.KeyChar) = Keys.Back OrElse IsNumeric(e.KeyChar) Then
            isTrue = 0
        Else
            isTrue = 1
        End If


        ' isTrue is an Integer, so any non-zero value counts as True. The message appears and
        ' e.Handled = True stops the character from reaching the box.
        If isTrue Then
            MessageBox.Show("Please enter numbers only")
            e.Handled = True


        End If
    End Sub

    Private Sub TextBoxDAddPIN_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub TextBoxBAddPIN_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxBAddPIN.KeyPress
        Dim isTrue As Integer
        ' Same rule as the other PIN box: only Enter, Backspace and characters IsNumeric accepts
        ' get through.
        If Asc(e.KeyChar) = System.Windows.Forms.Keys.Enter OrElse Asc(e.KeyChar) = Keys.Back OrElse IsNumeric(e.KeyChar) Then
            isTrue = 0
        Else
            isTrue = 1
        End If


        If isTrue Then
            MessageBox.Show("Please enter numbers only")
            e.Handled = True


        End If
    End Sub

    Private Sub TextBoxBAddPIN_TextChanged(sender As Object, e As EventArgs) Handles TextBoxBAddPIN.TextChanged

    End Sub


    Private Sub TextBoxPO_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBoxPO.TextChanged, TextBoxPOC.TextChanged

    End Sub

    Private Sub TextBoxBAdd1_TextChanged(sender As Object, e As EventArgs) Handles TextBoxBAdd1.TextChanged

    End Sub

    Private Sub TextBoxHSN_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxHSN.KeyPress
        Dim isTrue As Integer
        ' Keys.Delete has the value 46, the same code as the '.' character, so a period also
        ' passes this filter.
        If Asc(e.KeyChar) = System.Windows.Forms.Keys.Enter OrElse Asc(e.KeyChar) = Keys.Back OrElse IsNumeric(e.KeyChar) OrElse Asc(e.KeyChar) = Keys.Delete Then
            isTrue = 0
        Else
            isTrue = 1
        End If


        If isTrue Then
            MessageBox.Show("Please enter numbers only")
            e.Handled = True


        End If
    End Sub

    Private Sub TextBoxHSN_TextChanged(sender As Object, e As EventArgs) Handles TextBoxHSN.TextChanged

    End Sub

    ''' <summary>
    ''' There is no Handles clause. When attached, this runs the same GSTIN check as LinkLabel3.
    ''' </summary>
    Private Sub LinkLabel4_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)

        Call CheckGSTIN()
    End Sub


    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        CheckGSTIN()
    End Sub


    Private Sub LinkLabel5_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked


        Call CheckHSN()
    End Sub

    Private Sub ComboBoxGSTRate_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxGSTRate.SelectedIndexChanged

        ' The computed amounts depend on the chosen rate, so they are recalculated whenever it
        ' changes.
        doCalc()

    End Sub

    Private Sub Label23_Click(sender As System.Object, e As System.EventArgs) Handles Label23.Click

    End Sub

    Private Sub TextBoxDiscount_pc_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBoxDiscount_pc.TextChanged

    End Sub

    ''' <summary>
    ''' The decision rests only on the position in the list. For example, index 5 shows the export
    ''' box, resets reverse charge to its first entry, and locks the GST rate at its first entry.
    ''' Index 1 hides the export box, resets reverse charge, and leaves the rate editable.
    ''' </summary>
    Private Sub ComboBoxInvoiceType_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxInvoiceType.SelectedIndexChanged


        If ComboBoxInvoiceType.SelectedIndex > 3 Then
            GroupBoxExport.Visible = True
        Else
            GroupBoxExport.Visible = False

        End If

        If ComboBoxInvoiceType.SelectedIndex > 0 Then
            ComboBoxReverseCharge.SelectedIndex = 0
        End If
        If ComboBoxInvoiceType.SelectedIndex = 2 Or ComboBoxInvoiceType.SelectedIndex = 5 Then
            ' Setting SelectedIndex raises the rate combo's own event whenever the index actually
            ' changes, which runs doCalc again.
            ComboBoxGSTRate.SelectedIndex = 0
            ComboBoxGSTRate.Enabled = False
        Else
            ComboBoxGSTRate.SelectedIndex = 0
            ComboBoxGSTRate.Enabled = True
        End If

    End Sub

    Private Sub Label6_Click(sender As System.Object, e As System.EventArgs) Handles Label6.Click

    End Sub

    ''' <summary>
    ''' Totals are recomputed however a row leaves the grid, not only through the Delete menu item.
    ''' </summary>
    Private Sub DataGridView1_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles DataGridView1.RowsRemoved
        LoadTotalValues()
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        ' Nothing is deleted without a current row.
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        ' vbDefaultButton2 makes No the default button, so pressing Enter on the prompt does not
        ' delete the item.
        If MsgBox("Do you wish to delete this Item?", MsgBoxStyle.Question + vbYesNo + vbDefaultButton2, gProductName) = vbYes Then

            ' The table row is the one behind the grid row, so a sorted grid deletes the row the
            ' user chose.
            CType(DataGridView1.CurrentRow.DataBoundItem, DataRowView).Row.Delete()
            DataGridView1.Refresh()
            ' Totals are reloaded after the table row is marked deleted, so the sums leave that
            ' row out.
            LoadTotalValues()

        End If
    End Sub

    Private Sub DateTimePickerInvoiceDate_ValueChanged(sender As System.Object, e As System.EventArgs) Handles DateTimePickerInvoiceDate.ValueChanged
        ' The PO date follows the invoice date only while no PO number has been entered. Once a PO
        ' number exists, its date is left alone.
        If TextBoxPO.Text = "" Then
            DateTimePickerPODate.Value = DateTimePickerInvoiceDate.Value
        End If
    End Sub

    Private Sub TextBoxBAddGSTIN_TextChanged(sender As Object, e As EventArgs) Handles TextBoxBAddGSTIN.TextChanged
        ' Any change to the GSTIN re-runs the state check, so the tax label stays current while
        ' supplier details are edited.
        Call DetermineIntraOrInterSupply()

    End Sub

End Class

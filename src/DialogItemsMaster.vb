Public Class DialogItemsMaster

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' Only name, price, unit and goods or service are required; the first empty one, or a
        ' price or cess that is not a number, is reported and focused, and nothing is saved.
        If TextBoxItemName.Text = "" Then
            MsgBox("Please enter Item or Service Name", MsgBoxStyle.Critical, gProductID)
            TextBoxItemName.Focus()
        ElseIf Not IsNumeric(TextBoxPrice.Text) Then
            MsgBox("Please enter Unit Price", MsgBoxStyle.Critical, gProductID)
            TextBoxPrice.Focus()
        ElseIf ComboBoxUOM.Text = "" Then
            MsgBox("Please enter Unit of Measurement", MsgBoxStyle.Critical, gProductID)
            ComboBoxUOM.Focus()
        ElseIf ComboBoxGS.Text = "" Then
            MsgBox("Please select whether Goods or Service", MsgBoxStyle.Critical, gProductID)
            ComboBoxGS.Focus()
        ElseIf TextBoxCess.Text <> "" AndAlso Not IsNumeric(TextBoxCess.Text) Then
            MsgBox("Please enter Cess Rate", MsgBoxStyle.Critical, gProductID)
            TextBoxCess.Focus()
        Else


            '** adding new item
            Dim NewItemTable As DataTable : NewItemTable = DataTable_Items.Clone
            ' NewItemTable is an empty copy of the item table's columns, so the new row is built with the
            ' same columns before its values are copied across.
            NewItemTable.Rows.Add()
            NewItemTable.Rows(0).Item("Item_Code") = TextBoxItemCode.Text
            NewItemTable.Rows(0).Item("Goods_Service") = ComboBoxGS.Text
            NewItemTable.Rows(0).Item("Item_Name") = TextBoxItemName.Text
            NewItemTable.Rows(0).Item("HSN_SAC") = TextBoxHSN.Text
            NewItemTable.Rows(0).Item("HSN_SAC_Description") = TextBoxHSNDesc.Text
            NewItemTable.Rows(0).Item("UOM") = ComboBoxUOM.Text
            ' Prefixing "0" turns an empty box into 0 instead of a conversion error and leaves
            ' typed values unchanged: "" gives 0, ".5" gives 0.5, "12" gives 12.
            NewItemTable.Rows(0).Item("Unit_Price") = CDbl("0" & TextBoxPrice.Text)
            NewItemTable.Rows(0).Item("GST_Rate") = CDbl("0" & ComboBoxGSTRate.Text)

            ' GST rate and cess are not checked above, so leaving them blank stores 0.
            NewItemTable.Rows(0).Item("Cess_Rate") = CDbl("0" & TextBoxCess.Text)


            DataTable_Items.Rows.Add(NewItemTable.Rows(0).ItemArray)
            ' The row must already be in DataTable_Items, because Update writes its added rows
            ' back through the adapter; LoadItems runs only after that save.
            DataAdapter_Items.Update(DataTable_Items)
            LoadItems()
            'set field to empty for next entry
            TextBoxItemCode.Text = ""
            TextBoxItemName.Text = ""
            TextBoxHSN.Text = ""
            TextBoxHSNDesc.Text = ""
            ComboBoxUOM.Text = ""
            ComboBoxUOM.SelectedIndex = -1
            TextBoxPrice.Text = ""
            ComboBoxGSTRate.Text = ""
            ComboBoxGSTRate.SelectedIndex = -1
            TextBoxCess.Text = ""
            ' Tells the caller the item was saved.
            Me.DialogResult = Windows.Forms.DialogResult.OK


            Me.Close()

        End If


    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel

        Me.Close()

    End Sub
    Private Sub TextBoxCess_KeyPress(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxCess.KeyPress


        'Only numbers, decimal point, enter and backspace are allowed
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) AndAlso Asc(e.KeyChar) <> 46 Then
            MessageBox.Show("Please enter numbers only")
            ' Marking the key handled drops it; Enter (13), Backspace (8) and "." (46) pass along
            ' with digits.
            e.Handled = True

        End If


    End Sub

    Private Sub TextBoxCess_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxCess.TextChanged

    End Sub

    Private Sub TextBoxPrice_KeyPress(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxPrice.KeyPress


        'Only numbers, decimal point, enter and backspace are allowed
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) AndAlso Asc(e.KeyChar) <> 46 Then
            MessageBox.Show("Please enter numbers only")
            e.Handled = True

        End If


    End Sub

    Private Sub DialogItemsMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBoxItemCode.Focus()


    End Sub

    Private Sub TextBoxHSN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxHSN.KeyPress
        'Only numbers, decimal point, enter and backspace are allowed
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) AndAlso Asc(e.KeyChar) <> 46 Then
            MessageBox.Show("Please enter numbers only")
            e.Handled = True

        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        CheckHSN()

    End Sub
End Class

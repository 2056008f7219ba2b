''' <summary>
''' Collects a new customer's name and its billing and delivery addresses, checks them, and appends
''' them as one row to the shared customer table. OK runs its checks in a fixed order: the name,
''' then each GSTIN's format, then each GSTIN's prefix against its chosen state, then each state
''' being filled. It stops at the first failure and switches to the tab that holds the field in
''' question. On success the row is written back through the data adapter, the customer list is
''' reloaded, the fields are cleared and the dialog closes with OK, while link labels copy billing
''' fields into delivery fields or call CheckGSTIN.
''' </summary>
Public Class DialogCustomerMaster

    ''' <summary>
    ''' The save steps run only when every check passes, and any early Exit Sub leaves the entered
    ''' values in place so the user can correct them.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If TextBoxCustomerName.Text = "" Then
            MsgBox("Please enter Customer Name", MsgBoxStyle.Critical, gProductID)
            TextBoxCustomerName.Focus()
            Exit Sub
        End If
        ' An empty GSTIN is allowed, so Sko_GSTIN is consulted only when something was typed. Tab
        ' 0 holds the billing fields and tab 1 holds the delivery fields.
        If TextBoxBAddGSTIN.Text <> "" Then
            If Not Sko_GSTIN(TextBoxBAddGSTIN.Text) Then
                MsgBox("Check GSTIN Number of Billing Address", MsgBoxStyle.Exclamation, gProductName)
                TabControl1.SelectedIndex = 0
                TextBoxBAddGSTIN.Focus()
                Exit Sub
            End If
        End If

        If TextBoxDAddGSTIN.Text <> "" Then
            If Not Sko_GSTIN(TextBoxDAddGSTIN.Text) Then
                MsgBox("Check GSTIN Number of Delivery Address", MsgBoxStyle.Exclamation, gProductName)
                TabControl1.SelectedIndex = 1
                TextBoxDAddGSTIN.Focus()
                Exit Sub
            End If
        End If

        If TextBoxBAddGSTIN.Text <> "" AndAlso ComboBoxBAddState.Text <> "" Then
            ' Mid(state, Len - 1, 2) yields the last two characters of the state entry, so a state
            ' entry ending in "27" requires a GSTIN starting with "27". This check is skipped when
            ' either value is blank, and blank states are rejected only afterwards.
            If Mid(TextBoxBAddGSTIN.Text, 1, 2) <> Mid(ComboBoxBAddState.Text, Len(ComboBoxBAddState.Text) - 1, 2) Then
                MsgBox("Check GSTIN Number of Billing Address. It should Match with the State that you have chosen.", MsgBoxStyle.Exclamation, gProductName)
                TabControl1.SelectedIndex = 0
                TextBoxBAddGSTIN.Focus()
                Exit Sub
            End If
        End If

        If TextBoxDAddGSTIN.Text <> "" AndAlso ComboBoxDAddState.Text <> "" Then
            If Mid(TextBoxDAddGSTIN.Text, 1, 2) <> Mid(ComboBoxDAddState.Text, Len(ComboBoxDAddState.Text) - 1, 2) Then
                MsgBox("Check GSTIN Number of Delivery Address. It should Match with the State that you have chosen.", MsgBoxStyle.Exclamation, gProductName)
                TabControl1.SelectedIndex = 1
                TextBoxDAddGSTIN.Focus()
                Exit Sub
            End If
        End If

        If ComboBoxBAddState.Text = "" Then
            MsgBox("Billing State cannot be blank.", MsgBoxStyle.Critical, gProductName)
            TabControl1.SelectedIndex = 0
            ComboBoxBAddState.Focus()
            Exit Sub
        End If

        If ComboBoxDAddState.Text = "" Then
            MsgBox("Delivery State cannot be blank.", MsgBoxStyle.Critical, gProductName)
            TabControl1.SelectedIndex = 1
            ComboBoxDAddState.Focus()
            Exit Sub
        End If

        ' Clone copies only the column schema, so the temporary table starts empty. Rows.Add then
        ' gives it exactly one row at index 0, which is filled by column name.
        Dim row As DataTable
        row = DataTable_Customers.Clone()
        row.Rows.Add()
        row.Rows(0)("Customer_Name") = TextBoxCustomerName.Text
        row.Rows(0)("Billing_Address1") = TextBoxBAdd1.Text
        row.Rows(0)("Billing_Address2") = TextBoxBAdd2.Text
        row.Rows(0)("Billing_Address3") = TextBoxBAdd3.Text
        row.Rows(0)("Billing_City") = TextBoxBAddCity.Text
        row.Rows(0)("Billing_PIN") = TextBoxBAddPIN.Text
        row.Rows(0)("GSTIN_of_Billing_Address") = TextBoxBAddGSTIN.Text
        row.Rows(0)("Billing_Phone") = TextBoxBAddPhone.Text
        row.Rows(0)("Billing_State") = ComboBoxBAddState.Text
        ' With no length argument, Mid returns everything from the second-to-last character
        ' onward. These are the same two characters that were compared against the GSTIN prefix
        ' above.
        row.Rows(0)("Billing_State_Code") = Mid(ComboBoxBAddState.Text, Len(ComboBoxBAddState.Text) - 1)
        row.Rows(0)("Billing_Country") = "INDIA-IN"

        row.Rows(0)("Delivery_Address1") = TextBoxDAdd1.Text
        row.Rows(0)("Delivery_Address2") = TextBoxDAdd2.Text
        row.Rows(0)("Delivery_Address3") = TextBoxDAdd3.Text
        row.Rows(0)("Delivery_City") = TextBoxDAddCity.Text
        row.Rows(0)("Delivery_PIN") = TextBoxDAddPIN.Text
        row.Rows(0)("GSTIN_of_Delivery_Address") = TextBoxDAddGSTIN.Text
        row.Rows(0)("Delivery_Phone") = TextBoxDAddPhone.Text
        row.Rows(0)("Delivery_State") = ComboBoxDAddState.Text
        row.Rows(0)("Delivery_State_Code") = Mid(ComboBoxDAddState.Text, Len(ComboBoxDAddState.Text) - 1)
        row.Rows(0)("Delivery_Country") = "INDIA-IN"

        ' The filled values are copied through ItemArray into the shared table as a new row, and
        ' the temporary table is not used again.
        DataTable_Customers.Rows.Add(row.Rows(0).ItemArray)
        ' Update sends the newly added row to the data source through the adapter. Any exception
        ' raised here propagates before the fields are cleared or the dialog closes.
        DataAdapter_Customers.Update(DataTable_Customers)

        ' Clearing happens only after a successful save. Each state combo has both its Text and
        ' its SelectedIndex reset so that no previous choice stays displayed.
        LoadCustomers()
        ComboBoxBAddState.Text = ""
        ComboBoxBAddState.SelectedIndex = -1
        ComboBoxDAddState.Text = ""
        ComboBoxDAddState.SelectedIndex = -1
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
        TextBoxCustomerName.Text = ""

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub TextBoxBAddPIN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxBAddPIN.KeyPress
        ' Accepts Enter (13), Backspace (8), digits and the period (46). Any other key shows a
        ' message, and setting Handled stops that character from reaching the box; pasted text
        ' does not pass through this handler.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) AndAlso Asc(e.KeyChar) <> 46 Then
            MessageBox.Show("Please enter numbers only")
            e.Handled = True
        End If
    End Sub

    Private Sub TextBoxBAddPIN_TextChanged(sender As Object, e As EventArgs) Handles TextBoxBAddPIN.TextChanged

    End Sub

    Private Sub TextBoxDAddPIN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxDAddPIN.KeyPress
        ' Applies the same key filter as the billing PIN box.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) AndAlso Asc(e.KeyChar) <> 46 Then
            MessageBox.Show("Please enter numbers only")
            e.Handled = True
        End If
    End Sub

    Private Sub TextBoxDAddPIN_TextChanged(sender As Object, e As EventArgs) Handles TextBoxDAddPIN.TextChanged

    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Copyaddress()
    End Sub
    ''' <summary>
    ''' Overwrites the delivery address lines, city, PIN, state and GSTIN with the billing values.
    ''' The phone is not copied, so the delivery phone keeps whatever it held.
    ''' </summary>
    Public Sub Copyaddress()
        TextBoxDAdd1.Text = TextBoxBAdd1.Text
        TextBoxDAdd2.Text = TextBoxBAdd2.Text
        TextBoxDAdd3.Text = TextBoxBAdd3.Text
        TextBoxDAddCity.Text = TextBoxBAddCity.Text
        TextBoxDAddPIN.Text = TextBoxBAddPIN.Text
        ComboBoxDAddState.Text = ComboBoxBAddState.Text
        TextBoxDAddGSTIN.Text = TextBoxBAddGSTIN.Text
    End Sub
    ''' <summary>
    ''' Both link labels trigger the same copy.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Copyaddress()
    End Sub
    ''' <summary>
    ''' LinkLabel4 and LinkLabel3 both run CheckGSTIN and pass it no field values.
    ''' </summary>
    Private Sub LinkLabel4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        CheckGSTIN()
    End Sub
    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        CheckGSTIN()
    End Sub
End Class

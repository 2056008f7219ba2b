''' <summary>
''' Tests the new purchase bill form. NewBill sets up an organisation with one Delhi supplier and
''' one item, opens a bill from the menu, and returns the newest such window. AddLine fills the
''' entry row and clicks Add. The checks read the entry row through Entry, the added lines through
''' Lines, the form's labels, and the database after Save, which first asks a question and then
''' reports the result.
''' </summary>
Public Class PurchaseBillTests
    ''' <summary>An organisation with one supplier in Delhi and one item, and a new purchase bill opened from the menu.</summary>
    Private Shared Function NewBill(Optional ByVal roundOff As String = "No") As FormNewPurchaseInvoice
        ' roundOff is passed on as the new organisation's round-off setting.
        OpenNewOrganisation(roundOff)
        ExecuteSQL("INSERT INTO Customers (Customer_Name, Billing_Address1, Billing_City, GSTIN_of_Billing_Address, Billing_State) VALUES ('Delhi Mills', '9 Mill Road', 'New Delhi', '07AAAPL1234C1Z5', 'Delhi-07')")
        ExecuteSQL("INSERT INTO Items (Item_Code, Item_Name, Goods_Service, HSN_SAC, UOM, Unit_Price, GST_Rate, Cess_Rate) VALUES ('P1', 'Pen', 'Goods', '9608', 'NUMBERS- [NOS]', 100, 18, 0)")
        LoadCustomers()
        LoadItems()
        Forms.MDIParent1.NewPurchaseBillToolStripMenuItem.PerformClick()
        ' Each menu click adds a new child window, so the last one of this type is the bill just
        ' opened; Pump lets it finish loading before its fields are set.
        Dim bill As FormNewPurchaseInvoice = Forms.MDIParent1.MdiChildren.OfType(Of FormNewPurchaseInvoice).Last
        Pump()
        bill.TextBoxSupplierInvoiceNumber.Text = "D-501"
        Return bill
    End Function

    Private Shared Sub AddLine(ByVal bill As FormNewPurchaseInvoice, ByVal item As String, ByVal quantity As String, Optional ByVal price As String = Nothing, Optional ByVal rate As String = Nothing)
        Choose(bill.ComboBoxItems, item)
        If price IsNot Nothing Then bill.TextBoxUnitPrice.Text = price
        If rate IsNot Nothing Then bill.ComboBoxGSTRate.SelectedItem = rate
        ' Kind and unit are filled only when choosing the item left them blank, as it does for an
        ' item typed in that is not in the catalogue.
        If bill.ComboBoxGS.Text = "" Then bill.ComboBoxGS.SelectedItem = "Goods"
        If bill.ComboBoxUOM.Text = "" Then bill.ComboBoxUOM.SelectedIndex = 0
        bill.TextBoxQuantity.Text = quantity
        ' Add may ask a question, which is answered No.
        OnMessage("No")
        Run(Sub() bill.ButtonAdd.PerformClick())
    End Sub

    <Fact>
    Public Sub NewImportBill_SavesTheBillAndItsLines()
        Dim bill As FormNewPurchaseInvoice = NewBill()
        ' The first bill gets counter 1.
        Assert.Equal("1", bill.TextBoxPOC.Text)
        Choose(bill.ComboBoxCustomer, "Delhi Mills")
        Assert.Equal("9 Mill Road", bill.TextBoxBAdd1.Text)
        ' The supplier is in Delhi and the organisation in Maharashtra, so the tax is IGST.
        Assert.StartsWith("Taxes Applicable: IGST", bill.LabelTaxesApplicable.Text)
        bill.ComboBoxInvoiceType.SelectedItem = "IMPORTS [05]"
        bill.TextBoxExportNumber.Text = "BE7788"
        bill.TextBoxPortCode.Text = "INNSA1"

        AddLine(bill, "Pen", "2")
        ' A new item, typed in with price 50 and rate 12%.
        AddLine(bill, "Stapler", "1", "50", "12.00")
        ' Stapler comes after Pen in the catalogue; the entry is left empty, not refilled with Pen.
        Assert.Equal("||||||", Entry(bill))
        ' The new item, used again, is found in the catalogue and updated there.
        AddLine(bill, "Stapler", "1")
        Assert.Equal("||||||", Entry(bill))
        ' Two Pens at 100 and 18% plus two Staplers at 50 and 12% give taxable value 300, IGST 36
        ' + 12 = 48, and a total of 348.
        Assert.Equal("Rs. 348.00", bill.LabelTotal.Text)
        Assert.Equal(1L, Query("SELECT COUNT(*) FROM Items WHERE Item_Name = 'Stapler' AND Unit_Price = 50 AND GST_Rate = 12"))

        ' Yes answers the save question, and the second reply takes the saved message.
        OnMessage("Yes")
        OnMessage()
        Run(Sub() bill.ButtonSave.PerformClick())
        Assert.Equal("Purchase Bill Saved", Messages.Last)
        Assert.Equal(1L, Query("SELECT COUNT(*) FROM Purchase_Invoice WHERE Counter_ID = 1 AND Supplier_Invoice_Number = 'D-501' AND Customer_Name = 'Delhi Mills' " &
                               "AND Total_IGST = 48 AND Total_Invoice_Value = 348 AND Total_Price = 300 AND Is_Import_Invoice = 'Yes' AND Shipping_Bill_No = 'BE7788' AND Port_Code = 'INNSA1' AND Billing_State_Code = 7"))
        ' The lines are read in Item_ID order, which is the order they were added.
        Assert.Equal("Pen,Stapler,Stapler", Query("SELECT group_concat(Item_Name) FROM (SELECT Item_Name FROM Purchase_Invoice_items WHERE Invoice_ID = 1 ORDER BY Item_ID)"))
        Assert.False(bill.Visible)
    End Sub

    <Fact>
    Public Sub TypedSupplierInTheOrganisationsState_IsSavedAndTaxedAsCgstAndSgst()
        Dim bill As FormNewPurchaseInvoice = NewBill()
        ' A supplier name typed in that is not in the list.
        Choose(bill.ComboBoxCustomer, "Pune Traders")
        bill.ComboBoxBAddState.SelectedItem = "Maharashtra-27"
        bill.TextBoxBAddGSTIN.Text = "27AAAPL1234C1Z5"
        ' Maharashtra-27 is the organisation's own state, so the tax splits into CGST and SGST.
        Assert.StartsWith("Taxes Applicable: CGST + SGST", bill.LabelTaxesApplicable.Text)
        ' A discount value typed before the quantity gives no percentage yet.
        Choose(bill.ComboBoxItems, "Pen")
        bill.TextBoxQuantity.Text = ""
        bill.TextBoxDiscountValue.Text = "10"
        ' Reflection calls the protected OnLostFocus so that LostFocus fires without moving focus.
        GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(bill.TextBoxDiscountValue, {EventArgs.Empty})
        Assert.Equal("0.00", bill.TextBoxDiscount_pc.Text)
        bill.TextBoxDiscountValue.Text = ""
        AddLine(bill, "Pen", "1")
        Dim line As DataRow = Lines(bill).Single
        ' 18% of 100 splits as 9 CGST and 9 SGST.
        Assert.Equal(9.0, CDbl(line("CGST")))
        Assert.Equal(9.0, CDbl(line("SGST")))
        Assert.Equal(0.0, CDbl(line("IGST")))

        ' A bill not saved leaves no supplier behind.
        OnMessage("No")
        Run(Sub() bill.ButtonSave.PerformClick())
        Assert.Equal(0L, Query("SELECT COUNT(*) FROM Customers WHERE Customer_Name = 'Pune Traders'"))
        OnMessage("Yes")
        OnMessage()
        Run(Sub() bill.ButtonSave.PerformClick())
        Assert.Equal(1L, Query("SELECT COUNT(*) FROM Customers WHERE Customer_Name = 'Pune Traders' AND Billing_State = 'Maharashtra-27'"))
        Assert.Equal(118.0, Query("SELECT Total_Invoice_Value FROM Purchase_Invoice"))
    End Sub

    <Fact>
    Public Sub RoundOff_RoundsTheTaxableValueBeforeTheTax()
        Dim bill As FormNewPurchaseInvoice = NewBill("Yes")
        Choose(bill.ComboBoxCustomer, "Delhi Mills")
        ' 100.6 is rounded to 101 before the tax, then IGST comes to 18 rather than 18.18, and the
        ' total to 119.
        AddLine(bill, "Pen", "1", "100.6")
        Dim line As DataRow = Lines(bill).Single
        Assert.Equal(101.0, CDbl(line("Taxable_Value")))
        Assert.Equal(18.0, CDbl(line("IGST")))
        Assert.Equal(119.0, CDbl(line("Total_Item_Value")))
    End Sub

    ''' <summary>
    ''' Each case breaks one rule on top of the Delhi supplier: no GSTIN without reverse charge,
    ''' reverse charge at a zero rate, an import with no port code, a GSTIN of another state, or a
    ''' GSTIN with no state chosen.
    ''' </summary>
    <Theory>
    <InlineData("no GSTIN and no reverse charge", "If GSTIN of the Supplier is not there then it has to be a Reverse Charge or GST Rate has to be 0 (zero)")>
    <InlineData("reverse charge at zero rate", "If it is a Reverse Charge Invoice, GST Rate cannot be zero.")>
    <InlineData("import without port code", "Shipping Port Code cannot be blank")>
    <InlineData("GSTIN of another state", "Check GSTIN Number of Delivery Address. It should Match with the State that you have chosen.")>
    <InlineData("GSTIN and no state", "Billing State cannot be blank.")>
    Public Sub AddLine_RefusesALineThatFailsACheck(ByVal fault As String, ByVal message As String)
        Dim bill As FormNewPurchaseInvoice = NewBill()
        Choose(bill.ComboBoxCustomer, "Delhi Mills")
        Select Case fault
            Case "no GSTIN and no reverse charge" : bill.TextBoxBAddGSTIN.Text = ""
            Case "reverse charge at zero rate" : bill.ComboBoxReverseCharge.SelectedItem = "Yes"
            Case "import without port code" : bill.ComboBoxInvoiceType.SelectedItem = "IMPORTS [05]" : bill.TextBoxExportNumber.Text = "BE7788"
            Case "GSTIN of another state" : bill.TextBoxBAddGSTIN.Text = "27AAAPL1234C1Z5"
            Case "GSTIN and no state" : bill.ComboBoxBAddState.SelectedIndex = -1
        End Select
        Choose(bill.ComboBoxItems, "Pen")
        ' Index 0 of the rate list is the zero rate, which this case needs.
        If fault = "reverse charge at zero rate" Then bill.ComboBoxGSTRate.SelectedIndex = 0
        bill.TextBoxQuantity.Text = "1"
        OnMessage()
        Run(Sub() bill.ButtonAdd.PerformClick())
        Assert.Equal(message, Messages(0))
        ' A refused line adds nothing to the bill.
        Assert.Empty(Lines(bill))
    End Sub
End Class

Imports CrystalDecisions.CrystalReports.Engine

Public Class SalesBillTests
    ''' <summary>An organisation with one customer in Delhi and one item, and a new bill opened from the menu.</summary>
    Private Shared Function NewBill(Optional ByVal roundOff As String = "No") As FormNewInvoice
        ' The round-off setting goes to the new organisation, which lets one tax case turn
        ' rounding on.
        OpenNewOrganisation(roundOff)
        ExecuteSQL("INSERT INTO Customers (Customer_Name, Billing_Address1, Billing_City, Billing_PIN, GSTIN_of_Billing_Address, Billing_State, Delivery_Address1, Delivery_City, Delivery_State, GSTIN_of_Delivery_Address) " &
                   "VALUES ('Delhi Stores', '12 Park Street', 'New Delhi', '110001', '07AAAPL1234C1Z5', 'Delhi-07', '4 Ring Road', 'New Delhi', 'Delhi-07', '07AAAPL1234C1Z5')")
        ' Pen sells at 100 with 18% GST and no cess, and most of the worked totals below start
        ' from this price.
        ExecuteSQL("INSERT INTO Items (Item_Code, Item_Name, Goods_Service, HSN_SAC, UOM, Unit_Price, GST_Rate, Cess_Rate) VALUES ('P1', 'Pen', 'Goods', '9608', 'NUMBERS- [NOS]', 100, 18, 0)")
        ' Loading comes after the inserts, so the new form's lists hold Delhi Stores and Pen.
        LoadCustomers()
        LoadItems()
        Forms.MDIParent1.NewSalesBillToolStripMenuItem.PerformClick()
        Dim bill As FormNewInvoice = Forms.MDIParent1.MdiChildren.OfType(Of FormNewInvoice).Last
        Pump()
        Return bill
    End Function

    ''' <summary>Fills the item fields and adds the line, answering whether to add another.</summary>
    Private Shared Sub AddLine(ByVal bill As FormNewInvoice, ByVal item As String, ByVal quantity As String, Optional ByVal rate As String = Nothing, Optional ByVal price As String = Nothing, Optional ByVal cess As String = Nothing, Optional ByVal discount As String = Nothing)
        Choose(bill.ComboBoxItems, item)
        ' The discount, price and cess are typed only when given, so the item's own catalogue
        ' values stay otherwise.
        If discount IsNot Nothing Then bill.TextBoxDiscountValue.Text = discount
        ' When a rate is given, Goods is set before the price, cess and rate; otherwise it is set
        ' only if still empty, just before the unit and quantity.
        If rate IsNot Nothing AndAlso bill.ComboBoxGS.Text = "" Then bill.ComboBoxGS.SelectedItem = "Goods"
        If price IsNot Nothing Then bill.TextBoxUnitPrice.Text = price
        If cess IsNot Nothing Then bill.TextBoxCessRate.Text = cess
        If rate IsNot Nothing Then bill.ComboBoxGSTRate.SelectedItem = rate
        If bill.ComboBoxGS.Text = "" Then bill.ComboBoxGS.SelectedItem = "Goods"
        ' An empty unit takes the first entry in the list.
        If bill.ComboBoxUOM.Text = "" Then bill.ComboBoxUOM.SelectedIndex = 0
        bill.TextBoxQuantity.Text = quantity
        ' Any question raised by Add is answered No.
        OnMessage("No")
        Run(Sub() bill.ButtonAdd.PerformClick())
    End Sub

    <Fact>
    Public Sub NewBill_SavesTheBillAndItsLinesThenShowsThePreview()
        Dim bill As FormNewInvoice = NewBill()
        ' A new organisation numbers its first bill 1, and neither a customer nor an item is
        ' chosen yet.
        Assert.Equal("1", bill.TextBoxInvoiceNumber.Text)
        Assert.Equal({-1, -1}, {bill.ComboBoxCustomer.SelectedIndex, bill.ComboBoxItems.SelectedIndex})
        Choose(bill.ComboBoxCustomer, "Delhi Stores")
        Assert.Equal("12 Park Street", bill.TextBoxBAdd1.Text)
        Assert.Equal("4 Ring Road", bill.TextBoxDAdd1.Text)
        ' A Delhi delivery is taxed as IGST, while the theory below shows that Maharashtra-27 is
        ' split into CGST and SGST.
        Assert.StartsWith("Taxes Applicable: IGST", bill.LabelTaxesApplicable.Text)

        AddLine(bill, "Pen", "2")
        ' Register is not in the catalogue, so the rate 12.00 and price 50 are given by hand, and
        ' AddLine picks Goods before setting them.
        AddLine(bill, "Register", "1", "12.00", "50")
        ' Register comes after Pen in the catalogue; the entry is left empty, not refilled with Pen.
        Assert.Equal("||||||", Entry(bill))
        ' The new item, used again, is found in the catalogue and updated there.
        AddLine(bill, "Register", "1")
        Assert.Equal("||||||", Entry(bill))
        ' The total is 348.00: two Pens at 100 with 18% make 236, and two Registers at 50 with 12%
        ' make 56 each, or 112.
        Assert.Equal("Rs. 348.00", bill.LabelTotal.Text)
        Assert.Equal("Rupees Three Hundred Forty Eight Only", bill.LabelinWords.Text.Trim)
        ' Exactly one Register row exists, because the second use updated the stored item instead
        ' of inserting a duplicate.
        Assert.Equal(1L, Query("SELECT COUNT(*) FROM Items WHERE Item_Name = 'Register' AND Unit_Price = 50 AND GST_Rate = 12"))

        Dim preview As String = Nothing
        ' Yes to the save question saves the bill and brings up the preview; the walk-in test
        ' shows that No saves nothing.
        OnMessage("Yes")
        OnDialog(Of DialogReport)(Sub(f)
                                       ' The report is exported while its dialog is still open,
                                       ' before OK closes it.
                                       preview = Exported(CType(f.CrystalReportViewer1.ReportSource, ReportDocument))
                                       f.OK_Button.PerformClick()
                                   End Sub)
        Run(Sub() bill.ButtonSave.PerformClick())
        ' 300 taxable plus 48 IGST gives 348; CGST stays zero because the delivery is to Delhi.
        Assert.Equal(348.0, Query("SELECT Total_Invoice_Value FROM Invoice WHERE Invoice_Number = 1"))
        Assert.Equal(300.0, Query("SELECT Total_Price FROM Invoice WHERE Invoice_Number = 1"))
        Assert.Equal(48.0, Query("SELECT Total_IGST FROM Invoice WHERE Invoice_Number = 1"))
        Assert.Equal(0.0, Query("SELECT Total_CGST FROM Invoice WHERE Invoice_Number = 1"))
        Assert.Equal("Delhi Stores", Query("SELECT Customer_Name FROM Invoice WHERE Invoice_Number = 1"))
        ' Ordering by Item_ID before group_concat gives the lines in the order they were added.
        Assert.Equal("Pen,Register,Register", Query("SELECT group_concat(Item_Name) FROM (SELECT Item_Name FROM Invoice_items WHERE Invoice_ID = 1 ORDER BY Item_ID)"))
        Assert.Contains("INV/1", preview)
        Assert.Contains("Delhi Stores", preview)
        Assert.Contains("Rupees Three Hundred Forty Eight Only", preview)
        Assert.Contains("Register", preview)
    End Sub
    ''' <summary>
    ''' Two Pens at 100 give 200 taxable at 18%. To Delhi, all 36 is IGST; to Maharashtra-27 it
    ''' splits into 18 and 18. A 12% cess adds 24, making 260. Reverse charge keeps the tax on the
    ''' line but leaves it out of the 200 total. With round-off, 100.3 gives 200.6, each half is
    ''' 18.054, shown as 18.05, and 200.6 + 36.1 = 236.7 rounds to 237.
    ''' </summary>
    <Theory>
    <InlineData("Delhi-07", "No", "0", "No", "100", 200.0, 36.0, 0.0, 0.0, 236.0)>
    <InlineData("Maharashtra-27", "No", "0", "No", "100", 200.0, 0.0, 18.0, 0.0, 236.0)>
    <InlineData("Maharashtra-27", "No", "12", "No", "100", 200.0, 0.0, 18.0, 24.0, 260.0)>
    <InlineData("Delhi-07", "Yes", "0", "No", "100", 200.0, 36.0, 0.0, 0.0, 200.0)>
    <InlineData("Maharashtra-27", "No", "0", "Yes", "100.3", 200.6, 0.0, 18.05, 0.0, 237.0)>
    Public Sub AddLine_SplitsTheTaxByTheDeliveryState(ByVal deliveryState As String, ByVal reverseCharge As String, ByVal cessRate As String, ByVal roundOff As String, ByVal price As String,
                                                      ByVal taxable As Double, ByVal igst As Double, ByVal cgst As Double, ByVal cess As Double, ByVal total As Double)
        Dim bill As FormNewInvoice = NewBill(roundOff)
        Choose(bill.ComboBoxCustomer, "Delhi Stores")
        bill.ComboBoxDAddState.SelectedItem = deliveryState
        ' The 07 delivery GSTIN is cleared for any other delivery state, so it is not left
        ' standing against that state.
        If deliveryState <> "Delhi-07" Then bill.TextBoxDAddGSTIN.Text = ""
        bill.ComboBoxReverseCharge.SelectedItem = reverseCharge
        ' Only the price and cess are passed, so the Pen keeps its 18% rate.
        AddLine(bill, "Pen", "2", price:=price, cess:=cessRate)
        Dim line As DataRow = Lines(bill).Single
        Assert.Equal(taxable, CDbl(line("Taxable_Value")))
        Assert.Equal(igst, CDbl(line("IGST")))
        Assert.Equal(cgst, CDbl(line("CGST")))
        Assert.Equal(cgst, CDbl(line("SGST")))
        Assert.Equal(cess, CDbl(line("Cess")))
        Assert.Equal(total, CDbl(line("Total_Item_Value")))
    End Sub

    <Theory>
    <InlineData("no customer", "Enter Customer Name")>
    <InlineData("no item", "Enter Item Name")>
    <InlineData("bad billing GSTIN", "Check GSTIN Number of Billing Address")>
    <InlineData("billing GSTIN of another state", "Check GSTIN Number of Billing Address. It should Match with the State that you have chosen.")>
    <InlineData("no delivery state", "Delivery State cannot be blank.")>
    <InlineData("billing GSTIN and no billing state", "Billing State cannot be blank.")>
    <InlineData("delivery GSTIN and no delivery state", "Delivery State cannot be blank.")>
    <InlineData("export without shipping bill", "Shipping Bill Number cannot be blank")>
    <InlineData("reverse charge without delivery GSTIN", "If it is a Reverse Charge Bill, Delivery GSTIN is mandatory")>
    <InlineData("bad e-commerce GSTIN", "Check GSTIN Number of E-commerce")>
    <InlineData("no quantity", "Total Taxable Value cannot be zero")>
    Public Sub AddLine_RefusesALineThatFailsACheck(ByVal fault As String, ByVal message As String)
        Dim bill As FormNewInvoice = NewBill()
        If fault <> "no customer" Then Choose(bill.ComboBoxCustomer, "Delhi Stores")
        If fault <> "no item" Then Choose(bill.ComboBoxItems, "Pen")
        ' The quantity is 1, except in the no-quantity case, where 0 makes the taxable value zero.
        bill.TextBoxQuantity.Text = If(fault = "no quantity", "0", "1")
        Select Case fault
            ' Seven characters, against the fifteen of the customer's stored GSTIN.
            Case "bad billing GSTIN" : bill.TextBoxBAddGSTIN.Text = "07AAAPL"
            ' The 27 prefix disagrees with the billing state, Delhi-07.
            Case "billing GSTIN of another state" : bill.TextBoxBAddGSTIN.Text = "27AAAPL1234C1Z5"
            ' With the GSTIN cleared as well, the blank state is refused on its own; the
            ' delivery-GSTIN case below keeps the GSTIN and gets the same message.
            Case "no delivery state" : bill.TextBoxDAddGSTIN.Text = "" : bill.ComboBoxDAddState.SelectedIndex = -1
            Case "billing GSTIN and no billing state" : bill.ComboBoxBAddState.SelectedIndex = -1
            Case "delivery GSTIN and no delivery state" : bill.ComboBoxDAddState.SelectedIndex = -1
            Case "export without shipping bill" : bill.ComboBoxInvoiceType.SelectedIndex = 4
            ' The delivery GSTIN is cleared before reverse charge is set, so the line has reverse
            ' charge without a GSTIN.
            Case "reverse charge without delivery GSTIN" : bill.TextBoxDAddGSTIN.Text = "" : bill.ComboBoxReverseCharge.SelectedItem = "Yes"
            Case "bad e-commerce GSTIN" : bill.TextBoxECOMGSTIN.Text = "07AAA"
        End Select
        OnMessage()
        Run(Sub() bill.ButtonAdd.PerformClick())
        ' Only the first message is checked, and the bill's lines stay empty.
        Assert.Equal(message, Messages(0))
        Assert.Empty(Lines(bill))
    End Sub

    <Theory>
    <InlineData("no number", "Check Invoice Number.")>
    <InlineData("number taken", "This invoice number already exists.")>
    <InlineData("no items", "Enter some items for this bill.")>
    <InlineData("vehicle without mode", "Please enter Transport Mode. e.g. Truck, Hand, Lorry etc.")>
    Public Sub Save_RefusesABillThatFailsACheck(ByVal fault As String, ByVal message As String)
        Dim bill As FormNewInvoice = NewBill()
        Choose(bill.ComboBoxCustomer, "Delhi Stores")
        ' Every case except the empty bill gets one Pen line, so the save reaches its other
        ' checks.
        If fault <> "no items" Then AddLine(bill, "Pen", "1")
        Select Case fault
            Case "no number" : bill.TextBoxInvoiceNumber.Text = ""
            ' Invoice 1 is stored and loaded while the form already shows 1, so the number is
            ' taken and the count below is 1 instead of 0.
            Case "number taken" : ExecuteSQL("INSERT INTO Invoice (Invoice_Number) VALUES (1)") : LoadInvoice()
            Case "vehicle without mode" : bill.TextBoxVehicleNumber.Text = "MH12AB1234"
        End Select
        OnMessage()
        Run(Sub() bill.ButtonSave.PerformClick())
        ' The last message is the one from the save, since AddLine's question can come earlier.
        Assert.Equal(message, Messages.Last)
        Assert.Equal(If(fault = "number taken", 1L, 0L), Query("SELECT COUNT(*) FROM Invoice"))
    End Sub

    <Fact>
    Public Sub TypedCustomer_IsSavedWithTheBill_AndADeletedLineLeavesTheTotals()
        Dim bill As FormNewInvoice = NewBill()
        Choose(bill.ComboBoxCustomer, "Walk-in Buyer")
        bill.ComboBoxBAddState.SelectedItem = "Maharashtra-27"
        ' The link copies the billing state to the delivery state, as the next assert shows.
        ClickLink(bill.LinkLabel1)
        Assert.Equal("Maharashtra-27", bill.ComboBoxDAddState.Text)
        ' A discount of 10 on one Pen gives 90 taxable, 90 x 1.18 = 106.20.
        AddLine(bill, "Pen", "1", discount:="10")
        AddLine(bill, "Pen", "3")
        ' The first line's discount is not carried to the next.
        Assert.Equal(300.0, CDbl(Lines(bill)(1)("Taxable_Value")))
        ' 106.20 plus three Pens, 300 x 1.18 = 354.00, gives 460.20.
        Assert.Equal("Rs. 460.20", bill.LabelTotal.Text)
        ' Sorted by value, the second line is shown first and is the one deleted.
        bill.DataGridView1.Sort(bill.DataGridView1.Columns("Taxable_Value"), ComponentModel.ListSortDirection.Descending)
        bill.DataGridView1.CurrentCell = bill.DataGridView1.Rows(0).Cells("Item_Name")
        OnMessage("Yes")
        Run(Sub() bill.DeleteToolStripMenuItem.PerformClick())
        ' Deleting the 354.00 line leaves the first line's 106.20.
        Assert.Equal("Rs. 106.20", bill.LabelTotal.Text)

        ' A bill not saved leaves no customer behind.
        OnMessage("No")
        Run(Sub() bill.ButtonSave.PerformClick())
        Assert.Equal(0L, Query("SELECT COUNT(*) FROM Customers WHERE Customer_Name = 'Walk-in Buyer'"))
        OnMessage("Yes")
        OnDialog(Of DialogReport)(Sub(f) f.OK_Button.PerformClick())
        ' This time Yes saves, and the customer is stored with the delivery state that the link
        ' copied.
        Run(Sub() bill.ButtonSave.PerformClick())
        Assert.Equal(1L, Query("SELECT COUNT(*) FROM Customers WHERE Customer_Name = 'Walk-in Buyer' AND Delivery_State = 'Maharashtra-27'"))
        Assert.Equal(106.2, Query("SELECT Total_Invoice_Value FROM Invoice"))
        ' Only the line left after the delete is saved.
        Assert.Equal(1L, Query("SELECT COUNT(*) FROM Invoice_items"))
    End Sub

    <Theory>
    <InlineData("292", "Rupees Two Hundred Ninety Two Only")>
    <InlineData("1", "One Rupee Only")>
    <InlineData("0.5", "No Rupees and Fifty Paisas Only")>
    <InlineData("1001.01", "Rupees One Thousand One and One Paisa Only")>
    <InlineData("12345678", "Rupees One Crores Twenty Three Lakhs Forty Five Thousand Six Hundred Seventy Eight Only")>
    <InlineData("1000000000", "Digit excced Maximum limit")>
    Public Sub AmountInWords_ReadsIndianGroups(ByVal amount As String, ByVal words As String)
        ' Splitting on spaces and dropping the empty pieces makes the comparison ignore how many
        ' spaces numtowords puts between words.
        Assert.Equal(words, String.Join(" ", CStr(numtowords(amount)).Split({" "c}, StringSplitOptions.RemoveEmptyEntries)))
    End Sub

    ''' <summary>Previews bill 1 from the sales list's Print entry and returns the filled report.</summary>
    Private Shared Function Preview(ByVal invoiceColumns As String, ByVal invoiceValues As String) As ReportDocument
        ' The extra column names and values are added to the end of the fixed lists, so each
        ' either starts with a comma or is empty.
        ExecuteSQL("INSERT INTO Invoice (Invoice_Number, Invoice_Date, Customer_Name, Total_Invoice_Value, Taxable_Value, Total_IGST, Total_CGST, Total_SGST, Total_Cess" & invoiceColumns & ") " &
                   "VALUES (1, '2017-07-05', 'Delhi Stores', 118, 100, 18, 0, 0, 0" & invoiceValues & ")")
        ExecuteSQL("INSERT INTO Invoice_items (Invoice_ID, Item_ID, Item_Name, Quantity, Unit_Price, Taxable_Value, Total_Item_Value) VALUES (1, 1, 'Pen', 1, 100, 100, 118)")
        LoadInvoice()
        Forms.MDIParent1.SalesBillsToolStripMenuItem.PerformClick()
        Dim list As FormProducts = Forms.FormProducts
        ' The row whose Invoice_Number reads 1 becomes current before Print is pressed.
        list.DataGridView1.CurrentCell = list.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("Invoice_Number").Value) = "1").Cells("Invoice_Number")
        Dim report As ReportDocument = Nothing
        OnDialog(Of DialogReport)(Sub(f)
                                       report = CType(f.CrystalReportViewer1.ReportSource, ReportDocument)
                                       f.OK_Button.PerformClick()
                                   End Sub)
        Run(Sub() list.PrintToolStripMenuItem.PerformClick())
        ' The list is closed once the report has been taken from the preview.
        list.Close()
        Return report
    End Function

    ''' <summary>The filled report as the stand-in exports it, read back from the PDF file.</summary>
    Private Shared Function Exported(ByVal report As ReportDocument) As String
        ' GetTempFileName creates an empty file with a unique name, and ExportToDisk writes the
        ' PDF into it.
        Dim file As String = IO.Path.GetTempFileName()
        report.ExportToDisk(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat, file)
        Return String.Join(vbLf, PdfLines(file))
    End Function

    ''' <summary>The lines of a PDF file's text, as pdftotext reads them.</summary>
    Private Shared Function PdfLines(ByVal file As String) As String()
        ' With '-' as its output name, pdftotext writes the text to standard output. The file name
        ' is quoted so paths with spaces pass as one argument, and ReadToEnd returns once the
        ' program closes its output.
        Dim text As String = Process.Start(New ProcessStartInfo("pdftotext", """" & file & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True}).StandardOutput.ReadToEnd()
        ' Each line is trimmed, so the asserts can compare whole lines.
        Return text.Split({vbLf}, StringSplitOptions.None).Select(Function(l) l.Trim).ToArray
    End Function

    ''' <summary>Saves bill 1 to Delhi Stores, for 177.00 in all, with two lines.</summary>
    Private Shared Sub SaveBill()
        ' The header agrees with the two lines: 100 + 50 = 150 taxable, 18 + 9 = 27 IGST, and 118
        ' + 59 = 177.
        ExecuteSQL("INSERT INTO Invoice (Invoice_Number, Invoice_Date, Customer_Name, Total_Invoice_Value, Taxable_Value, Total_IGST, Total_CGST, Total_SGST, Total_Cess) VALUES (1, '2017-07-05', 'Delhi Stores', 177, 150, 27, 0, 0, 0)")
        ExecuteSQL("INSERT INTO Invoice_items (Invoice_ID, Item_ID, Item_Name, HSN_SAC, Quantity, UOM, Unit_Price, Discount_Value, Taxable_Value, GST_Rate, IGST, CGST, SGST, Cess, Total_Item_Value) " &
                   "VALUES (1, 1, 'Ball Pen', '9608', 1, 'NUMBERS- [NOS]', 100, 0, 100, 18, 18, 0, 0, 0, 118), (1, 2, 'Ink Bottle', '3215', 1, 'BOTTLES- [BTL]', 50, 0, 50, 18, 9, 0, 0, 0, 59)")
        LoadInvoice()
    End Sub

    ''' <summary>The customer, each item's name and the bill's total are found, each on a line of the text.</summary>
    Private Shared Sub AssertReadsAsTheBill(ByVal lines As String())
        Assert.Contains("Delhi Stores", lines)
        ' A line's text begins with its serial number and item name, each followed by ' | '.
        Assert.Contains(lines, Function(l) l.StartsWith("1 | Ball Pen |"))
        Assert.Contains(lines, Function(l) l.StartsWith("2 | Ink Bottle |"))
        Assert.Contains("177.00", lines)
    End Sub

    Private Shared Function Text(ByVal report As ReportDocument, ByVal name As String) As String
        ' The cast throws if the named report object is not a TextObject.
        Return CType(report.ReportDefinition.ReportObjects.Item(name), TextObject).Text
    End Function

    <Fact>
    Public Sub Preview_OfAPlainBill_BlanksTheExportTransportAndRegistrationLines()
        OpenNewOrganisation()
        Dim report As ReportDocument = Preview("", "")
        Assert.Equal("INV/1", Text(report, "TextInvoiceNumber"))
        Assert.Equal("Reverse Charge: Not Applicable", Text(report, "TextExportReverseCharge"))
        Assert.Equal("", Text(report, "TextShippingBillNoCaption"))
        Assert.Equal("", Text(report, "TextModeCaption"))
        ' A new organisation with only bill 1 shows no registration note, unlike the sixth-bill
        ' test below.
        Assert.Equal("", Text(report, "TextRegister"))
        ' The bank line joins the account name, account number, bank and IFSC with starred
        ' separators.
        Assert.Equal("Bank A/c Name: Acme   *    A/c No.: 12345   *   Bank: State Bank   *    IFSC: SBIN0000001", Text(report, "TextBank"))
        ' On a plain bill Picture1 has zero height and Sections(1) is suppressed.
        Assert.Equal(0, report.ReportDefinition.ReportObjects.Item("Picture1").Height)
        Assert.True(report.ReportDefinition.Sections(1).SectionFormat.EnableSuppress)
    End Sub

    <Fact>
    Public Sub Preview_OfAnExportBillByRoad_FillsTheShippingAndTransportLines()
        OpenNewOrganisation()
        ' An empty account number blanks the whole bank line, and the ODT setting brings in the
        ' triplicate marking.
        ExecuteSQL("UPDATE Organisation SET AccountNumber = '', Show_ODT_Markings = 'Yes'")
        LoadOrg()
        Dim report As ReportDocument = Preview(", Invoice_Type, Shipping_Bill_No, Shipping_Bill_Date, Port_Code, Transport_Mode, Vehicle_Number, Transporter_Name",
                                               ", 'EXPORTS WITH PAYMENT OF GST - WPAY [05]', 'SB123', '2017-07-06', 'INBOM4', 'Truck', 'MH12AB1234', 'Fast Movers'")
        Assert.Equal("EXPORT INVOICE", Text(report, "TextTITLE"))
        Assert.Equal("SB123", Text(report, "TextShipBillNo"))
        Assert.Equal("INBOM4", Text(report, "TextPortCode"))
        ' The WPAY invoice type puts the export declaration where the reverse-charge line would
        ' be.
        Assert.Equal("Declaration: Supply meant for export with payment of IGST", Text(report, "TextExportReverseCharge"))
        Assert.Equal("Truck", Text(report, "TextMode"))
        Assert.Equal("Fast Movers", Text(report, "TextNameTrans"))
        Assert.Equal("[  ] Triplicate for Supplier", Text(report, "Texttriplicate"))
        Assert.Equal("", Text(report, "TextBank"))
    End Sub

    <Fact>
    Public Sub Preview_OnTheSixthBillOfAnUnregisteredCopy_KeepsTheRegistrationNote()
        OpenNewOrganisation()
        ' Bills 2 to 6, together with bill 1 inserted by Preview, make six stored bills.
        For n As Integer = 2 To 6
            ExecuteSQL("INSERT INTO Invoice (Invoice_Number) VALUES (" & n & ")")
        Next
        ' Messages are captured before Preview because the notice comes up during it.
        OnMessage()
        Dim report As ReportDocument = Preview("", "")
        Assert.Equal("The software is unregistered. Please register with ObbeBex.example", Messages(0))
        Assert.NotEqual("", Text(report, "TextRegister"))
        ' The note is checked in the exported PDF text as well as in the text object.
        Assert.Contains(Text(report, "TextRegister"), Exported(report))
    End Sub

    <Fact>
    Public Sub PreviewMenu_ExportsThePdfAndLeavesTheMailEntriesForAnUpdate()
        OpenNewOrganisation()
        ' A GUID name keeps the path unique, so the read-back finds this run's file.
        Dim pdf As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid.ToString("N") & ".pdf")
        SaveBill()
        Dim report As ReportDocument = Nothing
        ' The handlers are nested: each one prepares for the dialog that its menu click can open,
        ' then presses that click.
        OnDialog(Of DialogReport)(Sub(f)
                                       report = CType(f.CrystalReportViewer1.ReportSource, ReportDocument)
                                       OnFileDialog(pdf)
                                       OnDialog(Of DialogReport)(Sub(g)
                                                                      OnMessage()
                                                                      OnDialog(Of DialogReport)(Sub(h) h.OK_Button.PerformClick())
                                                                      g.EMailToolStripMenuItem.PerformClick()
                                                                  End Sub)
                                       f.ExportToPDFToolStripMenuItem.PerformClick()
                                   End Sub)
        Run(Sub() DoInvoicePrint("1"))
        AssertReadsAsTheBill(PdfLines(pdf))
        ' Exporting also leaves a folder named after the organisation under gPDFPath.
        Assert.True(IO.Directory.Exists(gPDFPath.Replace("\", "/") & "Acme"))
        ' The mail entry only shows a not-yet-available notice, and it is the first message
        ' captured.
        Assert.Equal("This feature will be available in an update.", Messages(0))
    End Sub

    <Fact>
    Public Sub PreviewMenu_PrintsTheInvoiceOnTheChosenPrinter()
        ' .ci/run sets up CUPS with its PDF printer, which writes each job to ~/PDF.
        OpenNewOrganisation()
        Dim folder As String = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        ' Files already in the folder are listed first, so a file left by an earlier job is not
        ' taken for this one.
        Dim before As String() = If(IO.Directory.Exists(folder), IO.Directory.GetFiles(folder), {})
        SaveBill()
        OnDialog(Of DialogReport)(Sub(f)
                                       OnPrintDialog("PDF")
                                       OnDialog(Of DialogReport)(Sub(g) g.OK_Button.PerformClick())
                                       f.PrintToolStripMenuItem.PerformClick()
                                   End Sub)
        Run(Sub() DoInvoicePrint("1"))
        Dim printed As String = Nothing
        Dim until As Date = Now.AddSeconds(20)
        ' Printing finishes outside this process, so the folder is checked every 200 ms, for up to
        ' 20 seconds, for a new file.
        While printed Is Nothing AndAlso Now < until
            Threading.Thread.Sleep(200)
            printed = IO.Directory.GetFiles(folder).Except(before).FirstOrDefault()
        End While
        ' A short wait lets the printer finish writing the file before pdftotext reads it.
        Threading.Thread.Sleep(500)
        AssertReadsAsTheBill(PdfLines(printed))
    End Sub
End Class

''' <summary>
''' Checks the GST return outputs and two GST tools by driving the real forms. Bills are written
''' straight into the Invoice and Purchase_Invoice tables with SQL, and the shared tables are
''' reloaded. A menu item on the main window is then clicked inside Run. Handlers for each modal
''' dialog and message box are queued first with OnDialog and OnMessage, so they are waiting when
''' the click shows them. Each test then reads back what the run produced: the GSTR-3B file, the
''' three CSV files, the calculator's text boxes, or the captured messages.
''' </summary>
Public Class GstTests
    ''' <summary>
    ''' Inserts one sales bill whose SGST always equals the given CGST. Total GST is therefore igst
    ''' + 2 × cgst, and the invoice value adds the taxable value on top; for example, taxable 500
    ''' with cgst 45 gives GST 90 and value 590. The delivery GSTIN is always blank, and cess is
    ''' always 0.
    ''' </summary>
    Private Shared Sub SalesBill(ByVal number As Integer, ByVal day As String, ByVal taxable As Double, ByVal igst As Double, ByVal cgst As Double, Optional ByVal deliveryState As String = "Delhi-07",
                                 Optional ByVal export As String = "No", Optional ByVal reverseCharge As String = "No")
        ExecuteSQL("INSERT INTO Invoice (Invoice_Number, Invoice_Date, Taxable_Value, Total_IGST, Total_CGST, Total_SGST, Total_Cess, Total_GST, Total_Invoice_Value, Delivery_State, GSTIN_of_Delivery_Address, Is_Export_Invoice, Is_ReverseCharge) VALUES (" &
                   number & ", '" & day & "', " & taxable & ", " & igst & ", " & cgst & ", " & cgst & ", 0, " & (igst + 2 * cgst) & ", " & (taxable + igst + 2 * cgst) & ", '" & deliveryState & "', '', '" & export & "', '" & reverseCharge & "')")
    End Sub

    ''' <summary>
    ''' Inserts one purchase bill on the same pattern: SGST mirrors CGST, the billing state is fixed
    ''' to Delhi-07, and the bill is never an import, so only the reverse-charge flag varies between
    ''' calls.
    ''' </summary>
    Private Shared Sub PurchaseBill(ByVal number As Integer, ByVal day As String, ByVal taxable As Double, ByVal igst As Double, ByVal cgst As Double, Optional ByVal reverseCharge As String = "No")
        ExecuteSQL("INSERT INTO Purchase_Invoice (Counter_ID, Supplier_Invoice_Date, Taxable_Value, Total_IGST, Total_CGST, Total_SGST, Total_Cess, Total_GST, Billing_State, Is_Import_Invoice, Is_ReverseCharge) VALUES (" &
                   number & ", '" & day & "', " & taxable & ", " & igst & ", " & cgst & ", " & cgst & ", 0, " & (igst + 2 * cgst) & ", 'Delhi-07', 'No', '" & reverseCharge & "')")
    End Sub

    ''' <summary>Makes the GSTR-3B file for the month from the main window's menu and returns its rows of cells.</summary>
    Private Shared Function MakeGstr3b(ByVal month As String) As String()()
        ' Reloads the shared invoice tables so that the rows just inserted with SQL are what the
        ' dialog reads.
        LoadInvoice()
        LoadPurchaseInvoice()
        ' The handler chooses the month and queues the reply to the file-created message before
        ' pressing OK, because that message box appears during OK's own click.
        OnDialog(Of DialogGSTR3B)(Sub(f)
                                       f.ComboBoxMonth.SelectedItem = month
                                       OnMessage()
                                       ' Opening the folder afterwards fails under Mono's shell execute (see the README).
                                       Try
                                           f.OK_Button.PerformClick()
                                       Catch ex As ComponentModel.Win32Exception
                                           f.Close()
                                       End Try
                                   End Sub)
        ' The queued handler above only runs once this click opens the dialog.
        Run(Sub() Forms.MDIParent1.GSTR3BToolStripMenuItem.PerformClick())
        Dim file As String = gGSTR3BPath & "Acme\" & month & "-GSTR3B.gst"
        Assert.Equal("File created at " & file & vbCrLf & "Please upload the file on ObbeBex.example to convert and file your return.", Messages(0))
        ' The path is built with backslashes and converted to forward slashes before the file is
        ' read.
        Dim lines As String() = IO.File.ReadAllLines(file.Replace("\", "/"))
        Assert.Equal(">>", lines(2))
        ' StringSplitOptions.None keeps empty cells, so a cell's column index stays fixed even
        ' when it is blank, as the blank cells in the state-row check rely on.
        Return lines.Skip(3).Select(Function(l) l.Split({"|:^:|"}, StringSplitOptions.None)).ToArray
    End Function

    <Fact>
    Public Sub Gstr3b_WritesTheMonthsFiguresToItsFile()
        ' July gets four sales bills: bill 3 is an export, and bill 4 goes to another state with
        ' no tax. Bill 5 falls in August and must be left out.
        OpenNewOrganisation()
        SalesBill(1, "2017-07-05", 1000, 180, 0)
        SalesBill(2, "2017-07-20", 500, 0, 45, "Maharashtra-27")
        SalesBill(3, "2017-07-21", 300, 0, 0, export:="Yes")
        SalesBill(4, "2017-07-22", 200, 0, 0, "Maharashtra-27")
        SalesBill(5, "2017-08-01", 9999, 99, 0)
        PurchaseBill(1, "2017-07-10", 400, 72, 0)
        PurchaseBill(2, "2017-07-11", 100, 18, 0, "Yes")
        Dim rows As String()() = MakeGstr3b("July")

        ' The July file always has 83 rows after the marker.
        Assert.Equal(83, rows.Length)
        ' Row 5 sums only July's taxed sales: 1000 + 500 = 1500, with IGST 180 and CGST and SGST
        ' of 45 each. The figures are passed through EncryptData before comparing because the file
        ' holds every figure in that form.
        Assert.Equal({"1500.00", "180.00", "45.00", "45.00", "0.00"}.Select(AddressOf EncryptData), rows(5).Skip(5).Take(5))
        ' The export's 300 goes to row 6 and the untaxed bill's 200 to row 7, not into row 5.
        Assert.Equal(EncryptData("300.00"), rows(6)(5))
        Assert.Equal(EncryptData("200.00"), rows(7)(5))
        ' Row 8 holds the reverse-charge purchase: taxable value 100 and tax 18.
        Assert.Equal(EncryptData("100.00"), rows(8)(5))
        Assert.Equal(EncryptData("18.00"), rows(8)(6))
        ' State rows start at row 13 in the order of DataTable_State, so Delhi's row is found
        ' through its index there. It carries the 1000 sold to Delhi with 180 IGST.
        Dim delhi As Integer = DataTable_State.Rows.IndexOf(DataTable_State.Select("State = 'Delhi'")(0))
        Assert.Equal({"Delhi-07", "", "", "", "1000.00", "180.00"}.Select(AddressOf EncryptData), rows(13 + delhi).Take(6))
        ' The reverse-charge purchase is credit only in the next month, as the set-off takes it.
        Assert.Equal(EncryptData("72.00"), rows(57)(5))
        ' Set-off figures are written without decimals, unlike the summary rows above.
        Assert.Equal(EncryptData("72"), rows(61)(5))
        ' IGST due is 180 on sales plus 18 on the reverse-charge purchase, giving 198. Only the 72
        ' of credit from the first purchase is set against it.
        Assert.Equal(EncryptData("198"), rows(74)(1))
        Assert.Equal(EncryptData("72"), rows(74)(2))
    End Sub

    <Fact>
    Public Sub Gstr3b_SetsSurplusIgstCreditAgainstCgstAndSgst_AndCountsLastMonthsReverseCharge()
        OpenNewOrganisation()
        ' August's tax due is IGST 100 on bill 1, plus CGST and SGST of 90 each on bill 2.
        SalesBill(1, "2017-08-05", 1000, 100, 0)
        SalesBill(2, "2017-08-06", 1000, 0, 90, "Maharashtra-27")
        PurchaseBill(1, "2017-08-10", 1000, 250, 0)
        ' A reverse-charge purchase from July, the month before the return.
        PurchaseBill(2, "2017-07-15", 1000, 50, 0, "Yes")
        PurchaseBill(3, "2017-08-15", 1000, 70, 0, "Yes")
        ' Reverse charge from before last month is not counted, on a month-first culture too.
        PurchaseBill(4, "2017-03-15", 1000, 30, 0, "Yes")
        Dim rows As String()() = MakeGstr3b("August")

        ' Row 55 takes last month's reverse-charge tax of 50, and leaves out the older March
        ' bill's 30.
        Assert.Equal(EncryptData("50.00"), rows(55)(5))
        ' This month's reverse-charge tax of 70 appears in row 8.
        Assert.Equal(EncryptData("70.00"), rows(8)(6))
        ' Credit 250 + 50 against IGST 170 (100 + 70 on reverse charge) leaves 130 for CGST 90, then 40 for SGST 90.
        Assert.Equal(EncryptData("170"), rows(74)(1))
        Assert.Equal(EncryptData("170"), rows(74)(2))
        Assert.Equal(EncryptData("90"), rows(75)(2))
        Assert.Equal(EncryptData("40"), rows(76)(2))
        Assert.Equal(EncryptData("0"), rows(75)(3))
    End Sub

    <Fact>
    Public Sub PrepareGstr_FillsTheTabsFromTheBillsOfThePeriodAndExportsThem()
        OpenNewOrganisation()
        ' A bill to a registered customer on the first day, one to an unregistered customer on the last, and one the day after.
        ExecuteSQL("INSERT INTO Invoice (Invoice_Number, Invoice_Date, GSTIN_of_Billing_Address, Delivery_State, Total_Invoice_Value, Is_ReverseCharge, Invoice_Type, e_Commerce_GSTIN) VALUES " &
                   "(1, '2017-07-05', '07AAAPL1234C1Z5', 'Delhi-07', 233, 'No', 'REGULAR GST RETURN [01]', ''), (2, '2017-07-31', '', 'Maharashtra-27', 153.6, 'No', 'REGULAR GST RETURN [01]', ''), " &
                   "(3, '2017-08-01', '', 'Maharashtra-27', 118, 'No', 'REGULAR GST RETURN [01]', '')")
        ' Bill 1's lines total 150 at 18% (100 + 50) and 50 at 12%. Bill 2's lines total 120 at
        ' 18% with cess 12. Bill 3's line belongs to the day outside the range.
        ExecuteSQL("INSERT INTO Invoice_items (Invoice_ID, Item_ID, GST_Rate, Taxable_Value, Cess) VALUES (1, 1, 18, 100, 0), (1, 2, 12, 50, 0), (1, 3, 18, 50, 0), (2, 1, 18, 100, 12), (2, 2, 18, 20, 0), (3, 1, 18, 100, 0)")
        LoadInvoice()
        OnDialog(Of DialogGSTR)(Sub(f)
                                     ' The range starts on bill 1's date and ends on bill 2's, so
                                     ' bill 3, dated the next day, falls outside it.
                                     f.DateTimePickerFrom.Value = #7/5/2017#
                                     f.DateTimePickerTo.Value = #7/31/2017#
                                     f.OK_Button.PerformClick()
                                 End Sub)
        ' Queued before Run so that it answers the files-created message shown after the dialog's
        ' OK.
        OnMessage()
        Run(Sub() Forms.MDIParent1.PrepareGSTRToolStripMenuItem.PerformClick())

        Dim folder As String = gExportPath & "Acme\"
        Assert.Equal("Files b2b.csv, b2cl.csv and b2cs.csv created at " & folder, Messages(0))
        ' b2b gets one row for each rate on the registered customer's bill, with the two 18% lines
        ' summed to 150.
        Assert.Equal({"GSTIN/UIN of Recipient,Invoice Number,Invoice date,Invoice Value,Place Of Supply,Reverse Charge,Invoice Type,E-Commerce GSTIN,Rate,Taxable Value,Cess Amount",
                      "07AAAPL1234C1Z5,1,05-Jul-17,233,Delhi-07,No,REGULAR GST RETURN [01],,18,150,0",
                      "07AAAPL1234C1Z5,1,05-Jul-17,233,Delhi-07,No,REGULAR GST RETURN [01],,12,50,0"}, IO.File.ReadAllLines(folder.Replace("\", "/") & "b2b.csv"))
        ' b2cl holds only its header. The unregistered bill appears in b2cs instead, summed by
        ' place of supply and rate to 120 with cess 12.
        Assert.Equal({"Invoice Number,Invoice date,Invoice Value,Place Of Supply,Rate,Taxable Value,Cess Amount,E-Commerce GSTIN"}, IO.File.ReadAllLines(folder.Replace("\", "/") & "b2cl.csv"))
        Assert.Equal({"Type,Place Of Supply,Rate,Taxable Value,Cess Amount,E-Commerce GSTIN", "OE,Maharashtra-27,18,120,12,"}, IO.File.ReadAllLines(folder.Replace("\", "/") & "b2cs.csv"))

        ' Opened again, the dialog keeps its columns once.
        Dim columns As Integer = 0
        OnDialog(Of DialogGSTR)(Sub(f)
                                     columns = f.DGVb2b.Columns.Count
                                     f.Cancel_Button.PerformClick()
                                 End Sub)
        Run(Sub() Forms.MDIParent1.PrepareGSTRToolStripMenuItem.PerformClick())
        ' 11 is the b2b header's column count, so the second opening did not add the columns
        ' again.
        Assert.Equal(11, columns)
    End Sub

    ''' <summary>
    ''' Each case picks a rate by its position in the list and splits a tax-inclusive price. The
    ''' value is price ÷ (1 + rate), and the tax is the rate times the unrounded value; each is
    ''' rounded on its own. So index 5 (18%) with price 10 gives 8.47 and 1.52 (from 1.5254), and
    ''' the total shows 9.99 rather than 10.
    ''' </summary>
    <Theory>
    <InlineData(0, "118", "118.00", "0.00", "118.00")>
    <InlineData(1, "100.25", "100.00", "0.25", "100.25")>
    <InlineData(3, "105", "100.00", "5.00", "105.00")>
    <InlineData(5, "10", "8.47", "1.52", "9.99")>
    <InlineData(6, "128", "100.00", "28.00", "128.00")>
    Public Sub Calculator_SplitsATaxInclusivePrice(ByVal rateIndex As Integer, ByVal price As String, ByVal value As String, ByVal gst As String, ByVal total As String)
        Dim f As New DialogCalcTaxInclusive
        f.Show()
        f.ComboBoxGSTRate.SelectedIndex = rateIndex
        f.TextBoxTotalPrice.Text = price
        Assert.Equal({value, gst, total}, {f.TextBoxItemValue.Text, f.TextBoxGST.Text, f.TextBoxTotal.Text})
        ' A price that does not parse as a number leaves the previous results in place.
        f.TextBoxTotalPrice.Text = "1.2.3"
        Assert.Equal({value, gst, total}, {f.TextBoxItemValue.Text, f.TextBoxGST.Text, f.TextBoxTotal.Text})
        f.Close()
    End Sub

    <Fact>
    Public Sub CheckForUpdates_OpensAndWaitsOnItsProgressBar()
        OpenNewOrganisation()
        OnDialog(Of DialogUpdates)(Sub(f)
                                        ' Pumps messages for a while so that the dialog's work has
                                        ' begun and the bar has moved before it is checked.
                                        Pump(400)
                                        Assert.True(f.ProgressBar1.Visible)
                                        Assert.True(f.ProgressBar1.Value > 0)
                                        f.Close()
                                    End Sub)
        Run(Sub() Forms.MDIParent1.CheckForUpdatesToolStripMenuItem.PerformClick())
    End Sub
End Class

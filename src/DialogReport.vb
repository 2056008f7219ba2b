''' <summary>
''' Shows a single invoice in a Crystal Reports viewer and lets the user export it to PDF or print
''' it. The constructor stores the item rows and the invoice header table. The Load handler binds
''' the item rows as the report data, then fills the template's named text objects from row 0 of the
''' header table and row 0 of DataTable_Organisation, blanking values and captions whose data is
''' absent. The export and print menu handlers reuse the report that Load built, so they depend on
''' Load having run. Both tables must hold at least one row, because row 0 is read with no count
''' check.
''' </summary>
Public Class DialogReport
    ''' <summary>
    ''' Item rows passed to the constructor; used only as the report's data source.
    ''' </summary>
    Dim DT As DataTable
    ''' <summary>
    ''' Invoice header rows; only row 0 is ever read, for totals, addresses, dates and transport and
    ''' export details.
    ''' </summary>
    Dim ThisInvoiceRecordTable As DataTable
    ''' <summary>
    ''' Created with the form, loaded in Load, and shared with the PDF export and print handlers.
    ''' </summary>
    Dim cryRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' DialogResult is set before closing so that a caller of ShowDialog can tell OK from
        ' Cancel.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub DialogReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Read before the template loads; the value is passed to the ImageURL parameter and, when
        ' empty, causes Picture1 to be collapsed.
        Dim Image As String = ReadImage()

        ' The template file name is fixed, and every text object named below must exist in this
        ' template.
        cryRpt.Load(gAppFormatPath & "\Report_Invoice_NoImage.rpt")
        ' Data is bound before any page count is requested, so the page count further down
        ' reflects the actual item rows.
        cryRpt.SetDataSource(DT)
        Me.CrystalReportViewer1.ReportSource = cryRpt

        Dim CrObj As CrystalDecisions.CrystalReports.Engine.TextObject
        CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextTaxableValue")
        ' "#,##0.00" groups thousands and keeps two decimals, so 1234567.5 shows as
        ' "1,234,567.50"; the same taxable value fills both the line and the total box.
        CrObj.Text = Format(ThisInvoiceRecordTable.Rows(0).Item("Taxable_Value"), "#,##0.00")

        CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextTotalTaxableValue")
        CrObj.Text = Format(ThisInvoiceRecordTable.Rows(0).Item("Taxable_Value"), "#,##0.00")

        CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextIGST")
        CrObj.Text = Format(ThisInvoiceRecordTable.Rows(0).Item("Total_IGST"), "#,##0.00")

        CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextCGST")
        CrObj.Text = Format(ThisInvoiceRecordTable.Rows(0).Item("Total_CGST"), "#,##0.00")

        CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextSGST")
        CrObj.Text = Format(ThisInvoiceRecordTable.Rows(0).Item("Total_SGST"), "#,##0.00")

        CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextCess")
        CrObj.Text = Format(ThisInvoiceRecordTable.Rows(0).Item("Total_Cess"), "#,##0.00")

        CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextTotalGSTCess")
        ' Adds the four tax columns from the header row, so IGST 0, CGST 90, SGST 90 and Cess 0
        ' show as "180.00".
        CrObj.Text = Format(ThisInvoiceRecordTable.Rows(0).Item("Total_IGST") + ThisInvoiceRecordTable.Rows(0).Item("Total_CGST") + ThisInvoiceRecordTable.Rows(0).Item("Total_SGST") + ThisInvoiceRecordTable.Rows(0).Item("Total_Cess"), "#,##0.00")

        CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextTotal")
        CrObj.Text = Format(ThisInvoiceRecordTable.Rows(0).Item("Total_Invoice_Value"), "#,##0.00")

        CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextTotalInvoice")
        CrObj.Text = Format(ThisInvoiceRecordTable.Rows(0).Item("Total_Invoice_Value"), "#,##0.00")

        ' Builds a multi-line supplier block joined with CrLf, with city and PIN on one line as
        ' "City - PIN" and a "GSTIN: " label on the last line.
        Dim TextSupplier As String = DataTable_Organisation.Rows(0).Item("Org_Name") & vbCrLf & DataTable_Organisation.Rows(0).Item("Add1") & vbCrLf & DataTable_Organisation.Rows(0).Item("Add2") & vbCrLf & DataTable_Organisation.Rows(0).Item("City") & " - " & DataTable_Organisation.Rows(0).Item("PIN") & vbCrLf & DataTable_Organisation.Rows(0).Item("State") & vbCrLf & DataTable_Organisation.Rows(0).Item("LandLine") & vbCrLf & "GSTIN: " & DataTable_Organisation.Rows(0).Item("GSTIN")
        ' The CIN line is appended only when the organisation row has a non-empty CIN.
        If DataTable_Organisation.Rows(0).Item("CIN") <> "" Then TextSupplier += vbCrLf & "CIN: " & DataTable_Organisation.Rows(0).Item("CIN")


        CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextSupplier")
        CrObj.Text = TextSupplier

        CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextBilling")
        ' Billing block in the same layout as the supplier block; the GSTIN line stays empty when
        ' the stored value's ToString is empty.
        CrObj.Text = ThisInvoiceRecordTable.Rows(0).Item("Customer_Name") & vbCrLf & ThisInvoiceRecordTable.Rows(0).Item("Billing_Address1") & vbCrLf & ThisInvoiceRecordTable.Rows(0).Item("Billing_Address2") & vbCrLf & ThisInvoiceRecordTable.Rows(0).Item("Billing_Address3") & vbCrLf & ThisInvoiceRecordTable.Rows(0).Item("Billing_City") & " - " & ThisInvoiceRecordTable.Rows(0).Item("Billing_PIN") & vbCrLf & ThisInvoiceRecordTable.Rows(0).Item("Billing_State") & vbCrLf & ThisInvoiceRecordTable.Rows(0).Item("Billing_Phone") & vbCrLf & IIf(ThisInvoiceRecordTable.Rows(0).Item("GSTIN_of_Billing_Address").ToString = "", "", "GSTIN: " & ThisInvoiceRecordTable.Rows(0).Item("GSTIN_of_Billing_Address"))

        CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextDelivery")
        ' Uses the same customer name as the billing block, with only the address fields switched
        ' to the delivery columns.
        CrObj.Text = ThisInvoiceRecordTable.Rows(0).Item("Customer_Name") & vbCrLf & ThisInvoiceRecordTable.Rows(0).Item("Delivery_Address1") & vbCrLf & ThisInvoiceRecordTable.Rows(0).Item("Delivery_Address2") & vbCrLf & ThisInvoiceRecordTable.Rows(0).Item("Delivery_Address3") & vbCrLf & ThisInvoiceRecordTable.Rows(0).Item("Delivery_City") & " - " & ThisInvoiceRecordTable.Rows(0).Item("Delivery_PIN") & vbCrLf & ThisInvoiceRecordTable.Rows(0).Item("Delivery_State") & vbCrLf & ThisInvoiceRecordTable.Rows(0).Item("Delivery_Phone") & vbCrLf & IIf(ThisInvoiceRecordTable.Rows(0).Item("GSTIN_of_Delivery_Address").ToString = "", "", "GSTIN: " & ThisInvoiceRecordTable.Rows(0).Item("GSTIN_of_Delivery_Address"))

        ' Builds the number as Prefix & number & Suffix, so "INV/", 42 and "/A" give "INV/42/A";
        ' the continuation header reuses this variable, and the PDF file name is built the same
        ' way.
        Dim Invoice_Number As String = DataTable_Organisation.Rows(0).Item("Prefix") & ThisInvoiceRecordTable.Rows(0).Item("Invoice_Number") & DataTable_Organisation.Rows(0).Item("Suffix")
        CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextInvoiceNumber")
        CrObj.Text = Invoice_Number

        Dim TextDate As String = CType(ThisInvoiceRecordTable.Rows(0).Item("Invoice_Date"), String)
        CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextDate")
        ' Keeps the first ten characters, which drops a trailing time part when the string begins
        ' with a ten-character date; an empty string shows "-".
        CrObj.Text = IIf(TextDate = "", "-", Mid(TextDate, 1, 10))


        CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextCompany")
        CrObj.Text = DataTable_Organisation.Rows(0).Item("Org_Name")

        CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextDeclaration")
        CrObj.Text = DataTable_Organisation.Rows(0).Item("Declaration")

        CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextWords")
        ' The words are produced from the same Total_Invoice_Value that fills the numeric total
        ' boxes.
        CrObj.Text = numtowords(ThisInvoiceRecordTable.Rows(0).Item("Total_Invoice_Value"))

        CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextNarration")
        CrObj.Text = ThisInvoiceRecordTable.Rows(0).Item("Narration").ToString

        Dim TextPO As String = ThisInvoiceRecordTable.Rows(0).Item("PO_Number").ToString
        CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextPO")
        ' An empty PO number shows "-" rather than leaving the box blank.
        CrObj.Text = IIf(TextPO = "", "-", TextPO)

        Dim TextPODate As String = ThisInvoiceRecordTable.Rows(0).Item("PO_Date").ToString
        CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextPODate")
        CrObj.Text = IIf(TextPODate = "", "-", Mid(TextPODate, 1, 10))

        Dim Jurisdiction As String = ""
        ' ToString turns a null value into an empty string, so the jurisdiction box is cleared in
        ' that case as well.
        If DataTable_Organisation.Rows(0).Item("Jurisdiction").ToString <> "" Then Jurisdiction = DataTable_Organisation.Rows(0).Item("Jurisdiction").ToString
        CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextJurisdiction")
        CrObj.Text = Jurisdiction


        Dim BankDetails As String = "Bank A/c Name: " & DataTable_Organisation.Rows(0).Item("AccountName") & "   *    A/c No.: " & DataTable_Organisation.Rows(0).Item("AccountNumber") & "   *   Bank: " & DataTable_Organisation.Rows(0).Item("BankName") & "   *    IFSC: " & DataTable_Organisation.Rows(0).Item("IFSC")
        ' An empty account number clears the whole bank line, including the labels already put
        ' into it.
        If DataTable_Organisation.Rows(0).Item("AccountNumber") = "" Then BankDetails = ""
        CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextBank")
        CrObj.Text = BankDetails


        Dim TextVar As String = ""
        ' The first matching branch sets the export/reverse-charge note; an empty type counts as a
        ' regular invoice, and a type matching no branch leaves the template's own text in place.
        If ThisInvoiceRecordTable.Rows(0).Item("Invoice_Type").ToString.Contains("REGULAR GST RETURN") Or ThisInvoiceRecordTable.Rows(0).Item("Invoice_Type").ToString = "" Then 'Normal GST invoice
            ' "No" or an empty value means a normal invoice; any other value is treated as reverse
            ' charge.
            If ThisInvoiceRecordTable.Rows(0).Item("Is_ReverseCharge").ToString = "No" Or ThisInvoiceRecordTable.Rows(0).Item("Is_ReverseCharge").ToString = "" Then
                TextVar = "Reverse Charge: Not Applicable"
                CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextExportReverseCharge")
                CrObj.Text = TextVar
            Else 'Reverse Charge Invoice 
                TextVar = "** TAX TO BE PAID ON REVERSE CHARGE"
                CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextExportReverseCharge")
                CrObj.Text = TextVar

                CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextGSTCaption")
                ' Adds "**" to the GST caption so that it matches the marker on the reverse-charge
                ' note.
                CrObj.Text = "Total GST + Cess **:"
            End If
        ElseIf ThisInvoiceRecordTable.Rows(0).Item("Invoice_Type").ToString.Contains("EXPORTS WITH PAYMENT OF GST - WPAY") Then
            TextVar = "Declaration: Supply meant for export with payment of IGST"
            CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextExportReverseCharge")
            CrObj.Text = TextVar

        ElseIf ThisInvoiceRecordTable.Rows(0).Item("Invoice_Type").ToString.Contains("EXPORTS WITHOUT PAYMENT OF GST - WOPAY") Then
            TextVar = "Declaration: Supply meant for export under Bond or Letter of Understanding without payment of IGST"
            CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextExportReverseCharge")
            CrObj.Text = TextVar

        ElseIf ThisInvoiceRecordTable.Rows(0).Item("Invoice_Type").ToString.Contains("SEZ SUPPLIES WITHOUT PAYMENT") Then
            TextVar = "SEZ EXPORTS WITHOUT PAYMENT"
            CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextExportReverseCharge")
            CrObj.Text = TextVar

        ElseIf ThisInvoiceRecordTable.Rows(0).Item("Invoice_Type").ToString.Contains("SEZ SUPPLIES WITH PAYMENT") Then
            TextVar = "SEZ EXPORTS WITH PAYMENT"
            CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextExportReverseCharge")
            CrObj.Text = TextVar

        ElseIf ThisInvoiceRecordTable.Rows(0).Item("Invoice_Type").ToString.Contains("DEEMED EXPORT") Then
            TextVar = "DEEMED EXPORT"
            CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextExportReverseCharge")
            CrObj.Text = TextVar
        End If

        ' "No" or empty hides all three copy labels; any other value shows the recipient and
        ' supplier labels and leaves the third blank.
        If DataTable_Organisation.Rows(0).Item("Show_ODT_Markings").ToString = "No" Or DataTable_Organisation.Rows(0).Item("Show_ODT_Markings").ToString = "" Then
            CrObj = cryRpt.ReportDefinition.ReportObjects.Item("Textoriginal")
            CrObj.Text = ""
            CrObj = cryRpt.ReportDefinition.ReportObjects.Item("Textduplicate")
            CrObj.Text = ""
            CrObj = cryRpt.ReportDefinition.ReportObjects.Item("Texttriplicate")
            CrObj.Text = ""
        Else
            CrObj = cryRpt.ReportDefinition.ReportObjects.Item("Textoriginal")
            CrObj.Text = "[  ] Original for Recepient"
            CrObj = cryRpt.ReportDefinition.ReportObjects.Item("Textduplicate")
            CrObj.Text = "[  ] Duplicate for Supplier"
            CrObj = cryRpt.ReportDefinition.ReportObjects.Item("Texttriplicate")
            CrObj.Text = ""
        End If

        ' A non-empty transport mode fills mode, vehicle and transporter; otherwise those values
        ' and their captions are all blanked.
        If ThisInvoiceRecordTable.Rows(0).Item("Transport_Mode").ToString <> "" Then
            CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextMode")
            CrObj.Text = ThisInvoiceRecordTable.Rows(0).Item("Transport_Mode").ToString
            CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextVehicle")
            CrObj.Text = ThisInvoiceRecordTable.Rows(0).Item("Vehicle_Number").ToString
            CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextNameTrans")
            CrObj.Text = ThisInvoiceRecordTable.Rows(0).Item("Transporter_Name").ToString
            ' Only the exact value "Yes" switches to the three-copy labels. Textduplicate ends up
            ' as the transporter copy and Texttriplicate as the supplier copy, while Textoriginal
            ' keeps the text set just above.
            If DataTable_Organisation.Rows(0).Item("Show_ODT_Markings").ToString = "Yes" Then
                CrObj = cryRpt.ReportDefinition.ReportObjects.Item("Textduplicate")
                CrObj.Text = "[  ] Original for Recepient"
                CrObj = cryRpt.ReportDefinition.ReportObjects.Item("Textduplicate")
                CrObj.Text = "[  ] Duplicate for Transporter"
                CrObj = cryRpt.ReportDefinition.ReportObjects.Item("Texttriplicate")
                CrObj.Text = "[  ] Triplicate for Supplier"
            End If
        Else
            CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextModeCaption")
            CrObj.Text = ""
            CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextMode")
            CrObj.Text = ""
            CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextVehicleCaption")
            CrObj.Text = ""
            CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextVehicle")
            CrObj.Text = ""
            CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextTransNameCaption")
            CrObj.Text = ""
            CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextNameTrans")
            CrObj.Text = ""
        End If

        ' A shipping bill number fills the bill number, bill date and port code and retitles the
        ' report "EXPORT INVOICE". Without it, those values and their captions are blanked and the
        ' title keeps its template text.
        If ThisInvoiceRecordTable.Rows(0).Item("Shipping_Bill_No").ToString <> "" Then
            CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextShipBillNo")
            CrObj.Text = ThisInvoiceRecordTable.Rows(0).Item("Shipping_Bill_No").ToString
            Dim txtshipdate As String = ThisInvoiceRecordTable.Rows(0).Item("Shipping_Bill_Date").ToString
            CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextShippingBillDate")
            ' Trimmed to ten characters like the invoice date, and shown as "-" when empty.
            CrObj.Text = IIf(txtshipdate = "", "-", Mid(txtshipdate, 1, 10))

            CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextPortCode")
            CrObj.Text = ThisInvoiceRecordTable.Rows(0).Item("Port_Code").ToString

            CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextTITLE")
            CrObj.Text = "EXPORT INVOICE"
        Else
            CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextShippingBillNoCaption")
            CrObj.Text = ""
            CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextShipBillNo")
            CrObj.Text = ""
            CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextShippingBillDateCaption")
            CrObj.Text = ""
            CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextShippingBillDate")
            CrObj.Text = ""

            CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextPortCodeCaption")
            CrObj.Text = ""
            CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextPortCode")
            CrObj.Text = ""
        End If



        ' Counts rows in DataTable_Invoice, not in DT. With more than five rows and gIsRegistered
        ' false, a message box is shown and TextRegister keeps its template text; in every other
        ' case it is cleared.
        If DataTable_Invoice.Rows.Count > 5 Then
            If gIsRegistered = True Then
                CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextRegister")
                CrObj.Text = ""
            Else
                MsgBox("The software is unregistered. Please register with ObbeBex.example", MsgBoxStyle.Information, gProductName)
            End If
        Else
            CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextRegister")
            CrObj.Text = ""
        End If

        ' The parameter is set even when the path is empty, so the report always receives a value
        ' for it.
        cryRpt.SetParameterValue("ImageURL", Image)
        If Image = "" Then
            Dim CrObjSection4 As CrystalDecisions.CrystalReports.Engine.PictureObject
            CrObjSection4 = cryRpt.ReportDefinition.ReportObjects.Item("Picture1")
            ' A zero height stops an empty picture from taking space.
            CrObjSection4.Height = 0
        End If

        ' The page count is requested only after all text objects are filled. With more than one
        ' page, the section at index 1 is unsuppressed and given a short header with the
        ' organisation, customer, invoice number and date.
        If cryRpt.FormatEngine.GetLastPageNumber(New CrystalDecisions.Shared.ReportPageRequestContext) > 1 Then

            cryRpt.ReportDefinition.Sections(1).SectionFormat.EnableSuppress = False

            CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextSupplier1")
            CrObj.Text = DataTable_Organisation.Rows(0).Item("Org_Name")
            CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextDelivery1")
            CrObj.Text = "To: " & ThisInvoiceRecordTable.Rows(0).Item("Customer_Name")
            CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextInvoice1")
            CrObj.Text = "Invoice No.: " & Invoice_Number

            CrObj = cryRpt.ReportDefinition.ReportObjects.Item("TextDate1")
            ' The "Date: " prefix is added only when a date exists; otherwise only "-" is shown.
            CrObj.Text = IIf(TextDate = "", "-", "Date: " & Mid(TextDate, 1, 10))


        End If

        ' Removes the page tab and hides the viewer's own toolbar buttons, so exporting and
        ' printing go through this form's menu items; Refresh redraws the viewer with the filled
        ' objects.
        HideReportTab(Me.CrystalReportViewer1)
        Me.CrystalReportViewer1.Zoom(1)
        Me.CrystalReportViewer1.ShowGroupTreeButton = False
        Me.CrystalReportViewer1.ShowCloseButton = False
        Me.CrystalReportViewer1.ShowCopyButton = False
        Me.CrystalReportViewer1.ShowGotoPageButton = False
        Me.CrystalReportViewer1.ShowRefreshButton = False
        Me.CrystalReportViewer1.ShowTextSearchButton = False
        Me.CrystalReportViewer1.ShowZoomButton = False
        Me.CrystalReportViewer1.ShowParameterPanelButton = False
        Me.CrystalReportViewer1.ShowExportButton = False
        Me.CrystalReportViewer1.Refresh()

    End Sub

    ''' <summary>
    ''' Stores both tables before InitializeComponent, so they are ready when the Load event later
    ''' builds the report.
    ''' </summary>
    Public Sub New(ByVal ItemsDataTable As DataTable, ByVal InvoiceRecordTable As DataTable)

        DT = ItemsDataTable
        ThisInvoiceRecordTable = InvoiceRecordTable

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Sub ExportToPDFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToPDFToolStripMenuItem.Click
        ' Uses the same Prefix & number & Suffix as the printed invoice number, so the PDF name
        ' matches the document.
        Dim FileName As String = DataTable_Organisation.Rows(0).Item("Prefix") & ThisInvoiceRecordTable.Rows(0).Item("Invoice_Number") & DataTable_Organisation.Rows(0).Item("Suffix")
        ' Backslashes and slashes would be read as path separators, so they become "-", turning
        ' "INV/42/A" into "INV-42-A".
        FileName = Replace(Replace(FileName, "\", "-"), "/", "-")
        Dim PDFFileName As String = gPDFPath & gOrganisationName & "\" & FileName & ".pdf"


        ' Creates the per-organisation folder under gPDFPath when it is missing, so the save
        ' dialog can open there.
        If Not System.IO.Directory.Exists(System.IO.Path.GetDirectoryName(PDFFileName)) Then
            System.IO.Directory.CreateDirectory(System.IO.Path.GetDirectoryName(PDFFileName))
        End If

        SaveFileDialog1.Filter = "PDF Files (*.pdf)|*.pdf"
        SaveFileDialog1.InitialDirectory = System.IO.Path.GetDirectoryName(PDFFileName)
        SaveFileDialog1.FileName = FileName

        If SaveFileDialog1.ShowDialog = DialogResult.OK Then
            ' Exports the report already built in Load to whatever path the user picked in the
            ' dialog.
            cryRpt.ExportToDisk(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat, SaveFileDialog1.FileName)
            System.Windows.Forms.Application.DoEvents()
            ' Processes pending window messages, then opens the default folder, which may differ
            ' from the folder the user chose.
            System.Diagnostics.Process.Start(System.IO.Path.GetDirectoryName(PDFFileName))
        End If

    End Sub
    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        ' Uses the printer and copy count chosen in the dialog, with collation off; a start and
        ' end page of 0 request the whole report.
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            cryRpt.PrintOptions.PrinterName = PrintDialog1.PrinterSettings.PrinterName
            cryRpt.PrintToPrinter(PrintDialog1.PrinterSettings.Copies, False, 0, 0)
        End If
    End Sub

    Private Sub DigitallySignAndEMailToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DigitallySignAndEMailToolStripMenuItem.Click
        ' Both the digital-sign and e-mail menu items make this same call and do nothing with the
        ' report here.
        MDIParent1.UpdatePending()
    End Sub

    Private Sub EMailToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EMailToolStripMenuItem.Click
        MDIParent1.UpdatePending()
    End Sub

    Private Sub CrystalReportViewer1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CrystalReportViewer1.Load

    End Sub

    ''' <summary>
    ''' Walks the viewer's child controls to the TabControl inside its PageView and shrinks the tabs
    ''' to 0 by 1 pixel. Fixed size mode makes the TabControl use ItemSize for the tab width, so the
    ''' tab strip takes almost no space.
    ''' </summary>
    Private Sub HideReportTab(ByVal crViewer As CrystalDecisions.Windows.Forms.CrystalReportViewer)
        Dim c As Control
        Dim tbControl As TabControl
        For Each c In crViewer.Controls
            If TypeOf c Is CrystalDecisions.Windows.Forms.PageView Then
                For Each cc As Control In c.Controls
                    If TypeOf cc Is TabControl Then
                        tbControl = CType(cc, TabControl)
                        tbControl.ItemSize = New System.Drawing.Size(0, 1)
                        tbControl.SizeMode = TabSizeMode.Fixed
                    End If
                Next
            End If
        Next
    End Sub


End Class

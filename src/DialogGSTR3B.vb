' Builds a monthly GSTR-3B summary from in-memory sales, purchase, purchase item, state and
' organisation DataTables, then writes it to an encoded, delimited file for upload. The OK button
' runs CreateGSTR3B. That method turns the month picked in ComboBoxMonth into date ranges in 2017,
' fills an 83-by-10 string grid cell by cell with filtered totals and derived set-off figures, and
' hands the grid to TwoDArrayToCSV. TwoDArrayToCSV writes one line per grid row, reports the file
' path and opens its folder. The combo box must hold a full month name, which the load handler
' ensures by selecting the first entry.
Imports System.Globalization
Imports System.IO

Public Class DialogGSTR3B

    ''' <summary>
    ''' DialogResult is set and the form closed only after CreateGSTR3B returns, so an exception
    ''' while building or writing the file leaves the dialog open without a result.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        CreateGSTR3B()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub DialogGSTR3B_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Selecting the first month keeps ComboBoxMonth.Text non-empty, which the month parsing needs.
        ComboBoxMonth.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Writes three fixed header lines, then one line per grid row. Every cell, empty ones
    ''' included, is passed through EncryptData and followed by the |:^:| separator, so each line
    ''' also ends with a separator; the 83-by-10 grid from CreateGSTR3B gives 83 lines of ten
    ''' fields.
    ''' </summary>
    Public Sub TwoDArrayToCSV(ByVal DataArray As String(,))

        'Purpose: Creates a delimited file from a 2D array
        Dim CSVData As String = ""
        Dim objWriter As System.IO.StreamWriter
        Dim row As Integer
        Dim col As Integer

        ' gGSTR3BPath is joined by plain concatenation, so it must end with its own separator;
        ' choosing July gives a path ending in the organisation's folder and July-GSTR3B.gst.
        Dim File As String = gGSTR3BPath & gOrganisationName & "\" & ComboBoxMonth.Text & "-GSTR3B.gst"
        If Not Directory.Exists(Path.GetDirectoryName(File)) Then Directory.CreateDirectory(Path.GetDirectoryName(File))

        ' The StreamWriter path constructor truncates an existing file, so running the same month
        ' again replaces the earlier output.
        objWriter = New System.IO.StreamWriter(File)
        objWriter.WriteLine("ObbeBex file - [BillBook][GSTR3B] Version:12")
        objWriter.WriteLine("Please Note: Please upload this file on ObbeBex.example.  Do not tamper with this file. If tampered, the output might be inconsistent - Brightfield ObbeBex.example")
        objWriter.WriteLine(">>")

        With DataArray
            ' Bounds come from the array itself, so any two-dimensional size is written in full.
            For row = .GetLowerBound(0) To .GetUpperBound(0)

                For col = .GetLowerBound(1) To .GetUpperBound(1)
                    CSVData &= EncryptData(DataArray(row, col)) & "|:^:|"
                Next
                objWriter.WriteLine(CSVData)
                ' Clearing the buffer keeps each output line to exactly one grid row.
                CSVData = ""
            Next row

        End With

        ' The file is flushed and closed before the message and folder open, so the user never
        ' sees a partly written file.
        objWriter.Flush()
        objWriter.Close()
        MsgBox("File created at " & File & vbCrLf & "Please upload the file on ObbeBex.example to convert and file your return.", MsgBoxStyle.Information, gProductName)
        ' Starting a process on a folder path opens that folder in the Windows shell.
        Process.Start(Path.GetDirectoryName(File))

    End Sub
    ''' <summary>
    ''' Grid layout: rows 5 to 8 hold outward and reverse-charge totals in columns 5 to 9 (taxable
    ''' value, IGST, CGST, SGST, cess); rows from 13 hold per-state supplies; rows 53 to 61 hold
    ''' input credit in columns 5, 7, 8 and 9; row 68 holds zero-tax purchases; rows 74 to 77 hold
    ''' liability and set-off for IGST, CGST, SGST and cess. Unset cells stay Nothing, which CDbl
    ''' and numeric + read as zero.
    ''' </summary>
    Sub CreateGSTR3B()

        Dim GSTR3B_Array(82, 9) As String
        Dim ComboText As String = ComboBoxMonth.Text
        ' ParseExact with MMMM needs the full month name in the current culture, e.g. July gives
        ' 7; any other text throws FormatException.
        Dim ComboMonth As Integer = Date.ParseExact(ComboText, "MMMM", CultureInfo.CurrentCulture).Month
        ' The year is fixed at 2017 here and for the month end, and CDate reads the built string
        ' by the current culture's date rules.
        Dim InputDate As DateTime = CDate("01/" & ComboText & "/2017")
        Dim LDate As DateTime = GetLastDayOfMonth(ComboMonth, 2017)
        ' SDate1 is the last day of the previous month and SDate2 its first day; July gives 1 Jun
        ' to 30 Jun 2017, while January crosses the year and gives 1 Dec to 31 Dec 2016.
        Dim SDate1 As DateTime = InputDate.AddDays(-1)
        Dim SDate2 As DateTime = DateSerial(Year(SDate1), Month(SDate1), 1)
        Dim Cond As String = ""

        ' Dates sit between # marks as DataTable expressions require, and both bounds are
        ' inclusive; the same month range is used for sales here and for supplier invoices on the
        ' next line.
        Dim InvoiceDate As String = "[Invoice_Date] >= #" & Format(InputDate, "MM/dd/yyyy") & "# AND  [Invoice_Date] <= #" & Format(LDate, "MM/dd/yyyy") & "#"
        Dim PurchaseDate As String = "[Supplier_Invoice_Date] >= #" & Format(InputDate, "MM/dd/yyyy") & "# AND  [Supplier_Invoice_Date] <= #" & Format(LDate, "MM/dd/yyyy") & "#"

        'Table 1
        Cond = InvoiceDate & "  AND (Is_Export_Invoice = '' or Is_Export_Invoice IS NULL or Is_Export_Invoice = 'No') AND (Total_GST > 0  ) AND (Is_ReverseCharge = 'No' OR Is_ReverseCharge IS NULL OR Is_ReverseCharge = '')"
        ' Each GetDataTableComputeMethod call yields one column's value over the rows matching
        ' Cond, stored as text; throughout, a blank, NULL or 'No' flag counts as not set.
        GSTR3B_Array(5, 5) = GetDataTableComputeMethod(DataTable_Invoice, "Taxable_Value", Cond)
        GSTR3B_Array(5, 6) = GetDataTableComputeMethod(DataTable_Invoice, "Total_IGST", Cond)
        GSTR3B_Array(5, 7) = GetDataTableComputeMethod(DataTable_Invoice, "Total_CGST", Cond)
        GSTR3B_Array(5, 8) = GetDataTableComputeMethod(DataTable_Invoice, "Total_SGST", Cond)
        GSTR3B_Array(5, 9) = GetDataTableComputeMethod(DataTable_Invoice, "Total_Cess", Cond)

        'Table 1 Zero
        Cond = InvoiceDate & "  AND (Is_Export_Invoice = 'Yes') AND Total_GST = 0 AND (Is_ReverseCharge = 'No' OR Is_ReverseCharge IS NULL OR Is_ReverseCharge = '') "
        ' Row 6 takes only export invoices with zero GST.
        GSTR3B_Array(6, 5) = GetDataTableComputeMethod(DataTable_Invoice, "Taxable_Value", Cond)
        GSTR3B_Array(6, 6) = GetDataTableComputeMethod(DataTable_Invoice, "Total_IGST", Cond)
        GSTR3B_Array(6, 7) = GetDataTableComputeMethod(DataTable_Invoice, "Total_CGST", Cond)
        GSTR3B_Array(6, 8) = GetDataTableComputeMethod(DataTable_Invoice, "Total_SGST", Cond)
        GSTR3B_Array(6, 9) = GetDataTableComputeMethod(DataTable_Invoice, "Total_Cess", Cond)

        'Table 1 Nil
        Cond = InvoiceDate & "  AND (Is_Export_Invoice = ''  or Is_Export_Invoice IS NULL or Is_Export_Invoice = 'No') AND Total_GST = 0 "
        ' Row 7 takes non-export zero-GST invoices and, unlike rows 5 and 6, applies no
        ' reverse-charge test.
        GSTR3B_Array(7, 5) = GetDataTableComputeMethod(DataTable_Invoice, "Taxable_Value", Cond)
        GSTR3B_Array(7, 6) = GetDataTableComputeMethod(DataTable_Invoice, "Total_IGST", Cond)
        GSTR3B_Array(7, 7) = GetDataTableComputeMethod(DataTable_Invoice, "Total_CGST", Cond)
        GSTR3B_Array(7, 8) = GetDataTableComputeMethod(DataTable_Invoice, "Total_SGST", Cond)
        GSTR3B_Array(7, 9) = GetDataTableComputeMethod(DataTable_Invoice, "Total_Cess", Cond)

        'Table 1 RCM
        Cond = PurchaseDate & " AND   Is_ReverseCharge = 'Yes' "
        ' Row 8 reads purchase invoices, not sales, for the current month's reverse-charge
        ' supplies.
        GSTR3B_Array(8, 5) = GetDataTableComputeMethod(DataTable_Purchase_Invoice, "Taxable_Value", Cond)
        GSTR3B_Array(8, 6) = GetDataTableComputeMethod(DataTable_Purchase_Invoice, "Total_IGST", Cond)
        GSTR3B_Array(8, 7) = GetDataTableComputeMethod(DataTable_Purchase_Invoice, "Total_CGST", Cond)
        GSTR3B_Array(8, 8) = GetDataTableComputeMethod(DataTable_Purchase_Invoice, "Total_SGST", Cond)
        GSTR3B_Array(8, 9) = GetDataTableComputeMethod(DataTable_Purchase_Invoice, "Total_Cess", Cond)


        'Table 2 ~ 4 & 5
        For I As Integer = 0 To DataTable_State.Rows.Count - 1
            ' The label has the form State-StateCode and is compared as is with the organisation's
            ' State field, so that field must use the same form for the home state to be skipped.
            Dim StateCode As String = DataTable_State.Rows(I).Item("State").ToString & "-" & DataTable_State.Rows(I).Item("StateCode").ToString
            If StateCode <> DataTable_Organisation.Rows(0).Item("State").ToString Then
                Cond = InvoiceDate & "  AND (GSTIN_of_Delivery_Address = '' or GSTIN_of_Delivery_Address IS NULL) AND (Is_ReverseCharge = 'No' OR Is_ReverseCharge IS NULL OR Is_ReverseCharge = '') " & " AND (Is_Export_Invoice = '' or   Is_Export_Invoice IS NULL or Is_Export_Invoice = 'No') AND Total_GST > 0 AND Delivery_State = '" & StateCode & "'"
                ' Only supplies to other states with no delivery GSTIN are written, at row 13 plus
                ' the state's index; e.g. the fourth state (I = 3) lands in row 16, and the home
                ' state's row stays empty.
                GSTR3B_Array(13 + I, 0) = StateCode
                GSTR3B_Array(13 + I, 4) = GetDataTableComputeMethod(DataTable_Invoice, "Taxable_Value", Cond)
                GSTR3B_Array(13 + I, 5) = GetDataTableComputeMethod(DataTable_Invoice, "Total_IGST", Cond)
            End If
        Next
        ' SupplierDate covers the whole previous month, SDate2 to SDate1.
        Dim SupplierDate As String = "[Supplier_Invoice_Date] >= #" & Format(SDate2, "MM/dd/yyyy") & "# AND  [Supplier_Invoice_Date] <= #" & Format(SDate1, "MM/dd/yyyy") & "#"


        'Imports of Goods and Services
        Cond = PurchaseDate & "  AND (Is_Import_Invoice = 'Yes')  "
        ' Import headers are selected first, then each header's items are totalled where
        ' Invoice_ID equals its Counter_ID: goods go to row 53 and services to row 54.
        Dim DRCst() As DataRow = DataTable_Purchase_Invoice.Select(Cond)
        For I As Integer = 0 To DRCst.Length - 1
            ' += on a string cell converts both sides to Double, so the first pass reads the unset
            ' cell as zero and the running sum is stored back as text.
            GSTR3B_Array(53, 5) += CDbl(GetDataTotalofSubItem(DataTable_Purchase_Invoice_items, "IGST", "Goods_Service = 'Goods' AND Invoice_ID = " & DRCst(I).Item("Counter_ID")))
            GSTR3B_Array(53, 7) += CDbl(GetDataTotalofSubItem(DataTable_Purchase_Invoice_items, "CGST", "Goods_Service = 'Goods' AND Invoice_ID = " & DRCst(I).Item("Counter_ID")))
            GSTR3B_Array(53, 8) += CDbl(GetDataTotalofSubItem(DataTable_Purchase_Invoice_items, "SGST", "Goods_Service = 'Goods' AND Invoice_ID = " & DRCst(I).Item("Counter_ID")))
            GSTR3B_Array(53, 9) += CDbl(GetDataTotalofSubItem(DataTable_Purchase_Invoice_items, "Cess", "Goods_Service = 'Goods' AND Invoice_ID = " & DRCst(I).Item("Counter_ID")))

            GSTR3B_Array(54, 5) += CDbl(GetDataTotalofSubItem(DataTable_Purchase_Invoice_items, "IGST", "Goods_Service = 'Service' AND Invoice_ID = " & DRCst(I).Item("Counter_ID")))
            GSTR3B_Array(54, 7) += CDbl(GetDataTotalofSubItem(DataTable_Purchase_Invoice_items, "CGST", "Goods_Service = 'Service' AND Invoice_ID = " & DRCst(I).Item("Counter_ID")))
            GSTR3B_Array(54, 8) += CDbl(GetDataTotalofSubItem(DataTable_Purchase_Invoice_items, "SGST", "Goods_Service = 'Service' AND Invoice_ID = " & DRCst(I).Item("Counter_ID")))
            GSTR3B_Array(54, 9) += CDbl(GetDataTotalofSubItem(DataTable_Purchase_Invoice_items, "Cess", "Goods_Service = 'Service' AND Invoice_ID = " & DRCst(I).Item("Counter_ID")))
        Next

        'Reverse Charge (previous month)
        Cond = SupplierDate & "  AND (Is_ReverseCharge = 'Yes')  "
        ' Row 55 holds the previous month's reverse-charge taxes, without a taxable value column.
        GSTR3B_Array(55, 5) = GetDataTableComputeMethod(DataTable_Purchase_Invoice, "Total_IGST", Cond)
        GSTR3B_Array(55, 7) = GetDataTableComputeMethod(DataTable_Purchase_Invoice, "Total_CGST", Cond)
        GSTR3B_Array(55, 8) = GetDataTableComputeMethod(DataTable_Purchase_Invoice, "Total_SGST", Cond)
        GSTR3B_Array(55, 9) = GetDataTableComputeMethod(DataTable_Purchase_Invoice, "Total_Cess", Cond)

        'Purchases other than imports and reverse charge, which counts as credit in the next month
        Cond = PurchaseDate & "  AND (Is_Import_Invoice = 'No' OR Is_Import_Invoice IS NULL OR Is_Import_Invoice = '' ) AND (Is_ReverseCharge = 'No' OR Is_ReverseCharge IS NULL OR Is_ReverseCharge = '') "
        ' Row 57 holds current-month purchases that are neither imports nor reverse charge.
        GSTR3B_Array(57, 5) = GetDataTableComputeMethod(DataTable_Purchase_Invoice, "Total_IGST", Cond)
        GSTR3B_Array(57, 7) = GetDataTableComputeMethod(DataTable_Purchase_Invoice, "Total_CGST", Cond)
        GSTR3B_Array(57, 8) = GetDataTableComputeMethod(DataTable_Purchase_Invoice, "Total_SGST", Cond)
        GSTR3B_Array(57, 9) = GetDataTableComputeMethod(DataTable_Purchase_Invoice, "Total_Cess", Cond)

        'Net ITC: Add
        For I As Integer = 53 To 57
            GSTR3B_Array(61, 5) += CDbl(GSTR3B_Array(I, 5))
            GSTR3B_Array(61, 7) += CDbl(GSTR3B_Array(I, 7))
            GSTR3B_Array(61, 8) += CDbl(GSTR3B_Array(I, 8))
            GSTR3B_Array(61, 9) += CDbl(GSTR3B_Array(I, 9))
        Next

        'Net ITC: Less
        For I As Integer = 59 To 60
            GSTR3B_Array(61, 5) -= GSTR3B_Array(I, 5)
            GSTR3B_Array(61, 7) -= GSTR3B_Array(I, 7)
            GSTR3B_Array(61, 8) -= GSTR3B_Array(I, 8)
            GSTR3B_Array(61, 9) -= GSTR3B_Array(I, 9)
        Next

        'Inward supplies without GST: inter-state and intra-state
        Cond = PurchaseDate & "   AND Total_GST = 0  AND Billing_State <> '" & DataTable_Organisation.Rows(0).Item("State").ToString & "' AND (Is_Import_Invoice = 'No' OR Is_Import_Invoice IS NULL OR Is_Import_Invoice = '' ) "
        ' Zero-tax, non-import purchases are split by comparing Billing_State with the
        ' organisation's State: other states go to column 6 and the home state to column 8.
        GSTR3B_Array(68, 6) = GetDataTableComputeMethod(DataTable_Purchase_Invoice, "Taxable_Value", Cond)

        Cond = PurchaseDate & "   AND Total_GST = 0  AND Billing_State = '" & DataTable_Organisation.Rows(0).Item("State").ToString & "' AND (Is_Import_Invoice = 'No' OR Is_Import_Invoice IS NULL OR Is_Import_Invoice = '' ) "
        GSTR3B_Array(68, 8) = GetDataTableComputeMethod(DataTable_Purchase_Invoice, "Taxable_Value", Cond)

        ' Outward liability per tax is the sum of rows 5 to 9 and is written to column 1 of rows
        ' 74 to 77.
        Dim TotalIGST As Double = CDbl(GSTR3B_Array(5, 6)) + CDbl(GSTR3B_Array(6, 6)) + CDbl(GSTR3B_Array(7, 6)) + CDbl(GSTR3B_Array(8, 6)) + CDbl(GSTR3B_Array(9, 6))
        Dim TotalCGST As Double = CDbl(GSTR3B_Array(5, 7)) + CDbl(GSTR3B_Array(6, 7)) + CDbl(GSTR3B_Array(7, 7)) + CDbl(GSTR3B_Array(8, 7)) + CDbl(GSTR3B_Array(9, 7))
        Dim TotalSGST As Double = CDbl(GSTR3B_Array(5, 8)) + CDbl(GSTR3B_Array(6, 8)) + CDbl(GSTR3B_Array(7, 8)) + CDbl(GSTR3B_Array(8, 8)) + CDbl(GSTR3B_Array(9, 8))
        Dim TotalCess As Double = CDbl(GSTR3B_Array(5, 9)) + CDbl(GSTR3B_Array(6, 9)) + CDbl(GSTR3B_Array(7, 9)) + CDbl(GSTR3B_Array(8, 9)) + CDbl(GSTR3B_Array(9, 9))
        GSTR3B_Array(74, 1) = TotalIGST
        GSTR3B_Array(75, 1) = TotalCGST
        GSTR3B_Array(76, 1) = TotalSGST
        GSTR3B_Array(77, 1) = TotalCess

        ' The credit filter takes current-month purchases that are not reverse charge, with no
        ' import test, OR previous-month reverse-charge purchases; the parentheses keep each date
        ' range tied to its own flag.
        Dim ITCDefault1 As String = "([Supplier_Invoice_Date] >= #" & Format(InputDate, "MM/dd/yyyy") & "# AND  [Supplier_Invoice_Date] <= #" & Format(LDate, "MM/dd/yyyy") & "# AND (Is_ReverseCharge = 'No' or Is_ReverseCharge = '' or  Is_ReverseCharge IS NULL )) "
        Dim ITCDefault As String = ITCDefault1 & " OR ([Supplier_Invoice_Date] >= #" & Format(SDate2, "MM/dd/yyyy") & "# AND  [Supplier_Invoice_Date] <= #" & Format(SDate1, "MM/dd/yyyy") & "# AND (Is_ReverseCharge = 'Yes')) "
        Dim ITCIGST As Double = CDbl(GetDataTableComputeMethod(DataTable_Purchase_Invoice, "Total_IGST", ITCDefault))
        Dim ITCCGST As Double = CDbl(GetDataTableComputeMethod(DataTable_Purchase_Invoice, "Total_CGST", ITCDefault))
        Dim ITCSGST As Double = CDbl(GetDataTableComputeMethod(DataTable_Purchase_Invoice, "Total_SGST", ITCDefault))
        Dim ITCCess As Double = CDbl(GetDataTableComputeMethod(DataTable_Purchase_Invoice, "Total_Cess", ITCDefault))

        ' Credit used against its own tax is capped at the liability, e.g. liability 200 with
        ' credit 500 uses 200; the results fill the diagonal, with IGST in column 2, CGST in 3,
        ' SGST in 4 and cess in 5.
        Dim ActualITCIGST As Double = Math.Min(TotalIGST, ITCIGST)
        Dim ActualITCCGST As Double = Math.Min(TotalCGST, ITCCGST)
        Dim ActualITCSGST As Double = Math.Min(TotalSGST, ITCSGST)
        Dim ActualITCCess As Double = Math.Min(TotalCess, ITCCess)

        GSTR3B_Array(74, 2) = ActualITCIGST
        GSTR3B_Array(75, 3) = ActualITCCGST
        GSTR3B_Array(76, 4) = ActualITCSGST
        GSTR3B_Array(77, 5) = ActualITCCess

        ' Payable is liability minus credit floored at zero, and Output is the opposite excess, so
        ' at most one of each pair is non-zero.
        Dim IGSTPayable As Double = IIf(TotalIGST - ITCIGST < 0, 0, TotalIGST - ITCIGST)
        Dim CGSTPayable As Double = IIf(TotalCGST - ITCCGST < 0, 0, TotalCGST - ITCCGST)
        Dim SGSTPayable As Double = IIf(TotalSGST - ITCSGST < 0, 0, TotalSGST - ITCSGST)
        Dim IGSTOutput As Double = IIf(ITCIGST - TotalIGST < 0, 0, ITCIGST - TotalIGST)
        Dim CGSTOutput As Double = IIf(ITCCGST - TotalCGST < 0, 0, ITCCGST - TotalCGST)
        Dim SGSTOutput As Double = IIf(ITCSGST - TotalSGST < 0, 0, ITCSGST - TotalSGST)

        ' Spare CGST and then spare SGST credit cover IGST still payable, and spare IGST covers
        ' CGST before SGST. E.g. IGST 1000 against credit 400 leaves 600 payable; with 300 spare
        ' CGST and 250 spare SGST, CgstUsed is 300 and SgstUsed is min(300, 250) = 250.
        Dim CgstUsed As Double = Math.Min(IGSTPayable, CGSTOutput)
        GSTR3B_Array(74, 3) = CgstUsed
        Dim SgstUsed As Double = Math.Min(IGSTPayable - CgstUsed, SGSTOutput)
        GSTR3B_Array(74, 4) = SgstUsed
        Dim IgstUsedForCgst As Double = Math.Min(CGSTPayable, IGSTOutput)
        GSTR3B_Array(75, 2) = IgstUsedForCgst
        Dim IgstUsedForSgst As Double = Math.Min(SGSTPayable, IGSTOutput - IgstUsedForCgst)
        GSTR3B_Array(76, 2) = IgstUsedForSgst

        ' The grid is handed over only after every cell is filled, and this call also writes the
        ' file and shows its location.
        TwoDArrayToCSV(GSTR3B_Array)

    End Sub
End Class

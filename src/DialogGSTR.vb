Public Class DialogGSTR

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' This is also the form's AcceptButton, so pressing Enter returns OK to the caller too.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub DialogGSTR_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Each column's name matches its header text, so cells can be looked up by header, and the
        ' order of these calls sets the left-to-right column order. Load runs each time the
        ' dialog is shown, so the columns are added the first time only.
        If DGVb2b.Columns.Count = 0 Then
            DGVb2b.Columns.Add("GSTIN/UIN of Recipient", "GSTIN/UIN of Recipient")
            DGVb2b.Columns.Add("Invoice Number", "Invoice Number")
            DGVb2b.Columns.Add("Invoice date", "Invoice date")
            DGVb2b.Columns.Add("Invoice Value", "Invoice Value")
            DGVb2b.Columns.Add("Place Of Supply", "Place Of Supply")
            DGVb2b.Columns.Add("Reverse Charge", "Reverse Charge")
            DGVb2b.Columns.Add("Invoice Type", "Invoice Type")
            DGVb2b.Columns.Add("E-Commerce GSTIN", "E-Commerce GSTIN")
            DGVb2b.Columns.Add("Rate", "Rate")
            DGVb2b.Columns.Add("Taxable Value", "Taxable Value")
            DGVb2b.Columns.Add("Cess Amount", "Cess Amount")

            For Each Header As String In {"Invoice Number", "Invoice date", "Invoice Value", "Place Of Supply", "Rate", "Taxable Value", "Cess Amount", "E-Commerce GSTIN"}
                DGVb2cl.Columns.Add(Header, Header)
            Next
            For Each Header As String In {"Type", "Place Of Supply", "Rate", "Taxable Value", "Cess Amount", "E-Commerce GSTIN"}
                DGVb2cs.Columns.Add(Header, Header)
            Next
        End If
        FillGSTR()

    End Sub

    Private Sub DateTimePicker_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePickerFrom.ValueChanged, DateTimePickerTo.ValueChanged
        FillGSTR()
    End Sub

    ''' <summary>
    ''' Fills the grids from the sales bills dated from the first picker's day to the second's,
    ''' both ends counted, with one row for each bill and GST rate. A bill whose customer has a
    ''' GSTIN goes to b2b; one without, delivered to another state and worth more than 2,50,000, to
    ''' b2cl; the others are summed into b2cs by place of supply and rate.
    ''' </summary>
    Sub FillGSTR()
        DGVb2b.Rows.Clear()
        DGVb2cl.Rows.Clear()
        DGVb2cs.Rows.Clear()
        Dim InvoiceDate As String = "[Invoice_Date] >= #" & Format(DateTimePickerFrom.Value, "MM/dd/yyyy") & "# AND  [Invoice_Date] <= #" & Format(DateTimePickerTo.Value, "MM/dd/yyyy") & "#"

        For Each Bill As DataRow In DataTable_Invoice.Select(InvoiceDate, "Invoice_Number")
            Dim GSTIN As String = Bill("GSTIN_of_Billing_Address").ToString
            Dim ECommerceGSTIN As String = Bill("e_Commerce_GSTIN").ToString
            Dim PlaceOfSupply As String = Bill("Delivery_State").ToString
            Dim BillDate As String = Format(Bill("Invoice_Date"), "dd-MMM-yy")
            Dim Lines() As DataRow = DataTable_Invoice_items.Select("Invoice_ID = " & Bill("Invoice_Number"))

            For Each AtRate As IGrouping(Of Double, DataRow) In Lines.GroupBy(Function(r) ToNumber(r("GST_Rate").ToString))
                Dim Rate As Double = AtRate.Key
                Dim TaxableValue As Double = AtRate.Sum(Function(r) ToNumber(r("Taxable_Value").ToString))
                Dim Cess As Double = AtRate.Sum(Function(r) ToNumber(r("Cess").ToString))

                If GSTIN <> "" Then
                    DGVb2b.Rows.Add(GSTIN, Bill("Invoice_Number"), BillDate, Bill("Total_Invoice_Value"), PlaceOfSupply, Bill("Is_ReverseCharge"), Bill("Invoice_Type"), ECommerceGSTIN, Rate, TaxableValue, Cess)
                ElseIf PlaceOfSupply <> gOrgState AndAlso ToNumber(Bill("Total_Invoice_Value").ToString) > 250000 Then
                    DGVb2cl.Rows.Add(Bill("Invoice_Number"), BillDate, Bill("Total_Invoice_Value"), PlaceOfSupply, Rate, TaxableValue, Cess, ECommerceGSTIN)
                Else
                    ' A row shows one e-commerce GSTIN, so bills sold through different ones stay apart.
                    Dim Summed As DataGridViewRow = DGVb2cs.Rows.Cast(Of DataGridViewRow).FirstOrDefault(Function(r) r.Cells("Place Of Supply").Value = PlaceOfSupply AndAlso r.Cells("Rate").Value = Rate AndAlso r.Cells("E-Commerce GSTIN").Value = ECommerceGSTIN)
                    If Summed Is Nothing Then
                        DGVb2cs.Rows.Add(IIf(ECommerceGSTIN = "", "OE", "E"), PlaceOfSupply, Rate, TaxableValue, Cess, ECommerceGSTIN)
                    Else
                        Summed.Cells("Taxable Value").Value += TaxableValue
                        Summed.Cells("Cess Amount").Value += Cess
                    End If
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Writes each grid with its headers to its own CSV file, b2b.csv, b2cl.csv and b2cs.csv, under
    ''' gExportPath and the organisation's name, and tells the user where they are.
    ''' </summary>
    Public Sub ExportGSTR()
        Dim Folder As String = gExportPath & gOrganisationName & "\"
        For Each Grid As DataGridView In {DGVb2b, DGVb2cl, DGVb2cs}
            ' Each file is named after the grid's tab.
            DialogExport.WriteCsv(Folder & Grid.Parent.Text & ".csv", Grid.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText),
                                  Grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value)))
        Next
        MsgBox("Files b2b.csv, b2cl.csv and b2cs.csv created at " & Folder, MsgBoxStyle.Information, gProductName)
    End Sub
End Class

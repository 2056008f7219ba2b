''' <summary>
''' Copies one invoice's header and item rows into new tables and shows them in a modal report
''' dialog.
''' </summary>
Module ModulePrint
    Public Sub DoInvoicePrint(ByVal InvoiceNumber As String)
        Dim drItemsInvoiceArray = DataTable_Invoice_items.Select("Invoice_ID = " & CDbl(InvoiceNumber), "ITEM_ID ASC")

        ' Rows are re-added by value into an empty clone of the schema, since a DataRow cannot
        ' belong to a second table.
        Dim dt_Invoice_items As DataTable = DataTable_Invoice_items.Clone
        For i As Integer = 0 To drItemsInvoiceArray.Length - 1
            dt_Invoice_items.Rows.Add(drItemsInvoiceArray(i).ItemArray)
        Next

        Dim drArray = DataTable_Invoice.Select("Invoice_Number = " & CDbl(InvoiceNumber))
        Dim dtInvoice As DataTable = DataTable_Invoice.Clone
        For i As Integer = 0 To drArray.Length - 1
            dtInvoice.Rows.Add(drArray(i).ItemArray)
        Next
        ShowInvoicePrint(dt_Invoice_items, dtInvoice)
    End Sub
    Public Sub ShowInvoicePrint(ByVal dt As DataTable, ByVal dtInvoice As DataTable)
        Dim RA As New DialogReport(dt, dtInvoice)
        Call RA.ShowDialog()
        RA.Dispose()
    End Sub

End Module

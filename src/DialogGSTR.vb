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
        ' order of these calls sets the left-to-right column order.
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

    End Sub
End Class

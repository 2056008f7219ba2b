''' <summary>
''' The main window: an MDI container whose menu, hidden until an organisation is opened, leads to
''' every screen, and whose status bar shows the organisation, version and registration.
''' </summary>
Public Class MDIParent1

    ''' <summary>
    ''' Order matters here: the version label is filled and CheckRegistration runs before the window
    ''' and DialogChoose appear, so the status bar is ready behind the dialog.
    ''' </summary>
    Private Sub MDIParent1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolStripStatusLabelVersion.Text = "Version: " & gVersion
        CheckRegistration()
        ' The window is shown before DialogChoose so the modal dialog, owned by it, opens over a
        ' visible main window; Activate brings the main window back to the front once the dialog
        ' closes.
        Me.Show()
        DialogChoose.ShowDialog(Me)
        Me.Activate()
    End Sub

    Private Sub MDIParent1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Application.Restart closes the window too; only a user's exit takes the backup and ends.
        If e.CloseReason = CloseReason.ApplicationExitCall Then Exit Sub
        ' The handler never sets e.Cancel, so the window goes on closing once DialogClose returns.
        DialogClose.ShowDialog()
    End Sub

    ''' <summary>Shown for features that a later version brings.</summary>
    Public Sub UpdatePending()
        MsgBox("This feature will be available in an update.", MsgBoxStyle.Information, gProductName)
    End Sub

    Public Sub ShowInvoiceForm()
        ' A new form is made on each call, so several sales bills can be open side by side as
        ' child windows.
        Dim NewBill As New FormNewInvoice
        NewBill.MdiParent = Me
        NewBill.Show()
    End Sub

    Public Sub ShowPurchaseInvoiceForm()
        ' Works like ShowInvoiceForm for purchase bills; each call opens a separate, empty bill.
        Dim NewBill As New FormNewPurchaseInvoice
        NewBill.MdiParent = Me
        NewBill.Show()
    End Sub

    ''' <summary>One list is open at a time, as WhichList is shared: the open one closes first.</summary>
    Private Sub ShowList(ByVal ListName As String)
        ' Closing the default instance first means the next Show builds a fresh form. WhichList
        ' and Tag are set before Show, which raises the form's Load, so the new form starts with
        ' the new list name.
        FormProducts.Close()
        WhichList = ListName
        FormProducts.Tag = ListName
        FormProducts.MdiParent = Me
        FormProducts.Show()
    End Sub

    Private Sub OrganisationToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OrganisationToolStripMenuItem.Click
        FormOrganisation.ShowDialog()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExitToolStripMenuItem.Click
        ' Close goes through MDIParent1_FormClosing, so leaving from the menu also shows
        ' DialogClose, just as closing the window does.
        Me.Close()
    End Sub

    Private Sub ItemsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ItemsToolStripMenuItem.Click
        ShowList("items")
    End Sub

    Private Sub CustomersToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CustomersToolStripMenuItem.Click
        ShowList("customers")
    End Sub

    Private Sub SalesBillsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SalesBillsToolStripMenuItem.Click
        ShowList("Invoice")
    End Sub

    Private Sub PurchaseBillsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PurchaseBillsToolStripMenuItem.Click
        ShowList("PurchaseInvoice")
    End Sub

    Private Sub NewSalesBillToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NewSalesBillToolStripMenuItem.Click
        ShowInvoiceForm()
    End Sub

    Private Sub NewPurchaseBillToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NewPurchaseBillToolStripMenuItem.Click
        ShowPurchaseInvoiceForm()
    End Sub

    Private Sub GSTR3BToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GSTR3BToolStripMenuItem.Click
        DialogGSTR3B.ShowDialog()
    End Sub

    Private Sub PrepareGSTRToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PrepareGSTRToolStripMenuItem.Click
        ' ExportGSTR runs only when the dialog returns OK. A form shown with ShowDialog is not
        ' disposed on close, so the same instance still holds what was entered.
        If DialogGSTR.ShowDialog() = DialogResult.OK Then DialogGSTR.ExportGSTR()
    End Sub

    Private Sub CalculatorToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CalculatorToolStripMenuItem.Click
        DialogCalcTaxInclusive.ShowDialog()
    End Sub

    Private Sub CheckForUpdatesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CheckForUpdatesToolStripMenuItem.Click
        DialogUpdates.ShowDialog()
    End Sub

    Private Sub RegisterSofwareToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RegisterSofwareToolStripMenuItem.Click
        DialogRegister.ShowDialog()
    End Sub

    Private Sub PurchaseLicenseToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PurchaseLicenseToolStripMenuItem.Click
        ' Starting a web address through the shell opens it in the default browser rather than
        ' running a program.
        System.Diagnostics.Process.Start("https://www.vendor.example")
    End Sub
End Class

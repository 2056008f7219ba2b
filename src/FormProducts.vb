''' <summary>
''' Shows one of four shared tables (items, customers, sales bills or purchase bills) in a grid,
''' chosen by the WhichList value, and lets the user add, delete, print, refresh and export from it.
''' The grid reads its table through one BindingSource owned by the form, so focus, close and
''' refresh only touch that source and never replace the shared tables. Deletions mark rows in the
''' shared tables and are then written to the database through their matching adapters, with bill
''' line items written before bill headers. Add New is keyed on the form's Tag, which the refresh
''' handler sets to WhichList.
''' </summary>
Public Class FormProducts

    Private TempDatatable As DataTable
    ''' <summary>
    ''' One source per form instance sits between the grid and whichever shared table is shown, so
    ''' the table can be detached on close without touching the grid or other forms.
    ''' </summary>
    Private ActiveDataSourceForThisForm As New BindingSource

    ''' <summary>
    ''' Runs every time the form regains focus, so the grid again follows the bound table if its
    ''' binding had been suspended.
    ''' </summary>
    Private Sub FormProducts_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        ActiveDataSourceForThisForm.ResumeBinding()
    End Sub
    Private Sub FormProducts_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The shared table keeps telling a closed list of its changes unless the list lets go of it.
        ActiveDataSourceForThisForm.DataSource = Nothing

    End Sub
    ''' <summary>
    ''' WhichList must hold one of the four values below; otherwise no table is bound and the grid
    ''' gets no columns to hide.
    ''' </summary>
    Private Sub FormProducts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Maximized

        'On form start - set title and set data to dgv

        Select Case WhichList 'Switch datasource depending on user-selected option (item-product / customers)
            Case "items"
                'Set caption/title
                Me.Text = "Items List"
                LabelTitle.Text = "Items List"
                'Set data to be shown in dataview. 
                'Similar to: FormProducts.DataGridView1.Datasource = Whatever...
                ActiveDataSourceForThisForm.DataSource = DataTable_Items
                'Change text in menu (File > Product List / File > Items Register)
                ProductListToolStripMenuItem.Text = "Items Register"
            Case "customers"
                Me.Text = "Customers List"
                LabelTitle.Text = "Customers List"
                ActiveDataSourceForThisForm.DataSource = DataTable_Customers
                ProductListToolStripMenuItem.Text = "Customers Register"
            Case "Invoice"
                Me.Text = "Sales (Outward) Bills List"
                LabelTitle.Text = "Sales (Outward) Bills List"
                ActiveDataSourceForThisForm.DataSource = DataTable_Invoice
                ProductListToolStripMenuItem.Text = "Invoice Register"
            Case "PurchaseInvoice"
                Me.Text = "Purchase (Inward) Bills List"
                LabelTitle.Text = "Purchase (Inward) Bills List"
                ActiveDataSourceForThisForm.DataSource = DataTable_Purchase_Invoice
                ProductListToolStripMenuItem.Text = "Purchase register"
        End Select

        'Set data to dgv
        DataGridView1.DataSource = ActiveDataSourceForThisForm

        ' set create new button to position
        ButtonAddNew.Left = LabelTitle.Width + 15
        'hide ID column
        DataGridView1.Columns(0).Visible = False

    End Sub
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) _
        Handles DataGridView1.CellEndEdit

        ' Every finished cell edit goes through Save_Changes.
        Save_Changes()

    End Sub
    Sub Save_Changes()

    End Sub
    ''' <summary>
    ''' Branches on Tag, not WhichList; a Tag matching none of the four values does nothing.
    ''' </summary>
    Private Sub ButtonAddNew_Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles ButtonAddNew.Click
        'Button Add New - detects list name (which list is active). Shows new record form for selected list.
        If (Me.Tag = "customers") Then
            'Tag=which list.  
            DialogCustomerMaster.ShowDialog()
        ElseIf (Me.Tag = "items") Then
            DialogItemsMaster.ShowDialog()
        ElseIf (Me.Tag = "Invoice") Then
            MDIParent1.ShowInvoiceForm()
        ElseIf (Me.Tag = "PurchaseInvoice") Then
            MDIParent1.ShowPurchaseInvoiceForm() 'Purchase entry form
        End If
    End Sub
    Private Sub DataGridView2_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)

    End Sub

    Private Sub DataGridView2_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)

    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBox1.KeyDown

    End Sub

    Private Sub Button1_Click_1(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub EditToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    ''' <summary>
    ''' Each case reads the current row's key, asks for confirmation, marks matching rows deleted in
    ''' the shared table, then has the adapter write the table to the database.
    ''' </summary>
    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DeleteToolStripMenuItem.Click

        Try
            Select Case WhichList
                Case "items"
                    ' Key is compared as text against each row's ID, so an ID of 7 matches the row
                    ' whose ID prints as "7" whatever its numeric type.
                    Dim curID As String = DataGridView1.CurrentRow.Cells("ID").Value.ToString
                    ' DefaultButton2 makes No the default answer, so pressing Enter does not
                    ' delete.
                    If MsgBox("Do you wish to delete this row?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, gProductName) = vbYes Then
                        ' Every row with a matching ID is marked, not just the first.
                        For i = 0 To DataTable_Items.Rows.Count - 1
                            If DataTable_Items.Rows(i).Item("ID").ToString = curID Then
                                DataTable_Items.Rows(i).Delete()
                            End If
                        Next
                        ' Update writes every pending change in the table, not only this deletion,
                        ' and the count shown is all rows it affected.
                        MsgBox(DataAdapter_Items.Update(DataTable_Items) & " record(s) deleted.", MsgBoxStyle.Information, gProductName)
                        ''update values in DB
                    End If
                Case "customers"
                    Dim curID As String = DataGridView1.CurrentRow.Cells("ID").Value.ToString
                    If MsgBox("Do you wish to delete this row?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, gProductName) = vbYes Then

                        For i = 0 To DataTable_Customers.Rows.Count - 1
                            If DataTable_Customers.Rows(i).Item("ID").ToString = curID Then
                                DataTable_Customers.Rows(i).Delete()
                            End If
                        Next
                        MsgBox(DataAdapter_Customers.Update(DataTable_Customers) & " record(s) deleted.", MsgBoxStyle.Information, gProductName)
                        ''update values in DB
                    End If
                Case "Invoice"
                    ' Sales bills are keyed by Invoice_Number; their line items point back to it
                    ' through Invoice_ID.
                    Dim curID As Double = DataGridView1.CurrentRow.Cells("Invoice_Number").Value
                    If MsgBox("Do you wish to delete this  Invoice (" & curID & ") ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, gProductName) = vbYes Then
                        For i As Integer = 0 To DataTable_Invoice_items.Rows.Count - 1
                            If DataTable_Invoice_items.Rows(i).Item("Invoice_ID") = curID Then
                                DataTable_Invoice_items.Rows(i).Delete()
                            End If
                        Next
                        For i As Integer = 0 To DataTable_Invoice.Rows.Count - 1
                            If DataTable_Invoice.Rows(i).Item("Invoice_Number") = curID Then
                                DataTable_Invoice.Rows(i).Delete()
                            End If
                        Next
                        Try
                            ' Line items are written before the header; if either Update throws,
                            ' the message is shown and the rows not yet written stay marked
                            ' deleted in memory only.
                            DataAdapter_Invoice_items.Update(DataTable_Invoice_items)
                            MsgBox(DataAdapter_Invoice.Update(DataTable_Invoice) & " Invoice record deleted.", MsgBoxStyle.Information, gProductName)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If
                Case "PurchaseInvoice"
                    ' Purchase bills are keyed by Counter_ID, while the prompt shows
                    ' Supplier_Invoice_Number, the number the user sees on the bill.
                    Dim curID As Double = DataGridView1.CurrentRow.Cells("Counter_ID").Value

                    If MsgBox("Do you wish to delete this Purchase Invoice (" & DataGridView1.CurrentRow.Cells("Supplier_Invoice_Number").Value & ") ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, gProductName) = vbYes Then
                        For i As Integer = 0 To DataTable_Purchase_Invoice_items.Rows.Count - 1
                            If DataTable_Purchase_Invoice_items.Rows(i).Item("Invoice_ID") = curID Then
                                DataTable_Purchase_Invoice_items.Rows(i).Delete()
                            End If
                        Next
                        For i As Integer = 0 To DataTable_Purchase_Invoice.Rows.Count - 1
                            If DataTable_Purchase_Invoice.Rows(i).Item("Counter_ID") = curID Then
                                DataTable_Purchase_Invoice.Rows(i).Delete()
                            End If
                        Next
                        Try
                            ' Same order as for sales bills: line items are written first, then
                            ' the header.
                            DataAdapter_Purchase_Invoice_items.Update(DataTable_Purchase_Invoice_items)
                            MsgBox(DataAdapter_Purchase_Invoice.Update(DataTable_Purchase_Invoice) & " Purchase Invoice record deleted.", MsgBoxStyle.Information, gProductName)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If

            End Select
        Catch ex As Exception
            ' Also catches a missing current row, e.g. deleting from an empty grid, where reading
            ' CurrentRow fails.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub DataGridView2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        ' Reads Invoice_Number, which only the sales bill list has; the context menu hides Print
        ' for the other lists. An empty list has no current cell and prints nothing.
        If DataGridView1.CurrentCell Is Nothing Then Exit Sub
        ' Prints the bill whose Invoice_Number is in the row holding the current cell, whichever
        ' column that cell is in.
        DoInvoicePrint(DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells("Invoice_Number").Value)
    End Sub

    ''' <summary>
    ''' Print is shown only for the sales bill list; any other WhichList value leaves its visibility
    ''' as it was last set.
    ''' </summary>
    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        Select Case WhichList
            Case "items", "customers", "PurchaseInvoice"
                PrintToolStripMenuItem.Visible = False
            Case "Invoice"
                PrintToolStripMenuItem.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Rebuilds the form in place: the controls are recreated by InitializeComponent, but the
    ''' BindingSource field is not, so the new grid binds to the same source and shared table.
    ''' </summary>
    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        'To refresh datagridview: Reload form
        Me.Controls.Clear() 'Delete all items from controls collection.
        InitializeComponent()
        ' Add New reads Tag, so it must match WhichList after the rebuild.
        Me.Tag = WhichList
        ' Runs the load handler directly to rebind the table, set titles and hide the first column
        ' on the new grid; its arguments are not read.
        FormProducts_Load(e, e)
        ' Load has already set Maximized; going through Normal first forces a real state change so
        ' the rebuilt controls are laid out again.
        Me.WindowState = FormWindowState.Normal
        Me.WindowState = FormWindowState.Maximized
    End Sub


    Private Sub ExportToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToolStripMenuItem1.Click
        ' Opens the export dialog modally; the list stays blocked until it closes.
        DialogExport.ShowDialog()
    End Sub
End Class

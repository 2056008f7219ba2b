''' <summary>
''' Tests the shared list form opened from the main window's menu for customers, items and bills,
''' along with the customer and item master dialogs. A test seeds rows with SQL, reloads the
''' matching shared DataTable, and opens the list through OpenList. It then drives Add New, Delete,
''' Refresh or Export, with OnDialog and OnMessage handlers queued before the Run that clicks.
''' Results are read back from the database with Query and from the grid's rows. The theories create
''' a dialog directly and check that a failed check shows its message and saves nothing.
''' </summary>
Public Class ListTests
    ''' <summary>Opens a list from the main window's menu, as a user does.</summary>
    Private Shared Function OpenList(ByVal menuItem As ToolStripMenuItem) As FormProducts
        ' Every list uses the one Forms.FormProducts instance, and the menu item decides what it
        ' shows, so that instance is returned after the click.
        menuItem.PerformClick()
        Return Forms.FormProducts
    End Function

    ''' <summary>The item names the list's grid shows, its blank new row left out.</summary>
    Private Shared Function ShownItemNames(ByVal list As FormProducts) As IEnumerable(Of String)
        ' Convert.ToString turns a DBNull cell into an empty string rather than throwing.
        Return list.DataGridView1.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) Convert.ToString(r.Cells("Item_Name").Value))
    End Function

    Private Shared Sub FillCustomer(ByVal f As DialogCustomerMaster, ByVal name As String, ByVal gstin As String, ByVal state As String)
        f.TextBoxCustomerName.Text = name
        f.TextBoxBAdd1.Text = "12 Park Street"
        f.TextBoxBAddCity.Text = "New Delhi"
        f.TextBoxBAddPIN.Text = "110001"
        f.TextBoxBAddGSTIN.Text = gstin
        ' IndexOf returns -1 for a state not in the list, such as "", which leaves no state
        ' chosen; the theories use this for a blank state.
        f.ComboBoxBAddState.SelectedIndex = f.ComboBoxBAddState.Items.IndexOf(state)
    End Sub

    <Fact>
    Public Sub CustomersAddNew_SavesTheCustomerWithTheAddressCopiedToDelivery()
        OpenNewOrganisation()
        Dim list As FormProducts = OpenList(Forms.MDIParent1.CustomersToolStripMenuItem)
        OnDialog(Of DialogCustomerMaster)(Sub(f)
                                               FillCustomer(f, "Delhi Stores", "07AAAPL1234C1Z5", "Delhi-07")
                                               ' Clicking LinkLabel2 copies the billing address
                                               ' into the delivery fields, which the query below
                                               ' checks for the delivery address, state and GSTIN.
                                               ClickLink(f.LinkLabel2)
                                               f.OK_Button.PerformClick()
                                           End Sub)
        Run(Sub() list.ButtonAddNew.PerformClick())
        ' Billing_State_Code holds the two digits after the hyphen in the state name. The delivery
        ' country is filled in even though the test never sets it.
        Assert.Equal(1L, Query("SELECT COUNT(*) FROM Customers WHERE Customer_Name = 'Delhi Stores' AND Billing_State = 'Delhi-07' AND Billing_State_Code = '07' " &
                               "AND Delivery_Address1 = '12 Park Street' AND Delivery_State = 'Delhi-07' AND GSTIN_of_Delivery_Address = '07AAAPL1234C1Z5' AND Delivery_Country = 'INDIA-IN'"))
        ' The shared customers table is updated as well as the database.
        Assert.Equal("Delhi Stores", DataTable_Customers.Rows(0)("Customer_Name"))

        ' The next Add New starts with no state chosen.
        Dim states As Integer() = Nothing
        OnDialog(Of DialogCustomerMaster)(Sub(f)
                                               states = {f.ComboBoxBAddState.SelectedIndex, f.ComboBoxDAddState.SelectedIndex}
                                               f.Cancel_Button.PerformClick()
                                           End Sub)
        Run(Sub() list.ButtonAddNew.PerformClick())
        ' -1 means nothing is selected in either state box.
        Assert.Equal({-1, -1}, states)
        list.Close()
    End Sub

    ''' <summary>
    ''' Each row breaks one check: a blank name, a GSTIN that is too short, a GSTIN whose first two
    ''' digits differ from the chosen state's code, or a blank state. StartsWith lets a message
    ''' carry more text after the checked part.
    ''' </summary>
    <Theory>
    <InlineData("", "", "Delhi-07", "Delhi-07", "", "Please enter Customer Name")>
    <InlineData("Delhi Stores", "07AAAPL1234C", "Delhi-07", "Delhi-07", "", "Check GSTIN Number of Billing Address")>
    <InlineData("Delhi Stores", "", "Delhi-07", "Delhi-07", "07AAAPL", "Check GSTIN Number of Delivery Address")>
    <InlineData("Delhi Stores", "27AAAPL1234C1Z5", "Delhi-07", "Delhi-07", "", "Check GSTIN Number of Billing Address. It should Match")>
    <InlineData("Delhi Stores", "", "Delhi-07", "Delhi-07", "27AAAPL1234C1Z5", "Check GSTIN Number of Delivery Address. It should Match")>
    <InlineData("Delhi Stores", "07AAAPL1234C1Z5", "", "Delhi-07", "", "Billing State cannot be blank.")>
    <InlineData("Delhi Stores", "", "Delhi-07", "", "", "Delivery State cannot be blank.")>
    Public Sub CustomerSave_RefusesACustomerThatFailsACheck(ByVal name As String, ByVal billingGstin As String, ByVal billingState As String, ByVal deliveryState As String, ByVal deliveryGstin As String, ByVal message As String)
        OpenNewOrganisation()
        Dim f As New DialogCustomerMaster
        f.Show()
        FillCustomer(f, name, billingGstin, billingState)
        f.ComboBoxDAddState.SelectedIndex = f.ComboBoxDAddState.Items.IndexOf(deliveryState)
        f.TextBoxDAddGSTIN.Text = deliveryGstin
        OnMessage()
        Run(Sub() f.OK_Button.PerformClick())
        Assert.StartsWith(message, Messages(0))
        ' A refused customer leaves the table empty.
        Assert.Equal(0L, Query("SELECT COUNT(*) FROM Customers"))
        f.Close()
    End Sub

    <Fact>
    Public Sub ItemsAddNew_SavesTheItem()
        OpenNewOrganisation()
        Dim list As FormProducts = OpenList(Forms.MDIParent1.ItemsToolStripMenuItem)
        OnDialog(Of DialogItemsMaster)(Sub(f)
                                            f.TextBoxItemCode.Text = "P1"
                                            f.TextBoxItemName.Text = "Pen"
                                            f.TextBoxHSN.Text = "9608"
                                            f.TextBoxPrice.Text = "12.5"
                                            f.ComboBoxUOM.SelectedIndex = 0
                                            f.ComboBoxGS.SelectedItem = "Goods"
                                            f.ComboBoxGSTRate.SelectedItem = "18.00"
                                            f.OK_Button.PerformClick()
                                        End Sub)
        Run(Sub() list.ButtonAddNew.PerformClick())
        ' Index 0 of the unit list is stored as 'BAG- [BAG]', the rate chosen as "18.00" is stored
        ' as 18, and Cess_Rate is 0 even though the test never sets it.
        Assert.Equal(1L, Query("SELECT COUNT(*) FROM Items WHERE Item_Code = 'P1' AND Item_Name = 'Pen' AND HSN_SAC = '9608' AND Unit_Price = 12.5 AND GST_Rate = 18 AND Cess_Rate = 0 AND Goods_Service = 'Goods' AND UOM = 'BAG- [BAG]'"))
        Assert.Equal(1, DataTable_Items.Rows.Count)

        ' The next Add New starts with no unit or rate chosen.
        Dim choices As Integer() = Nothing
        OnDialog(Of DialogItemsMaster)(Sub(f)
                                            choices = {f.ComboBoxUOM.SelectedIndex, f.ComboBoxGSTRate.SelectedIndex}
                                            f.Cancel_Button.PerformClick()
                                        End Sub)
        Run(Sub() list.ButtonAddNew.PerformClick())
        Assert.Equal({-1, -1}, choices)
        list.Close()
    End Sub

    ''' <summary>
    ''' A price that does not parse, such as "1.2.3", gets the same message as a blank one.
    ''' </summary>
    <Theory>
    <InlineData("", "1", True, True, "Please enter Item or Service Name")>
    <InlineData("Pen", "", True, True, "Please enter Unit Price")>
    <InlineData("Pen", "1.2.3", True, True, "Please enter Unit Price")>
    <InlineData("Pen", "1", False, True, "Please enter Unit of Measurement")>
    <InlineData("Pen", "1", True, False, "Please select whether Goods or Service")>
    Public Sub ItemSave_RefusesAnItemThatFailsACheck(ByVal name As String, ByVal price As String, ByVal withUnit As Boolean, ByVal withKind As Boolean, ByVal message As String)
        OpenNewOrganisation()
        Dim f As New DialogItemsMaster
        f.Show()
        f.TextBoxItemName.Text = name
        f.TextBoxPrice.Text = price
        ' An index of -1 leaves the combo box with nothing chosen, so that check fails.
        f.ComboBoxUOM.SelectedIndex = If(withUnit, 0, -1)
        f.ComboBoxGS.SelectedIndex = If(withKind, 0, -1)
        OnMessage()
        Run(Sub() f.OK_Button.PerformClick())
        Assert.Equal(message, Messages(0))
        Assert.Equal(0L, Query("SELECT COUNT(*) FROM Items"))
        f.Close()
    End Sub

    <Fact>
    Public Sub ItemsList_ShowsTheTableWithoutItsIdDeletesTheChosenRowAndRefreshes()
        OpenNewOrganisation()
        ExecuteSQL("INSERT INTO Items (Item_Name, Unit_Price) VALUES ('Ink', 5), ('Pen', 10)")
        LoadItems()
        ' Opened twice: the list closed by the second opening must no longer hold the shared table.
        OpenList(Forms.MDIParent1.ItemsToolStripMenuItem)
        Dim list As FormProducts = OpenList(Forms.MDIParent1.ItemsToolStripMenuItem)
        Assert.Equal("Items List", list.Text)
        ' The ID column stays first by name but is hidden.
        Assert.False(list.DataGridView1.Columns(0).Visible)
        Assert.Equal("ID", list.DataGridView1.Columns(0).Name)
        Assert.Equal(2, list.DataGridView1.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))

        ' Rows show in insert order, so the current cell in row 1 makes Pen the row to delete.
        list.DataGridView1.CurrentCell = list.DataGridView1.Rows(1).Cells("Item_Name")
        ' The first queued reply answers Yes to the delete question, and the second takes the
        ' count message, which is why that message is Messages(1).
        OnMessage("Yes")
        OnMessage()
        Run(Sub() list.DeleteToolStripMenuItem.PerformClick())
        Assert.Equal("1 record(s) deleted.", Messages(1))
        Assert.Equal("Ink", Query("SELECT group_concat(Item_Name) FROM Items"))
        Assert.Equal({"Ink"}, ShownItemNames(list))

        ExecuteSQL("INSERT INTO Items (Item_Name) VALUES ('Nib')")
        LoadItems()
        ' Refresh re-reads the shared table just reloaded, and hides the ID column again.
        list.RefreshToolStripMenuItem.PerformClick()
        Assert.False(list.DataGridView1.Columns(0).Visible)
        Assert.Equal({"Ink", "Nib"}, ShownItemNames(list))
        ' Add New still knows its list after the refresh.
        OnDialog(Of DialogItemsMaster)(Sub(f) f.Cancel_Button.PerformClick())
        ' The Add New click must still open its dialog after the refresh; the handler simply
        ' cancels it.
        Run(Sub() list.ButtonAddNew.PerformClick())
        list.Close()
    End Sub

    <Theory>
    <InlineData("Invoice", "Invoice", "Invoice_Number", " Invoice record deleted.")>
    <InlineData("PurchaseInvoice", "Purchase_Invoice", "Counter_ID", " Purchase Invoice record deleted.")>
    Public Sub BillsList_DeletesTheChosenBillWithItsLines(ByVal listName As String, ByVal table As String, ByVal numberColumn As String, ByVal message As String)
        OpenNewOrganisation()
        ' Bills 7 and 8 each get two lines, joined to their bill through Invoice_ID.
        For Each n As Integer In {7, 8}
            ExecuteSQL("INSERT INTO " & table & " (" & numberColumn & ") VALUES (" & n & ")")
            ExecuteSQL("INSERT INTO " & table & "_items (Invoice_ID, Item_ID, Item_Name) VALUES (" & n & ", 1, 'Pen'), (" & n & ", 2, 'Ink')")
        Next
        LoadInvoice()
        LoadPurchaseInvoice()
        Dim list As FormProducts = OpenList(If(listName = "Invoice", Forms.MDIParent1.SalesBillsToolStripMenuItem, Forms.MDIParent1.PurchaseBillsToolStripMenuItem))
        ' The list's Tag names which kind of bill it is showing.
        Assert.Equal(listName, list.Tag)
        Assert.False(list.DataGridView1.Columns(0).Visible)

        list.DataGridView1.CurrentCell = list.DataGridView1.Rows(0).Cells(numberColumn)
        OnMessage("Yes")
        OnMessage()
        Run(Sub() list.DeleteToolStripMenuItem.PerformClick())
        Assert.Equal("1" & message, Messages(1))
        Assert.Equal("8", Query("SELECT group_concat(" & numberColumn & ") FROM " & table).ToString)
        ' Deleting bill 7 removes its two lines as well, leaving only bill 8's two.
        Assert.Equal("8,8", Query("SELECT group_concat(Invoice_ID) FROM " & table & "_items").ToString)
        list.Close()
    End Sub

    <Fact>
    Public Sub Export_WritesTheShownListToACsvFile()
        OpenNewOrganisation()
        ExecuteSQL("INSERT INTO Customers (Customer_Name, Billing_City) VALUES ('Delhi Stores', 'New Delhi'), ('Shah, Sons', 'Pune')")
        LoadCustomers()
        Dim list As FormProducts = OpenList(Forms.MDIParent1.CustomersToolStripMenuItem)
        ' The export dialog is accepted with its defaults.
        OnDialog(Of DialogExport)(Sub(f) f.OK_Button.PerformClick())
        OnMessage()
        Run(Sub() list.ExportToolStripMenuItem1.PerformClick())

        Dim file As String = gExportPath & "Acme\customers.csv"
        Assert.Equal("File created at " & file, Messages(0))
        Dim lines As String() = IO.File.ReadAllLines(file.Replace("\", "/"))
        Assert.Equal(3, lines.Length)
        Assert.StartsWith("ID,Customer_Name,Billing_Address1,", lines(0))
        ' Empty columns keep their commas, so Billing_City lands in the sixth field.
        Assert.StartsWith("1,Delhi Stores,,,,New Delhi,", lines(1))
        ' A name that contains a comma is wrapped in double quotes so it stays one field.
        Assert.StartsWith("2,""Shah, Sons"",,,,Pune,", lines(2))
        list.Close()
    End Sub
End Class

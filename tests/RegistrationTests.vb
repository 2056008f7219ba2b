''' <summary>
''' Checks the registration gate. A refused PIN or e-mail entry in the register dialog writes no
''' registration file and leaves the main window unregistered. With eleven sales bills or eleven
''' purchase bills already stored, saving one more is refused with a request to register. Each test
''' opens a fresh organisation. It sets up the dialog and message handlers before the click that
''' shows the dialog, and those handlers then fill in or cancel the dialog. Row counts read back
''' from the database show that nothing was written.
''' </summary>
Public Class RegistrationTests
    ''' <summary>
    ''' The three refusals are a twelve-digit PIN that is still rejected, a five-digit PIN, and an
    ''' e-mail with nothing after the @.
    ''' </summary>
    <Theory>
    <InlineData("123456789012", "buyer@example.com", "The software could not be registered with this PIN.")>
    <InlineData("12345", "buyer@example.com", "Please check the Software PIN. It has 12 digits.")>
    <InlineData("123456789012", "buyer@", "Please check the e-Mail address.")>
    Public Sub Register_IsRefused_AndWritesNoRegistration(ByVal pin As String, ByVal email As String, ByVal message As String)
        OpenNewOrganisation()
        Dim comId As String = Nothing
        OnDialog(Of DialogRegister)(Sub(f)
                                         ' The computer ID is read as the dialog shows it, before
                                         ' anything is typed, and is compared further down with
                                         ' the value worked out from the machine id.
                                         comId = f.TextBoxComID.Text
                                         f.TextBoxPIN.Text = pin
                                         f.TextBoxEmail.Text = email
                                         ' Message boxes are captured from here on, so Messages(0)
                                         ' is the refusal text.
                                         OnMessage()
                                         ' This inner handler cancels any further register dialog
                                         ' that opens after the refused OK, so the test can run
                                         ' on.
                                         OnDialog(Of DialogRegister)(Sub(g) g.Cancel_Button.PerformClick())
                                         f.OK_Button.PerformClick()
                                     End Sub)
        Run(Sub() Forms.MDIParent1.RegisterSofwareToolStripMenuItem.PerformClick())
        Assert.Equal(message, Messages(0))
        ' The computer ID comes from this machine's id, through the drive serial number that GetComID reads.
        Dim serial As Integer = Convert.ToInt32(IO.File.ReadAllText("/etc/machine-id").Substring(0, 8), 16)
        ' The serial plus 310876 is turned to text, and '.', '+' and 'E' are removed. The first
        ' nine characters are kept, 9 is put in front and any '-' is dropped. For a serial of
        ' -2000000000 this gives -1999689124, then '-19996891', then '9-19996891', then 919996891.
        Assert.Equal(Replace(9 & Mid(Replace(Replace(Replace(CStr(serial + 310876), ".", ""), "+", ""), "E", ""), 1, 9), "-", ""), comId)
        ' Backslashes in the registration path become slashes so that File.Exists looks at the
        ' right place on a system with forward-slash paths.
        Assert.False(IO.File.Exists(gRegistrationTxt.Replace("\", "/")))
        Assert.False(gIsRegistered)
        Assert.Equal("Not Registered", Forms.MDIParent1.ToolStripStatusLabelRegistration.Text)
        ' The register entry stays on the menu, so registration can be tried again.
        Assert.True(Forms.MDIParent1.RegisterSofwareToolStripMenuItem.Available)
    End Sub

    <Fact>
    Public Sub EleventhSalesBill_IsNotSaved_AndBringsUpTheRegistration()
        OpenNewOrganisation()
        ' Eleven bare invoice rows, with only Invoice_Number filled, bring the organisation to the
        ' refusal on the next save.
        For n As Integer = 1 To 11
            ExecuteSQL("INSERT INTO Invoice (Invoice_Number) VALUES (" & n & ")")
        Next
        ' This item gives the bill one line, so the refusal below is not the one for a bill with
        ' no items.
        ExecuteSQL("INSERT INTO Items (Item_Name, Goods_Service, UOM, Unit_Price, GST_Rate) VALUES ('Pen', 'Goods', 'NUMBERS- [NOS]', 100, 18)")
        ' Loading runs after the SQL inserts and before the form opens, so the new bill sees the
        ' stored invoices and the Pen.
        LoadInvoice()
        LoadItems()
        Forms.MDIParent1.NewSalesBillToolStripMenuItem.PerformClick()
        Dim bill As FormNewInvoice = Forms.MDIParent1.MdiChildren.OfType(Of FormNewInvoice).Last
        Pump()
        Choose(bill.ComboBoxCustomer, "Walk-in Buyer")
        ' Walk-in Buyer is not inserted into Customers here, so both of its states are set by
        ' hand.
        bill.ComboBoxBAddState.SelectedItem = "Maharashtra-27"
        bill.ComboBoxDAddState.SelectedItem = "Maharashtra-27"
        Choose(bill.ComboBoxItems, "Pen")
        bill.TextBoxQuantity.Text = "1"
        OnMessage("No")
        Run(Sub() bill.ButtonAdd.PerformClick())

        OnMessage()
        ' The save brings up the register dialog, and cancelling it leaves the bill unsaved.
        OnDialog(Of DialogRegister)(Sub(f) f.Cancel_Button.PerformClick())
        Run(Sub() bill.ButtonSave.PerformClick())
        Assert.Equal("Kindly Register the software to continue using.", Messages.Last)
        ' The count is still eleven and there are no item lines: the refused save wrote neither
        ' the bill nor its line, and the form stays open.
        Assert.Equal(11L, Query("SELECT COUNT(*) FROM Invoice"))
        Assert.Equal(0L, Query("SELECT COUNT(*) FROM Invoice_items"))
        Assert.True(bill.Visible)
    End Sub

    <Fact>
    Public Sub EleventhPurchaseBill_IsNotSaved_AndBringsUpTheRegistration()
        OpenNewOrganisation()
        For n As Integer = 1 To 11
            ' Only Counter_ID is filled, and eleven rows bring the purchase side to the same
            ' refusal.
            ExecuteSQL("INSERT INTO Purchase_Invoice (Counter_ID) VALUES (" & n & ")")
        Next
        LoadPurchaseInvoice()
        Forms.MDIParent1.NewPurchaseBillToolStripMenuItem.PerformClick()
        Dim bill As FormNewPurchaseInvoice = Forms.MDIParent1.MdiChildren.OfType(Of FormNewPurchaseInvoice).Last
        Pump()
        bill.TextBoxSupplierInvoiceNumber.Text = "D-1"
        OnMessage()
        OnDialog(Of DialogRegister)(Sub(f) f.Cancel_Button.PerformClick())
        Run(Sub() bill.ButtonSave.PerformClick())
        Assert.Equal("Kindly Register the software to continue using.", Messages.Last)
        Assert.Equal(11L, Query("SELECT COUNT(*) FROM Purchase_Invoice"))
    End Sub
End Class

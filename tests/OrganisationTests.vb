''' <summary>
''' Tests creating, opening, editing, upgrading, backing up and purging an organisation's data file.
''' NewWorkspace starts from an empty data folder, while OpenNewOrganisation starts with an
''' organisation already open. The global isNewOrg is set before each FormOrganisation run. Results
''' are read with Query, from the file system, and from the main window's status label and menu.
''' </summary>
Public Class OrganisationTests
    ''' <summary>Fills FormOrganisation's required fields as a user would.</summary>
    Private Shared Sub Fill(ByVal f As FormOrganisation, ByVal name As String, ByVal gstin As String, ByVal pan As String, ByVal state As String, ByVal mobile As String)
        f.TextBoxNameOrg.Text = name
        f.TextBoxGSTIN.Text = gstin
        f.TextBoxPAN.Text = pan
        ' IndexOf gives -1 for "", which leaves no state chosen for the blank-state case.
        f.ComboBoxState.SelectedIndex = f.ComboBoxState.Items.IndexOf(state)
        f.TextBoxMobile.Text = mobile
    End Sub

    <Fact>
    Public Sub CreateFromTheChooser_MakesOpensAndSavesTheNewDataFile()
        NewWorkspace()
        ' The flag starts cleared and is checked again at the end, so the create path must leave
        ' it cleared after saving.
        isNewOrg = False
        ' With no data file yet, the chooser goes straight to a new organisation.
        OnDialog(Of FormOrganisation)(Sub(f)
                                           Fill(f, "Acme", "27AAAPL1234C1Z5", "AAAPL1234C", "Maharashtra-27", "9876543210")
                                           f.ButtonSave.PerformClick()
                                       End Sub)
        ' The chooser opens FormOrganisation, which the queued handler fills and saves.
        Run(Sub() Forms.DialogChoose.ShowDialog())

        ' The file name joins the organisation name, the GSTIN in brackets and the financial year,
        ' with two spaces before the year.
        Dim file As String = gAppUserDataPath.Replace("\", "/") & "Acme [27AAAPL1234C1Z5]  [2017-18].bill"
        Assert.True(IO.File.Exists(file))
        Assert.Equal("Acme", Query("SELECT Org_Name FROM Organisation"))
        Assert.Equal("Maharashtra-27", Query("SELECT State FROM Organisation"))
        Assert.Equal("Acme(Maharashtra-27)", Forms.MDIParent1.ToolStripStatusLabel.Text)
        Assert.True(IsSetVisible(Forms.MDIParent1.MenuStrip))
        Assert.False(isNewOrg)
    End Sub

    ''' <summary>
    ''' Each row breaks one field: a short GSTIN, a PAN that differs from the ten characters after
    ''' the GSTIN's state code, a blank field, or a state whose code differs from the GSTIN's first
    ''' two digits.
    ''' </summary>
    <Theory>
    <InlineData("", "27AAAPL1234C1Z5", "AAAPL1234C", "Maharashtra-27", "9876543210", "Please check Organisation Name")>
    <InlineData("Acme", "27AAAPL1234C", "AAAPL1234C", "Maharashtra-27", "9876543210", "Please check GSTIN")>
    <InlineData("Acme", "27AAAPL1234C1Z5", "AAADL1234C", "Maharashtra-27", "9876543210", "Please check PAN")>
    <InlineData("Acme", "27AAAPL1234C1Z5", "AAAPL1234C", "", "9876543210", "Please check State Name")>
    <InlineData("Acme", "27AAAPL1234C1Z5", "AAAPL1234C", "Maharashtra-27", "", "Please check Mobile Number")>
    <InlineData("Acme", "27AAAPL1234C1Z5", "AAAPL1234C", "Delhi-07", "9876543210", "Check GSTIN Number. It should Match with the State")>
    Public Sub Save_RefusesAnOrganisationThatFailsACheck(ByVal name As String, ByVal gstin As String, ByVal pan As String, ByVal state As String, ByVal mobile As String, ByVal message As String)
        NewWorkspace()
        isNewOrg = True
        Dim f As New FormOrganisation
        f.Show()
        Fill(f, name, gstin, pan, state, mobile)
        OnMessage()
        Run(Sub() f.ButtonSave.PerformClick())
        Assert.StartsWith(message, Messages(0))
        ' No data file is written when a check fails.
        Assert.Empty(IO.Directory.GetFiles(gAppUserDataPath.Replace("\", "/")))
        f.Close()
    End Sub

    <Fact>
    Public Sub OpenFromTheChooser_LoadsTheOrganisation()
        OpenNewOrganisation()
        ' Closing the connection and clearing the table means the chooser's OK must do the whole
        ' open and load again.
        DeleteConnection()
        DataTable_Organisation.Clear()
        Dim chooser As New DialogChoose
        OnDialog(Of DialogChoose)(Sub(f) f.OK_Button.PerformClick())
        Run(Sub() chooser.ShowDialog())
        Assert.EndsWith("Acme.bill", gActiveFile)
        Assert.Equal("Acme (Maharashtra-27)", Forms.MDIParent1.ToolStripStatusLabel.Text)
        Assert.True(IsSetVisible(Forms.MDIParent1.MenuStrip))
        Assert.Equal("Acme", DataTable_Organisation.Rows(0)("Org_Name"))
    End Sub

    <Fact>
    Public Sub Edit_SavesTheDetailsAndALogoChosenThenRemoved()
        OpenNewOrganisation()
        Dim logo As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid.ToString("N") & ".jpg")
        ' A real 4 × 4 JPEG is used, so the form gets a readable image file.
        Using picture As New Drawing.Bitmap(4, 4)
            picture.Save(logo, Drawing.Imaging.ImageFormat.Jpeg)
        End Using
        isNewOrg = False
        OnDialog(Of FormOrganisation)(Sub(f)
                                           f.TextBoxCity.Text = "Mumbai"
                                           ' The path for the file dialog is queued, along with a
                                           ' handler that saves the FormOrganisation shown during
                                           ' Button1's click. Both must be queued before the
                                           ' click, since that save is what stores the city and
                                           ' logo.
                                           OnFileDialog(logo)
                                           OnDialog(Of FormOrganisation)(Sub(g) g.ButtonSave.PerformClick())
                                           ' Button1 sits on another tab, which is selected before
                                           ' the click.
                                           f.TabControl1.SelectedTab = f.Button1.Parent
                                           f.Button1.PerformClick()
                                       End Sub)
        Run(Sub() Forms.FormOrganisation.ShowDialog())
        Assert.Equal("Mumbai", Query("SELECT City FROM Organisation"))
        ' The logo is stored as the Base64 text of the file's bytes.
        Assert.Equal(Convert.ToBase64String(IO.File.ReadAllBytes(logo)), Query("SELECT LogoImage FROM Organisation"))

        ' On the next opening ReadImage writes the stored logo out as a file and the form shows it.
        OnDialog(Of FormOrganisation)(Sub(f)
                                           Assert.True(f.LinkLabelRemoveLogo.Visible)
                                           Assert.Equal(IO.File.ReadAllBytes(logo), IO.File.ReadAllBytes(f.PictureBox1.ImageLocation.Replace("\", "/")))
                                           ClickLink(f.LinkLabelRemoveLogo)
                                           f.ButtonSave.PerformClick()
                                       End Sub)
        Run(Sub() Forms.FormOrganisation.ShowDialog())
        ' Removing the logo stores an empty string.
        Assert.Equal("", Query("SELECT LogoImage FROM Organisation"))
    End Sub

    <Fact>
    Public Sub Upgrade_AddsMissingTablesAndColumnsAndChangesColumnTypes()
        OpenNewOrganisation()
        ' Damages the schema: one table is dropped, Items is rebuilt with two columns and a row
        ' that must survive, and Invoice is rebuilt with its money columns as text.
        ExecuteSQL("DROP TABLE Purchase_Invoice_items")
        ExecuteSQL("CREATE TABLE Old (x INTEGER)")
        ExecuteSQL("INSERT INTO Old SELECT ID FROM Items")
        ExecuteSQL("DROP TABLE Items")
        ExecuteSQL("CREATE TABLE Items (ID INTEGER PRIMARY KEY, Item_Name VARCHAR(255))")
        ExecuteSQL("INSERT INTO Items (Item_Name) VALUES ('Pen')")
        ExecuteSQL("DROP TABLE Invoice")
        ExecuteSQL("CREATE TABLE Invoice (ID INTEGER PRIMARY KEY, Invoice_Number INTEGER, Total_Price VARCHAR(50), Total_Discount VARCHAR(50), Taxable_Value VARCHAR(50), " &
                   "Total_CGST VARCHAR(50), Total_SGST VARCHAR(50), Total_IGST VARCHAR(50), Total_GST VARCHAR(50), Total_Cess VARCHAR(50), Total_GST_with_Cess VARCHAR(50), Total_Invoice_Value VARCHAR(50))")
        ExecuteSQL("INSERT INTO Invoice (Invoice_Number, Total_Price) VALUES (1, '12.5')")

        Run(Sub()
                ' First the missing tables and columns are created, then the column types are
                ' changed.
                Check_Create_Fields()
                CheckColumns_DataTypes()
            End Sub)

        ' The dropped table is recreated with all 26 columns and ID as primary key.
        Assert.Equal(26L, Query("SELECT COUNT(*) FROM pragma_table_info('Purchase_Invoice_items')"))
        Assert.Equal(1L, Query("SELECT pk FROM pragma_table_info('Purchase_Invoice_items') WHERE name = 'ID'"))
        Assert.Equal("VARCHAR(10)", Query("SELECT type FROM pragma_table_info('Items') WHERE name = 'Goods_Service'"))
        Assert.Equal("Pen", Query("SELECT Item_Name FROM Items"))
        ' Money columns become DOUBLE, the text '12.5' comes back as the number 12.5, and ID stays
        ' the primary key.
        Assert.Equal("DOUBLE", Query("SELECT type FROM pragma_table_info('Invoice') WHERE name = 'Total_Price'"))
        Assert.Equal("VARCHAR(3)", Query("SELECT type FROM pragma_table_info('Invoice') WHERE name = 'Is_ReverseCharge'"))
        Assert.Equal(12.5, Query("SELECT Total_Price FROM Invoice"))
        Assert.Equal(1L, Query("SELECT pk FROM pragma_table_info('Invoice') WHERE name = 'ID'"))
    End Sub

    <Fact>
    Public Sub Exit_WritesTheBackupOfAllTablesAndPurgesTheOldOnes()
        OpenNewOrganisation()
        Dim folder As String = gAppBackupPath.Replace("\", "/") & "Acme/"
        IO.Directory.CreateDirectory(folder)
        ' Creates eight old backups dated 11 to 18 days back.
        For i As Integer = 1 To 8
            IO.File.WriteAllText(folder & "old" & i & ".bck", "")
            IO.File.SetLastWriteTime(folder & "old" & i & ".bck", Now.AddDays(-10 - i))
        Next
        Dim closing As New DialogClose
        closing.Show()
        ' The backup and purge have already happened when Show returns; the timer is turned off
        ' before the checks.
        closing.Timer1.Enabled = False

        ' The backup is named after today's short date with slashes turned into hyphens, so the
        ' name follows the culture's date format.
        Dim backup As String = folder & Replace(Now.ToShortDateString, "/", "-") & ".bck"
        ' Only today's backup is left; all eight old files are gone.
        Assert.Equal({backup}, IO.Directory.GetFiles(folder))
        Dim ds As New DataSet
        ' The backup is a DataSet XML file that holds each table.
        ds.ReadXml(backup)
        Assert.Equal("Acme", ds.Tables("Organisation").Rows(0)("Org_Name"))
        Assert.Equal("4", ds.Tables("Admin").Rows(0)("version"))
        closing.Dispose()
    End Sub
End Class

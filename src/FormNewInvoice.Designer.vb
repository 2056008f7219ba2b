Partial Class FormNewInvoice
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormNewInvoice))
        Me.ComboBoxCustomer = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LabelTotal = New System.Windows.Forms.Label()
        Me.LabelinWords = New System.Windows.Forms.Label()
        Me.ButtonSave = New System.Windows.Forms.Button()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBoxTab1 = New System.Windows.Forms.GroupBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.LabelTaxesApplicable = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBoxTab2 = New System.Windows.Forms.GroupBox()
        Me.ComboBoxBAddState = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.TextBoxBAddPIN = New System.Windows.Forms.TextBox()
        Me.TextBoxBAdd2 = New System.Windows.Forms.TextBox()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.TextBoxBAdd1 = New System.Windows.Forms.TextBox()
        Me.TextBoxBAddPhone = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBoxBAdd3 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBoxBAddGSTIN = New System.Windows.Forms.TextBox()
        Me.TextBoxBAddCity = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBoxTab3 = New System.Windows.Forms.GroupBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel()
        Me.TextBoxDAdd2 = New System.Windows.Forms.TextBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.TextBoxDAdd1 = New System.Windows.Forms.TextBox()
        Me.TextBoxDAddPhone = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBoxDAdd3 = New System.Windows.Forms.TextBox()
        Me.ComboBoxDAddState = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBoxDAddCity = New System.Windows.Forms.TextBox()
        Me.TextBoxDAddGSTIN = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TextBoxDAddPIN = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.GroupBoxTab4P = New System.Windows.Forms.GroupBox()
        Me.GroupBoxExport = New System.Windows.Forms.GroupBox()
        Me.DateTimePickerExportDate = New System.Windows.Forms.DateTimePicker()
        Me.TextBoxExportNumber = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TextBoxPortCode = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.ComboBoxInvoiceType = New System.Windows.Forms.ComboBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.GroupBoxTab5 = New System.Windows.Forms.GroupBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.ComboBoxReverseCharge = New System.Windows.Forms.ComboBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TextBoxECOMGSTIN = New System.Windows.Forms.TextBox()
        Me.DateTimePickerInvoiceDate = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBoxInvoiceNumber = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBoxPO = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TextBoxDiscount_pc = New System.Windows.Forms.TextBox()
        Me.ComboBoxUOM = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TextBoxDiscountValue = New System.Windows.Forms.TextBox()
        Me.TextBoxQuantity = New System.Windows.Forms.TextBox()
        Me.TextBoxUnitPrice = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ComboBoxItems = New System.Windows.Forms.ComboBox()
        Me.TextBoxHSN = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.ButtonAdd = New System.Windows.Forms.Button()
        Me.TextBoxTotalItemValue = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TextBoxCessRate = New System.Windows.Forms.TextBox()
        Me.TextBoxTotalTaxableValue = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TextBoxItemCode = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.ComboBoxGS = New System.Windows.Forms.ComboBox()
        Me.ComboBoxGSTRate = New System.Windows.Forms.ComboBox()
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.DateTimePickerPODate = New System.Windows.Forms.DateTimePicker()
        Me.TextBoxNarration = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TextBoxTransportMode = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TextBoxVehicleNumber = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TextBoxTransporterName = New System.Windows.Forms.TextBox()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBoxTab1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBoxTab2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBoxTab3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBoxTab4P.SuspendLayout()
        Me.GroupBoxExport.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBoxTab5.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ComboBoxCustomer
        '
        Me.ComboBoxCustomer.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ComboBoxCustomer.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxCustomer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxCustomer.FormattingEnabled = True
        Me.ComboBoxCustomer.Location = New System.Drawing.Point(158, 17)
        Me.ComboBoxCustomer.Name = "ComboBoxCustomer"
        Me.ComboBoxCustomer.Size = New System.Drawing.Size(338, 24)
        Me.ComboBoxCustomer.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(105, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Customer Name"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DataGridView1.Location = New System.Drawing.Point(3, 16)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(584, 164)
        Me.DataGridView1.TabIndex = 0
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(108, 26)
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.DeleteToolStripMenuItem.Text = "&Delete"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.DataGridView1)
        Me.GroupBox1.Location = New System.Drawing.Point(579, 249)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(590, 183)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Items in the Bill"
        '
        'LabelTotal
        '
        Me.LabelTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTotal.Location = New System.Drawing.Point(899, 537)
        Me.LabelTotal.Name = "LabelTotal"
        Me.LabelTotal.Size = New System.Drawing.Size(267, 24)
        Me.LabelTotal.TabIndex = 11
        Me.LabelTotal.Text = "Rs. 0.00"
        Me.LabelTotal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelinWords
        '
        Me.LabelinWords.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelinWords.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelinWords.Location = New System.Drawing.Point(877, 555)
        Me.LabelinWords.Name = "LabelinWords"
        Me.LabelinWords.Size = New System.Drawing.Size(289, 45)
        Me.LabelinWords.TabIndex = 13
        Me.LabelinWords.Text = "Rupees Zero"
        Me.LabelinWords.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ButtonSave
        '
        Me.ButtonSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonSave.BackColor = System.Drawing.Color.SeaGreen
        Me.ButtonSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSave.ForeColor = System.Drawing.Color.White
        Me.ButtonSave.Location = New System.Drawing.Point(1013, 601)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(153, 40)
        Me.ButtonSave.TabIndex = 10
        Me.ButtonSave.Text = "&Save"
        Me.ButtonSave.UseVisualStyleBackColor = False
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView2.Location = New System.Drawing.Point(3, 16)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.ReadOnly = True
        Me.DataGridView2.RowHeadersVisible = False
        Me.DataGridView2.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridView2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView2.Size = New System.Drawing.Size(584, 73)
        Me.DataGridView2.TabIndex = 1
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.DataGridView2)
        Me.GroupBox3.Location = New System.Drawing.Point(582, 440)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(590, 92)
        Me.GroupBox3.TabIndex = 18
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Total of Important Heads"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(21, 4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(549, 237)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBoxTab1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(541, 208)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Customer Info"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBoxTab1
        '
        Me.GroupBoxTab1.Controls.Add(Me.Label37)
        Me.GroupBoxTab1.Controls.Add(Me.Label1)
        Me.GroupBoxTab1.Controls.Add(Me.LabelTaxesApplicable)
        Me.GroupBoxTab1.Controls.Add(Me.ComboBoxCustomer)
        Me.GroupBoxTab1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBoxTab1.Name = "GroupBoxTab1"
        Me.GroupBoxTab1.Size = New System.Drawing.Size(529, 196)
        Me.GroupBoxTab1.TabIndex = 4
        Me.GroupBoxTab1.TabStop = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.DarkGray
        Me.Label37.Location = New System.Drawing.Point(436, 162)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(87, 31)
        Me.Label37.TabIndex = 4
        Me.Label37.Text = "Sales"
        '
        'LabelTaxesApplicable
        '
        Me.LabelTaxesApplicable.AutoSize = True
        Me.LabelTaxesApplicable.ForeColor = System.Drawing.Color.DarkGray
        Me.LabelTaxesApplicable.Location = New System.Drawing.Point(161, 61)
        Me.LabelTaxesApplicable.Name = "LabelTaxesApplicable"
        Me.LabelTaxesApplicable.Size = New System.Drawing.Size(207, 16)
        Me.LabelTaxesApplicable.TabIndex = 3
        Me.LabelTaxesApplicable.Text = "Applicable Taxes: CGST + SGST"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBoxTab2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(541, 208)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Billing Address"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBoxTab2
        '
        Me.GroupBoxTab2.Controls.Add(Me.ComboBoxBAddState)
        Me.GroupBoxTab2.Controls.Add(Me.Label10)
        Me.GroupBoxTab2.Controls.Add(Me.LinkLabel3)
        Me.GroupBoxTab2.Controls.Add(Me.TextBoxBAddPIN)
        Me.GroupBoxTab2.Controls.Add(Me.TextBoxBAdd2)
        Me.GroupBoxTab2.Controls.Add(Me.LinkLabel2)
        Me.GroupBoxTab2.Controls.Add(Me.TextBoxBAdd1)
        Me.GroupBoxTab2.Controls.Add(Me.TextBoxBAddPhone)
        Me.GroupBoxTab2.Controls.Add(Me.Label5)
        Me.GroupBoxTab2.Controls.Add(Me.Label2)
        Me.GroupBoxTab2.Controls.Add(Me.Label7)
        Me.GroupBoxTab2.Controls.Add(Me.TextBoxBAdd3)
        Me.GroupBoxTab2.Controls.Add(Me.Label12)
        Me.GroupBoxTab2.Controls.Add(Me.Label8)
        Me.GroupBoxTab2.Controls.Add(Me.TextBoxBAddGSTIN)
        Me.GroupBoxTab2.Controls.Add(Me.TextBoxBAddCity)
        Me.GroupBoxTab2.Controls.Add(Me.Label11)
        Me.GroupBoxTab2.Controls.Add(Me.Label9)
        Me.GroupBoxTab2.Location = New System.Drawing.Point(6, -5)
        Me.GroupBoxTab2.Name = "GroupBoxTab2"
        Me.GroupBoxTab2.Size = New System.Drawing.Size(530, 211)
        Me.GroupBoxTab2.TabIndex = 25
        Me.GroupBoxTab2.TabStop = False
        '
        'ComboBoxBAddState
        '
        Me.ComboBoxBAddState.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxBAddState.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxBAddState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxBAddState.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxBAddState.FormattingEnabled = True
        Me.ComboBoxBAddState.Items.AddRange(New Object() {"Andaman & Nicobar Islands-35", "Andhra Pradesh-37", "Arunachal Pradesh-12", "Assam-18", "Bihar-10", "Chandigarh-04", "Chhattisgarh-22", "Dadra & Nagar Haveli-26", "Daman & Diu-25", "Delhi-07", "Goa-30", "Gujarat-24", "Haryana-06", "Himachal Pradesh-02", "Jammu & Kashmir-01", "Jharkhand-20", "Karnataka-29", "Kerala-32", "Lakshdweep-31", "Madhya Pradesh-23", "Maharashtra-27", "Manipur-14", "Meghalaya-17", "Mizoram-15", "Nagaland-13", "Odisha-21", "Pondicherry-34", "Punjab-03", "Rajasthan-08", "Sikkim-11", "Tamil Nadu-33", "Telengana-36", "Tripura-16", "Uttar Pradesh-09", "Uttarakhand-05", "West Bengal-19", "Other Territory-98"})
        Me.ComboBoxBAddState.Location = New System.Drawing.Point(175, 115)
        Me.ComboBoxBAddState.Name = "ComboBoxBAddState"
        Me.ComboBoxBAddState.Size = New System.Drawing.Size(332, 24)
        Me.ComboBoxBAddState.TabIndex = 5
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(333, 93)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(30, 16)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "PIN"
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel3.Location = New System.Drawing.Point(25, 193)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(109, 13)
        Me.LinkLabel3.TabIndex = 24
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "Check with gst.gov.in"
        '
        'TextBoxBAddPIN
        '
        Me.TextBoxBAddPIN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxBAddPIN.Location = New System.Drawing.Point(370, 90)
        Me.TextBoxBAddPIN.MaxLength = 6
        Me.TextBoxBAddPIN.Name = "TextBoxBAddPIN"
        Me.TextBoxBAddPIN.Size = New System.Drawing.Size(137, 22)
        Me.TextBoxBAddPIN.TabIndex = 4
        '
        'TextBoxBAdd2
        '
        Me.TextBoxBAdd2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxBAdd2.Location = New System.Drawing.Point(175, 39)
        Me.TextBoxBAdd2.MaxLength = 50
        Me.TextBoxBAdd2.Name = "TextBoxBAdd2"
        Me.TextBoxBAdd2.Size = New System.Drawing.Size(332, 22)
        Me.TextBoxBAdd2.TabIndex = 1
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(229, 193)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(278, 16)
        Me.LinkLabel2.TabIndex = 8
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Update Delivery Address with Billing Address"
        '
        'TextBoxBAdd1
        '
        Me.TextBoxBAdd1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxBAdd1.Location = New System.Drawing.Point(175, 15)
        Me.TextBoxBAdd1.MaxLength = 50
        Me.TextBoxBAdd1.Name = "TextBoxBAdd1"
        Me.TextBoxBAdd1.Size = New System.Drawing.Size(332, 22)
        Me.TextBoxBAdd1.TabIndex = 0
        '
        'TextBoxBAddPhone
        '
        Me.TextBoxBAddPhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxBAddPhone.Location = New System.Drawing.Point(175, 142)
        Me.TextBoxBAddPhone.MaxLength = 12
        Me.TextBoxBAddPhone.Name = "TextBoxBAddPhone"
        Me.TextBoxBAddPhone.Size = New System.Drawing.Size(332, 22)
        Me.TextBoxBAddPhone.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(23, 42)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 16)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Address 2"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(23, 145)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 16)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Phone"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(23, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(69, 16)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Address 1"
        '
        'TextBoxBAdd3
        '
        Me.TextBoxBAdd3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxBAdd3.Location = New System.Drawing.Point(175, 64)
        Me.TextBoxBAdd3.MaxLength = 50
        Me.TextBoxBAdd3.Name = "TextBoxBAdd3"
        Me.TextBoxBAdd3.Size = New System.Drawing.Size(332, 22)
        Me.TextBoxBAdd3.TabIndex = 2
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(25, 171)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(49, 16)
        Me.Label12.TabIndex = 16
        Me.Label12.Text = "GSTIN"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(23, 70)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(69, 16)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Address 3"
        '
        'TextBoxBAddGSTIN
        '
        Me.TextBoxBAddGSTIN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxBAddGSTIN.Location = New System.Drawing.Point(175, 168)
        Me.TextBoxBAddGSTIN.MaxLength = 20
        Me.TextBoxBAddGSTIN.Name = "TextBoxBAddGSTIN"
        Me.TextBoxBAddGSTIN.Size = New System.Drawing.Size(332, 22)
        Me.TextBoxBAddGSTIN.TabIndex = 7
        '
        'TextBoxBAddCity
        '
        Me.TextBoxBAddCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxBAddCity.Location = New System.Drawing.Point(175, 90)
        Me.TextBoxBAddCity.MaxLength = 20
        Me.TextBoxBAddCity.Name = "TextBoxBAddCity"
        Me.TextBoxBAddCity.Size = New System.Drawing.Size(137, 22)
        Me.TextBoxBAddCity.TabIndex = 3
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(23, 118)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(39, 16)
        Me.Label11.TabIndex = 14
        Me.Label11.Text = "State"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(23, 98)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(30, 16)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "City"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBoxTab3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(541, 208)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Delivery Address"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBoxTab3
        '
        Me.GroupBoxTab3.Controls.Add(Me.Label33)
        Me.GroupBoxTab3.Controls.Add(Me.LinkLabel4)
        Me.GroupBoxTab3.Controls.Add(Me.TextBoxDAdd2)
        Me.GroupBoxTab3.Controls.Add(Me.LinkLabel1)
        Me.GroupBoxTab3.Controls.Add(Me.TextBoxDAdd1)
        Me.GroupBoxTab3.Controls.Add(Me.TextBoxDAddPhone)
        Me.GroupBoxTab3.Controls.Add(Me.Label34)
        Me.GroupBoxTab3.Controls.Add(Me.Label3)
        Me.GroupBoxTab3.Controls.Add(Me.TextBoxDAdd3)
        Me.GroupBoxTab3.Controls.Add(Me.ComboBoxDAddState)
        Me.GroupBoxTab3.Controls.Add(Me.Label32)
        Me.GroupBoxTab3.Controls.Add(Me.Label13)
        Me.GroupBoxTab3.Controls.Add(Me.TextBoxDAddCity)
        Me.GroupBoxTab3.Controls.Add(Me.TextBoxDAddGSTIN)
        Me.GroupBoxTab3.Controls.Add(Me.Label31)
        Me.GroupBoxTab3.Controls.Add(Me.Label29)
        Me.GroupBoxTab3.Controls.Add(Me.TextBoxDAddPIN)
        Me.GroupBoxTab3.Controls.Add(Me.Label30)
        Me.GroupBoxTab3.Location = New System.Drawing.Point(3, -5)
        Me.GroupBoxTab3.Name = "GroupBoxTab3"
        Me.GroupBoxTab3.Size = New System.Drawing.Size(531, 211)
        Me.GroupBoxTab3.TabIndex = 36
        Me.GroupBoxTab3.TabStop = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(28, 29)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(69, 16)
        Me.Label33.TabIndex = 19
        Me.Label33.Text = "Address 1"
        '
        'LinkLabel4
        '
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel4.Location = New System.Drawing.Point(85, 186)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(99, 13)
        Me.LinkLabel4.TabIndex = 35
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = "Check at gst.gov.in"
        '
        'TextBoxDAdd2
        '
        Me.TextBoxDAdd2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxDAdd2.Location = New System.Drawing.Point(186, 54)
        Me.TextBoxDAdd2.MaxLength = 20
        Me.TextBoxDAdd2.Name = "TextBoxDAdd2"
        Me.TextBoxDAdd2.Size = New System.Drawing.Size(332, 22)
        Me.TextBoxDAdd2.TabIndex = 1
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(183, 7)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(162, 16)
        Me.LinkLabel1.TabIndex = 34
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Copy from Billing Address"
        '
        'TextBoxDAdd1
        '
        Me.TextBoxDAdd1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxDAdd1.Location = New System.Drawing.Point(186, 29)
        Me.TextBoxDAdd1.MaxLength = 20
        Me.TextBoxDAdd1.Name = "TextBoxDAdd1"
        Me.TextBoxDAdd1.Size = New System.Drawing.Size(332, 22)
        Me.TextBoxDAdd1.TabIndex = 0
        '
        'TextBoxDAddPhone
        '
        Me.TextBoxDAddPhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxDAddPhone.Location = New System.Drawing.Point(186, 156)
        Me.TextBoxDAddPhone.MaxLength = 20
        Me.TextBoxDAddPhone.Name = "TextBoxDAddPhone"
        Me.TextBoxDAddPhone.Size = New System.Drawing.Size(332, 22)
        Me.TextBoxDAddPhone.TabIndex = 6
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(28, 57)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(69, 16)
        Me.Label34.TabIndex = 20
        Me.Label34.Text = "Address 2"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(28, 159)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 16)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "Phone"
        '
        'TextBoxDAdd3
        '
        Me.TextBoxDAdd3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxDAdd3.Location = New System.Drawing.Point(186, 79)
        Me.TextBoxDAdd3.MaxLength = 20
        Me.TextBoxDAdd3.Name = "TextBoxDAdd3"
        Me.TextBoxDAdd3.Size = New System.Drawing.Size(332, 22)
        Me.TextBoxDAdd3.TabIndex = 2
        '
        'ComboBoxDAddState
        '
        Me.ComboBoxDAddState.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxDAddState.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxDAddState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxDAddState.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxDAddState.FormattingEnabled = True
        Me.ComboBoxDAddState.Items.AddRange(New Object() {"Andaman & Nicobar Islands-35", "Andhra Pradesh-37", "Arunachal Pradesh-12", "Assam-18", "Bihar-10", "Chandigarh-04", "Chhattisgarh-22", "Dadra & Nagar Haveli-26", "Daman & Diu-25", "Delhi-07", "Goa-30", "Gujarat-24", "Haryana-06", "Himachal Pradesh-02", "Jammu & Kashmir-01", "Jharkhand-20", "Karnataka-29", "Kerala-32", "Lakshdweep-31", "Madhya Pradesh-23", "Maharashtra-27", "Manipur-14", "Meghalaya-17", "Mizoram-15", "Nagaland-13", "Odisha-21", "Pondicherry-34", "Punjab-03", "Rajasthan-08", "Sikkim-11", "Tamil Nadu-33", "Telengana-36", "Tripura-16", "Uttar Pradesh-09", "Uttarakhand-05", "West Bengal-19", "Other Territory-98"})
        Me.ComboBoxDAddState.Location = New System.Drawing.Point(186, 129)
        Me.ComboBoxDAddState.MaxLength = 20
        Me.ComboBoxDAddState.Name = "ComboBoxDAddState"
        Me.ComboBoxDAddState.Size = New System.Drawing.Size(332, 24)
        Me.ComboBoxDAddState.TabIndex = 5
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(28, 85)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(69, 16)
        Me.Label32.TabIndex = 22
        Me.Label32.Text = "Address 3"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(30, 184)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(49, 16)
        Me.Label13.TabIndex = 30
        Me.Label13.Text = "GSTIN"
        '
        'TextBoxDAddCity
        '
        Me.TextBoxDAddCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxDAddCity.Location = New System.Drawing.Point(186, 104)
        Me.TextBoxDAddCity.MaxLength = 20
        Me.TextBoxDAddCity.Name = "TextBoxDAddCity"
        Me.TextBoxDAddCity.Size = New System.Drawing.Size(137, 22)
        Me.TextBoxDAddCity.TabIndex = 3
        '
        'TextBoxDAddGSTIN
        '
        Me.TextBoxDAddGSTIN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxDAddGSTIN.Location = New System.Drawing.Point(186, 181)
        Me.TextBoxDAddGSTIN.MaxLength = 20
        Me.TextBoxDAddGSTIN.Name = "TextBoxDAddGSTIN"
        Me.TextBoxDAddGSTIN.Size = New System.Drawing.Size(332, 22)
        Me.TextBoxDAddGSTIN.TabIndex = 7
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(28, 107)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(30, 16)
        Me.Label31.TabIndex = 24
        Me.Label31.Text = "City"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(28, 132)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(39, 16)
        Me.Label29.TabIndex = 28
        Me.Label29.Text = "State"
        '
        'TextBoxDAddPIN
        '
        Me.TextBoxDAddPIN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxDAddPIN.Location = New System.Drawing.Point(381, 104)
        Me.TextBoxDAddPIN.MaxLength = 6
        Me.TextBoxDAddPIN.Name = "TextBoxDAddPIN"
        Me.TextBoxDAddPIN.Size = New System.Drawing.Size(137, 22)
        Me.TextBoxDAddPIN.TabIndex = 4
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(344, 107)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(30, 16)
        Me.Label30.TabIndex = 26
        Me.Label30.Text = "PIN"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBoxTab4P)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(541, 208)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Type of Invoice"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GroupBoxTab4P
        '
        Me.GroupBoxTab4P.Controls.Add(Me.GroupBoxExport)
        Me.GroupBoxTab4P.Controls.Add(Me.Label43)
        Me.GroupBoxTab4P.Controls.Add(Me.ComboBoxInvoiceType)
        Me.GroupBoxTab4P.Location = New System.Drawing.Point(6, 3)
        Me.GroupBoxTab4P.Name = "GroupBoxTab4P"
        Me.GroupBoxTab4P.Size = New System.Drawing.Size(516, 196)
        Me.GroupBoxTab4P.TabIndex = 47
        Me.GroupBoxTab4P.TabStop = False
        '
        'GroupBoxExport
        '
        Me.GroupBoxExport.Controls.Add(Me.DateTimePickerExportDate)
        Me.GroupBoxExport.Controls.Add(Me.TextBoxExportNumber)
        Me.GroupBoxExport.Controls.Add(Me.Label36)
        Me.GroupBoxExport.Controls.Add(Me.TextBoxPortCode)
        Me.GroupBoxExport.Controls.Add(Me.Label35)
        Me.GroupBoxExport.Controls.Add(Me.Label23)
        Me.GroupBoxExport.Location = New System.Drawing.Point(6, 56)
        Me.GroupBoxExport.Name = "GroupBoxExport"
        Me.GroupBoxExport.Size = New System.Drawing.Size(488, 134)
        Me.GroupBoxExport.TabIndex = 43
        Me.GroupBoxExport.TabStop = False
        Me.GroupBoxExport.Visible = False
        '
        'DateTimePickerExportDate
        '
        Me.DateTimePickerExportDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DateTimePickerExportDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerExportDate.Location = New System.Drawing.Point(260, 58)
        Me.DateTimePickerExportDate.Name = "DateTimePickerExportDate"
        Me.DateTimePickerExportDate.Size = New System.Drawing.Size(197, 22)
        Me.DateTimePickerExportDate.TabIndex = 1
        Me.DateTimePickerExportDate.TabStop = False
        '
        'TextBoxExportNumber
        '
        Me.TextBoxExportNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxExportNumber.Location = New System.Drawing.Point(259, 30)
        Me.TextBoxExportNumber.MaxLength = 13
        Me.TextBoxExportNumber.Name = "TextBoxExportNumber"
        Me.TextBoxExportNumber.Size = New System.Drawing.Size(199, 22)
        Me.TextBoxExportNumber.TabIndex = 0
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(22, 58)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(229, 16)
        Me.Label36.TabIndex = 33
        Me.Label36.Text = "Shipping Bill Date / Bill of Export Date"
        '
        'TextBoxPortCode
        '
        Me.TextBoxPortCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxPortCode.Location = New System.Drawing.Point(259, 86)
        Me.TextBoxPortCode.MaxLength = 6
        Me.TextBoxPortCode.Name = "TextBoxPortCode"
        Me.TextBoxPortCode.Size = New System.Drawing.Size(199, 22)
        Me.TextBoxPortCode.TabIndex = 2
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(22, 30)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(216, 16)
        Me.Label35.TabIndex = 32
        Me.Label35.Text = "Shipping Bill No. /  Bill of Export No."
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(22, 89)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(159, 16)
        Me.Label23.TabIndex = 34
        Me.Label23.Text = "Port Code (6 charachters)"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(29, 10)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(162, 16)
        Me.Label43.TabIndex = 46
        Me.Label43.Text = "Select the Type of Invoice"
        '
        'ComboBoxInvoiceType
        '
        Me.ComboBoxInvoiceType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxInvoiceType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxInvoiceType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxInvoiceType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxInvoiceType.FormattingEnabled = True
        Me.ComboBoxInvoiceType.Items.AddRange(New Object() {"REGULAR GST RETURN [01]", "SEZ SUPPLIES WITH PAYMENT [02]", "SEZ SUPPLIES WITHOUT PAYMENT [03]", "DEEMED EXPORT [04]", "EXPORTS WITH PAYMENT OF GST - WPAY [05]", "EXPORTS WITHOUT PAYMENT OF GST - WOPAY [06]"})
        Me.ComboBoxInvoiceType.Location = New System.Drawing.Point(31, 27)
        Me.ComboBoxInvoiceType.MaxLength = 20
        Me.ComboBoxInvoiceType.Name = "ComboBoxInvoiceType"
        Me.ComboBoxInvoiceType.Size = New System.Drawing.Size(433, 24)
        Me.ComboBoxInvoiceType.TabIndex = 45
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.GroupBoxTab5)
        Me.TabPage5.Location = New System.Drawing.Point(4, 25)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(541, 208)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Reverse Charge"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'GroupBoxTab5
        '
        Me.GroupBoxTab5.Controls.Add(Me.Label39)
        Me.GroupBoxTab5.Controls.Add(Me.ComboBoxReverseCharge)
        Me.GroupBoxTab5.Controls.Add(Me.Label38)
        Me.GroupBoxTab5.Controls.Add(Me.TextBoxECOMGSTIN)
        Me.GroupBoxTab5.Location = New System.Drawing.Point(6, 6)
        Me.GroupBoxTab5.Name = "GroupBoxTab5"
        Me.GroupBoxTab5.Size = New System.Drawing.Size(521, 196)
        Me.GroupBoxTab5.TabIndex = 39
        Me.GroupBoxTab5.TabStop = False
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(23, 57)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(188, 16)
        Me.Label39.TabIndex = 38
        Me.Label39.Text = "is Reverse Charge Applicable"
        '
        'ComboBoxReverseCharge
        '
        Me.ComboBoxReverseCharge.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ComboBoxReverseCharge.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxReverseCharge.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxReverseCharge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxReverseCharge.FormattingEnabled = True
        Me.ComboBoxReverseCharge.Items.AddRange(New Object() {"No", "Yes"})
        Me.ComboBoxReverseCharge.Location = New System.Drawing.Point(260, 54)
        Me.ComboBoxReverseCharge.MaxLength = 20
        Me.ComboBoxReverseCharge.Name = "ComboBoxReverseCharge"
        Me.ComboBoxReverseCharge.Size = New System.Drawing.Size(199, 24)
        Me.ComboBoxReverseCharge.TabIndex = 0
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(23, 102)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(130, 32)
        Me.Label38.TabIndex = 37
        Me.Label38.Text = "e-Commerce GSTIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(if applicable)"
        '
        'TextBoxECOMGSTIN
        '
        Me.TextBoxECOMGSTIN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxECOMGSTIN.Location = New System.Drawing.Point(260, 99)
        Me.TextBoxECOMGSTIN.MaxLength = 20
        Me.TextBoxECOMGSTIN.Name = "TextBoxECOMGSTIN"
        Me.TextBoxECOMGSTIN.Size = New System.Drawing.Size(199, 22)
        Me.TextBoxECOMGSTIN.TabIndex = 1
        '
        'DateTimePickerInvoiceDate
        '
        Me.DateTimePickerInvoiceDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DateTimePickerInvoiceDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerInvoiceDate.Location = New System.Drawing.Point(1025, 44)
        Me.DateTimePickerInvoiceDate.Name = "DateTimePickerInvoiceDate"
        Me.DateTimePickerInvoiceDate.Size = New System.Drawing.Size(141, 22)
        Me.DateTimePickerInvoiceDate.TabIndex = 3
        Me.DateTimePickerInvoiceDate.TabStop = False
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(899, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 16)
        Me.Label6.TabIndex = 36
        Me.Label6.Text = "Invoice Number:"
        '
        'TextBoxInvoiceNumber
        '
        Me.TextBoxInvoiceNumber.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxInvoiceNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxInvoiceNumber.Location = New System.Drawing.Point(1025, 18)
        Me.TextBoxInvoiceNumber.MaxLength = 10
        Me.TextBoxInvoiceNumber.Name = "TextBoxInvoiceNumber"
        Me.TextBoxInvoiceNumber.Size = New System.Drawing.Size(141, 22)
        Me.TextBoxInvoiceNumber.TabIndex = 2
        Me.TextBoxInvoiceNumber.TabStop = False
        Me.TextBoxInvoiceNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(582, 29)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(295, 208)
        Me.PictureBox1.TabIndex = 38
        Me.PictureBox1.TabStop = False
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(938, 94)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(81, 16)
        Me.Label14.TabIndex = 39
        Me.Label14.Text = "PO Number:"
        '
        'TextBoxPO
        '
        Me.TextBoxPO.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxPO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxPO.Location = New System.Drawing.Point(1025, 90)
        Me.TextBoxPO.MaxLength = 20
        Me.TextBoxPO.Name = "TextBoxPO"
        Me.TextBoxPO.Size = New System.Drawing.Size(144, 22)
        Me.TextBoxPO.TabIndex = 4
        Me.TextBoxPO.TabStop = False
        Me.TextBoxPO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(933, 49)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(86, 16)
        Me.Label15.TabIndex = 39
        Me.Label15.Text = "Invoice Date:"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(24, 156)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(157, 16)
        Me.Label27.TabIndex = 2
        Me.Label27.Text = "Unit Type (e.g. Numbers)"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(24, 212)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(75, 16)
        Me.Label20.TabIndex = 2
        Me.Label20.Text = "Discount %"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(24, 186)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(56, 16)
        Me.Label18.TabIndex = 2
        Me.Label18.Text = "Quantity"
        '
        'TextBoxDiscount_pc
        '
        Me.TextBoxDiscount_pc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxDiscount_pc.Location = New System.Drawing.Point(185, 213)
        Me.TextBoxDiscount_pc.MaxLength = 10
        Me.TextBoxDiscount_pc.Name = "TextBoxDiscount_pc"
        Me.TextBoxDiscount_pc.Size = New System.Drawing.Size(332, 22)
        Me.TextBoxDiscount_pc.TabIndex = 7
        Me.TextBoxDiscount_pc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ComboBoxUOM
        '
        Me.ComboBoxUOM.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ComboBoxUOM.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxUOM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxUOM.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ComboBoxUOM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxUOM.FormattingEnabled = True
        Me.ComboBoxUOM.Items.AddRange(New Object() {"BAG- [BAG]", "BAGS- [BGS]", "BUCKLES- [BKL]", "BOU- [BOU]", "BOX- [BOX]", "BOTTLES- [BTL]", "BUNCHES- [BUN]", "CUBIC METER- [CBM]", "CUBIC CENTIMETER- [CCM]", "CUBIC INCHES- [CIN]", "CENTIMETER- [CMS]", "CUBIC METERS- [CQM]", "CARTON- [CTN]", "DOZEN- [DOZ]", "DRUM- [DRM]", "FEET- [FTS]", "GREAT GROSS- [GGR]", "GRAMS- [GMS]", "GROSS- [GRS]", "GROSS YARDS- [GYD]", "HANKS- [HKS]", "INCHES- [INC]", "Kilograms- [KGS]", "KILOLITER- [KLR]", "KILOMETERS- [KME]", "POUNDS- [LBS]", "LOTS- [LOT]", "LITERS- [LTR]", "MILLI GRAMS- [MGS]", "METER- [MTR]", "METRIC TON- [MTS]", "Numbers- [NOS]", "ODDS- [ODD]", "PACKS- [PAC]", "Pieces- [PCS]", "PAIRS- [PRS]", "QUINTAL- [QTL]", "ROLLS- [ROL]", "DECAMETER SQUARE- [SDM]", "SETS- [SET]", "SHEETS- [SHT]", "SQUARE FEET- [SQF]", "SQUARE INCHES- [SQI]", "SQUARE METER- [SQM]", "SQUARE YARDS- [SQY]", "TABLETS- [TBS]", "THOUSANDS- [THD]", "TOLA- [TOL]", "GREAT BRITAIN TON- [TON]", "TUBES- [TUB]", "US GALLONS- [UGS]", "UNITS- [UNT]", "Vials- [VLS]", "YARDS- [YDS]"})
        Me.ComboBoxUOM.Location = New System.Drawing.Point(185, 155)
        Me.ComboBoxUOM.Name = "ComboBoxUOM"
        Me.ComboBoxUOM.Size = New System.Drawing.Size(332, 24)
        Me.ComboBoxUOM.TabIndex = 5
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(24, 240)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(98, 16)
        Me.Label21.TabIndex = 2
        Me.Label21.Text = "Discount Value"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(24, 128)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(65, 16)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "Unit Price"
        '
        'TextBoxDiscountValue
        '
        Me.TextBoxDiscountValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxDiscountValue.Location = New System.Drawing.Point(185, 240)
        Me.TextBoxDiscountValue.MaxLength = 10
        Me.TextBoxDiscountValue.Name = "TextBoxDiscountValue"
        Me.TextBoxDiscountValue.Size = New System.Drawing.Size(332, 22)
        Me.TextBoxDiscountValue.TabIndex = 8
        Me.TextBoxDiscountValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxQuantity
        '
        Me.TextBoxQuantity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxQuantity.Location = New System.Drawing.Point(185, 185)
        Me.TextBoxQuantity.MaxLength = 10
        Me.TextBoxQuantity.Name = "TextBoxQuantity"
        Me.TextBoxQuantity.Size = New System.Drawing.Size(332, 22)
        Me.TextBoxQuantity.TabIndex = 6
        Me.TextBoxQuantity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxUnitPrice
        '
        Me.TextBoxUnitPrice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxUnitPrice.Location = New System.Drawing.Point(185, 127)
        Me.TextBoxUnitPrice.MaxLength = 10
        Me.TextBoxUnitPrice.Name = "TextBoxUnitPrice"
        Me.TextBoxUnitPrice.Size = New System.Drawing.Size(332, 22)
        Me.TextBoxUnitPrice.TabIndex = 4
        Me.TextBoxUnitPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(24, 21)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(129, 16)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "Item / Service Name"
        '
        'ComboBoxItems
        '
        Me.ComboBoxItems.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ComboBoxItems.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxItems.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxItems.FormattingEnabled = True
        Me.ComboBoxItems.Location = New System.Drawing.Point(185, 18)
        Me.ComboBoxItems.Name = "ComboBoxItems"
        Me.ComboBoxItems.Size = New System.Drawing.Size(332, 24)
        Me.ComboBoxItems.TabIndex = 0
        '
        'TextBoxHSN
        '
        Me.TextBoxHSN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxHSN.Location = New System.Drawing.Point(185, 100)
        Me.TextBoxHSN.MaxLength = 10
        Me.TextBoxHSN.Name = "TextBoxHSN"
        Me.TextBoxHSN.Size = New System.Drawing.Size(332, 22)
        Me.TextBoxHSN.TabIndex = 3
        Me.TextBoxHSN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(24, 103)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(74, 16)
        Me.Label28.TabIndex = 2
        Me.Label28.Text = "HSN / SAC"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(24, 299)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(83, 16)
        Me.Label24.TabIndex = 2
        Me.Label24.Text = "GST Rate %"
        '
        'ButtonAdd
        '
        Me.ButtonAdd.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAdd.ForeColor = System.Drawing.Color.White
        Me.ButtonAdd.Location = New System.Drawing.Point(340, 378)
        Me.ButtonAdd.Name = "ButtonAdd"
        Me.ButtonAdd.Size = New System.Drawing.Size(177, 36)
        Me.ButtonAdd.TabIndex = 13
        Me.ButtonAdd.Text = "&Add this Item to Bill >"
        Me.ButtonAdd.UseVisualStyleBackColor = False
        '
        'TextBoxTotalItemValue
        '
        Me.TextBoxTotalItemValue.Enabled = False
        Me.TextBoxTotalItemValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxTotalItemValue.Location = New System.Drawing.Point(185, 350)
        Me.TextBoxTotalItemValue.MaxLength = 10
        Me.TextBoxTotalItemValue.Name = "TextBoxTotalItemValue"
        Me.TextBoxTotalItemValue.ReadOnly = True
        Me.TextBoxTotalItemValue.Size = New System.Drawing.Size(332, 22)
        Me.TextBoxTotalItemValue.TabIndex = 12
        Me.TextBoxTotalItemValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(24, 326)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(86, 16)
        Me.Label25.TabIndex = 2
        Me.Label25.Text = "Cess Rate %"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(24, 353)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(161, 16)
        Me.Label26.TabIndex = 2
        Me.Label26.Text = "Total Item / Service Value"
        '
        'TextBoxCessRate
        '
        Me.TextBoxCessRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCessRate.Location = New System.Drawing.Point(185, 323)
        Me.TextBoxCessRate.MaxLength = 10
        Me.TextBoxCessRate.Name = "TextBoxCessRate"
        Me.TextBoxCessRate.Size = New System.Drawing.Size(332, 22)
        Me.TextBoxCessRate.TabIndex = 11
        Me.TextBoxCessRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxTotalTaxableValue
        '
        Me.TextBoxTotalTaxableValue.Enabled = False
        Me.TextBoxTotalTaxableValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxTotalTaxableValue.Location = New System.Drawing.Point(185, 268)
        Me.TextBoxTotalTaxableValue.MaxLength = 10
        Me.TextBoxTotalTaxableValue.Name = "TextBoxTotalTaxableValue"
        Me.TextBoxTotalTaxableValue.ReadOnly = True
        Me.TextBoxTotalTaxableValue.Size = New System.Drawing.Size(332, 22)
        Me.TextBoxTotalTaxableValue.TabIndex = 9
        Me.TextBoxTotalTaxableValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(24, 274)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(130, 16)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Total Taxable Value"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TextBoxItemCode)
        Me.GroupBox2.Controls.Add(Me.Label45)
        Me.GroupBox2.Controls.Add(Me.Label44)
        Me.GroupBox2.Controls.Add(Me.ComboBoxGS)
        Me.GroupBox2.Controls.Add(Me.ComboBoxGSTRate)
        Me.GroupBox2.Controls.Add(Me.LinkLabel5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.TextBoxTotalTaxableValue)
        Me.GroupBox2.Controls.Add(Me.TextBoxCessRate)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.TextBoxTotalItemValue)
        Me.GroupBox2.Controls.Add(Me.ButtonAdd)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.Label28)
        Me.GroupBox2.Controls.Add(Me.TextBoxHSN)
        Me.GroupBox2.Controls.Add(Me.ComboBoxItems)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.TextBoxUnitPrice)
        Me.GroupBox2.Controls.Add(Me.TextBoxQuantity)
        Me.GroupBox2.Controls.Add(Me.TextBoxDiscountValue)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.ComboBoxUOM)
        Me.GroupBox2.Controls.Add(Me.TextBoxDiscount_pc)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Location = New System.Drawing.Point(21, 249)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(549, 419)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Add item in Bill"
        '
        'TextBoxItemCode
        '
        Me.TextBoxItemCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxItemCode.Location = New System.Drawing.Point(185, 74)
        Me.TextBoxItemCode.MaxLength = 15
        Me.TextBoxItemCode.Name = "TextBoxItemCode"
        Me.TextBoxItemCode.Size = New System.Drawing.Size(332, 22)
        Me.TextBoxItemCode.TabIndex = 2
        Me.TextBoxItemCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(24, 74)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(128, 16)
        Me.Label45.TabIndex = 21
        Me.Label45.Text = "Item Code (optional)"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(24, 49)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(113, 16)
        Me.Label44.TabIndex = 18
        Me.Label44.Text = "Goods or Service"
        '
        'ComboBoxGS
        '
        Me.ComboBoxGS.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ComboBoxGS.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxGS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxGS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxGS.FormattingEnabled = True
        Me.ComboBoxGS.Items.AddRange(New Object() {"Goods", "Service"})
        Me.ComboBoxGS.Location = New System.Drawing.Point(185, 46)
        Me.ComboBoxGS.Name = "ComboBoxGS"
        Me.ComboBoxGS.Size = New System.Drawing.Size(332, 24)
        Me.ComboBoxGS.TabIndex = 1
        '
        'ComboBoxGSTRate
        '
        Me.ComboBoxGSTRate.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ComboBoxGSTRate.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxGSTRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxGSTRate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ComboBoxGSTRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxGSTRate.FormattingEnabled = True
        Me.ComboBoxGSTRate.Items.AddRange(New Object() {"0.00", "0.25", "3.00", "5.00", "12.00", "18.00", "28.00"})
        Me.ComboBoxGSTRate.Location = New System.Drawing.Point(185, 293)
        Me.ComboBoxGSTRate.Name = "ComboBoxGSTRate"
        Me.ComboBoxGSTRate.Size = New System.Drawing.Size(332, 24)
        Me.ComboBoxGSTRate.TabIndex = 10
        '
        'LinkLabel5
        '
        Me.LinkLabel5.AutoSize = True
        Me.LinkLabel5.Location = New System.Drawing.Point(104, 105)
        Me.LinkLabel5.Name = "LinkLabel5"
        Me.LinkLabel5.Size = New System.Drawing.Size(71, 13)
        Me.LinkLabel5.TabIndex = 15
        Me.LinkLabel5.TabStop = True
        Me.LinkLabel5.Text = "Check Online"
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(957, 121)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(62, 16)
        Me.Label16.TabIndex = 42
        Me.Label16.Text = "PO Date:"
        '
        'DateTimePickerPODate
        '
        Me.DateTimePickerPODate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DateTimePickerPODate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerPODate.Location = New System.Drawing.Point(1025, 116)
        Me.DateTimePickerPODate.Name = "DateTimePickerPODate"
        Me.DateTimePickerPODate.Size = New System.Drawing.Size(141, 22)
        Me.DateTimePickerPODate.TabIndex = 5
        Me.DateTimePickerPODate.TabStop = False
        '
        'TextBoxNarration
        '
        Me.TextBoxNarration.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxNarration.Location = New System.Drawing.Point(582, 553)
        Me.TextBoxNarration.MaxLength = 500
        Me.TextBoxNarration.MinimumSize = New System.Drawing.Size(200, 4)
        Me.TextBoxNarration.Multiline = True
        Me.TextBoxNarration.Name = "TextBoxNarration"
        Me.TextBoxNarration.Size = New System.Drawing.Size(274, 110)
        Me.TextBoxNarration.TabIndex = 9
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(579, 538)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(53, 13)
        Me.Label22.TabIndex = 45
        Me.Label22.Text = "Narration:"
        '
        'Label40
        '
        Me.Label40.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(883, 189)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(136, 16)
        Me.Label40.TabIndex = 39
        Me.Label40.Text = "Transportation Mode:"
        '
        'TextBoxTransportMode
        '
        Me.TextBoxTransportMode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxTransportMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxTransportMode.Location = New System.Drawing.Point(1025, 186)
        Me.TextBoxTransportMode.MaxLength = 20
        Me.TextBoxTransportMode.Name = "TextBoxTransportMode"
        Me.TextBoxTransportMode.Size = New System.Drawing.Size(144, 22)
        Me.TextBoxTransportMode.TabIndex = 7
        Me.TextBoxTransportMode.TabStop = False
        Me.TextBoxTransportMode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label41
        '
        Me.Label41.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(912, 215)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(107, 16)
        Me.Label41.TabIndex = 39
        Me.Label41.Text = "Vehicle Number:"
        '
        'TextBoxVehicleNumber
        '
        Me.TextBoxVehicleNumber.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxVehicleNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxVehicleNumber.Location = New System.Drawing.Point(1025, 212)
        Me.TextBoxVehicleNumber.MaxLength = 20
        Me.TextBoxVehicleNumber.Name = "TextBoxVehicleNumber"
        Me.TextBoxVehicleNumber.Size = New System.Drawing.Size(144, 22)
        Me.TextBoxVehicleNumber.TabIndex = 8
        Me.TextBoxVehicleNumber.TabStop = False
        Me.TextBoxVehicleNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label42
        '
        Me.Label42.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(893, 163)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(121, 16)
        Me.Label42.TabIndex = 39
        Me.Label42.Text = "Transporter Name:"
        '
        'TextBoxTransporterName
        '
        Me.TextBoxTransporterName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxTransporterName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxTransporterName.Location = New System.Drawing.Point(1025, 160)
        Me.TextBoxTransporterName.MaxLength = 50
        Me.TextBoxTransporterName.Name = "TextBoxTransporterName"
        Me.TextBoxTransporterName.Size = New System.Drawing.Size(144, 22)
        Me.TextBoxTransporterName.TabIndex = 6
        Me.TextBoxTransporterName.TabStop = False
        Me.TextBoxTransporterName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FormNewInvoice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1181, 708)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.TextBoxNarration)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.DateTimePickerPODate)
        Me.Controls.Add(Me.TextBoxTransporterName)
        Me.Controls.Add(Me.TextBoxTransportMode)
        Me.Controls.Add(Me.TextBoxVehicleNumber)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.TextBoxPO)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.TextBoxInvoiceNumber)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ButtonSave)
        Me.Controls.Add(Me.LabelTotal)
        Me.Controls.Add(Me.DateTimePickerInvoiceDate)
        Me.Controls.Add(Me.LabelinWords)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormNewInvoice"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "New Invoice"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBoxTab1.ResumeLayout(False)
        Me.GroupBoxTab1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBoxTab2.ResumeLayout(False)
        Me.GroupBoxTab2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBoxTab3.ResumeLayout(False)
        Me.GroupBoxTab3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBoxTab4P.ResumeLayout(False)
        Me.GroupBoxTab4P.PerformLayout()
        Me.GroupBoxExport.ResumeLayout(False)
        Me.GroupBoxExport.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBoxTab5.ResumeLayout(False)
        Me.GroupBoxTab5.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormOrganisation
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TextBoxNameOrg = New System.Windows.Forms.TextBox()
        Me.TextBoxGSTIN = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ComboFY = New System.Windows.Forms.ComboBox()
        Me.LabelYear = New System.Windows.Forms.Label()
        Me.TextBoxPAN = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBoxCIN = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ComboBoxState = New System.Windows.Forms.ComboBox()
        Me.TextBoxPIN = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBoxCity = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBoxAdd1 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBoxAdd2 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TextBoxeMail = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBoxLandline = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBoxMobile = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBoxName = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBoxDesignation = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.ComboBoxODTMarkings = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.ComboBoxRoundOff = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBoxDeclaration = New System.Windows.Forms.TextBox()
        Me.TextBoxPunchLine = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextBoxSuffix = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBoxPrefix = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.TextBoxIFSC = New System.Windows.Forms.TextBox()
        Me.TextBoxBankName = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TextBoxAccountName = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TextBoxAccountNumber = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ButtonSave = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.LinkLabelRemoveLogo = New System.Windows.Forms.LinkLabel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TextBoxNameOrg
        '
        Me.TextBoxNameOrg.Location = New System.Drawing.Point(198, 27)
        Me.TextBoxNameOrg.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxNameOrg.MaxLength = 200
        Me.TextBoxNameOrg.Name = "TextBoxNameOrg"
        Me.TextBoxNameOrg.Size = New System.Drawing.Size(234, 22)
        Me.TextBoxNameOrg.TabIndex = 0
        '
        'TextBoxGSTIN
        '
        Me.TextBoxGSTIN.Location = New System.Drawing.Point(198, 57)
        Me.TextBoxGSTIN.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxGSTIN.MaxLength = 15
        Me.TextBoxGSTIN.Name = "TextBoxGSTIN"
        Me.TextBoxGSTIN.Size = New System.Drawing.Size(234, 22)
        Me.TextBoxGSTIN.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(21, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(138, 16)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Name of Organisation"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(21, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 16)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "GSTIN"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ComboFY)
        Me.GroupBox1.Controls.Add(Me.LabelYear)
        Me.GroupBox1.Controls.Add(Me.TextBoxPAN)
        Me.GroupBox1.Controls.Add(Me.TextBoxGSTIN)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.TextBoxCIN)
        Me.GroupBox1.Controls.Add(Me.TextBoxNameOrg)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(17, 17)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(469, 242)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'ComboFY
        '
        Me.ComboFY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboFY.FormattingEnabled = True
        Me.ComboFY.Items.AddRange(New Object() {"2017-18"})
        Me.ComboFY.Location = New System.Drawing.Point(198, 177)
        Me.ComboFY.Name = "ComboFY"
        Me.ComboFY.Size = New System.Drawing.Size(121, 24)
        Me.ComboFY.TabIndex = 4
        '
        'LabelYear
        '
        Me.LabelYear.AutoSize = True
        Me.LabelYear.Location = New System.Drawing.Point(21, 180)
        Me.LabelYear.Name = "LabelYear"
        Me.LabelYear.Size = New System.Drawing.Size(94, 16)
        Me.LabelYear.TabIndex = 18
        Me.LabelYear.Text = "Financial Year"
        '
        'TextBoxPAN
        '
        Me.TextBoxPAN.Location = New System.Drawing.Point(198, 88)
        Me.TextBoxPAN.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxPAN.MaxLength = 10
        Me.TextBoxPAN.Name = "TextBoxPAN"
        Me.TextBoxPAN.Size = New System.Drawing.Size(234, 22)
        Me.TextBoxPAN.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(21, 121)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(115, 16)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "CIN (if Applicable)"
        '
        'TextBoxCIN
        '
        Me.TextBoxCIN.Location = New System.Drawing.Point(198, 118)
        Me.TextBoxCIN.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxCIN.Name = "TextBoxCIN"
        Me.TextBoxCIN.Size = New System.Drawing.Size(234, 22)
        Me.TextBoxCIN.TabIndex = 3
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(21, 91)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(36, 16)
        Me.Label19.TabIndex = 16
        Me.Label19.Text = "PAN"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ComboBoxState)
        Me.GroupBox2.Controls.Add(Me.TextBoxPIN)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.TextBoxCity)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.TextBoxAdd1)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.TextBoxAdd2)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Location = New System.Drawing.Point(20, 19)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(447, 182)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Address"
        '
        'ComboBoxState
        '
        Me.ComboBoxState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxState.FormattingEnabled = True
        Me.ComboBoxState.Items.AddRange(New Object() {"Andaman & Nicobar Islands-35", "Andhra Pradesh-37", "Arunachal Pradesh-12", "Assam-18", "Bihar-10", "Chandigarh-04", "Chhattisgarh-22", "Dadra & Nagar Haveli-26", "Daman & Diu-25", "Delhi-07", "Goa-30", "Gujarat-24", "Haryana-06", "Himachal Pradesh-02", "Jammu & Kashmir-01", "Jharkhand-20", "Karnataka-29", "Kerala-32", "Lakshdweep-31", "Madhya Pradesh-23", "Maharashtra-27", "Manipur-14", "Meghalaya-17", "Mizoram-15", "Nagaland-13", "Odisha-21", "Pondicherry-34", "Punjab-03", "Rajasthan-08", "Sikkim-11", "Tamil Nadu-33", "Telengana-36", "Tripura-16", "Uttar Pradesh-09", "Uttarakhand-05", "West Bengal-19", "Other Territory-98"})
        Me.ComboBoxState.Location = New System.Drawing.Point(198, 117)
        Me.ComboBoxState.Name = "ComboBoxState"
        Me.ComboBoxState.Size = New System.Drawing.Size(234, 24)
        Me.ComboBoxState.TabIndex = 3
        '
        'TextBoxPIN
        '
        Me.TextBoxPIN.Location = New System.Drawing.Point(198, 147)
        Me.TextBoxPIN.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxPIN.Name = "TextBoxPIN"
        Me.TextBoxPIN.Size = New System.Drawing.Size(234, 22)
        Me.TextBoxPIN.TabIndex = 4
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(21, 150)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(30, 16)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "PIN"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(21, 120)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(39, 16)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "State"
        '
        'TextBoxCity
        '
        Me.TextBoxCity.Location = New System.Drawing.Point(198, 87)
        Me.TextBoxCity.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxCity.Name = "TextBoxCity"
        Me.TextBoxCity.Size = New System.Drawing.Size(234, 22)
        Me.TextBoxCity.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(21, 90)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 16)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "City"
        '
        'TextBoxAdd1
        '
        Me.TextBoxAdd1.Location = New System.Drawing.Point(198, 27)
        Me.TextBoxAdd1.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxAdd1.Name = "TextBoxAdd1"
        Me.TextBoxAdd1.Size = New System.Drawing.Size(234, 22)
        Me.TextBoxAdd1.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(21, 60)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 16)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Address 2"
        '
        'TextBoxAdd2
        '
        Me.TextBoxAdd2.Location = New System.Drawing.Point(198, 57)
        Me.TextBoxAdd2.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxAdd2.Name = "TextBoxAdd2"
        Me.TextBoxAdd2.Size = New System.Drawing.Size(234, 22)
        Me.TextBoxAdd2.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(21, 30)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(69, 16)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Address 1"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TextBoxeMail)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.TextBoxLandline)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.TextBoxMobile)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.TextBoxName)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.TextBoxDesignation)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Location = New System.Drawing.Point(20, 207)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(447, 183)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Contact Person"
        '
        'TextBoxeMail
        '
        Me.TextBoxeMail.Location = New System.Drawing.Point(198, 145)
        Me.TextBoxeMail.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxeMail.Name = "TextBoxeMail"
        Me.TextBoxeMail.Size = New System.Drawing.Size(234, 22)
        Me.TextBoxeMail.TabIndex = 4
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(21, 148)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(41, 16)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "eMail"
        '
        'TextBoxLandline
        '
        Me.TextBoxLandline.Location = New System.Drawing.Point(198, 117)
        Me.TextBoxLandline.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxLandline.Name = "TextBoxLandline"
        Me.TextBoxLandline.Size = New System.Drawing.Size(234, 22)
        Me.TextBoxLandline.TabIndex = 3
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(21, 120)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(110, 16)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "Landline Number"
        '
        'TextBoxMobile
        '
        Me.TextBoxMobile.Location = New System.Drawing.Point(198, 87)
        Me.TextBoxMobile.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxMobile.Name = "TextBoxMobile"
        Me.TextBoxMobile.Size = New System.Drawing.Size(234, 22)
        Me.TextBoxMobile.TabIndex = 2
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(21, 90)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 16)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Mobile Number"
        '
        'TextBoxName
        '
        Me.TextBoxName.Location = New System.Drawing.Point(198, 27)
        Me.TextBoxName.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxName.Name = "TextBoxName"
        Me.TextBoxName.Size = New System.Drawing.Size(234, 22)
        Me.TextBoxName.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(21, 60)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(140, 16)
        Me.Label10.TabIndex = 7
        Me.Label10.Text = "Designation of Person"
        '
        'TextBoxDesignation
        '
        Me.TextBoxDesignation.Location = New System.Drawing.Point(198, 57)
        Me.TextBoxDesignation.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxDesignation.Name = "TextBoxDesignation"
        Me.TextBoxDesignation.Size = New System.Drawing.Size(234, 22)
        Me.TextBoxDesignation.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(21, 30)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(105, 16)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Name of Person"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.ComboBoxODTMarkings)
        Me.GroupBox4.Controls.Add(Me.Label25)
        Me.GroupBox4.Controls.Add(Me.ComboBoxRoundOff)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.TextBoxDeclaration)
        Me.GroupBox4.Controls.Add(Me.TextBoxPunchLine)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.TextBoxSuffix)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.TextBoxPrefix)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Location = New System.Drawing.Point(17, 17)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(447, 395)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Invoice Print Settings"
        '
        'ComboBoxODTMarkings
        '
        Me.ComboBoxODTMarkings.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxODTMarkings.FormattingEnabled = True
        Me.ComboBoxODTMarkings.Items.AddRange(New Object() {"No", "Yes"})
        Me.ComboBoxODTMarkings.Location = New System.Drawing.Point(198, 149)
        Me.ComboBoxODTMarkings.Name = "ComboBoxODTMarkings"
        Me.ComboBoxODTMarkings.Size = New System.Drawing.Size(121, 24)
        Me.ComboBoxODTMarkings.TabIndex = 13
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(21, 149)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(147, 55)
        Me.Label25.TabIndex = 14
        Me.Label25.Text = "Show Original / Duplicate / Triplicate markings on Invoice:"
        '
        'ComboBoxRoundOff
        '
        Me.ComboBoxRoundOff.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxRoundOff.FormattingEnabled = True
        Me.ComboBoxRoundOff.Items.AddRange(New Object() {"Yes", "No"})
        Me.ComboBoxRoundOff.Location = New System.Drawing.Point(198, 27)
        Me.ComboBoxRoundOff.Name = "ComboBoxRoundOff"
        Me.ComboBoxRoundOff.Size = New System.Drawing.Size(121, 24)
        Me.ComboBoxRoundOff.TabIndex = 0
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(21, 249)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(77, 16)
        Me.Label14.TabIndex = 12
        Me.Label14.Text = "Declaration"
        '
        'TextBoxDeclaration
        '
        Me.TextBoxDeclaration.Location = New System.Drawing.Point(24, 269)
        Me.TextBoxDeclaration.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxDeclaration.MaxLength = 1000
        Me.TextBoxDeclaration.Multiline = True
        Me.TextBoxDeclaration.Name = "TextBoxDeclaration"
        Me.TextBoxDeclaration.Size = New System.Drawing.Size(408, 107)
        Me.TextBoxDeclaration.TabIndex = 5
        '
        'TextBoxPunchLine
        '
        Me.TextBoxPunchLine.Location = New System.Drawing.Point(198, 117)
        Me.TextBoxPunchLine.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxPunchLine.MaxLength = 200
        Me.TextBoxPunchLine.Name = "TextBoxPunchLine"
        Me.TextBoxPunchLine.Size = New System.Drawing.Size(234, 22)
        Me.TextBoxPunchLine.TabIndex = 3
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(21, 120)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(78, 16)
        Me.Label15.TabIndex = 8
        Me.Label15.Text = "Jurisdiction:"
        '
        'TextBoxSuffix
        '
        Me.TextBoxSuffix.Location = New System.Drawing.Point(198, 87)
        Me.TextBoxSuffix.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxSuffix.MaxLength = 15
        Me.TextBoxSuffix.Name = "TextBoxSuffix"
        Me.TextBoxSuffix.Size = New System.Drawing.Size(234, 22)
        Me.TextBoxSuffix.TabIndex = 2
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(21, 90)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(136, 16)
        Me.Label16.TabIndex = 8
        Me.Label16.Text = "Invoice Number Suffix"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(21, 60)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(138, 16)
        Me.Label17.TabIndex = 7
        Me.Label17.Text = "Invoice Number Prefix"
        '
        'TextBoxPrefix
        '
        Me.TextBoxPrefix.Location = New System.Drawing.Point(198, 57)
        Me.TextBoxPrefix.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxPrefix.MaxLength = 15
        Me.TextBoxPrefix.Name = "TextBoxPrefix"
        Me.TextBoxPrefix.Size = New System.Drawing.Size(234, 22)
        Me.TextBoxPrefix.TabIndex = 1
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(21, 30)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(93, 16)
        Me.Label18.TabIndex = 6
        Me.Label18.Text = "Round off total"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.TextBoxIFSC)
        Me.GroupBox5.Controls.Add(Me.TextBoxBankName)
        Me.GroupBox5.Controls.Add(Me.Label22)
        Me.GroupBox5.Controls.Add(Me.Label24)
        Me.GroupBox5.Controls.Add(Me.TextBoxAccountName)
        Me.GroupBox5.Controls.Add(Me.Label23)
        Me.GroupBox5.Controls.Add(Me.TextBoxAccountNumber)
        Me.GroupBox5.Controls.Add(Me.Label21)
        Me.GroupBox5.Location = New System.Drawing.Point(17, 17)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(447, 150)
        Me.GroupBox5.TabIndex = 5
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Bank Details"
        '
        'TextBoxIFSC
        '
        Me.TextBoxIFSC.Location = New System.Drawing.Point(206, 113)
        Me.TextBoxIFSC.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxIFSC.Name = "TextBoxIFSC"
        Me.TextBoxIFSC.Size = New System.Drawing.Size(234, 22)
        Me.TextBoxIFSC.TabIndex = 3
        '
        'TextBoxBankName
        '
        Me.TextBoxBankName.Location = New System.Drawing.Point(206, 83)
        Me.TextBoxBankName.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxBankName.Name = "TextBoxBankName"
        Me.TextBoxBankName.Size = New System.Drawing.Size(234, 22)
        Me.TextBoxBankName.TabIndex = 2
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(29, 116)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(73, 16)
        Me.Label22.TabIndex = 8
        Me.Label22.Text = "IFSC Code"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(29, 86)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(79, 16)
        Me.Label24.TabIndex = 6
        Me.Label24.Text = "Bank Name"
        '
        'TextBoxAccountName
        '
        Me.TextBoxAccountName.Location = New System.Drawing.Point(206, 23)
        Me.TextBoxAccountName.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxAccountName.Name = "TextBoxAccountName"
        Me.TextBoxAccountName.Size = New System.Drawing.Size(234, 22)
        Me.TextBoxAccountName.TabIndex = 0
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(29, 58)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(107, 16)
        Me.Label23.TabIndex = 7
        Me.Label23.Text = "Account Number"
        '
        'TextBoxAccountNumber
        '
        Me.TextBoxAccountNumber.Location = New System.Drawing.Point(206, 55)
        Me.TextBoxAccountNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxAccountNumber.Name = "TextBoxAccountNumber"
        Me.TextBoxAccountNumber.Size = New System.Drawing.Size(234, 22)
        Me.TextBoxAccountNumber.TabIndex = 1
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(29, 26)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(96, 16)
        Me.Label21.TabIndex = 6
        Me.Label21.Text = "Account Name"
        '
        'ButtonSave
        '
        Me.ButtonSave.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSave.ForeColor = System.Drawing.Color.White
        Me.ButtonSave.Location = New System.Drawing.Point(372, 505)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(154, 30)
        Me.ButtonSave.TabIndex = 100
        Me.ButtonSave.Text = "&Save and Close"
        Me.ButtonSave.UseVisualStyleBackColor = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Location = New System.Drawing.Point(15, 21)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(515, 468)
        Me.TabControl1.TabIndex = 102
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.PictureBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(507, 439)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Basic Details"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImage = My.Resources.Resources.manage_org
        Me.PictureBox2.Location = New System.Drawing.Point(17, 277)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(469, 147)
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(507, 439)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Address Details"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox5)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(507, 439)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Bank Details"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox4)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(507, 439)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Invoice Settings"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Label26)
        Me.TabPage5.Controls.Add(Me.LinkLabelRemoveLogo)
        Me.TabPage5.Controls.Add(Me.Button1)
        Me.TabPage5.Controls.Add(Me.PictureBox1)
        Me.TabPage5.Controls.Add(Me.Label20)
        Me.TabPage5.Location = New System.Drawing.Point(4, 25)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(507, 439)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Logo"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(68, 227)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(390, 92)
        Me.Label26.TabIndex = 13
        Me.Label26.Text = "Ensure that your logo looks good here. The image in the Invoice will look similar" &
    " to what your logo looks here."
        '
        'LinkLabelRemoveLogo
        '
        Me.LinkLabelRemoveLogo.AutoSize = True
        Me.LinkLabelRemoveLogo.Location = New System.Drawing.Point(350, 179)
        Me.LinkLabelRemoveLogo.Name = "LinkLabelRemoveLogo"
        Me.LinkLabelRemoveLogo.Size = New System.Drawing.Size(94, 16)
        Me.LinkLabelRemoveLogo.TabIndex = 12
        Me.LinkLabelRemoveLogo.TabStop = True
        Me.LinkLabelRemoveLogo.Text = "Remove Logo"
        Me.LinkLabelRemoveLogo.Visible = False
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(71, 75)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(137, 30)
        Me.Button1.TabIndex = 9
        Me.Button1.Text = "Select Image..."
        Me.Button1.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(71, 122)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(258, 73)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 10
        Me.PictureBox1.TabStop = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(68, 46)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(280, 16)
        Me.Label20.TabIndex = 11
        Me.Label20.Text = "Select Logo which you wish to use on Invoices"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'FormOrganisation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(538, 560)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ButtonSave)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormOrganisation"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add Organisation"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TextBoxNameOrg As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxGSTIN As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxPIN As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCity As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBoxAdd1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBoxAdd2 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxeMail As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextBoxLandline As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBoxMobile As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBoxName As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBoxDesignation As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextBoxPAN As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCIN As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxSuffix As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TextBoxPrefix As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxIFSC As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TextBoxBankName As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TextBoxAccountNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextBoxDeclaration As System.Windows.Forms.TextBox
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TextBoxPunchLine As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxState As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxRoundOff As System.Windows.Forms.ComboBox
    Friend WithEvents ComboFY As System.Windows.Forms.ComboBox
    Friend WithEvents LabelYear As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBoxAccountName As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxODTMarkings As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents LinkLabelRemoveLogo As System.Windows.Forms.LinkLabel
    Friend WithEvents Label26 As System.Windows.Forms.Label
End Class

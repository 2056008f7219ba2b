''' <summary>
''' Edits the single organisation record held in row 0 of DataTable_Organisation, either loading an
''' existing record into the form or preparing defaults when isNewOrg is set. On save, ValidateOrg
''' must pass first. For a new organisation, a database file is copied from gFormatDatabaseFile and
''' connected before the row is written. The form copies every field back into row 0, pushes it
''' through DataAdapter_Organisation, refreshes the global name and state shown in MDIParent1's
''' status bar, and calls LoadOrg. The logo travels as Base64 text in ImageString between the
''' picker, the record and the remove link.
''' </summary>
Public Class FormOrganisation
   
    Dim ActiveDataSourceForNameState As New BindingSource
    ''' <summary>
    ''' Base64 text of the chosen logo's bytes, written to the LogoImage column on save; an empty
    ''' string means no logo.
    ''' </summary>
    Dim ImageString As String = ""

    Private Sub FormOrganisation_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        ' Runs on every activation, not just the first, so returning to the form puts the cursor
        ' back in the name box.
        TextBoxNameOrg.Focus()
    End Sub

    Private Sub FormOrganisation_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Hidden by default; LoadValues and the image picker show it only when a logo is present.
        LinkLabelRemoveLogo.Visible = False
        LoadValues()
    End Sub
    Sub LoadValues()

        ' Every read goes to row 0, so an existing organisation must already have at least one row
        ' loaded.
        If Not (isNewOrg) Then
            TextBoxNameOrg.Text = DataTable_Organisation.Rows(0).Item("Org_Name").ToString
            ComboFY.Text = DataTable_Organisation.Rows(0).Item("FY").ToString
            TextBoxGSTIN.Text = DataTable_Organisation.Rows(0).Item("GSTIN").ToString
            TextBoxPAN.Text = DataTable_Organisation.Rows(0).Item("PAN").ToString
            TextBoxCIN.Text = DataTable_Organisation.Rows(0).Item("CIN").ToString
            TextBoxAdd1.Text = DataTable_Organisation.Rows(0).Item("Add1").ToString
            TextBoxAdd2.Text = DataTable_Organisation.Rows(0).Item("Add2").ToString
            TextBoxCity.Text = DataTable_Organisation.Rows(0).Item("City").ToString
            ' Setting Text on a ComboBox selects the matching list entry; if the stored state
            ' matches none, SelectedIndex stays -1 and ValidateOrg will reject the save until a
            ' state is picked.
            ComboBoxState.Text = DataTable_Organisation.Rows(0).Item("State").ToString
            TextBoxPIN.Text = DataTable_Organisation.Rows(0).Item("PIN").ToString

            TextBoxName.Text = DataTable_Organisation.Rows(0).Item("ContactPerson").ToString
            TextBoxDesignation.Text = DataTable_Organisation.Rows(0).Item("Designation").ToString
            TextBoxMobile.Text = DataTable_Organisation.Rows(0).Item("Mobile").ToString
            TextBoxLandline.Text = DataTable_Organisation.Rows(0).Item("LandLine").ToString
            TextBoxeMail.Text = DataTable_Organisation.Rows(0).Item("eMail").ToString
            TextBoxBankName.Text = DataTable_Organisation.Rows(0).Item("BankName").ToString
            TextBoxAccountNumber.Text = DataTable_Organisation.Rows(0).Item("AccountNumber").ToString
            ComboBoxRoundOff.Text = DataTable_Organisation.Rows(0).Item("RoundOff").ToString
            TextBoxPrefix.Text = DataTable_Organisation.Rows(0).Item("Prefix").ToString
            TextBoxSuffix.Text = DataTable_Organisation.Rows(0).Item("Suffix").ToString
            TextBoxPunchLine.Text = DataTable_Organisation.Rows(0).Item("Jurisdiction").ToString
            ' A blank stored value is shown as "No", so older records without this column filled
            ' still display a valid choice.
            ComboBoxODTMarkings.Text = IIf(DataTable_Organisation.Rows(0).Item("Show_ODT_Markings").ToString = "", "No", DataTable_Organisation.Rows(0).Item("Show_ODT_Markings").ToString)

            TextBoxIFSC.Text = DataTable_Organisation.Rows(0).Item("IFSC").ToString
            TextBoxAccountName.Text = DataTable_Organisation.Rows(0).Item("AccountName").ToString

            ImageString = DataTable_Organisation.Rows(0).Item("LogoImage").ToString
            Dim mImageString As String = ModuleMain.ReadImage()
            If Not (mImageString = "") Then
                PictureBox1.ImageLocation = mImageString
                LinkLabelRemoveLogo.Visible = True

            End If


            TextBoxDeclaration.Text = DataTable_Organisation.Rows(0).Item("Declaration").ToString

        Else
            ' No state is preselected, which forces the user to choose one because ValidateOrg
            ' rejects a SelectedIndex below 0.
            ComboBoxState.SelectedIndex = -1
            ComboFY.SelectedIndex = 0
            ComboBoxRoundOff.SelectedIndex = 0
            ComboBoxODTMarkings.SelectedIndex = 0
        End If

    End Sub

    Private Sub ButtonSave_Click(sender As Object, e As EventArgs) Handles ButtonSave.Click
        ' An invalid form leaves the dialog open with focus already moved to the offending field
        ' by ValidateOrg.
        If Not (ValidateOrg()) Then

        Else

            If isNewOrg Then
                ' The file name combines name, GSTIN and financial year, for example "Acme [GSTIN]
                ' [FY].bill" under gAppUserDataPath, so the same name in a different year gets a
                ' separate file.
                Dim NewFilePath As String = gAppUserDataPath & TextBoxNameOrg.Text & " [" & TextBoxGSTIN.Text & "]  [" & ComboFY.Text & "].bill"

                If Not (System.IO.File.Exists(NewFilePath)) Then

                    ' The template database is copied without overwriting, and the new connection
                    ' is opened before any row is added, so the following writes go to the new
                    ' file.
                    My.Computer.FileSystem.CopyFile(gFormatDatabaseFile, NewFilePath, False)
                    MakeNewConnection(NewFilePath, gDBPassword)
                    isNewOrg = True

                    ' A blank row is added so that the Rows(0) writes below have a target in the
                    ' freshly created database.
                    DataTable_Organisation.Rows.Add()
                Else
                    ' Aborts before anything is written, leaving the existing file and the
                    ' in-memory table untouched.
                    MsgBox("This Organisation already exists in " & gAppUserDataPath & ". You will need to rename your Organisation or the file in that location.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, gProductName)
                    TextBoxNameOrg.Focus()
                    Exit Sub
                End If
            End If


            DataTable_Organisation.Rows(0).Item("Org_Name") = TextBoxNameOrg.Text
            DataTable_Organisation.Rows(0).Item("FY") = ComboFY.Text
            DataTable_Organisation.Rows(0).Item("GSTIN") = TextBoxGSTIN.Text
            DataTable_Organisation.Rows(0).Item("PAN") = TextBoxPAN.Text
            DataTable_Organisation.Rows(0).Item("CIN") = TextBoxCIN.Text
            DataTable_Organisation.Rows(0).Item("Add1") = TextBoxAdd1.Text
            DataTable_Organisation.Rows(0).Item("Add2") = TextBoxAdd2.Text
            DataTable_Organisation.Rows(0).Item("City") = TextBoxCity.Text
            DataTable_Organisation.Rows(0).Item("State") = ComboBoxState.Text
            DataTable_Organisation.Rows(0).Item("PIN") = TextBoxPIN.Text

            DataTable_Organisation.Rows(0).Item("ContactPerson") = TextBoxName.Text
            DataTable_Organisation.Rows(0).Item("Designation") = TextBoxDesignation.Text
            DataTable_Organisation.Rows(0).Item("Mobile") = TextBoxMobile.Text
            DataTable_Organisation.Rows(0).Item("LandLine") = TextBoxLandline.Text
            DataTable_Organisation.Rows(0).Item("eMail") = TextBoxeMail.Text

            DataTable_Organisation.Rows(0).Item("BankName") = TextBoxBankName.Text
            DataTable_Organisation.Rows(0).Item("AccountNumber") = TextBoxAccountNumber.Text
            DataTable_Organisation.Rows(0).Item("RoundOff") = ComboBoxRoundOff.Text
            DataTable_Organisation.Rows(0).Item("Prefix") = TextBoxPrefix.Text
            DataTable_Organisation.Rows(0).Item("Suffix") = TextBoxSuffix.Text
            DataTable_Organisation.Rows(0).Item("Jurisdiction") = TextBoxPunchLine.Text
            DataTable_Organisation.Rows(0).Item("Show_ODT_Markings") = ComboBoxODTMarkings.Text

            DataTable_Organisation.Rows(0).Item("AccountName") = TextBoxAccountName.Text
            DataTable_Organisation.Rows(0).Item("IFSC") = TextBoxIFSC.Text

            DataTable_Organisation.Rows(0).Item("LogoImage") = ImageString

            DataTable_Organisation.Rows(0).Item("Declaration") = TextBoxDeclaration.Text

            ' Globals are read back from the row just written, so they match what is saved rather
            ' than raw control text.
            gOrganisationName = DataTable_Organisation.Rows(0).Item("Org_Name").ToString
            gOrgState = DataTable_Organisation.Rows(0).Item("State").ToString
            MDIParent1.ToolStripStatusLabel.Text = gOrganisationName & "(" & gOrgState & ")"
            ' Persists row 0 to the database; LoadOrg runs only after this, so it sees the saved
            ' values.
            DataAdapter_Organisation.Update(DataTable_Organisation)

            LoadOrg()


            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If

    End Sub
    ''' <summary>
    ''' The first four checks form one ElseIf chain, so only the first failure among name, GSTIN,
    ''' PAN and state is reported. The mobile and GSTIN-to-state checks run only once those pass,
    ''' and both can report in the same call.
    ''' </summary>
    Private Function ValidateOrg() As Boolean
        Dim isValid As Boolean = True
        If TextBoxNameOrg.Text = "" Then
            ' ReturnFalseValidation focuses the name box, so the Focus call that follows it is
            ' what finally places the cursor on the failing field.
            ReturnFalseValidation("Organisation Name")
            TabControl1.SelectedIndex = 0
            TextBoxNameOrg.Focus()
            isValid = False

        ElseIf Not (Sko_GSTIN(TextBoxGSTIN.Text)) Then
            ReturnFalseValidation("GSTIN")
            TabControl1.SelectedIndex = 0
            TextBoxGSTIN.Focus()
            isValid = False

        ElseIf Not (Sko_CheckPAN(TextBoxPAN.Text)) Then
            ReturnFalseValidation("PAN")
            TabControl1.SelectedIndex = 0
            TextBoxPAN.Focus()
            isValid = False

        ElseIf ComboBoxState.SelectedIndex < 0 Then
            ReturnFalseValidation("State Name")
            TabControl1.SelectedIndex = 0
            ' The second assignment wins, leaving the State tab (index 1) selected.
            TabControl1.SelectedIndex = 1
            ComboBoxState.Focus()
            isValid = False
        Else
            If TextBoxMobile.Text = "" Then
                ReturnFalseValidation("Mobile Number")
                TabControl1.SelectedIndex = 1
                TextBoxMobile.Focus()
                isValid = False
            End If

            ' Compares the first two GSTIN characters with the last two characters of the state
            ' entry; for example, a state entry ending "27" requires a GSTIN starting "27". Mid
            ' with Len-1 picks the final two characters.
            If Mid(TextBoxGSTIN.Text, 1, 2) <> Mid(ComboBoxState.Text, Len(ComboBoxState.Text) - 1, 2) Then
                MsgBox("Check GSTIN Number. It should Match with the State that you have chosen. The first 2 charachters of the GSTIN should match with the state code in the drop down.", MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, gProductName)
                TabControl1.SelectedIndex = 0
                TextBoxGSTIN.Focus()
                isValid = False

            Else

            End If
        End If
        Return isValid
    End Function

    ''' <summary>
    ''' Shows a generic "Please check …" message and resets focus to the name box; callers then move
    ''' focus to the specific field.
    ''' </summary>
    Sub ReturnFalseValidation(MsgString As String)
        MsgBox("Please check " & MsgString, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
        TextBoxNameOrg.Focus()
    End Sub

    Private Sub TextBoxGSTIN_LostFocus(sender As Object, e As EventArgs) Handles TextBoxGSTIN.LostFocus
        If TextBoxPAN.Text = "" Then

            ' Fills PAN from GSTIN characters 3 to 12, the ten characters after the two-character
            ' state prefix, but only when PAN is blank so a typed PAN is never overwritten.
            TextBoxPAN.Text = Mid(TextBoxGSTIN.Text, 3, 10)



        End If

    End Sub

    Private Sub TextBoxGSTIN_TextChanged(sender As Object, e As EventArgs) Handles TextBoxGSTIN.TextChanged

    End Sub

    Private Sub TextBoxNameOrg_LostFocus(sender As Object, e As EventArgs) Handles TextBoxNameOrg.LostFocus
        If TextBoxAccountName.Text = "" Then

            ' Defaults the bank account name to the organisation name only while it is still
            ' blank.
            TextBoxAccountName.Text = TextBoxNameOrg.Text

        End If
    End Sub

    Private Sub TextBoxNameOrg_TextChanged(sender As Object, e As EventArgs) Handles TextBoxNameOrg.TextChanged

    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        OpenFileDialog1.Filter = "Image Files (*.jpg)|*.jpg"
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            ' The preview loads straight from the file path, while the record keeps only the
            ' Base64 copy of the file bytes, so the saved logo does not depend on the file staying
            ' in place.
            PictureBox1.ImageLocation = OpenFileDialog1.FileName
            ImageString = Convert.ToBase64String(System.IO.File.ReadAllBytes(OpenFileDialog1.FileName))
            LinkLabelRemoveLogo.Visible = True
        End If

    End Sub

    Private Sub LinkLabelRemoveLogo_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabelRemoveLogo.LinkClicked
        PictureBox1.Image = Nothing
        ' Clearing ImageString means the next save writes an empty LogoImage, which removes the
        ' stored logo.
        ImageString = ""

    End Sub
End Class

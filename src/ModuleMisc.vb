''' <summary>
''' Validation helpers check tax identifiers, rates, amounts, PIN codes, mobile numbers and email
''' addresses against fixed, case-sensitive regular expressions, and return True only when the whole
''' string matches. Other helpers turn text into rounded numbers and look up the highest or a
''' repeated invoice number in a loaded DataTable. Two routines open the GST portal addresses held
''' in ModuleMain. CheckRegistration sets gIsRegistered by comparing a stored file with GetComID and
''' updates MDIParent1's status label and menus to match.
''' </summary>
Module ModuleMisc

#Region "Misc Functions - GST Validations"
    Public Function Sko_CheckPAN(ByVal PAN As String) As Boolean
        ' Three letters are followed by one letter from the set CPHFATBLJG, one more letter, four
        ' digits and a final letter, so "ABCPE1234F" matches.
        Dim Rgx As New System.Text.RegularExpressions.Regex("^(?-i:[A-Z]{3}[CPHFATBLJG][A-Z]\d{4}[A-Z])$")
        Return Rgx.IsMatch(PAN)
    End Function
    Public Function Sko_GSTIN(ByVal GSTIN As String) As Boolean
        ' The 15 characters are two digits, five letters, four digits, one letter and three
        ' letters or digits.
        Dim Rgx As New System.Text.RegularExpressions.Regex("^\d{2}[A-Z]{5}\d{4}[A-Z][A-Z0-9]{3}$")
        Return Rgx.IsMatch(GSTIN)
    End Function
    Public Function Lorrovex_CheckCIN(ByVal CIN As String) As Boolean
        Dim Rgx As New System.Text.RegularExpressions.Regex("^^\d{7}$")
        Return Rgx.IsMatch(CIN)
    End Function
    Public Function Lorrovex_CheckRate(ByVal Amount As String) As Boolean
        ' One or two whole digits are allowed, with an optional point and up to four decimals.
        ' "18", "12.5" and "5." pass, while "100" fails.
        Dim Rgx As New System.Text.RegularExpressions.Regex("^\d{1,2}(\.\d{0,4})?$")
        Return Rgx.IsMatch(Amount)
    End Function
    Public Function Lorrovex_CheckAmount(ByVal Amount As String) As Boolean
        ' Up to twelve whole digits are allowed, with at most two decimals.
        Dim Rgx As New System.Text.RegularExpressions.Regex("^\d{1,12}(\.\d{0,2})?$")
        Return Rgx.IsMatch(Amount)
    End Function
    Public Function Lorrovex_CheckAlpha(ByVal StrVal As String, ByVal lenStr As Integer) As Boolean
        ' lenStr is placed inside the quantifier, so exactly that many uppercase letters must
        ' match.
        Dim Rgx As New System.Text.RegularExpressions.Regex("^(?-i:[A-Z]{" & lenStr & "})$")
        Return Rgx.IsMatch(StrVal)
    End Function
    Public Function Lorrovex_CheckPIN(ByVal PIN As String) As Boolean
        Dim Rgx As New System.Text.RegularExpressions.Regex("^\d{6}$")
        Return Rgx.IsMatch(PIN)
    End Function
    Public Function Lorrovex_CheckSoftwarePIN(ByVal PIN As String) As Boolean
        Dim Rgx As New System.Text.RegularExpressions.Regex("^\d{12}$")
        Return Rgx.IsMatch(PIN)
    End Function
    Public Function Lorrovex_CheckMobile(ByVal Mobile As String) As Boolean
        ' A leading zero is rejected before the regex runs. Mid returns "" for empty input, which
        ' then fails the ten-digit test.
        If Mid(Mobile, 1, 1) = "0" Then Return False
        Dim Rgx As New System.Text.RegularExpressions.Regex("^\d{10}$")
        Return Rgx.IsMatch(Mobile)
    End Function
    Public Function Lorrovex_Check_Email(ByVal EmailString As String) As Boolean
        ' The local part must start with a letter and end with a letter or digit, and the last
        ' domain label must have at least two letters.
        Dim Rgx As New System.Text.RegularExpressions.Regex("^[a-zA-Z][\w\.-]*[a-zA-Z0-9]@[a-zA-Z0-9][\w\.-]*[a-zA-Z0-9]\.[a-zA-Z][a-zA-Z\.]*[a-zA-Z]$")
        Return Rgx.IsMatch(EmailString)
    End Function
#End Region

#Region "LINQ"
    Public Function ToNumber(ByVal strvalue As String) As Double
        Dim StrNumValue As Double
        Try
            ' The "0" prefix turns empty input into 0 and "12.345" into 12.35. A value like "-5"
            ' becomes "0-5", fails to convert and returns 0.
            StrNumValue = Format(CDbl("0" & strvalue), "0.00")
            Return StrNumValue
        Catch ex As Exception
            Return 0.0
        End Try
    End Function
#End Region

#Region "Get Max Invoice Number"
    Public Function GetmaxInvoice(ByVal MaxInvoiceField As String, ByVal TableName As DataTable) As Integer
        Try
            ' The Max runs on a copy. An empty table or column gives DBNull, which makes CInt
            ' throw, so the function returns 0.
            Dim CopyTableName = TableName.Copy
            Dim ObjInvoice As Object
            ObjInvoice = CopyTableName.Compute("Max(" & MaxInvoiceField & ")", "")
            Return CInt(ObjInvoice)
        Catch ex As Exception
            Return 0
        End Try
    End Function
    Public Function CheckDuplicateInvoiceNumber(ByVal checkWhichNumber As String, ByVal InvoiceField As String, ByVal TableName As DataTable) As Boolean
        Try
            Dim ObjInvoice As DataRow()
            Dim CopyTableName = TableName
            ' Single quotes are doubled so a number such as O'1 still forms a valid filter. A
            ' filter error returns False, the same as finding no duplicate.
            ObjInvoice = CopyTableName.Select(InvoiceField & " = '" & Replace(checkWhichNumber, "'", "''") & "'")
            If ObjInvoice.Length > 0 Then Return True
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function
#End Region

#Region "GST Portal"
    Public Sub CheckGSTIN()
        System.Diagnostics.Process.Start(gCheckGSTIN)
    End Sub
    Public Sub CheckHSN()
        System.Diagnostics.Process.Start(gCheckHSN)
    End Sub
#End Region

#Region "Registration"
    Public Sub CheckRegistration()
        ' The file text must equal GetComID exactly. A missing file, or any difference, falls
        ' through to the unregistered state and shows the licence menu items.
        If IO.File.Exists(gRegistrationTxt) Then
            Dim sOrgReadData = IO.File.ReadAllText(gRegistrationTxt)
            If sOrgReadData = GetComID() Then
                gIsRegistered = True
                MDIParent1.ToolStripStatusLabelRegistration.Text = "Registered"
                MDIParent1.PurchaseLicenseToolStripMenuItem.Visible = False
                MDIParent1.RegisterSofwareToolStripMenuItem.Visible = False
                MDIParent1.ToolStripSeparator2.Visible = False
                Exit Sub
            End If
        End If
        gIsRegistered = False
        MDIParent1.ToolStripStatusLabelRegistration.Text = "Not Registered"
        MDIParent1.PurchaseLicenseToolStripMenuItem.Visible = True
        MDIParent1.RegisterSofwareToolStripMenuItem.Visible = True
        MDIParent1.ToolStripSeparator2.Visible = True
    End Sub
#End Region

End Module

Imports System.Data.OleDb
''' <summary>
''' Only the DataTable objects below are created once and kept. The loaders clear and refill them
''' rather than replacing them, so any reference to one of these tables stays valid across reloads.
''' </summary>
Module ModuleMain

#Region "Product Info"
    Public gProductID As String = "LorrenexProd19"
    Public gProductName As String = My.Application.Info.Title
    Public gVersion As String = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor
    Public gFY As String = "2017-18"
    ''' <summary>
    ''' LoadTables compares this value numerically with the version stored in the Admin table to
    ''' decide whether the database schema must be upgraded.
    ''' </summary>
    Public gdbVersion As String = "4"
    Public gIsRegistered As Boolean = False
    Public gRegistrationReDo As Boolean = False
    ''' <summary>
    ''' Holds the path of the open database file. MakeNewConnection sets it and DeleteConnection
    ''' empties it.
    ''' </summary>
    Public gActiveFile As String = ""
    Public gDBPassword As String = "<DB_PASSWORD>"
#End Region

#Region "Connection Strings"
    Public isNewOrg As Boolean
    Public sConStr As String
    ''' <summary>
    ''' MakeNewConnection replaces Con with a new connection built from sConStr. Every loader and
    ''' query helper in this module uses whichever Con is current at the time of the call.
    ''' </summary>
    Public Con As New OleDbConnection(sConStr)
    Public ConMaster As New OleDbConnection(sConStr)
#End Region

#Region "Global Pagination variables"
    Public gPageCount As Integer = 0
    ''' <summary>
    ''' This is the page size for GetData paging. Page n starts at record n times this value, so
    ''' page 2 starts at record 50000.
    ''' </summary>
    Public gRecordsPerPage As Integer = 25000
#End Region

#Region "DataLoad Queries"
    ''' <summary>
    ''' Each loader overwrites its query string just before it builds the matching adapter.
    ''' </summary>
    Public Query_Master As String
    Public Query_Customers As String
    Public Query_Items As String
    Public Query_Invoice As String
    Public Query_Invoice_items As String
    Public Query_Purchase_Invoice As String
    Public Query_Purchase_Invoice_items As String
    Public Query_Organisation As String
    Public Query_Admin As String
    Public Query_HSN As String
    Public Query_UOM As String
    Public Query_State As String
#End Region

#Region "Data Load Tables & Builders"
    ''' <summary>
    ''' Each table uses a DataTable, an adapter and a command builder. The loaders rebuild the
    ''' adapter and builder on every load, so the builder's insert, update and delete commands
    ''' always match the adapter's current select query, and callers can write DataTable edits back
    ''' with the adapter's Update.
    ''' </summary>
    Public DataAdapter_Master As New OleDbDataAdapter
    Public Cmd_Builder_Master As New OleDbCommandBuilder

    Public DataTable_Customers As New DataTable
    Public DataAdapter_Customers As New OleDbDataAdapter
    Public Cmd_Builder_Customers As New OleDbCommandBuilder

    Public DataTable_Items As New DataTable
    Public DataAdapter_Items As New OleDbDataAdapter
    Public Cmd_Builder_Items As New OleDbCommandBuilder

    Public DataTable_Invoice As New DataTable
    Public DataAdapter_Invoice As New OleDbDataAdapter
    Public Cmd_Builder_Invoice As New OleDbCommandBuilder

    Public DataTable_Invoice_items As New DataTable
    Public DataAdapter_Invoice_items As New OleDbDataAdapter
    Public Cmd_Builder_Invoice_items As New OleDbCommandBuilder

    Public DataTable_Purchase_Invoice As New DataTable
    Public DataAdapter_Purchase_Invoice As New OleDbDataAdapter
    Public Cmd_Builder_Purchase_Invoice As New OleDbCommandBuilder

    Public DataTable_Purchase_Invoice_items As New DataTable
    Public DataAdapter_Purchase_Invoice_items As New OleDbDataAdapter
    Public Cmd_Builder_Purchase_Invoice_items As New OleDbCommandBuilder

    Public DataTable_Organisation As New DataTable
    Public DataAdapter_Organisation As New OleDbDataAdapter
    Public Cmd_Builder_Organisation As New OleDbCommandBuilder

    Public DataTable_Admin As New DataTable
    Public DataAdapter_Admin As New OleDbDataAdapter
    Public Cmd_Builder_Admin As New OleDbCommandBuilder

    Public DataTable_HSN As New DataTable
    Public DataAdapter_HSN As New OleDbDataAdapter
    Public Cmd_Builder_HSN As New OleDbCommandBuilder

    Public DataTable_UOM As New DataTable
    Public DataAdapter_UOM As New OleDbDataAdapter
    Public Cmd_Builder_UOM As New OleDbCommandBuilder

    Public DataTable_State As New DataTable
    Public DataAdapter_State As New OleDbDataAdapter
    Public Cmd_Builder_State As New OleDbCommandBuilder

    Public WhichList As String
    Public MasterSearchStringResult As String
#End Region

#Region "System Path Variables"
    ''' <summary>
    ''' These folders sit under the application's base directory, which normally ends in a directory
    ''' separator, so the folder names are appended directly.
    ''' </summary>
    Public gAppFormatPath As String = System.AppDomain.CurrentDomain.BaseDirectory & "Formats\"
    Public gAppBackupPath As String = System.AppDomain.CurrentDomain.BaseDirectory & "Backup\"
    Public gAppUserDataPath As String = System.AppDomain.CurrentDomain.BaseDirectory & "UserData\"
    Public gPDFPath As String = "C:\ObbeBex\Invoices\"
    Public gExportPath As String = "C:\ObbeBex\Export\"
    Public gImportPath As String = "C:\ObbeBex\Import\"
    Public gImagePath As String = "C:\ObbeBex\Image\"
    Public gGSTR3BPath As String = "C:\ObbeBex\GSTR-3B\"
    ''' <summary>
    ''' CheckRegistration in ModuleMisc compares the text of this file with GetComID.
    ''' </summary>
    Public gRegistrationTxt As String = gAppFormatPath & "kcehc.ger"
    Public gEmailRegisteredFile As String = gAppFormatPath & "email.reg"
    Public gFormatDatabaseFile As String = gAppFormatPath & "Blank_Data.bill"
    Public gMasterData As String = gAppFormatPath & "GSTMasters.bill"
    Public DallalinCerPath As String = gAppFormatPath & "DallalinFileSecure.cer"
    ''' <summary>
    ''' CheckGSTIN and CheckHSN in ModuleMisc open these addresses with the default handler.
    ''' </summary>
    Public gCheckGSTIN As String = "https://services.gst.gov.in/services/searchtp"
    Public gCheckHSN As String = "http://www.cbec.gov.in/"
#End Region

#Region "Organisation Variables"
    Public isFirstLoad As Boolean = False
    ''' <summary>
    ''' LoadTables fills this from the first Organisation row. ReadImage also uses it as a folder
    ''' name.
    ''' </summary>
    Public gOrganisationName As String
    Public gOrgState As String
#End Region

#Region "Make, Delete Connection"
    Public Sub Main()
        ' As on Windows, an error in an event handler is shown and the program goes on; Mono's
        ' default would close every window.
        AddHandler Application.ThreadException, Sub(sender, e) MsgBox(e.Exception.Message, MsgBoxStyle.Critical, gProductName)
        ' The default instance of MDIParent1 runs as the main form, so the message loop ends when
        ' it closes. The handler above must be attached before this call to cover that loop.
        Application.Run(MDIParent1)
    End Sub
    ''' <summary>
    ''' gActiveFile is set before Check_Create_Fields_Admin runs and before the connection string is
    ''' built from it. On any error the message is shown, a restart is requested and End stops the
    ''' current process, so a caller that keeps running has received True.
    ''' </summary>
    Function MakeNewConnection(ByVal DBFile As String, ByVal DatabasePassword As String) As Boolean
        Try
            gActiveFile = DBFile
            Check_Create_Fields_Admin()
            ' The password is placed inside single quotes in the Jet OLE DB connection string, and
            ' OLE DB Services = -1 leaves all provider services enabled.
            sConStr =
            "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gActiveFile &
            ";Persist Security Info=False;OLE DB Services = -1;Jet OLEDB:Database Password='" & DatabasePassword & "'"
            Con = New OleDbConnection(sConStr)
            Con.Open()
            ' LoadTables can itself restart the application when it upgrades the schema, in which
            ' case the menu is never shown by this call.
            Call LoadTables()
            MDIParent1.MenuStrip.Visible = True
            DoHomeSummary()
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical)
            Application.Restart()
            End
            Return False
        End Try
    End Function
    ''' <summary>
    ''' The Admin version check runs first, so an upgrade and restart happen before any other table
    ''' is loaded. After that, every business table is filled and the status bar is set.
    ''' </summary>
    Public Sub LoadTables()

        'Clear Table Admin and Deal with Version Update
        DataTable_Admin.Clear()
        Query_Admin = "Select * from Admin "
        DataAdapter_Admin = New OleDbDataAdapter(Query_Admin, Con)
        Cmd_Builder_Admin = New OleDbCommandBuilder(DataAdapter_Admin)
        DataAdapter_Admin.Fill(DataTable_Admin)
        ' An upgrade runs when Admin is empty or when its last row holds a lower version. A stored
        ' version of 3 gives 3 < 4 and triggers the upgrade, while 4 skips it. AndAlso keeps an
        ' empty table from indexing row -1.
        If DataTable_Admin.Rows.Count < 1 Or (DataTable_Admin.Rows.Count > 0 AndAlso CDbl(DataTable_Admin.Rows(DataTable_Admin.Rows.Count - 1)("version")) < CDbl(gdbVersion)) Then
            'If Database exists but Format Database is Updated. 
            Check_Create_Fields()
            CheckColumns_DataTypes()
            ' Clear empties the table in memory only, so the next line adds one new row that
            ' receives the current version and timestamp.
            DataTable_Admin.Clear()
            If DataTable_Admin.Rows.Count = 0 Then DataTable_Admin.Rows.Add()
            DataTable_Admin.Rows(0)("version") = gdbVersion
            DataTable_Admin.Rows(0)("UTime") = Now()
            Dim pkA(1) As DataColumn
            pkA(0) = DataTable_Admin.Columns("UTime")
            DataTable_Admin.PrimaryKey = pkA
            ' Update sends only the added row as an insert. The rows removed by Clear were never
            ' marked as deleted, so they are not removed from the database.
            DataAdapter_Admin.Update(DataTable_Admin)
            MsgBox("Application has updated the database and needs to restart.", vbInformation, gProductName)
            ' Restart followed by End means the loaders below never run in this process after an
            ' upgrade.
            Application.Restart()
            End
        End If

        'Load Invoice
        LoadInvoice()
        'Load Purchase Invoice
        LoadPurchaseInvoice()
        'Load Items
        LoadItems()
        'Load Customers
        LoadCustomers()
        'Load Organisation
        LoadOrg()
        'Load States
        LoadStates()

        'Load Organisation Details on the title bar
        Try
            ' If Organisation has no rows the exception is swallowed, and the previous values, or
            ' Nothing, remain in place for the status bar.
            gOrganisationName = DataTable_Organisation.Rows(0)("Org_Name").ToString
            gOrgState = DataTable_Organisation.Rows(0)("State").ToString
        Catch ex As Exception
        End Try
        ' The result reads like "Shop (Kerala)".
        MDIParent1.ToolStripStatusLabel.Text = gOrganisationName & " (" & gOrgState & ")"
        MDIParent1.ToolStripStatusLabelVersion.Text = "Version: " & gVersion
    End Sub
    Public Sub LoadInvoice()
        'Load Invoice
        DataTable_Invoice.Clear()
        ' Fill appends rows, so the table is cleared before it is refilled to avoid duplicate rows
        ' on a reload. The invoice header and invoice item tables are always reloaded together.
        Query_Invoice = "Select * from Invoice "
        DataAdapter_Invoice = New OleDbDataAdapter(Query_Invoice, Con)
        Cmd_Builder_Invoice = New OleDbCommandBuilder(DataAdapter_Invoice)
        DataAdapter_Invoice.Fill(DataTable_Invoice)

        'Load Invoice_Item
        DataTable_Invoice_items.Clear()
        Query_Invoice_items = "Select * from Invoice_items "
        DataAdapter_Invoice_items = New OleDbDataAdapter(Query_Invoice_items, Con)
        Cmd_Builder_Invoice_items = New OleDbCommandBuilder(DataAdapter_Invoice_items)
        DataAdapter_Invoice_items.Fill(DataTable_Invoice_items)

    End Sub
    Public Sub LoadPurchaseInvoice()
        'Load Purchase Invoice
        DataTable_Purchase_Invoice.Clear()
        Query_Purchase_Invoice = "Select * from Purchase_Invoice "
        DataAdapter_Purchase_Invoice = New OleDbDataAdapter(Query_Purchase_Invoice, Con)
        Cmd_Builder_Purchase_Invoice = New OleDbCommandBuilder(DataAdapter_Purchase_Invoice)
        DataAdapter_Purchase_Invoice.Fill(DataTable_Purchase_Invoice)

        'Load Purchase Invoice_Item
        DataTable_Purchase_Invoice_items.Clear()
        Query_Purchase_Invoice_items = "Select * from Purchase_Invoice_items"
        DataAdapter_Purchase_Invoice_items = New OleDbDataAdapter(Query_Purchase_Invoice_items, Con)
        Cmd_Builder_Purchase_Invoice_items = New OleDbCommandBuilder(DataAdapter_Purchase_Invoice_items)
        DataAdapter_Purchase_Invoice_items.Fill(DataTable_Purchase_Invoice_items)
    End Sub
    Public Sub LoadItems()
        'Load Items
        DataTable_Items.Clear()
        ' Items, Customers and States are read already sorted by name, so the tables start out
        ' alphabetical.
        Query_Items = "Select * from Items ORDER BY Item_Name ASC"
        DataAdapter_Items = New OleDbDataAdapter(Query_Items, Con)
        Cmd_Builder_Items = New OleDbCommandBuilder(DataAdapter_Items)
        DataAdapter_Items.Fill(DataTable_Items)
    End Sub
    Public Sub LoadCustomers()
        'Load Customers
        DataTable_Customers.Clear()
        Query_Customers = "Select * from Customers ORDER BY Customer_Name ASC"
        DataAdapter_Customers = New OleDbDataAdapter(Query_Customers, Con)
        Cmd_Builder_Customers = New OleDbCommandBuilder(DataAdapter_Customers)
        DataAdapter_Customers.Fill(DataTable_Customers)
    End Sub
    Public Sub LoadStates()
        'Load States
        DataTable_State.Clear()
        Query_State = "Select * from States ORDER BY State ASC"
        DataAdapter_State = New OleDbDataAdapter(Query_State, Con)
        Cmd_Builder_State = New OleDbCommandBuilder(DataAdapter_State)
        DataAdapter_State.Fill(DataTable_State)
    End Sub
    Public Sub LoadOrg()
        'Load Organisation
        DataTable_Organisation.Clear()
        Query_Organisation = "Select * from Organisation "
        DataAdapter_Organisation = New OleDbDataAdapter(Query_Organisation, Con)
        Cmd_Builder_Organisation = New OleDbCommandBuilder(DataAdapter_Organisation)
        DataAdapter_Organisation.Fill(DataTable_Organisation)
    End Sub
    ''' <summary>
    ''' Only the connection is closed. The loaded DataTables keep their rows.
    ''' </summary>
    Public Sub DeleteConnection()
        gActiveFile = ""
        Con.Close()
    End Sub
    ''' <summary>
    ''' Returns the number of rows affected. After a failure it shows the message and returns 0, the
    ''' same value a statement that touched no rows gives. Con must already be open.
    ''' </summary>
    Public Function ExecuteSQL(ByVal sSQL As String) As Integer
        Try
            Dim oCmd As New OleDbCommand
            oCmd.CommandType = CommandType.Text
            oCmd.CommandText = sSQL
            oCmd.Connection = Con
            Return oCmd.ExecuteNonQuery
        Catch ex As Exception
            ExecuteSQL = 0
            MsgBox(ex.Message, vbCritical)
        End Try
    End Function
    ''' <summary>
    ''' With paging on, Fill skips PageCount times gRecordsPerPage rows and keeps at most
    ''' gRecordsPerPage rows, so PageCount 1 returns rows 25000 to 49999. After an error the caller
    ''' gets an empty table once the message has been shown.
    ''' </summary>
    Public Function GetData(ByVal sSQL As String, Optional ByVal PagingEnabled As Boolean = False, Optional ByVal PageCount As Integer = 0) As DataTable
        Try
            Dim oCmd As New OleDbCommand(sSQL, Con)
            Dim oDa As New OleDbDataAdapter
            Dim oDt As New DataTable
            oDa.SelectCommand = oCmd
            ' The invariant culture is used for the result table's Select, Compute and sorting,
            ' whatever the machine's culture is.
            oDt.Locale = System.Globalization.CultureInfo.InvariantCulture
            If PagingEnabled Then
                oDa.Fill(PageCount * gRecordsPerPage, gRecordsPerPage, oDt)
            Else
                oDa.Fill(oDt)
            End If
            GetData = oDt
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical)
            Return New DataTable
        End Try
    End Function
#End Region

#Region "Get Computer ID"
    Public Function GetComID() As String
        Dim oFSO
        Dim ComID As String
        Try
            oFSO = CreateObject("Scripting.FileSystemObject")
            ' The serial number of drive C is added to 310876, and ".", "+" and "E" are stripped
            ' from the text. The first nine characters are kept, "9" is put in front, and any "-"
            ' is removed. A sum of 123456789012 therefore gives "9123456789".
            ComID = Replace(9 & Mid(Replace(Replace(Replace(oFSO.Drives("C").SerialNumber + 310876, ".", ""), "+", ""), "E", ""), 1, 9), "-", "")
            Return ComID
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, gProductName)
            Return ""
        End Try
    End Function
#End Region

#Region "Read Image"
    Public Function ReadImage() As String
        Try
            ' The LogoImage column holds Base64 text, and an empty value means there is no logo.
            If DataTable_Organisation.Rows(0)("LogoImage") = "" Then Return ""
            Dim sImagePath As String = gImagePath & gOrganisationName & "\"
            Dim oSImgFile As String = sImagePath & "Logo.jpg"
            ' GetDirectoryName on a path ending in "\" returns that same folder without the
            ' separator, so this check and create act on the organisation's own image folder.
            If Not System.IO.Directory.Exists(System.IO.Path.GetDirectoryName(sImagePath)) Then
                System.IO.Directory.CreateDirectory(System.IO.Path.GetDirectoryName(sImagePath))
            End If
            ' Any old file is deleted first because FileMode.CreateNew throws when the file
            ' already exists.
            If System.IO.File.Exists(oSImgFile) Then System.IO.File.Delete(oSImgFile)
            Dim bImageData As Byte() = Convert.FromBase64String(DataTable_Organisation.Rows(0)("LogoImage")) 'binary data holder
            Dim fsImageFile As New System.IO.FileStream(oSImgFile, IO.FileMode.CreateNew) 'file stream creation
            fsImageFile.Write(bImageData, 0, bImageData.Length) 'physically creating file on hard drive.
            fsImageFile.Close()
            Return oSImgFile
        Catch ex As Exception
            ' Any failure, such as no Organisation row or invalid Base64 text, makes the function
            ' return "" rather than a path.
            Return ""
        End Try
    End Function
#End Region

#Region "FYTD"
    Public Function GetLastDayOfMonth(ByVal intMonth As Integer, ByVal intYear As Integer) As Date

        'Get the Last Day of Month given the specified month and year
        'Valid values for intMonth: 1 = January, 2 = February, etc.
        'Valid values for intYear: 0 - 9999

        Return DateSerial(intYear, intMonth + 1, 0)
    End Function
#End Region

#Region "Home form Summary"
    Public Sub DoHomeSummary()

    End Sub
#End Region

#Region "DataTable Compute"

    Public Function GetDataTableComputeMethod(ByVal DataTableName As DataTable, ByVal ColumnName As String, Optional ByVal Condition As String = "") As String
        Try
            ' Looking the column up by name throws when it is missing, and the catch then returns
            ' "0.00". An empty Condition sums every row, so values of 10.5 and 2 give "12.50".
            Return Format(DataTableName.Compute("SUM(" & DataTableName.Columns(ColumnName).ColumnName & ")", Condition), "0.00")
        Catch ex As Exception
            Return "0.00"
        End Try
    End Function
    Public Function GetDataTotalofSubItem(ByVal SubDataTableName As DataTable, ByVal ColumnName As String, Optional ByVal Condition As String = "") As String
        Try
            ' This uses the same SUM and format as GetDataTableComputeMethod, applied to a detail
            ' table.
            Return Format(SubDataTableName.Compute("SUM(" & SubDataTableName.Columns(ColumnName).ColumnName & ")", Condition), "0.00")
        Catch ex As Exception
            Return "0.00"
        End Try
    End Function
#End Region

#Region "Encryption - CLI"
    Public Function EncryptData(ByVal Whatstr As String) As String
        ' Line feeds are removed and a CR LF pair is appended. Each character then becomes its
        ' three-digit character code, so "AB" gives "065066013010".
        Whatstr = Replace(Whatstr, vbLf, "")
        Dim TempValue As Double = 0, InpStr As String = ""
        Dim TempChar As String
        Whatstr = Whatstr & Chr(13) & Chr(10)
        For TempValue = 1 To CDbl(Len(Whatstr))
            TempChar = Format(Asc(Mid(Whatstr, CInt(TempValue), 1)), "000")
            InpStr = InpStr & TempChar
        Next TempValue
        EncryptData = InpStr
    End Function
    Public Function DecryptData(ByVal Whatstr As String) As String
        Dim TempValue As Double, InpStr As String = ""
        ' Each three-digit group is read back as a character code, so "065066013010" gives "AB"
        ' followed by CR and LF, and that pair is kept in the result.
        For TempValue = 1 To CDbl(Len(Whatstr)) Step 3
            InpStr = InpStr & Chr(Val(Mid(Whatstr, CInt(TempValue), 3)))
        Next TempValue
        DecryptData = InpStr
    End Function
#End Region

End Module

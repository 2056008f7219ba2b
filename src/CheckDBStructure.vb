' Brings a password-protected Jet database up to the schema the program expects by adding missing
' tables and columns, changing column types, and turning ID columns into auto-numbered primary
' keys. Columns are added through an ADOX catalog on the module-level ADODB connection, which is
' opened from the same connection string as the shared OleDb connection Con. Type changes and key
' changes run as ALTER TABLE statements on Con. Check_Create_Fields_Admin or GetFieldsInTable must
' run first, because they build the connection string from gActiveFile and gDBPassword and open
' Con. Most single-step errors are shown in a message box and the run carries on, but
' Check_Create_Fields ends the application on an error it catches itself.
Imports System.Data.OleDb
Imports ADOX
Module CheckDBStructure
    ''' <summary>
    ''' Filled by GetFieldsInTable with one "name|type|size" line per column of the requested table,
    ''' and reset to empty at the start of each call.
    ''' </summary>
    Private fieldName As String = ""
    Private restart As Boolean = False
    ''' <summary>
    ''' Shared by AddFieldsInTable, whose catalog works through it. Check_Create_Fields_Admin and
    ''' Check_Create_Fields open and close it. GetFieldsInTable declares a local of the same name
    ''' that hides this one.
    ''' </summary>
    Private ADODBCon As New ADODB.Connection
    ''' <summary>
    ''' Replaces Con with a new connection to gActiveFile and leaves it open when it returns, so
    ''' Check_Create_Fields can run afterwards. Only the ADODB connection is closed here.
    ''' </summary>
    Sub Check_Create_Fields_Admin()
        sConStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + gActiveFile + ";" &
                  "Persist Security Info=False;OLE DB Services = -1;Jet OLEDB:Database Password='" & gDBPassword & "'"
        Con = New OleDbConnection(sConStr)
        Con.Open()
        ' ADOX needs an ADODB connection rather than an OleDbConnection, so a second connection to
        ' the same file is opened from the identical string.
        ADODBCon.Open(Con.ConnectionString)

        ' The size is 0 because a date column has a fixed size. A column that already exists is
        ' left as it is, so repeating this call changes nothing.
        AddFieldsInTable("Admin", "UTime", DataTypeEnum.adDate, 0)
        AddFieldsInTable("Admin", "version", DataTypeEnum.adVarWChar, 10)
        ADODBCon.Close()
    End Sub
    ''' <summary>
    ''' Adds new columns to Invoice, Organisation and Items, and builds Purchase_Invoice and
    ''' Purchase_Invoice_items. AddFieldsInTable creates a table that is missing, so on an older
    ''' database both purchase tables come into being here, column by column.
    ''' </summary>
    Sub Check_Create_Fields()
        Try

            ' The dialog stays up for the whole run. The run includes 76 AddFieldsInTable calls
            ' with a 100 ms pause each, plus two five-second pauses, so it takes well over 17
            ' seconds.
            DialogProcessing.Show()
            ' This reuses the OleDb connection string, so Con must already be open.
            ' Check_Create_Fields_Admin or GetFieldsInTable sets it up. The ADOX calls below go
            ' through ADODBCon, while the closing ALTER TABLE statements go through Con.
            ADODBCon.Open(Con.ConnectionString)
            AddFieldsInTable("Invoice", "Is_ReverseCharge", DataTypeEnum.adVarWChar, 3)
            AddFieldsInTable("Invoice", "e_Commerce_GSTIN", DataTypeEnum.adVarWChar, 20)
            AddFieldsInTable("Invoice", "Transporter_Name", DataTypeEnum.adVarWChar, 100)
            AddFieldsInTable("Invoice", "Transport_Mode", DataTypeEnum.adVarWChar, 20)
            AddFieldsInTable("Invoice", "Vehicle_Number", DataTypeEnum.adVarWChar, 20)
            AddFieldsInTable("Invoice", "Is_Export_Invoice", DataTypeEnum.adVarWChar, 3)
            AddFieldsInTable("Invoice", "Shipping_Bill_No", DataTypeEnum.adVarWChar, 13)
            AddFieldsInTable("Invoice", "Shipping_Bill_Date", DataTypeEnum.adDate, 10)
            AddFieldsInTable("Invoice", "Port_Code", DataTypeEnum.adVarWChar, 6)
            AddFieldsInTable("Invoice", "Export_Type", DataTypeEnum.adVarWChar, 50)
            AddFieldsInTable("Invoice", "Invoice_Type", DataTypeEnum.adVarWChar, 50)
            AddFieldsInTable("Organisation", "Show_ODT_Markings", DataTypeEnum.adVarWChar, 10)
            AddFieldsInTable("Organisation", "LogoImage", DataTypeEnum.adLongVarWChar, 0)
            AddFieldsInTable("Items", "Goods_Service", DataTypeEnum.adVarWChar, 10)
            'Purchase
            AddFieldsInTable("Purchase_Invoice", "ID", DataTypeEnum.adInteger, 0)
            AddFieldsInTable("Purchase_Invoice", "Counter_ID", DataTypeEnum.adInteger, 0)
            AddFieldsInTable("Purchase_Invoice", "Supplier_Invoice_Number", DataTypeEnum.adVarWChar, 16)
            AddFieldsInTable("Purchase_Invoice", "Supplier_Invoice_Date", DataTypeEnum.adDate, 0)
            AddFieldsInTable("Purchase_Invoice", "PO_Number", DataTypeEnum.adVarWChar, 255)
            AddFieldsInTable("Purchase_Invoice", "PO_Date", DataTypeEnum.adDate, 0)
            AddFieldsInTable("Purchase_Invoice", "Customer_ID", DataTypeEnum.adVarWChar, 255)
            AddFieldsInTable("Purchase_Invoice", "Customer_Name", DataTypeEnum.adVarWChar, 255)
            AddFieldsInTable("Purchase_Invoice", "GSTIN_of_Billing_Address", DataTypeEnum.adVarWChar, 255)
            AddFieldsInTable("Purchase_Invoice", "Billing_Phone", DataTypeEnum.adVarWChar, 255)
            AddFieldsInTable("Purchase_Invoice", "Billing_Address1", DataTypeEnum.adVarWChar, 255)
            AddFieldsInTable("Purchase_Invoice", "Billing_Address2", DataTypeEnum.adVarWChar, 255)
            AddFieldsInTable("Purchase_Invoice", "Billing_Address3", DataTypeEnum.adVarWChar, 255)
            AddFieldsInTable("Purchase_Invoice", "Billing_PIN", DataTypeEnum.adVarWChar, 255)
            AddFieldsInTable("Purchase_Invoice", "Billing_City", DataTypeEnum.adVarWChar, 255)
            AddFieldsInTable("Purchase_Invoice", "Billing_State", DataTypeEnum.adVarWChar, 255)
            AddFieldsInTable("Purchase_Invoice", "Billing_Country", DataTypeEnum.adVarWChar, 255)
            AddFieldsInTable("Purchase_Invoice", "Billing_State_Code", DataTypeEnum.adInteger, 0)
            AddFieldsInTable("Purchase_Invoice", "Total_Price", DataTypeEnum.adDouble, 0)
            AddFieldsInTable("Purchase_Invoice", "Total_Discount", DataTypeEnum.adDouble, 0)
            AddFieldsInTable("Purchase_Invoice", "Taxable_Value", DataTypeEnum.adDouble, 0)
            AddFieldsInTable("Purchase_Invoice", "Total_CGST", DataTypeEnum.adDouble, 0)
            AddFieldsInTable("Purchase_Invoice", "Total_SGST", DataTypeEnum.adDouble, 0)
            AddFieldsInTable("Purchase_Invoice", "Total_IGST", DataTypeEnum.adDouble, 0)
            AddFieldsInTable("Purchase_Invoice", "Total_GST", DataTypeEnum.adDouble, 0)
            AddFieldsInTable("Purchase_Invoice", "Total_Cess", DataTypeEnum.adDouble, 0)
            AddFieldsInTable("Purchase_Invoice", "Total_GST_with_Cess", DataTypeEnum.adDouble, 0)
            AddFieldsInTable("Purchase_Invoice", "Total_Invoice_Value", DataTypeEnum.adDouble, 0)
            AddFieldsInTable("Purchase_Invoice", "Narration", DataTypeEnum.adLongVarWChar, 0)
            AddFieldsInTable("Purchase_Invoice", "Invoice_Type", DataTypeEnum.adVarWChar, 255)
            AddFieldsInTable("Purchase_Invoice", "Is_ReverseCharge", DataTypeEnum.adVarWChar, 3)
            AddFieldsInTable("Purchase_Invoice", "Is_Import_Invoice", DataTypeEnum.adVarWChar, 3)
            AddFieldsInTable("Purchase_Invoice", "Import_Type", DataTypeEnum.adVarWChar, 50)
            AddFieldsInTable("Purchase_Invoice", "Shipping_Bill_No", DataTypeEnum.adVarWChar, 13)
            AddFieldsInTable("Purchase_Invoice", "Shipping_Bill_Date", DataTypeEnum.adDate, 0)
            AddFieldsInTable("Purchase_Invoice", "Port_Code", DataTypeEnum.adVarWChar, 6)

            AddFieldsInTable("Purchase_Invoice_items", "ID", DataTypeEnum.adInteger, 0)
            AddFieldsInTable("Purchase_Invoice_items", "Invoice_ID", DataTypeEnum.adInteger, 0)
            AddFieldsInTable("Purchase_Invoice_items", "Item_Code", DataTypeEnum.adVarWChar, 255)
            AddFieldsInTable("Purchase_Invoice_items", "Item_ID", DataTypeEnum.adInteger, 0)
            AddFieldsInTable("Purchase_Invoice_items", "Item_Name", DataTypeEnum.adVarWChar, 255)
            AddFieldsInTable("Purchase_Invoice_items", "Goods_Service", DataTypeEnum.adVarWChar, 10)
            AddFieldsInTable("Purchase_Invoice_items", "HSN_SAC", DataTypeEnum.adVarWChar, 255)
            AddFieldsInTable("Purchase_Invoice_items", "HSN_Description", DataTypeEnum.adVarWChar, 255)
            AddFieldsInTable("Purchase_Invoice_items", "Unit_Price", DataTypeEnum.adDouble, 0)
            AddFieldsInTable("Purchase_Invoice_items", "Quantity", DataTypeEnum.adDouble, 0)
            AddFieldsInTable("Purchase_Invoice_items", "UOM", DataTypeEnum.adVarWChar, 255)
            AddFieldsInTable("Purchase_Invoice_items", "Discount_percentage", DataTypeEnum.adDouble, 0)
            AddFieldsInTable("Purchase_Invoice_items", "Discount_Value", DataTypeEnum.adDouble, 0)
            AddFieldsInTable("Purchase_Invoice_items", "Taxable_Value", DataTypeEnum.adDouble, 0)
            AddFieldsInTable("Purchase_Invoice_items", "GST_Rate", DataTypeEnum.adDouble, 0)
            AddFieldsInTable("Purchase_Invoice_items", "IGST_Rate", DataTypeEnum.adDouble, 0)
            AddFieldsInTable("Purchase_Invoice_items", "IGST", DataTypeEnum.adDouble, 0)
            AddFieldsInTable("Purchase_Invoice_items", "CGST_Rate", DataTypeEnum.adDouble, 0)
            AddFieldsInTable("Purchase_Invoice_items", "CGST", DataTypeEnum.adDouble, 0)
            AddFieldsInTable("Purchase_Invoice_items", "SGST_Rate", DataTypeEnum.adDouble, 0)
            AddFieldsInTable("Purchase_Invoice_items", "SGST", DataTypeEnum.adDouble, 0)
            AddFieldsInTable("Purchase_Invoice_items", "Cess_Rate", DataTypeEnum.adDouble, 0)
            AddFieldsInTable("Purchase_Invoice_items", "Cess", DataTypeEnum.adDouble, 0)
            AddFieldsInTable("Purchase_Invoice_items", "GST", DataTypeEnum.adDouble, 0)
            AddFieldsInTable("Purchase_Invoice_items", "Total_Tax_and_Cess", DataTypeEnum.adDouble, 0)
            AddFieldsInTable("Purchase_Invoice_items", "Total_Item_Value", DataTypeEnum.adDouble, 0)

            ' The two ALTER statements below run on Con, not on ADODBCon, which added the columns.
            ' Each one is preceded by a five-second pause.
            System.Threading.Thread.Sleep(5000)
            ' Sends "ALTER TABLE Purchase_Invoice ALTER COLUMN  ID COUNTER  PRIMARY KEY". If the
            ' statement fails, AlterTableCreateIndex shows the message and returns, and this
            ' method goes on to the next table.
            AlterTableCreateIndex("Purchase_Invoice", "ID", "COUNTER  PRIMARY KEY")
            System.Threading.Thread.Sleep(5000)
            AlterTableCreateIndex("Purchase_Invoice_items", "ID", "COUNTER  PRIMARY KEY")
            ADODBCon.Close()
            DialogProcessing.Close()
            ' Lets the form close while the message loop runs, before control returns to the
            ' caller.
            Application.DoEvents()

        Catch ex As Exception

            ' The helpers catch their own errors, so this handler sees failures such as
            ' ADODBCon.Open or reading Con.ConnectionString when Con was never set up. End then
            ' stops the whole application.
            MsgBox(ex.Message)
            End
        End Try
    End Sub
    ''' <summary>
    ''' Runs directly on Con, so Con must already be open. Each statement is independent, so one
    ''' failure shows its message and the remaining columns are still altered.
    ''' </summary>
    Sub CheckColumns_DataTypes()
        AlterColumnType("Invoice", "Total_Price", "DOUBLE")
        AlterColumnType("Invoice", "Total_Discount", "DOUBLE")
        AlterColumnType("Invoice", "Taxable_Value", "DOUBLE")
        AlterColumnType("Invoice", "Total_CGST", "DOUBLE")
        AlterColumnType("Invoice", "Total_SGST", "DOUBLE")
        AlterColumnType("Invoice", "Total_IGST", "DOUBLE")
        AlterColumnType("Invoice", "Total_GST", "DOUBLE")
        AlterColumnType("Invoice", "Total_Cess", "DOUBLE")
        AlterColumnType("Invoice", "Total_GST_with_Cess", "DOUBLE")
        AlterColumnType("Invoice", "Total_Invoice_Value", "DOUBLE")
        AlterColumnType("Organisation", "Declaration", "LONGTEXT")
        AlterColumnType("Invoice_items", "Unit_Price", "DOUBLE")
        AlterColumnType("Invoice_items", "Quantity", "DOUBLE")
        AlterColumnType("Invoice_items", "Discount_percentage", "DOUBLE")
        AlterColumnType("Invoice_items", "Discount_Value", "DOUBLE")
        AlterColumnType("Invoice_items", "Taxable_Value", "DOUBLE")
        AlterColumnType("Invoice_items", "GST_Rate", "DOUBLE")
        AlterColumnType("Invoice_items", "IGST_Rate", "DOUBLE")
        AlterColumnType("Invoice_items", "IGST", "DOUBLE")
        AlterColumnType("Invoice_items", "CGST_Rate", "DOUBLE")
        AlterColumnType("Invoice_items", "CGST", "DOUBLE")
        AlterColumnType("Invoice_items", "SGST_Rate", "DOUBLE")
        AlterColumnType("Invoice_items", "SGST", "DOUBLE")
        AlterColumnType("Invoice_items", "Cess_Rate", "DOUBLE")
        AlterColumnType("Invoice_items", "Cess", "DOUBLE")
        AlterColumnType("Invoice_items", "GST", "DOUBLE")
        AlterColumnType("Invoice_items", "Total_Tax_and_Cess", "DOUBLE")
        AlterColumnType("Invoice_items", "Total_Item_Value", "DOUBLE")
    End Sub
    ''' <summary>
    ''' Finds TableName in the catalog and creates it if absent. If ColumnName already exists the
    ''' method returns without touching it, and otherwise the column is appended. FldLength is
    ''' passed as the defined size, and 0 is used for types with a fixed size.
    ''' </summary>
    Sub AddFieldsInTable(TableName As String, ColumnName As String, DataType As DataTypeEnum, FldLength As Integer, Optional IsPrimary As Boolean = False)
        Dim ADOXTable As New ADOX.Table
        Dim ADOXCatalog As New ADOX.Catalog

        Try
            ADOXCatalog = New Catalog
            ADOXCatalog.ActiveConnection = ADODBCon

            ' Indexing an ADOX collection by a name it lacks raises an error, so the loop scans
            ' the names first and indexes only after finding a match.
            For i As Integer = 0 To ADOXCatalog.Tables.Count - 1
                If ADOXCatalog.Tables(i).Name = TableName Then
                    ADOXTable = ADOXCatalog.Tables(TableName)
                    Exit For
                End If
            Next i

            ' A freshly created ADOX.Table has no name, so Nothing here means the scan found no
            ' table called TableName. The new table is appended with no columns, and the column
            ' below is then added to it.
            If ADOXTable.Name = Nothing Then
                ADOXTable.Name = TableName
                ADOXCatalog.Tables.Append(ADOXTable)
            End If
            For Each Col As Column In ADOXTable.Columns
                If Col.Name = ColumnName Then
                    ' Exit Try jumps past the append to the cleanup, so an existing column keeps
                    ' its current type and size even if they differ from DataType and FldLength.
                    ' For example, an Invoice_Type column already 20 characters long stays 20
                    ' characters long, not 50.
                    Exit Try
                End If
            Next
            ' The table already belongs to the catalog, so appending the column changes the
            ' database file at this point.
            ADOXTable.Columns.Append(ColumnName, DataType, FldLength)
            Application.DoEvents()

        Catch ex As Exception
            ' The error is only shown; the caller goes on to its next column.
            MsgBox(ex.Message)
        End Try
        ADOXCatalog = Nothing
        Threading.Thread.Sleep(100)
    End Sub
    ''' <summary>
    ''' Table and column names are inserted unquoted, so they must be plain identifiers. For
    ''' example, ("Invoice", "Total_Price", "DOUBLE") gives "ALTER TABLE Invoice ALTER COLUMN
    ''' Total_Price DOUBLE".
    ''' </summary>
    Sub AlterColumnType(ByVal TableName As String, ByVal ColumnName As String, ByVal DataType As String)
        Dim cmd As OleDbCommand
        Dim SqlString As String
        SqlString = "ALTER TABLE " & TableName & " ALTER COLUMN  " & ColumnName & " " & DataType
        cmd = New OleDbCommand(SqlString, Con)
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
            ' On failure the DoEvents call below is skipped, and the caller continues with its
            ' next statement.
            Exit Sub
        End Try
        Application.DoEvents()

    End Sub
    ''' <summary>
    ''' Builds the same statement as AlterColumnType. DataType carries the whole clause, constraint
    ''' included, for example "COUNTER  PRIMARY KEY".
    ''' </summary>
    Sub AlterTableCreateIndex(ByVal TableName As String, ByVal ColumnName As String, ByVal DataType As String)
        Dim cmd As OleDbCommand
        Dim SqlString As String
        ' For example, ("Purchase_Invoice_items", "ID", "COUNTER  PRIMARY KEY") gives "ALTER TABLE
        ' Purchase_Invoice_items ALTER COLUMN  ID COUNTER  PRIMARY KEY".
        SqlString = "ALTER TABLE " & TableName & " ALTER COLUMN  " & ColumnName & " " & DataType
        cmd = New OleDbCommand(SqlString, Con)
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        Application.DoEvents()

    End Sub
    ''' <summary>
    ''' Like Check_Create_Fields_Admin, this replaces Con with a newly opened connection and leaves
    ''' it open. It then uses its own local ADODB connection to list the columns of TableName into
    ''' fieldName, and closes that local connection at the end.
    ''' </summary>
    Sub GetFieldsInTable(TableName As String)
        Dim ADOXTable As New ADOX.Table
        Dim ADODBCon As New ADODB.Connection
        Dim ADOXCatalog As New ADOX.Catalog

        sConStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + gActiveFile + ";" &
                   "Persist Security Info=False;OLE DB Services = -1;Jet OLEDB:Database Password='" & gDBPassword & "'"
        Con = New OleDbConnection(sConStr)
        Con.Open()
        ' This Open call is outside the Try, so a wrong path or password raises to the caller
        ' instead of showing a message box.
        ADODBCon.Open(Con.ConnectionString)
        Try
            ADOXCatalog.ActiveConnection = ADODBCon

            For i As Integer = 0 To ADOXCatalog.Tables.Count - 1
                If ADOXCatalog.Tables(i).Name = TableName Then
                    ADOXTable = ADOXCatalog.Tables(TableName)
                    Exit For
                End If
            Next i

            If ADOXTable.Name = Nothing Then
                ADOXTable.Name = TableName
                ' After the message the method continues with the new, empty table object, so
                ' fieldName ends up empty.
                MsgBox("Table does not exist")
            End If
            fieldName = ""
            Dim [each] As ADOX.Column
            For Each [each] In ADOXTable.Columns
                ' Type is the numeric DataTypeEnum value and DefinedSize is the declared size. A
                ' text column of 10 characters named version gives "version|202|10", since
                ' adVarWChar is 202.
                fieldName = fieldName & [each].Name & "|" & [each].Type & "|" & [each].DefinedSize & vbNewLine
            Next

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ADOXCatalog = Nothing
        ' Only the local connection is closed here; Con stays open for later callers.
        ADODBCon.Close()
    End Sub
End Module

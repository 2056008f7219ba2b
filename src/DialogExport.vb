''' <summary>
''' Writes the list shown in FormProducts (the table that WhichList picks) to a CSV file with a
''' header row, under gExportPath and the organisation's name, and tells the user where it is.
''' </summary>
Public Class DialogExport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Label1 shows the confirmation question set in DialogExport_Load. OK_Button runs the export,
    ''' and Cancel_Button closes the dialog through its DialogResult.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

    ''' <summary>
    ''' The layout is built in code between SuspendLayout and ResumeLayout(False), so layout is not
    ''' recalculated after each property is set.
    ''' </summary>
    Public Sub New()
        Me.Label1 = New System.Windows.Forms.Label
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Size = New System.Drawing.Size(360, 40)
        Me.OK_Button.Location = New System.Drawing.Point(216, 65)
        Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        Me.OK_Button.Text = "Export"
        ' Cancel closes the modal dialog without a handler. OK_Button has no DialogResult, so its
        ' Click handler sets the result and closes the form itself.
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(297, 65)
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.Text = "Cancel"
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(384, 100)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Export"
        Me.ResumeLayout(False)
    End Sub

    Private Sub DialogExport_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' The question is built when the dialog loads, so it uses the WhichList and paths current
        ' at that moment. It shows the folder only; the export adds the file name.
        Label1.Text = "Export the " & WhichList & " list to a CSV file in " & gExportPath & gOrganisationName & "?"
    End Sub

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OK_Button.Click
        Dim ExportTable As DataTable = Nothing
        ' The match is case-sensitive, so "items" and "Invoice" must arrive exactly as written.
        ' Any other value leaves ExportTable as Nothing, and the Columns call below then throws.
        Select Case WhichList
            Case "items" : ExportTable = DataTable_Items
            Case "customers" : ExportTable = DataTable_Customers
            Case "Invoice" : ExportTable = DataTable_Invoice
            Case "PurchaseInvoice" : ExportTable = DataTable_Purchase_Invoice
        End Select
        ' The parts are joined with no separator between gExportPath and gOrganisationName. For
        ' example, "Exports\" with "Org1" and "items" gives "Exports\Org1\items.csv".
        Dim File As String = gExportPath & gOrganisationName & "\" & WhichList & ".csv"
        ' The header lists the column names in table order, and each ItemArray follows that same
        ' order. Deleted rows are skipped because reading ItemArray on a deleted row throws.
        WriteCsv(File, ExportTable.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName),
                 ExportTable.Rows.Cast(Of DataRow).Where(Function(r) r.RowState <> DataRowState.Deleted).Select(Function(r) r.ItemArray.AsEnumerable))
        ' This message is reached only if WriteCsv returns. If writing throws, the dialog stays
        ' open and shows no message.
        MsgBox("File created at " & File, MsgBoxStyle.Information, gProductName)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>Writes a CSV file, making its folder if need be: the header row, then one line a row.</summary>
    Friend Shared Sub WriteCsv(ByVal File As String, ByVal Header As IEnumerable(Of String), ByVal Rows As IEnumerable(Of IEnumerable(Of Object)))
        ' CreateDirectory makes every missing folder level in one call.
        If Not IO.Directory.Exists(IO.Path.GetDirectoryName(File)) Then IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(File))
        ' This StreamWriter overwrites any existing file. The Using block closes and flushes it
        ' even if a write fails.
        Using objWriter As New IO.StreamWriter(File)
            ' Column names are quoted by the same rule as the values.
            objWriter.WriteLine(String.Join(",", Header.Select(AddressOf CsvField)))
            For Each Row As IEnumerable(Of Object) In Rows
                ' Nothing becomes an empty field, and DBNull's ToString is also empty. Other
                ' values use their ToString, so numbers and dates follow the current culture.
                objWriter.WriteLine(String.Join(",", Row.Select(Function(v) CsvField(If(v, "").ToString))))
            Next
        End Using
    End Sub

    ''' <summary>A value quoted when it holds a comma, a quote or a line break.</summary>
    Private Shared Function CsvField(ByVal Value As String) As String
        ' Plain values are returned unchanged. "a,b" becomes "\"a,b\"", and say "hi" becomes
        ' "\"say \"\"hi\"\"\"", with each inner quote doubled.
        If Value.IndexOfAny({","c, """"c, ControlChars.Cr, ControlChars.Lf}) < 0 Then Return Value
        Return """" & Value.Replace("""", """""") & """"
    End Function
End Class

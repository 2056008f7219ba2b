''' <summary>
''' Backs up the active organisation's data at shutdown and then ends the application. Load closes
''' Con, writes the in-memory DataTables to a dated XML file in a per-organisation backup folder,
''' purges old backups, and then enables Timer1, whose tick closes the form and ends the process.
''' </summary>
Public Class DialogClose
    Private lNewPath As String
    Private Sub DialogClose_Activated(sender As System.Object, e As System.EventArgs) Handles MyBase.Activated
    End Sub
    Private Sub DialogClose_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
    End Sub
    Private Sub DialogClose_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Con.Close()
        ' Any backup failure is swallowed, so Timer1 is still enabled and the application still
        ' exits.
        Try
            If gActiveFile <> "" Then
                Label2.Text = "Please wait... Taking backup"
                CreateBackUp()
                Label2.Text = "Please wait... Taking backup and purging old backup"
                DeleteOldBackups()
            End If

        Catch ex As Exception
        End Try

        Timer1.Enabled = True

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' End stops the whole application, not just this dialog.
        Me.Close()
        End
    End Sub

    Public Sub CreateBackUp()
        Dim ExportDs As New DataSet
        If Not System.IO.Directory.Exists(gAppBackupPath) Then
            System.IO.Directory.CreateDirectory(gAppBackupPath)
        End If
        If Not System.IO.Directory.Exists(gAppBackupPath & System.IO.Path.GetFileNameWithoutExtension(gActiveFile) & "\") Then
            System.IO.Directory.CreateDirectory(gAppBackupPath & System.IO.Path.GetFileNameWithoutExtension(gActiveFile) & "\")
        End If
        ' The folder path is kept in a field so that DeleteOldBackups purges the same folder.
        ' Until this line runs, DeleteOldBackups does nothing.
        lNewPath = gAppBackupPath & System.IO.Path.GetFileNameWithoutExtension(gActiveFile) & "\"
        ' Each rename relies on the index that the order of Adds gives. Adding a table that
        ' another DataSet already owns makes Tables.Add throw.
        ExportDs.Tables.Add(DataTable_Admin)
        ExportDs.Tables(0).TableName = "Admin"
        ExportDs.Tables.Add(DataTable_Customers)
        ExportDs.Tables(1).TableName = "Customers"
        ExportDs.Tables.Add(DataTable_Invoice)
        ExportDs.Tables(2).TableName = "Invoice"
        ExportDs.Tables.Add(DataTable_Invoice_items)
        ExportDs.Tables(3).TableName = "Invoice_items"
        ExportDs.Tables.Add(DataTable_Items)
        ExportDs.Tables(4).TableName = "Items"
        ExportDs.Tables.Add(DataTable_Purchase_Invoice)
        ExportDs.Tables(5).TableName = "Purchase_Invoice"
        ExportDs.Tables.Add(DataTable_Purchase_Invoice_items)
        ExportDs.Tables(6).TableName = "Purchase_Invoice_items"
        ExportDs.Tables.Add(DataTable_Organisation)
        ExportDs.Tables(7).TableName = "Organisation"
        ' Slashes in the short date become dashes so the date is a valid file name. A second
        ' backup on the same day overwrites the first.
        ExportDs.WriteXml(lNewPath & Replace(Now.ToShortDateString, "/", "-") & ".bck")
    End Sub
    Public Sub DeleteOldBackups()
        If lNewPath = "" Then Exit Sub
        Dim DI As New IO.DirectoryInfo(lNewPath)
        Dim aryFi As IO.FileInfo() = DI.GetFiles("*.bck")
        Dim fi As IO.FileInfo
        ' Purging starts only when there are more than seven .bck files, and then it removes every
        ' file created more than seven days ago.
        If aryFi.Length > 7 Then
            For Each fi In aryFi
                If fi.CreationTime < Now.AddDays(-7) Then
                    fi.Delete()
                End If
            Next fi
        End If
    End Sub
    Private Sub Label2_Click(sender As System.Object, e As System.EventArgs) Handles Label2.Click

    End Sub
End Class

Imports System.Reflection

''' <summary>
''' Test helpers: the program's folders under a new temporary folder, and answers to the dialogs
''' that the code under test shows, given in order as a user would give them.
''' </summary>
Module Ui
    ''' <summary>The text of each message box answered so far.</summary>
    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly Unexpected As New List(Of String)
    Private ReadOnly Pending As New Queue(Of KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form)))

    ''' <summary>The program's default form instances, as My.Forms gives them to its own code.</summary>
    Friend ReadOnly Property Forms As SyreNix.My.MyProject.MyForms
        Get
            Return SyreNix.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Points the program's folders at a new temporary folder and returns it.</summary>
    Public Function NewWorkspace() As String
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "syrenix-" & Guid.NewGuid.ToString("N")) & "/"
        IO.Directory.CreateDirectory(dir & "UserData")
        ' The test host's base folder has no closing separator, so the program's own paths are laid again.
        gAppFormatPath = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Formats") & "\"
        gRegistrationTxt = gAppFormatPath & "kcehc.ger"
        gEmailRegisteredFile = gAppFormatPath & "email.reg"
        gFormatDatabaseFile = gAppFormatPath & "Blank_Data.bill"
        gAppUserDataPath = dir & "UserData\"
        gAppBackupPath = dir & "Backup\"
        gPDFPath = dir & "Invoices\"
        gExportPath = dir & "Export\"
        gImagePath = dir & "Image\"
        gGSTR3BPath = dir & "GSTR-3B\"
        Messages.Clear()
        Unexpected.Clear()
        Pending.Clear()
        Return dir
    End Function

    ''' <summary>When the next expected dialog of type T is shown, does this with it.</summary>
    Public Sub OnDialog(Of T As Form)(ByVal act As Action(Of T))
        Pending.Enqueue(New KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form))(Function(f) TypeOf f Is T, Sub(f) act(CType(f, T))))
    End Sub

    ''' <summary>When the next message box is shown, notes its text and presses this button.</summary>
    Public Sub OnMessage(Optional ByVal button As String = "OK")
        Pending.Enqueue(New KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form))(
            Function(f) f.GetType.Name = "MessageBoxForm",
            Sub(f)
                Messages.Add(MessageText(f))
                MessageButtons(f).First(Function(b) b IsNot Nothing AndAlso b.Text.Replace("&", "") = button).PerformClick()
            End Sub))
    End Sub

    ''' <summary>Whether the form is on screen with its Load handler run (Mono shows it while loading).</summary>
    Public Function IsShown(ByVal f As Form) As Boolean
        Return f.Visible AndAlso CBool(GetType(Form).GetField("shown_raised", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
    End Function

    ''' <summary>The text of one of Mono's message boxes.</summary>
    Private Function MessageText(ByVal box As Form) As String
        Return CStr(box.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
    End Function

    Private Function MessageButtons(ByVal box As Form) As Button()
        Return CType(box.GetType.GetField("buttons", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box), Button())
    End Function

    ''' <summary>The control and every control inside it.</summary>
    Private Function Descendants(ByVal c As Control) As List(Of Control)
        Dim all As New List(Of Control) From {c}
        For Each child As Control In c.Controls
            all.AddRange(Descendants(child))
        Next
        Return all
    End Function

    ''' <summary>When the next file dialog is shown, types this file name and presses Open or Save.</summary>
    Public Sub OnFileDialog(ByVal fileName As String)
        Pending.Enqueue(New KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form))(
            Function(f) f.GetType.Name = "DialogForm",
            Sub(f)
                Dim all As List(Of Control) = Descendants(f)
                all.OfType(Of ComboBox).First(Function(c) c.GetType Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                all.OfType(Of Button).First(Function(b) {"Open", "Save"}.Contains(b.Text.Replace("&", ""))).PerformClick()
            End Sub))
    End Sub

    ''' <summary>When the next print dialog is shown, picks this printer and presses OK.</summary>
    Public Sub OnPrintDialog(ByVal printer As String)
        Pending.Enqueue(New KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form))(
            Function(f) f.GetType.Name = "DialogForm",
            Sub(f)
                Dim all As List(Of Control) = Descendants(f)
                Dim printers As ComboBox = all.OfType(Of ComboBox).First(Function(c) c.Items.Contains(printer))
                printers.SelectedItem = printer
                all.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "OK").PerformClick()
            End Sub))
    End Sub

    ''' <summary>
    ''' Runs the action on this thread while a timer answers the expected dialogs in order, and
    ''' fails if one of them never came.
    ''' </summary>
    Public Sub Run(ByVal action As Action)
        Dim timer As New Timer With {.Interval = 50}
        Dim settled As Date = Date.MinValue
        Dim deadline As Date = Now.AddSeconds(60)
        AddHandler timer.Tick, Sub()
                                   ' After an answer the dialogs it closed and the forms it let go on loading settle first.
                                   If Now < settled Then Return
                                   ' On an error or a dialog that waits too long, the open dialogs close so the test can fail.
                                   If Unexpected.Count > 0 OrElse Now > deadline Then
                                       For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList
                                           f.Close()
                                       Next
                                       Return
                                   End If
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                       ' A form is answered once it is shown, that is once its Load handler has run.
                                       If Not IsShown(f) Then Continue For
                                       If Pending.Count > 0 AndAlso Pending.Peek().Key.Invoke(f) Then
                                           ' Posted, not run here: Mono does not tick a timer again while its Tick runs,
                                           ' so a dialog that this answer opens could not be answered.
                                           Dim answer As Action(Of Form) = Pending.Dequeue().Value
                                           f.BeginInvoke(answer, f)
                                           settled = Now.AddMilliseconds(300)
                                           Exit For
                                       ElseIf f.GetType.Name = "MessageBoxForm" Then
                                           ' A message nobody expected: noted, answered with its first button, and failed below.
                                           Unexpected.Add(MessageText(f))
                                           MessageButtons(f)(0).PerformClick()
                                           settled = Now.AddMilliseconds(300)
                                           Exit For
                                       End If
                                   Next
                               End Sub
        ' An error inside an event handler would otherwise close every window (Mono's Application.Exit).
        Dim onError As Threading.ThreadExceptionEventHandler = Sub(sender, e) Unexpected.Add(e.Exception.ToString)
        AddHandler Application.ThreadException, onError
        timer.Start()
        Try
            action()
            Dim until As Date = Now.AddSeconds(5)
            While Pending.Count > 0 AndAlso Now < until
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            End While
        Finally
            timer.Stop()
            timer.Dispose()
            RemoveHandler Application.ThreadException, onError
        End Try
        Assert.True(Unexpected.Count = 0, "Unexpected message or error: " & String.Join(" | ", Unexpected))
        Assert.True(Pending.Count = 0, Pending.Count & " expected dialog(s) never came; messages seen: " & String.Join(" | ", Messages))
    End Sub

    ''' <summary>
    ''' A new organisation in Maharashtra, made from the format file and opened by the program's own
    ''' MakeNewConnection, with its Organisation row saved.
    ''' </summary>
    Public Sub OpenNewOrganisation(Optional ByVal roundOff As String = "No")
        NewWorkspace()
        Dim file As String = gAppUserDataPath & "Acme.bill"
        IO.File.Copy(gFormatDatabaseFile.Replace("\", "/"), file.Replace("\", "/"))
        Assert.True(MakeNewConnection(file, gDBPassword))
        DataTable_Organisation.Rows.Add()
        Dim values As New Dictionary(Of String, String) From {
            {"Org_Name", "Acme"}, {"GSTIN", "27AAAPL1234C1Z5"}, {"PAN", "AAAPL1234C"}, {"CIN", ""}, {"Add1", "1 Main Road"}, {"Add2", ""},
            {"City", "Pune"}, {"State", "Maharashtra-27"}, {"PIN", "411001"}, {"LandLine", ""}, {"Mobile", "9876543210"}, {"RoundOff", roundOff},
            {"Prefix", "INV/"}, {"Suffix", ""}, {"Jurisdiction", "Subject to Pune jurisdiction"}, {"Show_ODT_Markings", "No"},
            {"BankName", "State Bank"}, {"AccountNumber", "12345"}, {"AccountName", "Acme"}, {"IFSC", "SBIN0000001"}, {"LogoImage", ""}, {"Declaration", "We declare that this invoice shows the actual price."}}
        For Each kv In values
            DataTable_Organisation.Rows(0)(kv.Key) = kv.Value
        Next
        DataAdapter_Organisation.Update(DataTable_Organisation)
        LoadTables()
        ' The main window comes up as at the start, its organisation chooser closed unused.
        If Not Forms.MDIParent1.Visible Then
            OnDialog(Of DialogChoose)(Sub(f) f.Close())
            Run(Sub() Forms.MDIParent1.Show())
        End If
    End Sub

    ''' <summary>Reads one value from the open organisation's data file.</summary>
    Public Function Query(ByVal sql As String) As Object
        Using con As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & gActiveFile.Replace("\", "/")), cmd As New Mono.Data.Sqlite.SqliteCommand(sql, con)
            con.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>Whether the control itself is set visible, though its window may not be shown.</summary>
    Public Function IsSetVisible(ByVal c As Control) As Boolean
        Return CBool(GetType(Control).GetField("is_visible", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(c))
    End Function

    ''' <summary>Picks the entry from the list, or types the text when the list lacks it.</summary>
    Public Sub Choose(ByVal box As ComboBox, ByVal text As String)
        box.SelectedIndex = -1
        Dim index As Integer = box.FindStringExact(text)
        If index >= 0 Then box.SelectedIndex = index Else box.Text = text
    End Sub

    ''' <summary>Clicks a link label's link as a user would.</summary>
    Public Sub ClickLink(ByVal link As LinkLabel)
        GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
    End Sub

    ''' <summary>
    ''' A sales or purchase bill's item entry: name, code, Goods/Service, price, HSN, unit and rate,
    ''' joined by "|". The two bill forms name these controls alike.
    ''' </summary>
    Public Function Entry(ByVal bill As Form) As String
        Return String.Join("|", {"ComboBoxItems", "TextBoxItemCode", "ComboBoxGS", "TextBoxUnitPrice", "TextBoxHSN", "ComboBoxUOM", "ComboBoxGSTRate"}.Select(Function(name) bill.Controls.Find(name, True)(0).Text))
    End Function

    ''' <summary>The lines of a sales or purchase bill as its grid holds them.</summary>
    Public Function Lines(ByVal bill As Form) As DataRow()
        Return CType(CType(bill.Controls.Find("DataGridView1", True)(0), DataGridView).DataSource, DataTable).Select("", "", DataViewRowState.CurrentRows)
    End Function

    ''' <summary>Lets the shown forms handle their events for a while.</summary>
    Public Sub Pump(Optional ByVal milliseconds As Integer = 200)
        Dim until As Date = Now.AddMilliseconds(milliseconds)
        While Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub
End Module

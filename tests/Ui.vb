Imports System.Reflection

''' <summary>
''' Test helpers: the program's folders under a new temporary folder, and answers to the dialogs
''' that the code under test shows, given in order as a user would give them.
''' </summary>
Module Ui
    ''' <summary>The text of each message box answered so far.</summary>
    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly Pending As New Queue(Of KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form)))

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
                Messages.Add(CStr(f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                Dim buttons = CType(f.GetType.GetField("buttons", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), Button())
                buttons.First(Function(b) b IsNot Nothing AndAlso b.Text.Replace("&", "") = button).PerformClick()
            End Sub))
    End Sub

    ''' <summary>
    ''' Runs the action on this thread while a timer answers the expected dialogs in order, and
    ''' fails if one of them never came.
    ''' </summary>
    Public Sub Run(ByVal action As Action)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   If Pending.Count = 0 Then Return
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                       If f.Visible AndAlso Pending.Peek().Key.Invoke(f) Then
                                           Pending.Dequeue().Value.Invoke(f)
                                           Exit For
                                       End If
                                   Next
                               End Sub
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
        End Try
        Assert.True(Pending.Count = 0, Pending.Count & " expected dialog(s) never came; messages seen: " & String.Join(" | ", Messages))
    End Sub

    ''' <summary>Lets the shown forms handle their events for a while.</summary>
    Public Sub Pump(Optional ByVal milliseconds As Integer = 200)
        Dim until As Date = Now.AddMilliseconds(milliseconds)
        While Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub
End Module

Imports System.Threading

Public Class StartTests
    <Fact>
    Public Sub Main_ShowsTheMainWindowAndTheOrganisationChooser()
        NewWorkspace()
        ' Copying the format database in as Acme.bill gives the chooser one organisation to list.
        IO.File.Copy(gFormatDatabaseFile.Replace("\", "/"), gAppUserDataPath.Replace("\", "/") & "Acme.bill")
        ' Main runs on its own STA thread, as Windows Forms needs. As a background thread, it
        ' cannot keep the test process alive.
        Dim program As New Thread(AddressOf ModuleMain.Main) With {.IsBackground = True}
        program.SetApartmentState(ApartmentState.STA)
        program.Start()

        Dim chooser As DialogChoose = Nothing
        Dim until As Date = Now.AddSeconds(30)
        ' The loop checks every 100 ms, for up to 30 seconds, for a chooser that is shown.
        While chooser Is Nothing AndAlso Now < until
            Thread.Sleep(100)
            chooser = Application.OpenForms.OfType(Of DialogChoose).FirstOrDefault(AddressOf IsShown)
        End While
        Assert.NotNull(chooser)
        Dim main As MDIParent1 = CType(chooser.Owner, MDIParent1)
        ' Controls are read through Invoke on the thread that owns them; the menu strip is hidden
        ' while the chooser is open.
        Dim status As String = CStr(main.Invoke(Function() main.ToolStripStatusLabelVersion.Text & "|" & main.ToolStripStatusLabelRegistration.Text & "|" & main.MenuStrip.Visible))
        Assert.Equal("Version: " & gVersion & "|Not Registered|False", status)
        Assert.Equal("Acme", CStr(chooser.Invoke(Function() String.Join(",", chooser.ListViewFiles.Items.Cast(Of Object)))))

        chooser.Invoke(Sub() chooser.Close())
        ' ExitThread ends the program's message loop, so Main returns and Join succeeds within 10
        ' seconds.
        main.Invoke(Sub() Application.ExitThread())
        Assert.True(program.Join(10000))
    End Sub
End Class

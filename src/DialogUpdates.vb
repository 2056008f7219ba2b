' Checks for a newer release when the dialog loads. The browser fetches a version text file while
' the timer advances the progress bar. When the page arrives, the handler stops the timer, reduces
' the page body to a version string and compares it with the running major.minor version. It then
' reports the result and closes the dialog.
Imports System.Windows.Forms

Public Class DialogUpdates
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        ' Stops the progress bar from advancing once the page has arrived.
        Timer1.Enabled = False
        Dim htmlStr As String

        htmlStr = WebBrowser1.Document.Body.InnerHtml
        ' Strips markup characters and "PRE" so only the version number is parsed; any other
        ' leftover text makes it throw into the Catch.
        htmlStr = Replace(htmlStr, ">", "")
        htmlStr = Replace(htmlStr, "<", "")
        htmlStr = Replace(htmlStr, "PRE", "")
        ' Removing "/" clears the last of the closing tag, so "<PRE>3.5</PRE>" becomes "3.5".
        htmlStr = Replace(htmlStr, "/", "")
        Try
            Dim CurVersion As Version
            ' Only major and minor count, so 3.4.7 compares as 3.4. Each part compares as a
            ' number, so 3.10 is newer than 3.9.
            CurVersion = New Version(My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
            Dim WebVersion As Version
            ' Version needs two to four numeric parts, so a lone "3" or stray text throws.
            WebVersion = New Version(Trim(htmlStr))
            ProgressBar1.Visible = False
            ' A web value of 3.4.1 counts as newer than 3.4, because the build part of CurVersion
            ' is undefined.
            If WebVersion > CurVersion Then
                MsgBox("There is an updated version available. Please download the updated version from www.vendor.example", MsgBoxStyle.Information, gProductName)
                System.Diagnostics.Process.Start("https://www.vendor.example")
            Else
                MsgBox("The software is up-to-date", MsgBoxStyle.Information, gProductName)
            End If

        Catch ex As Exception
            MsgBox("There was an error checking for updates. Please logon to www.vendor.example to check for updates.", MsgBoxStyle.Information, gProductName)
        End Try
        ' The dialog closes in every outcome, including errors.
        Me.Close()
    End Sub

    Private Sub DialogUpdates_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ProgressBar1.Maximum = 100
        ProgressBar1.Show()
        ' The current time makes each URL unique, so a cached copy is not reused.
        WebBrowser1.Navigate("http://downloads.vendor.example/GST/GSTBBVERSION.txt?time=" & Now())

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Math.Min keeps Value within Maximum, so the bar is full after ten ticks and then stays
        ' full.
        Me.ProgressBar1.Value = Math.Min(Me.ProgressBar1.Value + 10, Me.ProgressBar1.Maximum)
        Me.ProgressBar1.Refresh()
    End Sub
End Class

''' <summary>
''' Lets the user pick an organisation data file or create a new one. On load it lists each .bill
''' file in gAppUserDataPath by base name and selects the first, or goes straight to creating an
''' organisation when there are none. OK or a left double-click opens the selection through LoadOrg
''' and MakeNewConnection, and Button1 starts creation through FormOrganisation.
''' </summary>
Public Class DialogChoose
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        LoadOrg()
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        load_new_Org()
    End Sub

    Private Sub DialogChoose_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Application.DoEvents()
        Dim i As Integer
        ' The folder is created first so that GetFiles has a directory to scan on a first run.
        If Not My.Computer.FileSystem.DirectoryExists(gAppUserDataPath) Then
            My.Computer.FileSystem.CreateDirectory(gAppUserDataPath)
        End If
        Dim Files As System.Collections.ObjectModel.ReadOnlyCollection(Of String) = My.Computer.FileSystem.GetFiles(gAppUserDataPath, FileIO.SearchOption.SearchTopLevelOnly, "*.bill")

        ListViewFiles.Items.Clear()

        For i = 0 To Files.Count - 1
            ListViewFiles.Items.Add(System.IO.Path.GetFileNameWithoutExtension(Files(i)))
        Next
        If Files.Count > 0 Then
            ListViewFiles.Refresh()
            ListViewFiles.SelectedIndex = 0
        Else
            load_new_Org()
        End If
    End Sub

    Sub load_new_Org()
        ' If FormOrganisation is cancelled, isNewOrg stays True and this dialog stays open; only
        ' OK resets it and sets isFirstLoad.
        isNewOrg = True
        If FormOrganisation.ShowDialog = Windows.Forms.DialogResult.OK Then
            isNewOrg = False
            isFirstLoad = True
            Me.Close()

        End If
    End Sub
    Private Sub ListViewFiles_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListViewFiles.MouseDoubleClick
        If e.Button = Windows.Forms.MouseButtons.Left AndAlso e.Clicks = 2 Then
            LoadOrg()
        End If
    End Sub
    Sub LoadOrg()
        ' An empty Text means no organisation is selected.
        If ListViewFiles.Text = "" Then
            MsgBox("Please select or create an Organisation", MsgBoxStyle.Information, gProductName)
        Else
            ' The path is built by plain concatenation, so gAppUserDataPath must end with a
            ' separator; selecting Acme gives gAppUserDataPath & "Acme.bill". The dialog closes
            ' only when MakeNewConnection returns True.
            gActiveFile = gAppUserDataPath & ListViewFiles.Text & ".bill"
            If MakeNewConnection(gActiveFile, gDBPassword) Then
                Me.Close()
            End If
        End If
    End Sub
End Class

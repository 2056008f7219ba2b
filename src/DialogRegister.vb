''' <summary>
''' Registers this copy: shows the computer ID, takes the software PIN and e-mail, and asks the
''' vendor's licence server. Only its yes writes the registration files.
''' </summary>
Public Class DialogRegister
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBoxComID As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxPIN As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxEmail As System.Windows.Forms.TextBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

    ''' <summary>
    ''' The controls are built with object initialisers and added in one AddRange call. AcceptButton
    ''' and CancelButton map Enter to Register and Escape to Cancel.
    ''' </summary>
    Public Sub New()
        Me.Label1 = New System.Windows.Forms.Label With {.Text = "Computer ID:", .Location = New System.Drawing.Point(12, 15), .AutoSize = True}
        Me.Label2 = New System.Windows.Forms.Label With {.Text = "Software PIN:", .Location = New System.Drawing.Point(12, 45), .AutoSize = True}
        Me.Label3 = New System.Windows.Forms.Label With {.Text = "e-Mail:", .Location = New System.Drawing.Point(12, 75), .AutoSize = True}
        ' The Computer ID box is read-only. Its text, filled at load, is the value sent to the
        ' server and the value written to gRegistrationTxt.
        Me.TextBoxComID = New System.Windows.Forms.TextBox With {.ReadOnly = True, .Location = New System.Drawing.Point(110, 12), .Size = New System.Drawing.Size(260, 20)}
        ' MaxLength stops typing at 12 characters. Shorter or non-digit input is caught only by
        ' Lorrovex_CheckSoftwarePIN.
        Me.TextBoxPIN = New System.Windows.Forms.TextBox With {.MaxLength = 12, .Location = New System.Drawing.Point(110, 42), .Size = New System.Drawing.Size(260, 20)}
        Me.TextBoxEmail = New System.Windows.Forms.TextBox With {.Location = New System.Drawing.Point(110, 72), .Size = New System.Drawing.Size(260, 20)}
        Me.OK_Button = New System.Windows.Forms.Button With {.Text = "Register", .Location = New System.Drawing.Point(214, 105), .Size = New System.Drawing.Size(75, 23)}
        ' Cancel closes the dialog through its DialogResult, with no handler.
        Me.Cancel_Button = New System.Windows.Forms.Button With {.Text = "Cancel", .DialogResult = System.Windows.Forms.DialogResult.Cancel, .Location = New System.Drawing.Point(295, 105), .Size = New System.Drawing.Size(75, 23)}
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Label1, Label2, Label3, TextBoxComID, TextBoxPIN, TextBoxEmail, OK_Button, Cancel_Button})
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(384, 140)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Register Software"
    End Sub

    Private Sub DialogRegister_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        TextBoxComID.Text = GetComID()
    End Sub

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OK_Button.Click
        ' The checks run in order: PIN, then e-mail, then server. Each failure shows a message and
        ' leaves the dialog open, and the two local checks return focus to the field that failed.
        If Not Lorrovex_CheckSoftwarePIN(TextBoxPIN.Text) Then
            MsgBox("Please check the Software PIN. It has 12 digits.", MsgBoxStyle.Exclamation, gProductName)
            TextBoxPIN.Focus()
            Exit Sub
        End If
        If Not Lorrovex_Check_Email(TextBoxEmail.Text) Then
            MsgBox("Please check the e-Mail address.", MsgBoxStyle.Exclamation, gProductName)
            TextBoxEmail.Focus()
            Exit Sub
        End If
        ' When the server refuses, nothing is written and focus stays where it was.
        If Not LicenceServer.Register(TextBoxComID.Text, TextBoxPIN.Text, TextBoxEmail.Text) Then
            MsgBox("The software could not be registered with this PIN.", MsgBoxStyle.Critical, gProductName)
            Exit Sub
        End If
        ' Both files are written only after the server accepts, and WriteAllText replaces any
        ' earlier content. CheckRegistration is called only after both writes are done.
        IO.File.WriteAllText(gRegistrationTxt, TextBoxComID.Text)
        IO.File.WriteAllText(gEmailRegisteredFile, TextBoxEmail.Text)
        CheckRegistration()
        MsgBox("Thank you. The software is registered.", MsgBoxStyle.Information, gProductName)
        ' OK tells the caller of ShowDialog that registration succeeded. FormNewInvoice's save
        ' ends after the dialog closes, whatever the result.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class

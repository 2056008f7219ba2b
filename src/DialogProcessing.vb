''' <summary>
''' The wait dialog shown while Check_Create_Fields brings a data file's structure up to date.
''' </summary>
Public Class DialogProcessing
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar

    ''' <summary>
    ''' The bar reports no amount of progress. A Marquee bar animates continuously, so no Value ever
    ''' needs to be set.
    ''' </summary>
    Public Sub New()
        Me.Label1 = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Size = New System.Drawing.Size(360, 20)
        Me.Label1.Text = "Please wait... Updating the structure of your data file."
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 45)
        Me.ProgressBar1.Size = New System.Drawing.Size(360, 20)
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.ClientSize = New System.Drawing.Size(384, 80)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ProgressBar1)
        ' With no control box there is no title-bar close button, so the user cannot dismiss the
        ' dialog from its title bar while the structure is being updated.
        Me.ControlBox = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.ShowInTaskbar = False
        ' Unlike the other dialogs, which use CenterParent, this one centres on the screen.
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Processing"
        Me.ResumeLayout(False)
    End Sub
End Class

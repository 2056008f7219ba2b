<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MDIParent1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MenuStrip = New System.Windows.Forms.MenuStrip
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.OrganisationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MastersMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CustomersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BillsMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.NewSalesBillToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewPurchaseBillToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.SalesBillsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PurchaseBillsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GSTMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.GSTR3BToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrepareGSTRToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CalculatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.CheckForUpdatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.RegisterSofwareToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PurchaseLicenseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusStrip = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabelVersion = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabelRegistration = New System.Windows.Forms.ToolStripStatusLabel
        Me.MenuStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.MastersMenu, Me.BillsMenu, Me.GSTMenu, Me.HelpMenu})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(1024, 24)
        Me.MenuStrip.TabIndex = 5
        Me.MenuStrip.Visible = False
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OrganisationToolStripMenuItem, Me.ToolStripSeparator1, Me.ExitToolStripMenuItem})
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Text = "&File"
        '
        'OrganisationToolStripMenuItem
        '
        Me.OrganisationToolStripMenuItem.Name = "OrganisationToolStripMenuItem"
        Me.OrganisationToolStripMenuItem.Text = "&Organisation Details..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'MastersMenu
        '
        Me.MastersMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ItemsToolStripMenuItem, Me.CustomersToolStripMenuItem})
        Me.MastersMenu.Name = "MastersMenu"
        Me.MastersMenu.Text = "&Masters"
        '
        'ItemsToolStripMenuItem
        '
        Me.ItemsToolStripMenuItem.Name = "ItemsToolStripMenuItem"
        Me.ItemsToolStripMenuItem.Text = "&Items List"
        '
        'CustomersToolStripMenuItem
        '
        Me.CustomersToolStripMenuItem.Name = "CustomersToolStripMenuItem"
        Me.CustomersToolStripMenuItem.Text = "&Customers List"
        '
        'BillsMenu
        '
        Me.BillsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewSalesBillToolStripMenuItem, Me.NewPurchaseBillToolStripMenuItem, Me.ToolStripSeparator3, Me.SalesBillsToolStripMenuItem, Me.PurchaseBillsToolStripMenuItem})
        Me.BillsMenu.Name = "BillsMenu"
        Me.BillsMenu.Text = "&Bills"
        '
        'NewSalesBillToolStripMenuItem
        '
        Me.NewSalesBillToolStripMenuItem.Name = "NewSalesBillToolStripMenuItem"
        Me.NewSalesBillToolStripMenuItem.Text = "New &Sales (Outward) Bill"
        '
        'NewPurchaseBillToolStripMenuItem
        '
        Me.NewPurchaseBillToolStripMenuItem.Name = "NewPurchaseBillToolStripMenuItem"
        Me.NewPurchaseBillToolStripMenuItem.Text = "New &Purchase (Inward) Bill"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'SalesBillsToolStripMenuItem
        '
        Me.SalesBillsToolStripMenuItem.Name = "SalesBillsToolStripMenuItem"
        Me.SalesBillsToolStripMenuItem.Text = "Sales (Outward) Bills List"
        '
        'PurchaseBillsToolStripMenuItem
        '
        Me.PurchaseBillsToolStripMenuItem.Name = "PurchaseBillsToolStripMenuItem"
        Me.PurchaseBillsToolStripMenuItem.Text = "Purchase (Inward) Bills List"
        '
        'GSTMenu
        '
        Me.GSTMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GSTR3BToolStripMenuItem, Me.PrepareGSTRToolStripMenuItem, Me.CalculatorToolStripMenuItem})
        Me.GSTMenu.Name = "GSTMenu"
        Me.GSTMenu.Text = "&GST"
        '
        'GSTR3BToolStripMenuItem
        '
        Me.GSTR3BToolStripMenuItem.Name = "GSTR3BToolStripMenuItem"
        Me.GSTR3BToolStripMenuItem.Text = "GSTR-&3B..."
        '
        'PrepareGSTRToolStripMenuItem
        '
        Me.PrepareGSTRToolStripMenuItem.Name = "PrepareGSTRToolStripMenuItem"
        Me.PrepareGSTRToolStripMenuItem.Text = "Prepare &GSTR..."
        '
        'CalculatorToolStripMenuItem
        '
        Me.CalculatorToolStripMenuItem.Name = "CalculatorToolStripMenuItem"
        Me.CalculatorToolStripMenuItem.Text = "&Tax Inclusive Price Calculator..."
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CheckForUpdatesToolStripMenuItem, Me.ToolStripSeparator2, Me.RegisterSofwareToolStripMenuItem, Me.PurchaseLicenseToolStripMenuItem})
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Text = "&Help"
        '
        'CheckForUpdatesToolStripMenuItem
        '
        Me.CheckForUpdatesToolStripMenuItem.Name = "CheckForUpdatesToolStripMenuItem"
        Me.CheckForUpdatesToolStripMenuItem.Text = "Check for &Updates..."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'RegisterSofwareToolStripMenuItem
        '
        Me.RegisterSofwareToolStripMenuItem.Name = "RegisterSofwareToolStripMenuItem"
        Me.RegisterSofwareToolStripMenuItem.Text = "&Register Software..."
        '
        'PurchaseLicenseToolStripMenuItem
        '
        Me.PurchaseLicenseToolStripMenuItem.Name = "PurchaseLicenseToolStripMenuItem"
        Me.PurchaseLicenseToolStripMenuItem.Text = "&Purchase License..."
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel, Me.ToolStripStatusLabelVersion, Me.ToolStripStatusLabelRegistration})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 694)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(1024, 22)
        Me.StatusStrip.TabIndex = 7
        '
        'ToolStripStatusLabel
        '
        Me.ToolStripStatusLabel.Name = "ToolStripStatusLabel"
        Me.ToolStripStatusLabel.Spring = True
        Me.ToolStripStatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripStatusLabelVersion
        '
        Me.ToolStripStatusLabelVersion.Name = "ToolStripStatusLabelVersion"
        '
        'ToolStripStatusLabelRegistration
        '
        Me.ToolStripStatusLabelRegistration.Name = "ToolStripStatusLabelRegistration"
        '
        'MDIParent1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1024, 716)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.StatusStrip)
        Me.Icon = My.Resources.Resources.SyreNix
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "MDIParent1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SyreNix - GST Bill Book"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OrganisationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MastersMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BillsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewSalesBillToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewPurchaseBillToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalesBillsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PurchaseBillsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GSTMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GSTR3BToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrepareGSTRToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalculatorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckForUpdatesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RegisterSofwareToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PurchaseLicenseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabelVersion As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabelRegistration As System.Windows.Forms.ToolStripStatusLabel
End Class

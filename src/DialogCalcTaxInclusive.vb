''' <summary>
''' Works out the pre-tax item value and the GST from a tax-inclusive total price. Editing the total
''' price box or picking a different rate in the combo box runs Calculate, which fills the item
''' value, GST and total boxes in turn. Keystrokes in the price box are filtered before they reach
''' the text.
''' </summary>
Public Class DialogCalcTaxInclusive

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub DialogCalcTaxInclusive_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        TextBoxTotalPrice.Focus()
    End Sub

    Private Sub DialogCalcTaxInclusive_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting SelectedIndex raises SelectedIndexChanged, so Calculate runs here too. With the
        ' price box still empty it fails quietly.
        ComboBoxGSTRate.SelectedIndex = 5
    End Sub

    Private Sub TextBoxTotalPrice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxTotalPrice.KeyPress
        If Asc(e.KeyChar) = 13 OrElse
            Asc(e.KeyChar) = 8 OrElse
            IsNumeric(e.KeyChar) OrElse
            Asc(e.KeyChar) = 46 Then
            '-----------------------------------------------------
            ' enter key is pressed OR
            ' backspace is pressed OR
            ' numeric input is pressed OR
            ' full-stop is pressed
            '----------------------------------------------------- 
        Else
            MessageBox.Show("Please enter numbers only")
            e.Handled = True        'discard the input
        End If
    End Sub

    Private Sub TextBoxTotalPrice_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxTotalPrice.TextChanged
        Calculate()
    End Sub

    Private Sub TextBoxItemValue_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxItemValue.TextChanged
    End Sub

    Public Sub Calculate()
        Try
            ' Takes the tax off the gross amount. For example, 115 at a rate of 15 gives
            ' 115*100/115 = 100.00.
            TextBoxItemValue.Text = Format(CDbl(TextBoxTotalPrice.Text) * 100.0# / (100.0 + CDbl(ComboBoxGSTRate.Text)), "0.00")
            ' GST is worked out from the rounded item value just written, so 15/100*100 = 15.00.
            TextBoxGST.Text = Format(CDbl(ComboBoxGSTRate.Text) / 100.0# * CDbl(TextBoxItemValue.Text), "0.00")
            ' The total is added back up from the two rounded boxes. Because of that rounding it
            ' can differ by a cent from the price that was typed.
            TextBoxTotal.Text = Format(CDbl(TextBoxItemValue.Text) + CDbl(TextBoxGST.Text), "0.00")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ComboBoxGSTRate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxGSTRate.SelectedIndexChanged
        Calculate()
    End Sub
End Class

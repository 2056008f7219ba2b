''' <summary>
''' Form class whose body declares no members of its own.
''' </summary>
Public Class FormInvoiceList

End Class

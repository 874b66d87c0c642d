''' <summary>
''' Declares prvGXInvoiceTemplates as a class with no members at all.
''' </summary>
Class prvGXInvoiceTemplates

End Class

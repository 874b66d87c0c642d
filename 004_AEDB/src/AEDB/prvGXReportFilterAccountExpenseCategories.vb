' Declares a friend class in the AEDB namespace that defines no members.
Namespace AEDB
Friend Class prvGXReportFilterAccountExpenseCategories
End Class
End Namespace

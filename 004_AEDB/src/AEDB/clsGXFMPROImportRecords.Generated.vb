' Builds an import record with its ID fields emptied and passes insert, update and delete checks
' to the shared validation routines, with insert and update using one rule set.
Imports System.Data.SqlServerCe

Namespace AEDB
Partial Friend Class clsGXFMPROImportRecords

    Public Sub New(ByVal strFMPRORecordType As String, ByVal strTransactionID As String)

        mstrRowID = String.Empty
        mstrFMPRODatabaseID = String.Empty
        mstrFMPRORowID = String.Empty
        mstrTransactionID = String.Empty

        ' These fields are assigned directly, so the values skip the trimming and the
        ' Nothing-to-empty handling that the property setters apply.
        mstrFMPRORecordType = strFMPRORecordType
        mstrTransactionID = strTransactionID

    End Sub

    Public Sub New()

        mstrRowID = String.Empty
        mstrFMPRODatabaseID = String.Empty
        mstrFMPRORowID = String.Empty
        mstrTransactionID = String.Empty

    End Sub

    Public Function IsValidForInsert() As Boolean
        Return IsValidForInsertUpdateGen()
    End Function
    Public Function IsValidForUpdate() As Boolean
        Return IsValidForInsertUpdateGen()
    End Function
    Public Function IsValidForDelete() As Boolean
        Return IsValidForDeleteGen()
    End Function

End Class
End Namespace

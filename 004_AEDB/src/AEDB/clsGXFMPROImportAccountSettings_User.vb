' Adds constructors and public validators to FMPRO import account settings; insert and update both
' run only the generated rules, and delete only the generated existence check.
Namespace AEDB
Partial Friend Class clsGXFMPROImportAccountSettings

    Public Sub New(ByVal strAnalystRecordType As String, ByVal strAccountID As String)
        MyBase.New()
        ' Only the record type and account are set. Database and crop IDs stay empty, and these
        ' direct assignments skip the setters' trimming.
        mstrAnalystRecordType = strAnalystRecordType
        mstrAccountID = strAccountID
    End Sub

    Public Sub New()
        MyBase.New()
    End Sub

    Public Function IsValidForInsert() As Boolean

        If Not IsValidForInsertUpdateGen() Then
            Return False
        End If

        Return True

    End Function

    Public Function IsValidForUpdate() As Boolean

        If Not IsValidForInsertUpdateGen() Then
            Return False
        End If
        Return True

    End Function

    Public Function IsValidForDelete() As Boolean

        If Not IsValidForDeleteGen() Then
            Return False
        End If

        Return (True)

    End Function

End Class
End Namespace

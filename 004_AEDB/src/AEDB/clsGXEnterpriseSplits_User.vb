' Adds constructors to enterprise splits, along with public insert, update and delete validators
' that delegate to the generated checks; insert and update apply identical rules.
Namespace AEDB
Partial Friend Class clsGXEnterpriseSplits

    Public Sub New(ByVal strAccountID As String, ByVal strEnterpriseID As String, ByVal decPercent As Decimal)
        MyBase.New()
        ' The fields are assigned directly, which skips the property setters. The IDs are
        ' therefore not trimmed, and the percent is not rounded until something sets it through
        ' Percent.
        mstrAccountID = strAccountID
        mstrEnterpriseID = strEnterpriseID
        mdecPercent = decPercent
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

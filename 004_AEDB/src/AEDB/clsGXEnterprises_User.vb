' Adds constructors and public validators to enterprises. Insert runs an empty-description check
' before the generated rules and replaces the duplicate-description error with a different code;
' update reuses the insert rules.
Namespace AEDB
Partial Friend Class clsGXEnterprises

    Public Sub New(ByVal strDescription As String, ByVal strNotes As String, ByVal blnIsActive As Boolean)
        MyBase.New()
        ' Direct field assignment bypasses the trimming setters, so padded arguments keep their
        ' spaces until they are reassigned through the properties.
        mstrDescription = strDescription
        mstrNotes = strNotes
        mblnIsActive = blnIsActive
    End Sub

    Public Sub New()
        MyBase.New()
    End Sub

    Public Function IsValidForInsert() As Boolean

        ' Running this first means an empty description is reported as 196, not as the generated
        ' 4751.
        If Not CheckEnterpriseName() Then
            Return False
        End If

        If Not IsValidForInsertUpdateGen() Then
            ' Only a duplicate-description failure (4876 on the Description field) is re-reported
            ' as 4893 without a field. Every other generated error is left as it was set.
            If glbError.ErrorCode = 4876 AndAlso glbError.ErrorField = menmFields.Description Then
                Call glbError.SetError(4893, "", "", "")
            End If
            Return False
        End If
        Return True

    End Function

    Public Function IsValidForUpdate() As Boolean

        Return IsValidForInsert()

    End Function

    Public Function IsValidForDelete() As Boolean

        If Not IsValidForDeleteGen() Then
            Return False
        End If

        Return (True)

    End Function

    Public Function CheckEnterpriseName() As Boolean

        If Description = String.Empty Then
            Call glbError.SetError(196, menmFields.Description, "", "", "")
            Return False
        End If
        Return True

    End Function


End Class
End Namespace

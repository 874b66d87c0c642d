''' <summary>
''' Holds one old bank reconciliation transaction in memory and checks it before it is saved or
''' removed. The string setters trim values and turn Nothing into an empty string, so validation
''' sees normalized text. IsValidForInsert and IsValidForUpdate both run IsValidForInsertUpdateGen,
''' which tests fields in a fixed order and stops at the first failure after recording one error
''' through glbError.SetError. IsValidForDelete runs IsValidForDeleteGen, which only asks
''' prvGXOldBankRecTransactions whether OldTransactionID exists. GetListKey and the delete check
''' both identify the record by OldTransactionID, not by RowID.
''' </summary>
Friend Class clsGXOldBankRecTransactions
    Protected mstrRowID As String = String.Empty
    Protected mstrOldTransactionID As String = String.Empty
    ''' <summary>
    ''' Assigning Nothing to a DateTime gives DateTime.MinValue (year 1), which is before 1/1/1900,
    ''' so a record whose date is never set fails insert and update validation.
    ''' </summary>
    Protected mdtmTransactionDate As DateTime = Nothing
    Protected mstrReference As String = String.Empty

    Friend Const mcintReferenceMinLength As Integer = 0
    ''' <summary>
    ''' Reference length is measured after the setter's trim: assigning "  ABC  " stores "ABC",
    ''' length 3, and 21 or more characters left after trimming fail validation.
    ''' </summary>
    Friend Const mcintReferenceMaxLength As Integer = 20

    ''' <summary>
    ''' Each member is passed to glbError.SetError with the matching field name, so the recorded
    ''' error names the field that failed.
    ''' </summary>
    Friend Enum menmFields
        RowID = 471
        OldTransactionID = 472
        TransactionDate = 473
        Reference = 474
    End Enum

    Public Property RowID() As String
        Get
            Return mstrRowID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrRowID = String.Empty
            Else
                mstrRowID = Value.Trim
            End If
        End Set
    End Property

    Public Property OldTransactionID() As String
        Get
            Return mstrOldTransactionID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrOldTransactionID = String.Empty
            Else
                mstrOldTransactionID = Value.Trim
            End If
        End Set
    End Property

    Public Property TransactionDate() As DateTime
        Get
            Return mdtmTransactionDate
        End Get
        Set(ByVal Value As DateTime)
            mdtmTransactionDate = Value
        End Set
    End Property

    Public Property Reference() As String
        Get
            Return mstrReference
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrReference = String.Empty
            Else
                mstrReference = Value.Trim
            End If
        End Set
    End Property

    Public Function IsValidForInsertUpdateGen() As Boolean

        'RowID - Can be String.Empty
        'OldTransactionID - Can be String.Empty
        'TransactionDate
        'Reference - Can be String.Empty
        If Len(Me.mstrRowID) <> 0 And Len(Me.mstrRowID) <> 36 Then
            ' An ID passes only when it is empty or exactly 36 characters long, so a 35-character
            ' RowID stops validation here.
            glbError.SetError(-1175107497, menmFields.RowID, "RowID", "", "")
            Return False
        ElseIf Len(Me.mstrOldTransactionID) <> 0 And Len(Me.mstrOldTransactionID) <> 36 Then
            glbError.SetError(-1175107497, menmFields.OldTransactionID, "OldTransactionID", "", "")
            Return False
        ElseIf mdtmTransactionDate < #1/1/1900# Then
            glbError.SetError(-336118012, menmFields.TransactionDate, "TransactionDate", "", "")
            Return False
        ElseIf Len(Me.mstrReference) > mcintReferenceMaxLength Then
            glbError.SetError(1183093767, menmFields.Reference, "Reference", "", "")
            Return False
        ElseIf Len(Me.mstrReference) < mcintReferenceMinLength Then
            glbError.SetError(-474765871, menmFields.Reference, "Reference", "", "")
            Return False
        End If

        Return True

    End Function

    Protected Function IsValidForDeleteGen() As Boolean

        ' Only the existence of a stored record for OldTransactionID matters here; RowID and the
        ' other fields are not looked at on delete.
        If prvGXOldBankRecTransactions.Exists(Me.mstrOldTransactionID) = False Then
            glbError.SetError(-1498521962, "", "", "")
            Return False

        End If

        Return True

    End Function

    Public Function GetListKey() As String
        Return mstrOldTransactionID
    End Function

    Public Function Clone() As clsGXOldBankRecTransactions
        ' Every field is a String, DateTime or Decimal, so setting a property on the copy does not
        ' change the original.
        Return DirectCast(Me.MemberwiseClone, clsGXOldBankRecTransactions)
    End Function

    '</CSCodeGenerator>

    Public Sub New(dtmTransactionDate As DateTime, strReference As String)
        MyBase.new()


        ' Arguments are stored as given, so the setter's trimming and Nothing-to-empty mapping do
        ' not apply to strReference here.
        mdtmTransactionDate = dtmTransactionDate
        mstrReference = strReference
    End Sub

    Public Sub New()
        MyBase.new()
    End Sub

    Public Function IsValidForInsert() As Boolean

        ' The insert and update checks are the same shared rule set, and this returns its result
        ' unchanged.
        If IsValidForInsertUpdateGen() = False Then Return False

        'No additional conditions required for Insert

        Return True

    End Function

    Public Function IsValidForUpdate() As Boolean

        If IsValidForInsertUpdateGen() = False Then Return False

        'No additional conditions required for Update

        Return True

    End Function

    Public Function IsValidForDelete() As Boolean

        If IsValidForDeleteGen() = False Then Return False

        'No additional conditions required for delete

        Return True

    End Function

End Class

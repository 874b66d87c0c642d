' Holds one row that links an account to an enterprise with a percentage, and validates that row
' before it is inserted, updated or deleted. The setters trim the strings and round the percent.
' The validation methods check each field in turn, stop at the first failure and record it through
' glbError with that field's menmFields code. Foreign keys are resolved through GetAccount and
' GetEnterprise, which look records up by key. Deletion is checked against the AccountID and
' EnterpriseID pair.
Option Strict Off
Option Explicit On

Friend Class clsGXEnterpriseSplits

    Protected mstrRowID As String = String.Empty
    Protected mstrAccountID As String = String.Empty
    Protected mstrEnterpriseID As String = String.Empty
    ''' <summary>
    ''' This field is not rounded when it is set through the three-argument constructor, which
    ''' writes it directly.
    ''' </summary>
    Protected mdecPercent As Decimal
    Friend Enum menmFields As Integer
        'Note: Value must be unique across all tables. In additions, value must not have been used in the past
        RowID = 380
        AccountID = 381
        EnterpriseID = 382
        Percent = 383
    End Enum

    Public Property RowID() As String
        Get
            Return mstrRowID
        End Get
        Set(value As String)
            ' A null value is stored as an empty string and any other value is trimmed. Validation
            ' therefore sees length 0 instead of null, and never counts surrounding spaces.
            If value Is Nothing Then
                mstrRowID = String.Empty
            Else
                mstrRowID = value.Trim
            End If
        End Set
    End Property

    Public Property AccountID() As String
        Get
            Return mstrAccountID
        End Get
        Set(value As String)
            If value Is Nothing Then
                mstrAccountID = String.Empty
            Else
                mstrAccountID = value.Trim
            End If
        End Set
    End Property

    Public Property EnterpriseID() As String
        Get
            Return mstrEnterpriseID
        End Get
        Set(value As String)
            If value Is Nothing Then
                mstrEnterpriseID = String.Empty
            Else
                mstrEnterpriseID = value.Trim
            End If
        End Set
    End Property

    ''' <summary>
    ''' These are inclusive bounds checked by IsValidForInsertUpdateGen. The same constants are
    ''' passed to the error so the message can show the allowed range.
    ''' </summary>
    Friend Const mcdecPercentMinValue As Decimal = 0
    Friend Const mcdecPercentMaxValue As Decimal = 100

    Public Property Percent() As Decimal
        Get
            Return mdecPercent
        End Get
        Set(value As Decimal)
            ' Math.Round to one decimal uses round-half-to-even by default. So 12.25 becomes 12.2,
            ' 12.35 becomes 12.4 and 33.333 becomes 33.3.
            mdecPercent = System.Math.Round(value, 1)
        End Set
    End Property

    Public Function IsValidForInsertUpdateGen() As Boolean
        ' An empty RowID passes, as for a record not yet stored. A non-empty one must have exactly
        ' the GUID length. Checks run in order and the first failure returns, so glbError holds
        ' only that error.
        If Len(mstrRowID) <> 0 And Len(mstrRowID) <> glbConstants.cintGUIDLength Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.RowID, "RowID")
            Return False
        End If

        ' AccountID is checked for length first, then for presence, then against the stored
        ' account. An empty value gets past the length test but fails the presence test as a
        ' required key.
        If Len(mstrAccountID) <> 0 And Len(mstrAccountID) <> glbConstants.cintGUIDLength Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.AccountID, "AccountID")
            Return False

        ElseIf mstrAccountID = String.Empty Then
            '''
            ''' the foreign key is nullable, must be != null
            '''
            glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.AccountID, "AccountID")
            Return False
        Else
            '''
            ''' Check if this foreign key is valid
            '''
            Dim objAccount As clsGXAccounts = GetAccount()
            If objAccount Is Nothing Then
                glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.AccountID, "AccountID")
                Return False
            Else
                ' InStr returns 0 when the account's TypeCode is not found within "EIJ", and such
                ' an account is rejected.
                If InStr("EIJ", objAccount.TypeCode) = 0 Then
                    glbError.SetError(utlMsgBase.DatagenNew.AccountWrongTypeCode, menmFields.AccountID, "AccountID")
                    Return False
                End If

                'Make sure the account is a postable account
                If objAccount.IsPostable = False Then
                    glbError.SetError(utlMsgBase.DatagenNew.AccountWrongClassCode, menmFields.AccountID, "AccountID")
                    Return False
                End If
            End If
        End If

        ' EnterpriseID goes through the same three steps as AccountID. It only has to exist, with
        ' no type check.
        If Len(mstrEnterpriseID) <> 0 And Len(mstrEnterpriseID) <> glbConstants.cintGUIDLength Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.EnterpriseID, "EnterpriseID")
            Return False
        ElseIf mstrEnterpriseID = String.Empty Then
            '''
            ''' the foreign key is nullable, must be != null
            '''
            glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.EnterpriseID, "EnterpriseID")
            Return False
        Else
            '''
            ''' Check if this foreign key is valid
            '''
            Dim objEnterprises As clsGXEnterprises = GetEnterprise()
            If objEnterprises Is Nothing Then
                glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.EnterpriseID, "EnterpriseID")
                Return False
            End If
        End If

        ' Because the setter has already rounded, 100.04 is stored as 100.0 and passes, while
        ' 100.06 becomes 100.1 and fails.
        If mdecPercent < mcdecPercentMinValue Or mdecPercent > mcdecPercentMaxValue Then
            glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.Percent, "Percent", mcdecPercentMinValue.ToString, mcdecPercentMaxValue.ToString)
            Return False
        End If

        Return True
    End Function

    Protected Function IsValidForDeleteGen() As Boolean
        ''' <summary>
        ''' The passed-in record can't be deleted because it does not exist
        ''' </summary>
        If prvGXEnterpriseSplits.Exists(mstrAccountID, mstrEnterpriseID) = False Then
            glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist)
            Return False
        End If
        Return True
    End Function

    Public Function GetAccount() As clsGXAccounts
        ' With no key set, no lookup is made and Nothing is returned. IsValidForInsertUpdateGen
        ' reaches this call only after ruling out an empty ID.
        If mstrAccountID = String.Empty Then
            Return Nothing
        Else
            Return prvGXAccounts.GetByKey(mstrAccountID)
        End If
    End Function

    Public Function GetEnterprise() As clsGXEnterprises
        If mstrEnterpriseID = String.Empty Then
            Return Nothing
        Else
            Return prvGXEnterprises.GetByKey(mstrEnterpriseID)
        End If
    End Function

    Public Function GetListKey() As String
        ' The two foreign keys are joined with a comma: AccountID "A" and EnterpriseID "B" give
        ' "A,B", the same pair used for the delete check.
        Return mstrAccountID & "," & mstrEnterpriseID
    End Function

    Public Function Clone() As clsGXEnterpriseSplits
        ' MemberwiseClone makes a shallow copy. Every field is a string or a decimal, so setting
        ' properties on the copy leaves the original unchanged.
        Return CType(Me.MemberwiseClone, clsGXEnterpriseSplits)
    End Function

    Sub New(ByVal strAccountID As String, ByVal strEnterpriseID As String, ByVal decPercent As Decimal)
        ' Fields are assigned directly, so these values skip the trimming and rounding done by the
        ' property setters.
        mstrAccountID = strAccountID
        mstrEnterpriseID = strEnterpriseID
        mdecPercent = decPercent
    End Sub

    Sub New()
        ' DO NOT DELETE
    End Sub

    Public Function IsValidForInsert() As Boolean
        ' Insert and update share one rule set, and neither adds checks of its own.
        If Me.IsValidForInsertUpdateGen = False Then
            Return False
        End If
        Return True
    End Function

    Public Function IsValidForUpdate() As Boolean
        If Me.IsValidForInsertUpdateGen = False Then
            Return False
        End If
        Return True
    End Function

    Public Function IsValidForDelete() As Boolean
        If Me.IsValidForDeleteGen = False Then
            Return False
        End If
        Return True
    End Function
End Class

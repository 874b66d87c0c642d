Option Strict Off
Option Explicit On


''' <summary>
''' Validation layer for one line of a bank reconciliation. Each line must point to an existing
''' BankRecs record through BankRecID and may point to a transaction detail.
''' </summary>
Friend Class clsGXBankRecDetails
    '---------------------------------------------------------------------------------------
    ' Class clsGXBankRecDetails, implementation of Data Layer for the
    ' "BankRecDetails" TABLE
    '
    ' INSERT, UPDATE, DELETE Routines for the
    ' database TABLE "BankRecDetails"
    '

    '
    ' Declaration of Fields of TABLE BankRecDetails
    '
    Protected mstrRowID As String
    Protected mstrBankRecDetailID As String
    Protected mstrBankRecID As String
    Protected mstrTransactionDetailID As String
    Protected mdtmTransactionDate As Date
    Protected mstrReference As String
    Protected mstrDescription As String
    Protected mblnItemCleared As Boolean
    Protected mstrColumn As String
    Protected mdecAmount As Decimal

    '
    ' Declaration of Properties for the Fields of TABLE BankRecDetails
    '
    Public Property RowID() As String
        Get
            RowID = mstrRowID
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then mstrRowID = String.Empty Else mstrRowID = value.Trim
        End Set
    End Property

    Public Property BankRecDetailID() As String
        Get
            BankRecDetailID = mstrBankRecDetailID
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then mstrBankRecDetailID = String.Empty Else mstrBankRecDetailID = value.Trim
        End Set
    End Property

    Public Property BankRecID() As String
        Get
            BankRecID = mstrBankRecID
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then mstrBankRecID = String.Empty Else mstrBankRecID = value.Trim
        End Set
    End Property

    Public Property TransactionDetailID() As String
        Get
            TransactionDetailID = mstrTransactionDetailID
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then mstrTransactionDetailID = String.Empty Else mstrTransactionDetailID = value.Trim
        End Set
    End Property

    Public Property TransactionDate() As Date
        Get
            TransactionDate = mdtmTransactionDate
        End Get
        Set(ByVal value As Date)
            mdtmTransactionDate = value
        End Set
    End Property

    Public Property Reference() As String
        Get
            Reference = mstrReference
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then mstrReference = String.Empty Else mstrReference = value.Trim
        End Set
    End Property

    Public Property Description() As String
        Get
            Description = mstrDescription
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then mstrDescription = String.Empty Else mstrDescription = value.Trim
        End Set
    End Property

    Public Property ItemCleared() As Boolean
        Get
            ItemCleared = mblnItemCleared
        End Get
        Set(ByVal value As Boolean)
            mblnItemCleared = value
        End Set
    End Property

    Public Property Column() As String
        Get
            Column = mstrColumn
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then mstrColumn = String.Empty Else mstrColumn = value.Trim
        End Set
    End Property

    Public Property Amount() As Decimal
        Get
            Amount = mdecAmount
        End Get
        Set(ByVal value As Decimal)
            ' Rounded to four places with banker's rounding, e.g. 1.23445 becomes 1.2344.
            ' Validation still accepts at most two decimals, so 12.3457 is stored but later
            ' rejected.
            mdecAmount = Math.Round(value, 4)
        End Set
    End Property

    '
    ' Declaration of Fields Limits for TABLE "BankRecDetails"
    '
    Friend Const mcintReferenceMinLength As Integer = 0
    ''' <summary>
    ''' Lengths are compared after the setters have trimmed leading and trailing spaces.
    ''' </summary>
    Friend Const mcintReferenceMaxLength As Integer = 20
    ''' <summary>
    ''' Description needs at least one character, while Reference may be empty.
    ''' </summary>
    Friend Const mcintDescriptionMinLength As Integer = 1
    Friend Const mcintDescriptionMaxLength As Integer = 50
    ''' <summary>
    ''' Line amounts cannot be negative, unlike the balances in BankRecs. Both limits are inclusive:
    ''' 0 and 99999999.99 pass, 100000000 fails.
    ''' </summary>
    Friend Const mcdecAmountMinValue As Decimal = 0D
    Friend Const mcdecAmountMaxValue As Decimal = 99999999.99D

    '
    ' Validation Function for INSERT and UPDATE
    ' Validates Values for each Field of the Table [BankRecDetails]
    ' However, it does not validate the primary key uniqueness or 
    ' relations to other entities or uniqueness in any parent-child relationship
    '
    Public Function IsValidForInsertUpdateGen() As Boolean
        ' Checks run in order and only the first failure is reported. Each ID may be empty or
        ' exactly 36 characters.
        If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
            glbError.SetError(-1175107497, menmFields.RowID, "RowID") '-1175107497  Invalid length of RowID field. Allowed length: {0} characters
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrBankRecDetailID) <> 0 And Len(mstrBankRecDetailID) <> 36 Then
            glbError.SetError(-1175107497, menmFields.BankRecDetailID, "BankRecDetailID") '-1175107497  Invalid length of RowID field. Allowed length: {0} characters
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrBankRecID) <> 0 And Len(mstrBankRecID) <> 36 Then
            glbError.SetError(-1175107497, menmFields.BankRecID, "BankRecID") '-1175107497  Invalid length of RowID field. Allowed length: {0} characters
            IsValidForInsertUpdateGen = False
        ElseIf mstrBankRecID = "" Then
            glbError.SetError(1067296858, menmFields.BankRecID, "BankRecID") '1067296858  BankRecID is mandatory
            IsValidForInsertUpdateGen = False
        ElseIf GetBankRec() Is Nothing Then
            glbError.SetError(888933933, menmFields.BankRecID, "BankRecID") '888933933  Referenced BankRecID does not exist in database
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrTransactionDetailID) <> 0 And Len(mstrTransactionDetailID) <> 36 Then
            glbError.SetError(-1175107497, menmFields.TransactionDetailID, "TransactionDetailID") '-1175107497  Invalid length of RowID field. Allowed length: {0} characters
            IsValidForInsertUpdateGen = False
        ElseIf mstrTransactionDetailID <> "" AndAlso GetTransactionDetail() Is Nothing Then
            glbError.SetError(888933933, menmFields.TransactionDetailID, "TransactionDetailID") '888933933  Referenced TransactionDetailID does not exist in database
            IsValidForInsertUpdateGen = False
        ElseIf mdtmTransactionDate < #1/1/1900# Then
            glbError.SetError(-336118012, menmFields.TransactionDate, "TransactionDate") '-336118012 TransactionDate date should be greater than or equal to 1/1/1900
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrReference) > mcintReferenceMaxLength Then
            glbError.SetError(1183093767, menmFields.Reference, "Reference") '1183093767  Length of PairNumber field is limited with {1} characters
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrReference) < 0 Then
            glbError.SetError(-474765871, menmFields.Reference, "Reference") '-474765871  Invalid length of Name field. Please enter at least {1} characters
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrDescription) > mcintDescriptionMaxLength Then
            glbError.SetError(1183093767, menmFields.Description, "Description") '1183093767  Length of PairNumber field is limited with {1} characters
            IsValidForInsertUpdateGen = False
        ElseIf Len(mstrDescription) < 1 Then
            glbError.SetError(-474765871, menmFields.Description, "Description") '-474765871  Invalid length of Name field. Please enter at least {1} characters
            IsValidForInsertUpdateGen = False
        ElseIf StExists(genmSStatic.Column, mstrColumn) = False Then
            glbError.SetError(-1443298289, menmFields.Column, "Column") '-1443298289 Column should be one of the values in the Static Table under the Column code number
            IsValidForInsertUpdateGen = False
        ElseIf (mdecAmount < mcdecAmountMinValue) Or (mdecAmount > mcdecAmountMaxValue) Then
            glbError.SetError(-272612277, menmFields.Amount, "Amount", mcdecAmountMinValue.ToString, mcdecAmountMaxValue.ToString) '-272612277 Number should be from {1} to {2}
            IsValidForInsertUpdateGen = False
        ElseIf utlCmn.CheckDecimals(mdecAmount, 2) = False Then
            glbError.SetError(112174595, menmFields.Amount, "Amount", "2")  '112174595  The number {0} cannot contain more than {1} significant decimals
            IsValidForInsertUpdateGen = False
        Else
            IsValidForInsertUpdateGen = True
        End If
    End Function

    '
    ' Validation Function for DELETE
    ' Checks that the record exists in the database
    '
    Protected Function IsValidForDeleteGen() As Boolean
        ' Existence is tested by BankRecDetailID only. A detail has no child records, so nothing
        ' else blocks deletion.
        If prvGXBankRecDetails.Exists(mstrBankRecDetailID) = False Then
            glbError.SetError(-1498521962) '-1498521962  Record not found. Cannot be deleted
            IsValidForDeleteGen = False
        Else
            IsValidForDeleteGen = True
        End If
    End Function


    '
    ' Retrieves a related object of CLASS clsGXBankRecs into a Parent Object
    ' on a Parent field BankRecID
    '
    Public Function GetBankRec() As clsGXBankRecs
        If mstrBankRecID = "" Then
            GetBankRec = Nothing
            Exit Function
        End If
        GetBankRec = prvGXBankRecs.GetByKey(mstrBankRecID)
    End Function

    '
    ' Retrieves a related object of CLASS clsGXTransactionDetails into a Parent Object
    ' on a Parent field TransactionDetailiD
    '
    Public Function GetTransactionDetail() As clsGXTransactionDetails
        If mstrTransactionDetailID = "" Then
            GetTransactionDetail = Nothing
            Exit Function
        End If
        GetTransactionDetail = prvGXTransactionDetails.GetByKey(mstrTransactionDetailID)
    End Function

    '
    ' Returns an identifier of class instance, which identifies it from other objects
    '
    Public Function GetListKey() As String
        ' Both constructors leave BankRecDetailID empty, so the key is empty until the ID is
        ' assigned.
        GetListKey = mstrBankRecDetailID
    End Function

    '
    ' Clone an object
    '
    Public Function Clone() As clsGXBankRecDetails
        Clone = MemberwiseClone()
    End Function

    '
    ' Constructor with fields assignment
    '
    Public Sub New(ByVal strBankRecID As String, _
                   ByVal strTransactionDetailID As String, _
                   ByVal dtmTransactionDate As Date, _
                   ByVal strReference As String, _
                   ByVal strDescription As String, _
                   ByVal blnItemCleared As Boolean, _
                   ByVal strColumn As String, _
                   ByVal decAmount As Decimal)
        ' Arguments are stored as passed, without the Trim and four-place rounding of the setters.
        ' For example, decAmount 12.345 stays 12.345 and fails the two-decimal check.
        ' BankRecDetailID stays empty.
        mstrRowID = String.Empty
        mstrBankRecDetailID = String.Empty
        mstrBankRecID = String.Empty
        mstrTransactionDetailID = String.Empty
        mdtmTransactionDate = Nothing
        mstrReference = String.Empty
        mstrDescription = String.Empty
        ' Every newly built line starts as not belonging to an old reconciliation.
        mblnOldTransaction = False
        mstrBankRecID = strBankRecID
        mstrTransactionDetailID = strTransactionDetailID
        mdtmTransactionDate = dtmTransactionDate
        mstrReference = strReference
        mstrDescription = strDescription
        mblnItemCleared = blnItemCleared
        mstrColumn = strColumn
        mdecAmount = decAmount
    End Sub

    '
    ' Default Constructor
    '
    Public Sub New()
        ' Column and Amount are not set here, so Column keeps its default Nothing and Amount stays
        ' 0.
        mstrRowID = String.Empty
        mstrBankRecDetailID = String.Empty
        mstrBankRecID = String.Empty
        mstrTransactionDetailID = String.Empty
        mdtmTransactionDate = Nothing
        mstrReference = String.Empty
        mstrDescription = String.Empty
        mblnOldTransaction = False
    End Sub

    '
    ' The AuditNumber property is set by the GridControl when the
    ' DataTable is modified to ensure data integrity
    ' later at the stage of database update the AuditNumber is checked
    '
    Private mintAuditNumber As Integer
    Public Property AuditNumber() As Integer
        Get
            AuditNumber = mintAuditNumber
        End Get
        Set(ByVal value As Integer)
            mintAuditNumber = value
        End Set
    End Property

    '
    ' The following property is a flag indicating that the BankRecDetail loaded from the database belongs
    ' to the old BankRec. It will be checked at the stage of menu COA->Update and only new entities
    ' will be written to the database
    '
    Private mblnOldTransaction As Boolean
    ''' <summary>
    ''' Stored only; this class never reads it during validation. Both constructors reset it to
    ''' False.
    ''' </summary>
    Public Property IsOldTransaction() As Boolean
        Get
            IsOldTransaction = mblnOldTransaction
        End Get
        Set(ByVal value As Boolean)
            mblnOldTransaction = value
        End Set
    End Property

    '
    ' The following Enum represent mapping for table fields
    ' to the localized table descriptions in Error Messages.dat file
    '
    Friend Enum menmFields
        RowID = 60 ' Row ID
        BankRecDetailID = 61 ' BankRecDetailID
        BankRecID = 62 ' BankRecID
        TransactionDetailID = 63 ' TransactionDetailID
        TransactionDate = 64 ' Transaction Date
        Reference = 65 ' Reference
        Description = 66 ' Description
        ItemCleared = 67 ' Item Cleared
        Column = 68 ' Column
        Amount = 69 ' Amount
    End Enum

    '
    ' Validation Function for INSERT
    ' Validates if the new record conforms the following criteria:
    '   - Valid constraints on table fields (from IfValidForInsertUpdateGen function)
    '
    Public Function IsValidForInsert() As Boolean
        ' Insert and update apply the same field checks; uniqueness of BankRecDetailID is not
        ' tested.
        If IsValidForInsertUpdateGen() = False Then
            IsValidForInsert = False
        Else
            IsValidForInsert = True
        End If
    End Function

    '
    ' Validation Function for UPDATE
    ' Validates if the edited record conforms the following criteria:
    '   - Valid constraints on table fields (from IfValidForInsertUpdateGen function)
    '
    Public Function IsValidForUpdate() As Boolean
        If IsValidForInsertUpdateGen() = False Then
            IsValidForUpdate = False
        Else
            IsValidForUpdate = True
        End If
    End Function

    '
    ' Validation Function for DELETE
    ' Checks if the record can be deleted from the Table without causing
    ' and non-referential integrity
    '
    Public Function IsValidForDelete() As Boolean
        If IsValidForDeleteGen() = False Then
            IsValidForDelete = False
        Else
            IsValidForDelete = True
        End If
    End Function

End Class

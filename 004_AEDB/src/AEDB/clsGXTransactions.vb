' Holds one transaction record as trimmed, rounded field values and decides whether it may be
' inserted, updated or deleted. Callers set the properties or use the full constructor, then call
' IsValidForInsert, IsValidForUpdate or IsValidForDelete. Each of these returns False at the first
' rule that fails, after recording an error code and a menmFields value through glbError, so one
' call reports one error. Insert validation runs the generic field checks first, then the date,
' amount, divider-date and printing rules in UserCheck, then the debit/credit balance of the
' supplied detail lines. Update adds a rule that an existing reversal link cannot be redirected.
' Delete refuses while any other table still refers to the transaction.
Namespace AEDB
Friend Class clsGXTransactions

#Region "Data"
    ''' <summary>
    ''' Fields are Protected, so derived classes can read and write them directly and bypass the
    ''' trimming and rounding that the property setters apply.
    ''' </summary>
    Protected mstrRowID As String = String.Empty
    Protected mstrTransactionID As String = String.Empty
    Protected mdtmDateCreated As Date
    Protected mintAuditNumber As Integer
    ''' <summary>
    ''' Starts at New Date, which is 1 January 0001. That is earlier than the 1900 floor in
    ''' IsValidForInsertUpdateGen, so a record whose transaction date is never set fails validation.
    ''' </summary>
    Protected mdtmTransactionDate As Date = New Date
    ''' <summary>
    ''' This field and the other code fields (PSTBasis, PSTDetail, ScreenEnteredWith,
    ''' RemittanceType) have no initializer, so they stay Nothing until a property setter or the
    ''' full constructor assigns them.
    ''' </summary>
    Protected mstrTransactionType As String
    Protected mblnIsOpeningBalance As Boolean
    Protected mblnIsFullyEditable As Boolean
    Protected mblnWasAddedByAccountant As Boolean
    Protected mstrReference As String = String.Empty
    Protected mstrDescription As String = String.Empty
    Protected mdecAmount As Decimal
    Protected mstrTransactionIDBeingReversed As String = String.Empty
    Protected mblnIsCash As Boolean
    Protected mblnIsCheque As Boolean
    Protected mblnIsCreditCard As Boolean
    Protected mblnIsCharge As Boolean
    Protected mstrNameAndAddress As String = String.Empty
    Protected mstrPSAContactID As String = String.Empty
    Protected mdecGSTRate As Decimal
    Protected mdecPSTRate As Decimal
    Protected mstrPSTBasis As String
    Protected mstrPSTDetail As String
    Protected mintSoftwareVersionEnteredWith As Integer
    Protected mstrInternalNotes As String = String.Empty
    Protected mstrExternalNotes As String = String.Empty
    Protected mstrScreenEnteredWith As String
    Protected mstrRemittanceType As String
    Protected mblnPrintChecked As Boolean
    Protected mblnHasBeenPrinted As Boolean

    ''' <summary>
    ''' Limits used by IsValidForInsertUpdateGen. Lengths are measured on the text as the setters
    ''' leave it, after trimming, and every bound is inclusive.
    ''' </summary>
    Friend Const mcintReferenceMinLength As Integer = 0
    Friend Const mcintReferenceMaxLength As Integer = 20
    Friend Const mcintDescriptionMinLength As Integer = 1
    Friend Const mcintDescriptionMaxLength As Integer = 50
    ''' <summary>
    ''' 99999999.99 passes and 100000000 fails with code 4752, which IsValidForInsert then replaces
    ''' with code 5244 for this field.
    ''' </summary>
    Friend Const mcdecAmountMinValue As Decimal = -99999999.99@
    Friend Const mcdecAmountMaxValue As Decimal = 99999999.99@
    Friend Const mcintNameAndAddressMinLength As Integer = 0
    Friend Const mcintNameAndAddressMaxLength As Integer = 240
    ''' <summary>
    ''' Both tax rates must lie between 0 and 1 inclusive, and they are checked after the setters
    ''' have rounded them to five places.
    ''' </summary>
    Friend Const mcdecGSTRateMinValue As Decimal = 0
    Friend Const mcdecGSTRateMaxValue As Decimal = 1
    Friend Const mcdecPSTRateMinValue As Decimal = 0
    Friend Const mcdecPSTRateMaxValue As Decimal = 1
    Friend Const mcintSoftwareVersionEnteredWithMinValue As Integer = 0
    Friend Const mcintSoftwareVersionEnteredWithMaxValue As Integer = 99999999

#End Region

#Region "Properties"
    Public Property RowID() As String
        Get
            RowID = mstrRowID
        End Get
        Set(ByVal Value As String)
            ' Every string setter follows this pattern: Nothing becomes an empty string and any
            ' other value is trimmed. After the setter runs, the getter never returns Nothing, and
            ' the length checks see the trimmed length.
            If Information.IsNothing(Value) Then
                mstrRowID = String.Empty
            Else
                mstrRowID = Value.Trim
            End If
        End Set
    End Property

    Public Property TransactionID() As String
        Get
            TransactionID = mstrTransactionID
        End Get
        Set(ByVal Value As String)
            If Information.IsNothing(Value) Then
                mstrTransactionID = String.Empty
            Else
                mstrTransactionID = Value.Trim
            End If
        End Set
    End Property

    ''' <summary>
    ''' No validation rule in this class checks the creation date.
    ''' </summary>
    Public Property DateCreated() As Date
        Get
            DateCreated = mdtmDateCreated
        End Get
        Set(ByVal Value As Date)
            mdtmDateCreated = Value
        End Set
    End Property


    ''' <summary>
    ''' Must be unique among stored transactions, which the duplicate lookup at the end of
    ''' IsValidForInsertUpdateGen enforces.
    ''' </summary>
    Public Property AuditNumber() As Integer
        Get
            AuditNumber = mintAuditNumber
        End Get
        Set(ByVal Value As Integer)
            mintAuditNumber = Value
        End Set
    End Property

    Public Property TransactionDate() As Date
        Get
            TransactionDate = mdtmTransactionDate
        End Get
        Set(ByVal Value As Date)
            mdtmTransactionDate = Value
        End Set
    End Property

    Public Property TransactionType() As String
        Get
            TransactionType = mstrTransactionType
        End Get
        Set(ByVal Value As String)
            If Information.IsNothing(Value) Then
                mstrTransactionType = String.Empty
            Else
                mstrTransactionType = Value.Trim
            End If
        End Set
    End Property

    Public Property IsOpeningBalance() As Boolean
        Get
            IsOpeningBalance = mblnIsOpeningBalance
        End Get
        Set(ByVal Value As Boolean)
            mblnIsOpeningBalance = Value
        End Set
    End Property

    Public Property IsFullyEditable() As Boolean
        Get
            IsFullyEditable = mblnIsFullyEditable
        End Get
        Set(ByVal Value As Boolean)
            mblnIsFullyEditable = Value
        End Set
    End Property

    Public Property WasAddedByAccountant() As Boolean
        Get
            WasAddedByAccountant = mblnWasAddedByAccountant
        End Get
        Set(ByVal Value As Boolean)
            mblnWasAddedByAccountant = Value
        End Set
    End Property

    Public Property Reference() As String
        Get
            Reference = mstrReference
        End Get
        Set(ByVal Value As String)
            If Information.IsNothing(Value) Then
                mstrReference = String.Empty
            Else
                mstrReference = Value.Trim
            End If
        End Set
    End Property

    Public Property Description() As String
        Get
            Description = mstrDescription
        End Get
        Set(ByVal Value As String)
            ' A description made only of spaces trims to an empty string and then fails the
            ' one-character minimum.
            If Information.IsNothing(Value) Then
                mstrDescription = String.Empty
            Else
                mstrDescription = Value.Trim
            End If
        End Set
    End Property

    Public Property Amount() As Decimal
        Get
            Amount = mdecAmount
        End Get
        Set(ByVal Value As Decimal)
            ' Rounded to four places using Decimal.Round's default midpoint-to-even rule. For
            ' example, 12.345678 becomes 12.3457 and 0.00005 becomes 0.0000.
            mdecAmount = Decimal.Round(Value, 4)
        End Set
    End Property

    Public Property TransactionIDBeingReversed() As String
        Get
            TransactionIDBeingReversed = mstrTransactionIDBeingReversed
        End Get
        Set(ByVal Value As String)
            If Information.IsNothing(Value) Then
                mstrTransactionIDBeingReversed = String.Empty
            Else
                mstrTransactionIDBeingReversed = Value.Trim
            End If
        End Set
    End Property

    Public Property IsCash() As Boolean
        Get
            IsCash = mblnIsCash
        End Get
        Set(ByVal Value As Boolean)
            mblnIsCash = Value
        End Set
    End Property

    Public Property IsCheque() As Boolean
        Get
            IsCheque = mblnIsCheque
        End Get
        Set(ByVal Value As Boolean)
            mblnIsCheque = Value
        End Set
    End Property

    Public Property IsCreditCard() As Boolean
        Get
            IsCreditCard = mblnIsCreditCard
        End Get
        Set(ByVal Value As Boolean)
            mblnIsCreditCard = Value
        End Set
    End Property

    Public Property IsCharge() As Boolean
        Get
            IsCharge = mblnIsCharge
        End Get
        Set(ByVal Value As Boolean)
            mblnIsCharge = Value
        End Set
    End Property

    Public Property NameAndAddress() As String
        Get
            NameAndAddress = mstrNameAndAddress
        End Get
        Set(ByVal Value As String)
            If Information.IsNothing(Value) Then
                mstrNameAndAddress = String.Empty
            Else
                mstrNameAndAddress = Value.Trim
            End If
        End Set
    End Property

    Public Property PSAContactID() As String
        Get
            PSAContactID = mstrPSAContactID
        End Get
        Set(ByVal Value As String)
            If Information.IsNothing(Value) Then
                mstrPSAContactID = String.Empty
            Else
                mstrPSAContactID = Value.Trim
            End If
        End Set
    End Property

    Public Property GSTRate() As Decimal
        Get
            GSTRate = mdecGSTRate
        End Get
        Set(ByVal Value As Decimal)
            ' Rounded to five places before any range check, so 0.123456 is stored as 0.12346. The
            ' PST rate setter does the same.
            mdecGSTRate = Decimal.Round(Value, 5)
        End Set
    End Property

    Public Property PSTRate() As Decimal
        Get
            PSTRate = mdecPSTRate
        End Get
        Set(ByVal Value As Decimal)
            mdecPSTRate = Decimal.Round(Value, 5)
        End Set
    End Property

    Public Property PSTBasis() As String
        Get
            PSTBasis = mstrPSTBasis
        End Get
        Set(ByVal Value As String)
            If Information.IsNothing(Value) Then
                mstrPSTBasis = String.Empty
            Else
                mstrPSTBasis = Value.Trim
            End If
        End Set
    End Property

    Public Property PSTDetail() As String
        Get
            PSTDetail = mstrPSTDetail
        End Get
        Set(ByVal Value As String)
            If Information.IsNothing(Value) Then
                mstrPSTDetail = String.Empty
            Else
                mstrPSTDetail = Value.Trim
            End If
        End Set
    End Property

    Public Property SoftwareVersionEnteredWith() As Integer
        Get
            SoftwareVersionEnteredWith = mintSoftwareVersionEnteredWith
        End Get
        Set(ByVal Value As Integer)
            mintSoftwareVersionEnteredWith = Value
        End Set
    End Property

    Public Property InternalNotes() As String
        Get
            InternalNotes = mstrInternalNotes
        End Get
        Set(ByVal Value As String)
            If Information.IsNothing(Value) Then
                mstrInternalNotes = String.Empty
            Else
                mstrInternalNotes = Value.Trim
            End If
        End Set
    End Property

    Public Property ExternalNotes() As String
        Get
            ExternalNotes = mstrExternalNotes
        End Get
        Set(ByVal Value As String)
            If Information.IsNothing(Value) Then
                mstrExternalNotes = String.Empty
            Else
                mstrExternalNotes = Value.Trim
            End If
        End Set
    End Property

    Public Property ScreenEnteredWith() As String
        Get
            ScreenEnteredWith = mstrScreenEnteredWith
        End Get
        Set(ByVal Value As String)
            If Information.IsNothing(Value) Then
                mstrScreenEnteredWith = String.Empty
            Else
                mstrScreenEnteredWith = Value.Trim
            End If
        End Set
    End Property

    Public Property RemittanceType() As String
        Get
            RemittanceType = mstrRemittanceType
        End Get
        Set(ByVal Value As String)
            If Information.IsNothing(Value) Then
                ' An empty remittance type is allowed; only a non-empty value is checked against
                ' the static list.
                mstrRemittanceType = String.Empty
            Else
                mstrRemittanceType = Value.Trim
            End If
        End Set
    End Property

    ''' <summary>
    ''' When this is True, UserCheck requires NameAndAddress to be non-empty.
    ''' </summary>
    Public Property PrintChecked() As Boolean
        Get
            PrintChecked = mblnPrintChecked
        End Get
        Set(ByVal Value As Boolean)
            mblnPrintChecked = Value
        End Set
    End Property

    Public Property HasBeenPrinted() As Boolean
        Get
            HasBeenPrinted = mblnHasBeenPrinted
        End Get
        Set(ByVal Value As Boolean)
            mblnHasBeenPrinted = Value
        End Set
    End Property

#End Region
    ' * <exclude/>
    Public Function IsValidForInsertUpdateGen() As Boolean
        ' Holds any stored transaction found with the same audit number, for the duplicate test at
        ' the end.
        Dim clsChecking As clsGXTransactions = Nothing

        With Me
            ' Identifier fields must be either empty or exactly 36 characters long. Len returns
            ' zero for Nothing, so an identifier that was never set passes this check.
            If Len(.mstrRowID) <> 0 And Len(.mstrRowID) <> 36 Then
                Call glbError.SetError(4754, clsGXTransactions.menmFields.RowID, "RowID")
                Return False
            End If

            If Len(.mstrTransactionID) <> 0 And Len(.mstrTransactionID) <> 36 Then
                Call glbError.SetError(4754, clsGXTransactions.menmFields.TransactionID, "TransactionID")
                Return False
            End If

            ' Example: the default date of 1 January 0001 fails here with code 3362, while 1
            ' January 1900 itself passes because the comparison is strictly less-than.
            If .mdtmTransactionDate < #1/1/1900# Then
                Call glbError.SetError(3362, clsGXTransactions.menmFields.TransactionDate, "TransactionDate")
                Return False
            End If

            ' Code values must exist in the matching mgrGXStatic list. Unlike RemittanceType, an
            ' empty or Nothing transaction type is still passed to StExists.
            If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.TransactionType, .mstrTransactionType) Then
                Call glbError.SetError(3029, clsGXTransactions.menmFields.TransactionType, "TransactionType")
                Return False
            End If

            ' A 21-character reference fails the maximum of 20 with code 3014. The lower-bound
            ' branch reports code 4751.
            If Len(.mstrReference) > mcintReferenceMaxLength Then
                Call glbError.SetError(3014, clsGXTransactions.menmFields.Reference, "Reference")
                Return False
            ElseIf Len(.mstrReference) < mcintReferenceMinLength Then
                Call glbError.SetError(4751, clsGXTransactions.menmFields.Reference, "Reference")
                Return False
            End If

            If Len(.mstrDescription) > mcintDescriptionMaxLength Then
                Call glbError.SetError(3014, clsGXTransactions.menmFields.Description, "Description")
                Return False
            ElseIf Len(.mstrDescription) < mcintDescriptionMinLength Then
                Call glbError.SetError(4751, clsGXTransactions.menmFields.Description, "Description")
                Return False
            End If

            ' Range failures pass the bounds as strings so the error can quote them. For example,
            ' -100000000 fails with code 4752.
            If .mdecAmount < mcdecAmountMinValue Or .mdecAmount > mcdecAmountMaxValue Then
                Call glbError.SetError(4752, clsGXTransactions.menmFields.Amount, "Amount", mcdecAmountMinValue.ToString, mcdecAmountMaxValue.ToString)
                Return False
            End If

            If Len(.mstrTransactionIDBeingReversed) <> 0 And Len(.mstrTransactionIDBeingReversed) <> 36 Then
                Call glbError.SetError(4754, clsGXTransactions.menmFields.TransactionIDBeingReversed, "TransactionIDBeingReversed")
                Return False
            End If

            ' A non-empty reversal link must resolve to a stored transaction, otherwise code 3018
            ' is raised. The length check above returns first, so a malformed id never reaches the
            ' lookup.
            If .mstrTransactionIDBeingReversed <> String.Empty Then
                If .GetTransactionBeingReversed Is Nothing Then
                    Call glbError.SetError(3018, clsGXTransactions.menmFields.TransactionIDBeingReversed, "TransactionIDBeingReversed")
                    Return False
                End If
            End If

            If Len(.mstrNameAndAddress) > mcintNameAndAddressMaxLength Then
                Call glbError.SetError(3014, clsGXTransactions.menmFields.NameAndAddress, "NameAndAddress")
                Return False
            ElseIf Len(.mstrNameAndAddress) < mcintNameAndAddressMinLength Then
                Call glbError.SetError(4751, clsGXTransactions.menmFields.NameAndAddress, "NameAndAddress")
                Return False
            End If

            If Len(.mstrPSAContactID) <> 0 And Len(.mstrPSAContactID) <> 36 Then
                Call glbError.SetError(4754, clsGXTransactions.menmFields.PSAContactID, "PSAContactID")
                Return False
            End If

            ' The same existence rule applies to the contact link: a non-empty id that
            ' GetPSAContact cannot resolve fails with code 3018.
            If .mstrPSAContactID <> String.Empty Then
                If .GetPSAContact Is Nothing Then
                    Call glbError.SetError(3018, clsGXTransactions.menmFields.PSAContactID, "PSAContactID")
                    Return False
                End If
            End If

            If .mdecGSTRate < mcdecGSTRateMinValue Or .mdecGSTRate > mcdecGSTRateMaxValue Then
                Call glbError.SetError(4752, clsGXTransactions.menmFields.GSTRate, "GSTRate", mcdecGSTRateMinValue.ToString, mcdecGSTRateMaxValue.ToString)
                Return False
            End If

            If .mdecPSTRate < mcdecPSTRateMinValue Or .mdecPSTRate > mcdecPSTRateMaxValue Then
                Call glbError.SetError(4752, clsGXTransactions.menmFields.PSTRate, "PSTRate", mcdecPSTRateMinValue.ToString, mcdecPSTRateMaxValue.ToString)
                Return False
            End If

            If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.PSTBasis, .mstrPSTBasis) Then
                Call glbError.SetError(3029, clsGXTransactions.menmFields.PSTBasis, "PSTBasis")
                Return False
            End If

            If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.PSTDetail, .mstrPSTDetail) Then
                Call glbError.SetError(3029, clsGXTransactions.menmFields.PSTDetail, "PSTDetail")
                Return False
            End If

            ' Range check on the stored integer; for example, 100000000 fails and 0 passes.
            If .mintSoftwareVersionEnteredWith < mcintSoftwareVersionEnteredWithMinValue Or .mintSoftwareVersionEnteredWith > mcintSoftwareVersionEnteredWithMaxValue Then
                Call glbError.SetError(4752, clsGXTransactions.menmFields.SoftwareVersionEnteredWith, "SoftwareVersionEnteredWith", mcintSoftwareVersionEnteredWithMinValue.ToString, mcintSoftwareVersionEnteredWithMaxValue.ToString)
                Return False
            End If


            If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.TransactionScreen, .mstrScreenEnteredWith) Then
                Call glbError.SetError(3029, clsGXTransactions.menmFields.ScreenEnteredWith, "ScreenEnteredWith")
                Return False
            End If


            ' Visual Basic's string comparison treats Nothing as equal to an empty string, so both
            ' an unset and an empty remittance type skip the static-list check.
            If .mstrRemittanceType <> String.Empty Then
                If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.RemittanceType, .mstrRemittanceType) Then
                    Call glbError.SetError(3029, clsGXTransactions.menmFields.RemittanceType, "RemittanceType")
                    Return False
                End If
            End If

            'Ensure it is not duplicated
            clsChecking = prvGXTransactions.GetByAuditNumber(.mintAuditNumber)
            ' A record with the same audit number counts as a duplicate only when its RowID
            ' differs. Re-validating a stored row therefore passes, while a new row with an empty
            ' RowID clashes with any stored row that has a RowID.
            If Not clsChecking Is Nothing Then
                If clsChecking.RowID <> .mstrRowID Then
                    Call glbError.SetError(4876, clsGXTransactions.menmFields.AuditNumber, "AuditNumber")
                    Return False
                End If
            End If

            ' Reached only when every rule above passed, so glbError has not been set by this
            ' method.
            Return True
        End With
    End Function

    ' * <exclude/>
    Protected Function IsValidForDeleteGen() As Boolean

        ' Deletion requires the transaction to exist and to have no dependent rows. Each count
        ' below is checked in order, and the first non-zero count stops the check with code 3016
        ' and the description of the blocking table. The transaction's own detail lines also block
        ' deletion, so they have to be removed before this can pass.
        With Me
            'Ensure it hasn't been used

            If Not prvGXTransactions.Exists(mstrTransactionID) Then
                ' A transaction that is not stored fails with code 3017 before any dependency
                ' count runs.
                Call glbError.SetError(3017)
                Return False
            End If

            ' Detail lines that pay off this transaction are checked before the transaction's own
            ' lines; both report the TransactionDetails table.
            If prvGXTransactionDetails.CountByTransactionIDBeingPaidOff(mstrTransactionID) > 0 Then
                Call glbError.SetError(3016, clsGXTransactions.menmFields.TransactionID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.TransactionDetails))
                Return False
            End If

            If prvGXTransactionDetails.CountByTransactionID(mstrTransactionID) > 0 Then
                Call glbError.SetError(3016, clsGXTransactions.menmFields.TransactionID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.TransactionDetails))
                Return False
            End If

            ' A transaction whose reversal link points at this one blocks deletion, so the link
            ' checked by IsValidForInsertUpdateGen continues to find a stored record.
            If prvGXTransactions.CountByTransactionIDBeingReversed(mstrTransactionID) > 0 Then
                Call glbError.SetError(3016, clsGXTransactions.menmFields.TransactionID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Transactions))
                Return False
            End If

            ' The remaining checks cover pay cheques, import records, tax remittances and payroll
            ' remittances, in that order. Only the first table that still holds a reference is
            ' reported.
            If prvGXPayCheques.CountByTransactionID(mstrTransactionID) > 0 Then
                Call glbError.SetError(3016, clsGXTransactions.menmFields.TransactionID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.PayCheques))
                Return False
            End If

            If prvGXFMPROImportRecords.CountByTransactionID(mstrTransactionID) > 0 Then
                Call glbError.SetError(3016, clsGXTransactions.menmFields.TransactionID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.FMPROImportRecords))
                Return False
            End If

            If prvGXTaxRemittances.CountByTransactionID(mstrTransactionID) > 0 Then
                Call glbError.SetError(3016, clsGXTransactions.menmFields.TransactionID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.TaxRemittances))
                Return False
            End If

            If prvGXPayrollRemittances.CountByTransactionID(mstrTransactionID) > 0 Then
                Call glbError.SetError(3016, clsGXTransactions.menmFields.TransactionID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.PayrollRemittances))
                Return False
            End If

            Return True

        End With

    End Function

    ''' <summary>
    ''' Returns Nothing without a lookup when no reversal link is set; otherwise returns whatever
    ''' prvGXTransactions.GetByKey yields. IsValidForInsertUpdateGen treats a Nothing result for a
    ''' non-empty id as a missing record.
    ''' </summary>
    Public Function GetTransactionBeingReversed() As clsGXTransactions
        'Assumes Record Key validation completed successfully - Delete if Not used

        If mstrTransactionIDBeingReversed = String.Empty Then
            Return Nothing
        Else
            Return prvGXTransactions.GetByKey(mstrTransactionIDBeingReversed)
        End If

    End Function

    ''' <summary>
    ''' Same pattern as GetTransactionBeingReversed. An empty contact id returns Nothing, and any
    ''' other id is looked up through prvGXContacts.
    ''' </summary>
    Public Function GetPSAContact() As clsGXContacts
        'Assumes Record Key validation completed successfully - Delete if Not used

        If mstrPSAContactID = String.Empty Then
            Return Nothing
        Else
            Return prvGXContacts.GetByKey(mstrPSAContactID)
        End If

    End Function


    ''' <summary>
    ''' The key this method returns is TransactionID, not RowID.
    ''' </summary>
    Public Function GetListKey() As String

        GetListKey = mstrTransactionID

    End Function

    ''' <summary>
    ''' MemberwiseClone makes a shallow copy. Every field here is a string, date, number or Boolean,
    ''' so changing a property on the copy does not change the original.
    ''' </summary>
    Public Function Clone() As clsGXTransactions

        Clone = DirectCast(Me.MemberwiseClone, clsGXTransactions)

    End Function

    ' * <exclude/>
    Friend Enum menmFields
        ''' <summary>
        ''' Values are consecutive, one per property in declaration order. They are passed to
        ''' glbError.SetError as the failing field, and IsValidForInsert compares
        ''' glbError.ErrorField against them.
        ''' </summary>
        RowID = 823
        TransactionID = 824
        DateCreated = 825
        AuditNumber = 826
        TransactionDate = 827
        TransactionType = 828
        IsOpeningBalance = 829
        IsFullyEditable = 830
        WasAddedByAccountant = 831
        Reference = 832
        Description = 833
        Amount = 834
        TransactionIDBeingReversed = 835
        IsCash = 836
        IsCheque = 837
        IsCreditCard = 838
        IsCharge = 839
        NameAndAddress = 840
        PSAContactID = 841
        GSTRate = 842
        PSTRate = 843
        PSTBasis = 844
        PSTDetail = 845
        SoftwareVersionEnteredWith = 846
        InternalNotes = 847
        ExternalNotes = 848
        ScreenEnteredWith = 849
        RemittanceType = 850
        PrintChecked = 851
        HasBeenPrinted = 852
    End Enum

    ''' <summary>
    ''' Assigns every field except RowID and TransactionID directly, without the trimming,
    ''' Nothing-to-empty conversion or rounding done by the property setters. Values given here are
    ''' validated exactly as passed.
    ''' </summary>
    Public Sub New(ByVal dtmDateCreated As Date, _
ByVal intAuditNumber As Integer, _
ByVal dtmTransactionDate As Date, _
ByVal strTransactionType As String, _
ByVal blnIsOpeningBalance As Boolean, _
ByVal blnIsFullyEditable As Boolean, _
ByVal blnWasAddedByAccountant As Boolean, _
ByVal strReference As String, _
ByVal strDescription As String, _
ByVal decAmount As Decimal, _
ByVal strTransactionIDBeingReversed As String, _
ByVal blnIsCash As Boolean, _
ByVal blnIsCheque As Boolean, _
ByVal blnIsCreditCard As Boolean, _
ByVal blnIsCharge As Boolean, _
ByVal strNameAndAddress As String, _
ByVal strPSAContactID As String, _
ByVal decGSTRate As Decimal, _
ByVal decPSTRate As Decimal, _
ByVal strPSTBasis As String, _
ByVal strPSTDetail As String, _
ByVal intSoftwareVersionEnteredWith As Integer, _
ByVal strInternalNotes As String, _
ByVal strExternalNotes As String, _
ByVal strScreenEnteredWith As String, _
ByVal strRemittanceType As String, _
ByVal blnPrintChecked As Boolean, _
ByVal blnHasBeenPrinted As Boolean)

        'Assign initial values to all fields
        mdtmDateCreated = dtmDateCreated
        mintAuditNumber = intAuditNumber
        mdtmTransactionDate = dtmTransactionDate
        mstrTransactionType = strTransactionType
        mblnIsOpeningBalance = blnIsOpeningBalance
        mblnIsFullyEditable = blnIsFullyEditable
        mblnWasAddedByAccountant = blnWasAddedByAccountant
        mstrReference = strReference
        mstrDescription = strDescription
        mdecAmount = decAmount
        mstrTransactionIDBeingReversed = strTransactionIDBeingReversed
        mblnIsCash = blnIsCash
        mblnIsCheque = blnIsCheque
        mblnIsCreditCard = blnIsCreditCard
        mblnIsCharge = blnIsCharge
        mstrNameAndAddress = strNameAndAddress
        mstrPSAContactID = strPSAContactID
        mdecGSTRate = decGSTRate
        mdecPSTRate = decPSTRate
        mstrPSTBasis = strPSTBasis
        mstrPSTDetail = strPSTDetail
        mintSoftwareVersionEnteredWith = intSoftwareVersionEnteredWith
        mstrInternalNotes = strInternalNotes
        mstrExternalNotes = strExternalNotes
        mstrScreenEnteredWith = strScreenEnteredWith
        mstrRemittanceType = strRemittanceType
        mblnPrintChecked = blnPrintChecked
        mblnHasBeenPrinted = blnHasBeenPrinted
    End Sub

    ''' <summary>
    ''' Leaves every field at its declared default, including the transaction date of 1 January
    ''' 0001, which fails validation until it is set.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Runs the generic field checks, then UserCheck, then the detail-line rules, stopping at the
    ''' first failure. lstDetails is read only to count and total the lines.
    ''' </summary>
    Public Function IsValidForInsert(ByVal lstDetails As List(Of clsGXTransactionDetails), Optional ByVal blnIgnoreDetails As Boolean = False) As Boolean

        If Not IsValidForInsertUpdateGen() Then
            ' Two generic errors are replaced with codes specific to this screen: a too-short
            ' Description becomes code 158, and an out-of-range Amount becomes code 5244 with the
            ' bounds as arguments. Any other error is passed through unchanged.
            Select Case glbError.ErrorCode
                Case 4751
                    If glbError.ErrorField = clsGXTransactions.menmFields.Description Then
                        Call glbError.SetError(158, clsGXTransactions.menmFields.Description, "", "", "")
                    End If
                Case 4752
                    If glbError.ErrorField = clsGXTransactions.menmFields.Amount Then
                        Call glbError.SetError(5244, clsGXTransactions.menmFields.Amount, mcdecAmountMinValue.ToString, mcdecAmountMaxValue.ToString, "")
                    End If
            End Select
            Return False
        End If

        If Not UserCheck() Then
            Return False
        End If

        ' blnIgnoreDetails skips both the non-empty rule and the balance rule. Otherwise a list
        ' that is Nothing or empty fails with code 793.
        If Not blnIgnoreDetails Then
            If lstDetails Is Nothing OrElse lstDetails.Count = 0 Then
                Call glbError.SetError(793, "", "", "")
                Return False
            End If

            If Not lstDetails Is Nothing Then
                If Not BalanceCheck(lstDetails) Then
                    Return False
                End If
            End If
        End If

        Return True

    End Function

    ''' <summary>
    ''' Runs every insert rule, including the detail checks, before the update-only reversal rule,
    ''' so an update reports an insert error first.
    ''' </summary>
    Public Function IsValidForUpdate(ByVal lstDetails As List(Of clsGXTransactionDetails), Optional ByVal blnIgnoreDetails As Boolean = False) As Boolean

        If Not IsValidForInsert(lstDetails, blnIgnoreDetails) Then
            Return False
        End If

        If Not IsValidForUpdateReverseCheck() Then
            Return False
        End If

        Return True

    End Function

    Public Function IsValidForDelete() As Boolean

        If Not IsValidForDeleteGen() Then
            Return False
        End If

        Return True

    End Function

    Private Function IsValidForUpdateReverseCheck() As Boolean
        ' Reads the stored copy of this transaction by TransactionID through mgrGXTransactions, so
        ' the transaction must already be stored under that id.
        Dim clsOriginal As clsGXTransactions = mgrGXTransactions.GetByKey(TransactionID)

        ' A stored reversal link may be kept but not redirected, while an empty stored link may be
        ' set to any value. For example, stored "" and new X passes; stored X and new X passes;
        ' stored X and new Y fails with code 4767.
        If Not (clsOriginal.TransactionIDBeingReversed = String.Empty Or clsOriginal.TransactionIDBeingReversed = TransactionIDBeingReversed) Then
            Call glbError.SetError(4767, clsGXTransactions.menmFields.TransactionIDBeingReversed, "TransactionIDBeingReversed", "", "")
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Business rules checked after the field checks pass. They cover the allowed fiscal-year
    ''' dates, a non-zero amount for two transaction types, the divider date for the current
    ''' application mode, and the name needed for printing.
    ''' </summary>
    Private Function UserCheck() As Boolean
        Dim dtmDividerDate As Date

        ' Only entries with ScreenEnteredWith "EN" and transaction type "P" or "R" may fall in a
        ' historical fiscal year; every other combination uses the stricter fiscal-year check.
        ' Both helpers are called with True as their second argument.
        If ScreenEnteredWith = "EN" And (TransactionType = "P" Or TransactionType = "R") Then
            If Not mgrGXFiscalYears.IsValidDateAnyFiscalIncludeHistoricalYear(TransactionDate, True) Then
                Return False
            End If
        Else
            If Not mgrGXFiscalYears.IsValidDateAnyFiscal(TransactionDate, True) Then
                Return False
            End If
        End If

        ' Types "P" and "R" may not have a zero amount. Because the setter rounds to four places,
        ' an amount set as 0.00004 is stored as zero and also fails.
        If (TransactionType = "P" Or TransactionType = "R") And Amount = 0 Then
            Call glbError.SetError(1646, clsGXTransactions.menmFields.Amount, "", "", "")
            Return False
        End If

        ' The settings are read twice, once for the divider date and once for the mode.
        dtmDividerDate = mgrGXSystemSettings.Settings().DividerDate
        Select Case mgrGXSystemSettings.Settings().ApplicationMode
            Case mgrGXStatic.genmApplicationMode.Accountant
                ' In Accountant mode, dates after the divider are rejected. For example, with a
                ' divider of 31 March, 1 April fails with code 5625's counterpart 5624 and 31
                ' March passes.
                If TransactionDate.Date > dtmDividerDate Then
                    Call glbError.SetError(5624, clsGXTransactions.menmFields.TransactionDate, dtmDividerDate.ToString("d"), "", "")
                    Return False
                End If
            Case mgrGXStatic.genmApplicationMode.ClientDividingDateIsSet
                ' In client mode with a divider set, the rule is reversed: dates on or before the
                ' divider fail with code 5625, so 31 March fails and 1 April passes.
                If TransactionDate.Date <= dtmDividerDate Then
                    Call glbError.SetError(5625, clsGXTransactions.menmFields.TransactionDate, dtmDividerDate.ToString("d"), "", "")
                    Return False
                End If
            ' No date restriction applies while the client has no divider date.
            Case mgrGXStatic.genmApplicationMode.ClientDividingDateIsNotSet
        End Select

        ' A transaction marked for printing must carry a name and address, otherwise it fails with
        ' code 364.
        If PrintChecked And NameAndAddress = String.Empty Then
            Call glbError.SetError(364, clsGXTransactions.menmFields.NameAndAddress, "", "", "")
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Compares the total of credit lines with the total of debit lines and fails with code 538
    ''' when they differ.
    ''' </summary>
    Private Function BalanceCheck(ByVal lstDetails As List(Of clsGXTransactionDetails)) As Boolean
        Dim decCredits As Decimal = 0
        Dim decDebits As Decimal = 0

        ' Only column "C" and column "D" lines count toward the totals; any other column value is
        ' ignored. For example, D 100 plus D 50 against C 150 balances, and an extra line in
        ' column "X" changes nothing.
        For Each clsDetail As clsGXTransactionDetails In lstDetails
            If clsDetail.Column = "C" Then
                decCredits += clsDetail.Amount
            End If
            If clsDetail.Column = "D" Then
                decDebits += clsDetail.Amount
            End If
        Next

        ' Exact decimal equality is required, so totals of 150.00 and 150.01 do not balance.
        If decDebits <> decCredits Then
            Call glbError.SetError(538, clsGXTransactions.menmFields.Amount, "", "", "")
            Return False
        End If

        Return True

    End Function
End Class
End Namespace

' Holds one pay cheque record, covering its employee, cheque details, net and gross amounts, and
' the WCB and HSF wage, rate and amount figures, and normalizes values as properties are set.
' String setters trim and turn Nothing into an empty string; amounts are rounded to four decimals
' and rates to five. IsValidForInsert and IsValidForUpdate both run the shared field validation,
' which stops at the first failing rule, reports it through glbError.SetError tagged with that
' field's menmFields number, and returns False. IsValidForDelete blocks removal while other
' cheques or detail rows still point at this cheque. The Get* helpers load referenced records
' through the prv* lookups, and validation uses those same lookups to confirm that the references
' exist.
Option Strict On
Option Explicit On

Imports System.Data.SqlServerCe

Namespace AEDB
    ''' <summary>
    ''' Friend, so the class is usable only inside its own assembly; every field is Protected, so
    ''' derived classes can read and write the raw values without going through the normalizing
    ''' setters.
    ''' </summary>
    Friend Class clsGXPayCheques
        ' Auto generated on 10/03/2013
        ' Version history
        ' 1. clsGXPayCheques.vb created.

        ' Properties
        Protected mstrRowID As String = String.Empty
        ''' <summary>
        ''' The setter maps Nothing to an empty string and otherwise trims, so " abc " is stored as
        ''' "abc"; validation then requires the stored value to be empty or exactly 36 characters
        ''' long.
        ''' </summary>
        Public Property RowID() As String
            Get
                Return mstrRowID
            End Get
            Set(ByVal value As String)
                ' The Nothing test has to come first because calling Trim on Nothing would throw a
                ' NullReferenceException; every string setter in the class repeats this pattern.
                If value Is Nothing Then
                    mstrRowID = String.Empty
                Else
                    mstrRowID = value.Trim
                End If
            End Set
        End Property

        Protected mstrPayChequeID As String = String.Empty
        ''' <summary>
        ''' PayChequeID is the value returned by GetListKey and the key used by the existence and
        ''' reference counts in IsValidForDeleteGen.
        ''' </summary>
        Public Property PayChequeID() As String
            Get
                Return mstrPayChequeID
            End Get
            Set(ByVal value As String)
                If value Is Nothing Then
                    mstrPayChequeID = String.Empty
                Else
                    mstrPayChequeID = value.Trim
                End If
            End Set
        End Property

        ''' <summary>
        ''' DateCreated is stored as given and is not checked by validation, so it may keep
        ''' DateTime.MinValue.
        ''' </summary>
        Protected mdtmDateCreated As DateTime
        Public Property DateCreated() As DateTime
            Get
                Return mdtmDateCreated
            End Get
            Set(ByVal value As DateTime)
                mdtmDateCreated = value
            End Set
        End Property

        ''' <summary>
        ''' Assigning Nothing to a DateTime yields DateTime.MinValue (1/1/0001), which is earlier
        ''' than 1/1/1900, so an unset pay period end date fails validation.
        ''' </summary>
        Protected mdtmPayPeriodEndDate As DateTime = Nothing
        Public Property PayPeriodEndDate() As DateTime
            Get
                Return mdtmPayPeriodEndDate
            End Get
            Set(ByVal value As DateTime)
                mdtmPayPeriodEndDate = value
            End Set
        End Property

        Protected mdtmChequeDate As DateTime = Nothing
        Public Property ChequeDate() As DateTime
            Get
                Return mdtmChequeDate
            End Get
            Set(ByVal value As DateTime)
                mdtmChequeDate = value
            End Set
        End Property

        ''' <summary>
        ''' This field has no initializer, so it is Nothing until set; ChequeType is still looked up
        ''' in the static list even when empty.
        ''' </summary>
        Protected mstrChequeType As String
        Public Property ChequeType() As String
            Get
                Return mstrChequeType
            End Get
            Set(ByVal value As String)
                If value Is Nothing Then
                    mstrChequeType = String.Empty
                Else
                    mstrChequeType = value.Trim
                End If
            End Set
        End Property

        Protected mstrEmployeeID As String = String.Empty
        Public Property EmployeeID() As String
            Get
                Return mstrEmployeeID
            End Get
            Set(ByVal value As String)
                If value Is Nothing Then
                    mstrEmployeeID = String.Empty
                Else
                    mstrEmployeeID = value.Trim
                End If
            End Set
        End Property

        Protected mstrChequeNumber As String = String.Empty
        Public Property ChequeNumber() As String
            Get
                Return mstrChequeNumber
            End Get
            Set(ByVal value As String)
                If value Is Nothing Then
                    mstrChequeNumber = String.Empty
                Else
                    mstrChequeNumber = value.Trim
                End If
            End Set
        End Property

        ''' <summary>
        ''' Net amount keeps four decimals even though the allowed range is expressed with two.
        ''' </summary>
        Protected mdecNetAmount As Decimal
        Public Property NetAmount() As Decimal
            Get
                Return mdecNetAmount
            End Get
            Set(ByVal value As Decimal)
                ' Decimal.Round uses banker's rounding by default, so 1.23445 becomes 1.2344 while
                ' 1.23455 becomes 1.2346.
                mdecNetAmount = Decimal.Round(value, 4)
            End Set
        End Property

        Protected mdecGrossAmount As Decimal
        Public Property GrossAmount() As Decimal
            Get
                Return mdecGrossAmount
            End Get
            Set(ByVal value As Decimal)
                mdecGrossAmount = Decimal.Round(value, 4)
            End Set
        End Property

        ''' <summary>
        ''' Posted is carried as is and takes no part in any validation rule.
        ''' </summary>
        Protected mblnPosted As Boolean
        Public Property Posted() As Boolean
            Get
                Return mblnPosted
            End Get
            Set(ByVal value As Boolean)
                mblnPosted = value
            End Set
        End Property

        Protected mstrTransactionID As String = String.Empty
        Public Property TransactionID() As String
            Get
                Return mstrTransactionID
            End Get
            Set(ByVal value As String)
                If value Is Nothing Then
                    mstrTransactionID = String.Empty
                Else
                    mstrTransactionID = value.Trim
                End If
            End Set
        End Property

        ''' <summary>
        ''' Refers to another cheque that this one reverses; while any cheque refers to a given
        ''' PayChequeID this way, IsValidForDeleteGen refuses to delete that cheque.
        ''' </summary>
        Protected mstrPayChequeIDBeingReversed As String = String.Empty
        Public Property PayChequeIDBeingReversed() As String
            Get
                Return mstrPayChequeIDBeingReversed
            End Get
            Set(ByVal value As String)
                If value Is Nothing Then
                    mstrPayChequeIDBeingReversed = String.Empty
                Else
                    mstrPayChequeIDBeingReversed = value.Trim
                End If
            End Set
        End Property

        Protected mstrWCBPayrollRemittanceID As String = String.Empty
        Public Property WCBPayrollRemittanceID() As String
            Get
                Return mstrWCBPayrollRemittanceID
            End Get
            Set(ByVal value As String)
                If value Is Nothing Then
                    mstrWCBPayrollRemittanceID = String.Empty
                Else
                    mstrWCBPayrollRemittanceID = value.Trim
                End If
            End Set
        End Property

        ''' <summary>
        ''' Starts as Nothing; in VB a Nothing string compares equal to String.Empty, so the
        ''' province check in validation is skipped for an unset table.
        ''' </summary>
        Protected mstrWCBTaxTable As String
        Public Property WCBTaxTable() As String
            Get
                Return mstrWCBTaxTable
            End Get
            Set(ByVal value As String)
                If value Is Nothing Then
                    mstrWCBTaxTable = String.Empty
                Else
                    mstrWCBTaxTable = value.Trim
                End If
            End Set
        End Property

        Protected mdecWCBEligibleWages As Decimal
        Public Property WCBEligibleWages() As Decimal
            Get
                Return mdecWCBEligibleWages
            End Get
            Set(ByVal value As Decimal)
                mdecWCBEligibleWages = Decimal.Round(value, 4)
            End Set
        End Property

        Protected mdecWCBRate As Decimal
        Public Property WCBRate() As Decimal
            Get
                Return mdecWCBRate
            End Get
            Set(ByVal value As Decimal)
                ' Rates keep five decimals, for example 0.012345 rounds to 0.01234 under banker's
                ' rounding, and must then fall between 0 and 0.9999.
                mdecWCBRate = Decimal.Round(value, 5)
            End Set
        End Property

        Protected mdecWCBAmount As Decimal
        Public Property WCBAmount() As Decimal
            Get
                Return mdecWCBAmount
            End Get
            Set(ByVal value As Decimal)
                mdecWCBAmount = Decimal.Round(value, 4)
            End Set
        End Property

        ''' <summary>
        ''' HSFRemitted, like Posted, is stored without any validation.
        ''' </summary>
        Protected mblnHSFRemitted As Boolean
        Public Property HSFRemitted() As Boolean
            Get
                Return mblnHSFRemitted
            End Get
            Set(ByVal value As Boolean)
                mblnHSFRemitted = value
            End Set
        End Property

        Protected mstrHSFTaxTable As String
        Public Property HSFTaxTable() As String
            Get
                Return mstrHSFTaxTable
            End Get
            Set(ByVal value As String)
                If value Is Nothing Then
                    mstrHSFTaxTable = String.Empty
                Else
                    mstrHSFTaxTable = value.Trim
                End If
            End Set
        End Property

        Protected mdecHSFEligibleWages As Decimal
        Public Property HSFEligibleWages() As Decimal
            Get
                Return mdecHSFEligibleWages
            End Get
            Set(ByVal value As Decimal)
                mdecHSFEligibleWages = Decimal.Round(value, 4)
            End Set
        End Property

        Protected mdecHSFRate As Decimal
        Public Property HSFRate() As Decimal
            Get
                Return mdecHSFRate
            End Get
            Set(ByVal value As Decimal)
                mdecHSFRate = Decimal.Round(value, 5)
            End Set
        End Property

        Protected mdecHSFAmount As Decimal
        Public Property HSFAmount() As Decimal
            Get
                Return mdecHSFAmount
            End Get
            Set(ByVal value As Decimal)
                mdecHSFAmount = Decimal.Round(value, 4)
            End Set
        End Property

        ''' <summary>
        ''' Checks fields in a fixed order and returns False at the first failure after recording
        ''' it; earlier failures hide later ones, so only one problem is reported per call.
        ''' </summary>
        Public Function IsValidForInsertUpdateGen() As Boolean
            ' Filled only by the transaction uniqueness lookup at the end of the method.
            Dim objGXPayCheques As clsGXPayCheques = Nothing
            ' Len of an empty string gives 0, so an empty RowID passes here; any other length
            ' except 36, such as 35, is rejected.
            If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
                glbError.SetError(4754, 497, "RowID", "", "")
                Return False
            End If

            If Len(mstrPayChequeID) <> 0 And Len(mstrPayChequeID) <> 36 Then
                glbError.SetError(4754, 498, "PayChequeID", "", "")
                Return False
            End If

            ' A date left at DateTime.MinValue, for example from the parameterless constructor, is
            ' caught here.
            If mdtmPayPeriodEndDate < #1/1/1900# Then
                glbError.SetError(3362, 500, "PayPeriodEndDate", "", "")
                Return False
            End If

            If mdtmChequeDate < #1/1/1900# Then
                glbError.SetError(3362, 501, "ChequeDate", "", "")
                Return False
            End If

            ' This check has no empty-string guard, so an empty or unset ChequeType passes only if
            ' the PayChequeType static list accepts it.
            If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.PayChequeType, mstrChequeType) Then
                glbError.SetError(3029, 502, "ChequeType", "", "")
                Return False
            End If

            ' The length rule runs before the required-value rule, so a malformed ID reports the
            ' format problem and an empty one falls through to the next check.
            If Len(mstrEmployeeID) <> 0 And Len(mstrEmployeeID) <> 36 Then
                glbError.SetError(4754, 503, "EmployeeID", "", "")
                Return False
            End If

            ' Unlike the other reference IDs, EmployeeID is mandatory.
            If mstrEmployeeID = String.Empty Then
                glbError.SetError(3033, 503, "EmployeeID", "", "")
                Return False
            End If

            ' Confirms the employee row exists; GetEmployee returns Nothing both for an empty ID
            ' and for an ID with no matching record.
            If GetEmployee() Is Nothing Then
                glbError.SetError(3018, 503, "EmployeeID", "", "")
                Return False
            End If

            ' With a maximum of 10, an 11-character cheque number such as "12345678901" is
            ' rejected.
            If Len(mstrChequeNumber) > mcintChequeNumberMaxLength Then
                glbError.SetError(3014, 504, "ChequeNumber", "", "")
                Return False
            End If

            ' The minimum length constant is 0, so an empty cheque number is accepted.
            If Len(mstrChequeNumber) < mcintChequeNumberMinLength Then
                glbError.SetError(4751, 504, "ChequeNumber", "", "")
                Return False
            End If

            ' The bounds are inclusive: 99999999.99 passes and 99999999.9901 fails.
            If mdecNetAmount < mcdecNetAmountMinValue Or mdecNetAmount > mcdecNetAmountMaxValue Then
                glbError.SetError(4752, 505, "NetAmount", mcdecNetAmountMinValue.ToString, mcdecNetAmountMaxValue.ToString)
                Return False
            End If

            If mdecGrossAmount < mcdecGrossAmountMinValue Or mdecGrossAmount > mcdecGrossAmountMaxValue Then
                glbError.SetError(4752, 506, "GrossAmount", mcdecGrossAmountMinValue.ToString, mcdecGrossAmountMaxValue.ToString)
                Return False
            End If

            If Len(mstrTransactionID) <> 0 And Len(mstrTransactionID) <> 36 Then
                glbError.SetError(4754, 508, "TransactionID", "", "")
                Return False
            End If

            ' TransactionID is optional; the existence lookup runs only when a value is present.
            If mstrTransactionID <> String.Empty Then
                If GetTransaction() Is Nothing Then
                    glbError.SetError(3018, 508, "TransactionID", "", "")
                    Return False
                End If
            End If

            If Len(mstrPayChequeIDBeingReversed) <> 0 And Len(mstrPayChequeIDBeingReversed) <> 36 Then
                glbError.SetError(4754, 509, "PayChequeIDBeingReversed", "", "")
                Return False
            End If

            ' A reversal reference is optional but, when given, must name an existing cheque.
            If mstrPayChequeIDBeingReversed <> String.Empty Then
                If GetPayChequeBeingReversed() Is Nothing Then
                    glbError.SetError(3018, 509, "PayChequeIDBeingReversed", "", "")
                    Return False
                End If
            End If

            If Len(mstrWCBPayrollRemittanceID) <> 0 And Len(mstrWCBPayrollRemittanceID) <> 36 Then
                glbError.SetError(4754, 510, "WCBPayrollRemittanceID", "", "")
                Return False
            End If

            If mstrWCBPayrollRemittanceID <> String.Empty Then
                If GetWCBPayrollRemittance() Is Nothing Then
                    glbError.SetError(3018, 510, "WCBPayrollRemittanceID", "", "")
                    Return False
                End If
            End If

            ' WCB and HSF tax tables are optional, but a non-empty value must be an entry in the
            ' Province static list.
            If mstrWCBTaxTable <> String.Empty Then
                If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.Province, mstrWCBTaxTable) Then
                    glbError.SetError(3029, 511, "WCBTaxTable", "", "")
                    Return False
                End If
            End If

            If mdecWCBEligibleWages < mcdecWCBEligibleWagesMinValue Or mdecWCBEligibleWages > mcdecWCBEligibleWagesMaxValue Then
                glbError.SetError(4752, 512, "WCBEligibleWages", mcdecWCBEligibleWagesMinValue.ToString, mcdecWCBEligibleWagesMaxValue.ToString)
                Return False
            End If

            ' WCBRate must lie between 0 and 0.9999 inclusive, so a negative rate or a value of 1
            ' fails.
            If mdecWCBRate < mcdecWCBRateMinValue Or mdecWCBRate > mcdecWCBRateMaxValue Then
                glbError.SetError(4752, 513, "WCBRate", mcdecWCBRateMinValue.ToString, mcdecWCBRateMaxValue.ToString)
                Return False
            End If

            If mdecWCBAmount < mcdecWCBAmountMinValue Or mdecWCBAmount > mcdecWCBAmountMaxValue Then
                glbError.SetError(4752, 514, "WCBAmount", mcdecWCBAmountMinValue.ToString, mcdecWCBAmountMaxValue.ToString)
                Return False
            End If

            ' Same optional province rule as the WCB tax table, reported against the HSF field.
            If mstrHSFTaxTable <> String.Empty Then
                If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.Province, mstrHSFTaxTable) Then
                    glbError.SetError(3029, 516, "HSFTaxTable", "", "")
                    Return False
                End If
            End If

            If mdecHSFEligibleWages < mcdecHSFEligibleWagesMinValue Or mdecHSFEligibleWages > mcdecHSFEligibleWagesMaxValue Then
                glbError.SetError(4752, 517, "HSFEligibleWages", mcdecHSFEligibleWagesMinValue.ToString, mcdecHSFEligibleWagesMaxValue.ToString)
                Return False
            End If

            If mdecHSFRate < mcdecHSFRateMinValue Or mdecHSFRate > mcdecHSFRateMaxValue Then
                glbError.SetError(4752, 518, "HSFRate", mcdecHSFRateMinValue.ToString, mcdecHSFRateMaxValue.ToString)
                Return False
            End If

            If mdecHSFAmount < mcdecHSFAmountMinValue Or mdecHSFAmount > mcdecHSFAmountMaxValue Then
                glbError.SetError(4752, 519, "HSFAmount", mcdecHSFAmountMinValue.ToString, mcdecHSFAmountMaxValue.ToString)
                Return False
            End If

            ' Enforces that at most one cheque holds a given TransactionID by loading whichever
            ' cheque already has it.
            If mstrTransactionID <> String.Empty Then
                objGXPayCheques = prvGXPayCheques.GetByTransactionID(mstrTransactionID)
                If objGXPayCheques IsNot Nothing Then
                    ' Comparing RowIDs lets an update of the same cheque keep its own transaction;
                    ' for a new record with an empty RowID, any existing cheque that has the
                    ' transaction blocks it.
                    If objGXPayCheques.RowID <> mstrRowID Then
                        glbError.SetError(4876, 508, "TransactionID", "", "")
                        Return False
                    End If
                End If
            End If

            ' Reached only when every rule above has passed, with no error recorded by this
            ' method.
            Return True

        End Function

        ''' <summary>
        ''' Delete checks are run in order: the cheque must exist, then no other cheque may reverse
        ''' it, then no detail rows may reference it.
        ''' </summary>
        Protected Function IsValidForDeleteGen() As Boolean
            ' Needs following: prvGXPayCheques.CountByPayChequeIDBeingReversed, 
            ' prvGXPayChequeDetails.CountByPayChequeID

            If Not prvGXPayCheques.Exists(mstrPayChequeID) Then
                ' Raised when no cheque with this PayChequeID is found.
                glbError.SetError(3017, "", "", "")
                Return False
            End If

            ' Any count above zero means another cheque names this one as the cheque it reverses;
            ' the table description is passed so the message can name the referencing table.
            If prvGXPayCheques.CountByPayChequeIDBeingReversed(mstrPayChequeID) > 0 Then
                glbError.SetError(3016, 498, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.PayCheques), "", "")
                Return False
            End If

            ' Detail rows keyed by this PayChequeID also block deletion, so they have to be
            ' removed before the cheque itself.
            If prvGXPayChequeDetails.CountByPayChequeID(mstrPayChequeID) > 0 Then
                glbError.SetError(3016, 498, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.PayChequeDetails), "", "")
                Return False
            End If

            Return True

        End Function

        ''' <summary>
        ''' Returns Nothing without a lookup when EmployeeID is empty; otherwise the result is
        ''' whatever prvGXEmployees.GetByKey returns for the ID.
        ''' </summary>
        Public Function GetEmployee() As clsGXEmployees
            If mstrEmployeeID = String.Empty Then Return Nothing
            Return prvGXEmployees.GetByKey(mstrEmployeeID)
        End Function

        ''' <summary>
        ''' Loads the linked transaction; validation treats a Nothing result as a missing reference.
        ''' </summary>
        Public Function GetTransaction() As clsGXTransactions
            If mstrTransactionID = String.Empty Then Return Nothing
            Return prvGXTransactions.GetByKey(mstrTransactionID)
        End Function

        ''' <summary>
        ''' Loads the cheque being reversed through the same provider used for this class.
        ''' </summary>
        Public Function GetPayChequeBeingReversed() As clsGXPayCheques
            If mstrPayChequeIDBeingReversed = String.Empty Then Return Nothing
            Return prvGXPayCheques.GetByKey(mstrPayChequeIDBeingReversed)
        End Function

        ''' <summary>
        ''' Loads the linked WCB payroll remittance record, or returns Nothing when no ID is set.
        ''' </summary>
        Public Function GetWCBPayrollRemittance() As clsGXPayrollRemittances
            If mstrWCBPayrollRemittanceID = String.Empty Then Return Nothing
            Return prvGXPayrollRemittances.GetByKey(mstrWCBPayrollRemittanceID)
        End Function

        ''' <summary>
        ''' The list key is PayChequeID, not RowID.
        ''' </summary>
        Public Function GetListKey() As String
            Return mstrPayChequeID
        End Function

        ''' <summary>
        ''' MemberwiseClone makes a shallow copy; every field is a value type or an immutable
        ''' string, so setting properties on the copy leaves the original unchanged.
        ''' </summary>
        Public Function Clone() As clsGXPayCheques
            Return CType(Me.MemberwiseClone, clsGXPayCheques)
        End Function

        ''' <summary>
        ''' Assigns fields directly rather than through the property setters, so strings are stored
        ''' without trimming or Nothing-to-empty conversion and decimals are stored without
        ''' rounding; RowID and PayChequeID keep their empty defaults.
        ''' </summary>
        Public Sub New(ByVal dtmDateCreated As DateTime, ByVal dtmPayPeriodEndDate As DateTime, _
                ByVal dtmChequeDate As DateTime, ByVal strChequeType As String, ByVal strEmployeeID As String, _
                ByVal strChequeNumber As String, ByVal decNetAmount As Decimal, ByVal decGrossAmount As Decimal, _
                ByVal blnPosted As Boolean, ByVal strTransactionID As String, ByVal strPayChequeIDBeingReversed As String, _
                ByVal strWCBPayrollRemittanceID As String, ByVal strWCBTaxTable As String, _
                ByVal decWCBEligibleWages As Decimal, ByVal decWCBRate As Decimal, ByVal decWCBAmount As Decimal, _
                ByVal blnHSFRemitted As Boolean, ByVal strHSFTaxTable As String, ByVal decHSFEligibleWages As Decimal, _
                ByVal decHSFRate As Decimal, ByVal decHSFAmount As Decimal)

            ' Values arrive exactly as given; for example a decimal of 1.234567 stays 1.234567
            ' here but would become 1.2346 through the NetAmount setter.
            mdtmDateCreated = dtmDateCreated
            mdtmPayPeriodEndDate = dtmPayPeriodEndDate
            mdtmChequeDate = dtmChequeDate
            mstrChequeType = strChequeType
            mstrEmployeeID = strEmployeeID
            mstrChequeNumber = strChequeNumber
            mdecNetAmount = decNetAmount
            mdecGrossAmount = decGrossAmount
            mblnPosted = blnPosted
            mstrTransactionID = strTransactionID
            mstrPayChequeIDBeingReversed = strPayChequeIDBeingReversed
            mstrWCBPayrollRemittanceID = strWCBPayrollRemittanceID
            mstrWCBTaxTable = strWCBTaxTable
            mdecWCBEligibleWages = decWCBEligibleWages
            mdecWCBRate = decWCBRate
            mdecWCBAmount = decWCBAmount
            mblnHSFRemitted = blnHSFRemitted
            mstrHSFTaxTable = strHSFTaxTable
            mdecHSFEligibleWages = decHSFEligibleWages
            mdecHSFRate = decHSFRate
            mdecHSFAmount = decHSFAmount

        End Sub

        ''' <summary>
        ''' Leaves all defaults in place: most strings empty, ChequeType and both tax tables
        ''' Nothing, dates at DateTime.MinValue and numbers at zero, so the dates must be set before
        ''' validation can pass.
        ''' </summary>
        Public Sub New()

        End Sub

        ''' <summary>
        ''' Insert adds no rules of its own beyond the shared validation.
        ''' </summary>
        Public Function IsValidForInsert() As Boolean
            If Not IsValidForInsertUpdateGen() Then Return False
            Return True
        End Function

        ''' <summary>
        ''' Update uses the same shared validation as insert; the RowID comparison in the
        ''' transaction check is what lets an existing record pass.
        ''' </summary>
        Public Function IsValidForUpdate() As Boolean
            If Not IsValidForInsertUpdateGen() Then Return False
            Return True
        End Function

        ''' <summary>
        ''' Wraps the delete checks so callers outside the class can reach the Protected
        ''' IsValidForDeleteGen.
        ''' </summary>
        Public Function IsValidForDelete() As Boolean
            If Not IsValidForDeleteGen() Then Return False
            Return True
        End Function

        ''' <summary>
        ''' These numbers are the field identifiers passed as the second argument to
        ''' glbError.SetError, for example 504 for ChequeNumber.
        ''' </summary>
        Friend Enum menmFields
            RowID = 497
            PayChequeID = 498
            DateCreated = 499
            PayPeriodEndDate = 500
            ChequeDate = 501
            ChequeType = 502
            EmployeeID = 503
            ChequeNumber = 504
            NetAmount = 505
            GrossAmount = 506
            Posted = 507
            TransactionID = 508
            PayChequeIDBeingReversed = 509
            WCBPayrollRemittanceID = 510
            WCBTaxTable = 511
            WCBEligibleWages = 512
            WCBRate = 513
            WCBAmount = 514
            HSFRemitted = 515
            HSFTaxTable = 516
            HSFEligibleWages = 517
            HSFRate = 518
            HSFAmount = 519
        End Enum

        ''' <summary>
        ''' Length limits for ChequeNumber used by validation; the minimum of 0 allows an empty
        ''' value.
        ''' </summary>
        Friend Const mcintChequeNumberMinLength As Integer = 0
        Friend Const mcintChequeNumberMaxLength As Integer = 10
        ''' <summary>
        ''' Money bounds are symmetric, so negative amounts are allowed.
        ''' </summary>
        Friend Const mcdecNetAmountMinValue As Decimal = -99999999.99D
        Friend Const mcdecNetAmountMaxValue As Decimal = 99999999.99D
        Friend Const mcdecGrossAmountMinValue As Decimal = -99999999.99D
        Friend Const mcdecGrossAmountMaxValue As Decimal = 99999999.99D
        Friend Const mcdecWCBEligibleWagesMinValue As Decimal = -99999999.99D
        Friend Const mcdecWCBEligibleWagesMaxValue As Decimal = 99999999.99D
        ''' <summary>
        ''' Rate bounds keep rates in the range 0 to 0.9999 inclusive, checked after the setter has
        ''' rounded to five decimals.
        ''' </summary>
        Friend Const mcdecWCBRateMinValue As Decimal = 0D
        Friend Const mcdecWCBRateMaxValue As Decimal = 0.9999D
        Friend Const mcdecWCBAmountMinValue As Decimal = -99999999.99D
        Friend Const mcdecWCBAmountMaxValue As Decimal = 99999999.99D
        Friend Const mcdecHSFEligibleWagesMinValue As Decimal = -99999999.99D
        Friend Const mcdecHSFEligibleWagesMaxValue As Decimal = 99999999.99D
        Friend Const mcdecHSFRateMinValue As Decimal = 0D
        Friend Const mcdecHSFRateMaxValue As Decimal = 0.9999D
        Friend Const mcdecHSFAmountMinValue As Decimal = -99999999.99D
        Friend Const mcdecHSFAmountMaxValue As Decimal = 99999999.99D

    End Class

End Namespace

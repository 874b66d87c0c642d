Option Explicit On
Option Strict On

Imports MELRAREN.utlCmn

''' <summary>
''' Holds one pay cheque row. The IsValidFor functions return False on the first problem they find,
''' and the reason is recorded through glbError.SetError.
''' </summary>
Friend Class clsGXPayCheques
#Region "Fields"
    Friend Enum menmFields As Integer
        'These values are also used to retrieve error messages.
        RowID = 493
        ''' <summary>
        ''' Each member after RowID takes the previous value plus one, so PayChequeID is 494 and
        ''' Memo is 515. Adding, removing or reordering a member shifts every later value and the
        ''' error message each one retrieves.
        ''' </summary>
        PayChequeID
        DateCreated
        PayPeriodEndDate
        ChequeDate
        ChequeType
        EmployeeID
        ChequeNumber
        NetAmount
        GrossAmount
        Posted
        TransactionID
        PayChequeIDBeingReversed
        WCBPayrollRemittanceID
        WCBTaxTable
        WCBEligibleWages
        WCBRate
        WCBAmount
        HSFRemitted
        HSFTaxTable
        HSFEligibleWages
        HSFRate
        HSFAmount
        Memo
    End Enum

    'Don't change the values of the following constants they are hard coded in the database.
    Friend Const mcintChequeNumberMinLength As Integer = 0
    Friend Const mcintChequeNumberMaxLength As Integer = 10
    Friend Const mcintMemoMinLength As Integer = 0
    Friend Const mcintMemoMaxLength As Integer = 50
#End Region

#Region "Properties"
    ''' <summary>
    ''' Every string setter in this class turns Nothing into an empty string and trims surrounding
    ''' spaces. For example, "  " becomes "" and counts as blank in validation.
    ''' </summary>
    Public Property RowID() As String
        Get
            Return mstrRowID
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrRowID = String.Empty
            Else
                mstrRowID = value.Trim
            End If
        End Set
    End Property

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

    Public Property DateCreated() As Date
        Get
            Return mdtmDateCreated
        End Get
        Set(ByVal value As Date)
            mdtmDateCreated = value
        End Set
    End Property

    'This cannot be set to blank. 

    Public Property PayPeriodEndDate() As Date
        Get
            Return mdtmPayPeriodEndDate
        End Get
        Set(ByVal value As Date)
            mdtmPayPeriodEndDate = value
        End Set
    End Property

    'This cannot be set to blank. 

    Public Property ChequeDate() As Date
        Get
            Return mdtmChequeDate
        End Get
        Set(ByVal value As Date)
            mdtmChequeDate = value
        End Set
    End Property

    'This cannot be set to blank. 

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

    'This cannot be set to blank. String value of: {Payroll, Pension~, Gross, WCB~, HSF~}.
    '~ Is not checked at database level.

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

    'String value.
    'Is cannot be set to blank.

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

    'String value.
    'Can be set to blank.

    Public Property NetAmount() As Decimal
        Get
            Return mdecNetAmount
        End Get
        Set(ByVal value As Decimal)
            ' Rounds to four places, not the two places validation asks for. For example, 12.3456
            ' is stored unchanged and is left to the two-place decimal check in
            ' IsValidForInsertUpdateGen.
            mdecNetAmount = Math.Round(value, 4)
        End Set
    End Property

    'This cannot be set to blank. Must be equal or greater than -99999999.99
    'Must be equal or less than 99999999.99.
    '(-Decimal.MaxValue is not used as a standard because database field value is Currency (-922337203685477 to 922337203685477)

    Public Property GrossAmount() As Decimal
        Get
            Return mdecGrossAmount
        End Get
        Set(ByVal value As Decimal)
            mdecGrossAmount = Math.Round(value, 4)
        End Set
    End Property

    'This cannot be set to blank. Must be equal or greater than -99999999.99
    'Must be equal or less than 99999999.99.
    '(-Decimal.MaxValue is not used as a standard because database field value is Currency (-922337203685477 to 922337203685477)

    Public Property Posted As Boolean
        Get
            Return mblnPosted
        End Get
        Set(ByVal value As Boolean)
            mblnPosted = value
        End Set
    End Property

    'This cannot be set to blank.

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

    'String value.
    'Is cannot be set to blank.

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

    'String value.
    'Can be set to blank.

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

    'String value.
    'Can be set to blank.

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

    'This cannot be set to blank. String value.

    Public Property WCBEligibleWages() As Decimal
        Get
            Return mdecWCBEligibleWages
        End Get
        Set(ByVal value As Decimal)
            mdecWCBEligibleWages = Math.Round(value, 4)
        End Set
    End Property

    'This cannot be set to blank. Must be equal or greater than -99999999.99.
    'Must be equal or less than 99999999.99.
    '(-Decimal.MaxValue is not used as a standard because database field value is Currency (-922337203685477 to 922337203685477)

    Public Property WCBRate() As Decimal
        Get
            Return mdecWCBRate
        End Get
        Set(ByVal value As Decimal)
            ' Rounds to five places, for example 0.123456 becomes 0.12346. Validation only checks
            ' the rate against the range 0 to 0.9999 and has no decimal check, so all five places
            ' are kept.
            mdecWCBRate = Math.Round(value, 5)
        End Set
    End Property

    'This cannot be set to blank. Must be equal or greater than 0.
    'Must be equal or less than 0.9999.
    '(-Decimal.MaxValue is not used as a standard because database field value is Currency (-922337203685477 to 922337203685477)

    Public Property WCBAmount() As Decimal
        Get
            Return mdecWCBAmount
        End Get
        Set(ByVal value As Decimal)
            mdecWCBAmount = Math.Round(value, 4)
        End Set
    End Property

    'This cannot be set to blank. Must be equal or greater than -99999999.99.
    'Must be equal or less than 99999999.99.
    '(-Decimal.MaxValue is not used as a standard because database field value is Currency (-922337203685477 to 922337203685477)

    Public Property HSFRemitted As Boolean
        Get
            Return mblnHSFRemitted
        End Get
        Set(ByVal value As Boolean)
            mblnHSFRemitted = value
        End Set
    End Property

    'This cannot be set to blank.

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

    'String value.
    'Can be set to blank.

    Public Property HSFEligibleWages() As Decimal
        Get
            Return mdecHSFEligibleWages
        End Get
        Set(ByVal value As Decimal)
            mdecHSFEligibleWages = Math.Round(value, 4)
        End Set
    End Property

    'This cannot be set to blank. Must be equal or greater than -99999999.99.
    'Must be equal or less than 99999999.99.
    '(-Decimal.MaxValue is not used as a standard because database field value is Currency (-922337203685477 to 922337203685477)

    Public Property HSFRate() As Decimal
        Get
            Return mdecHSFRate
        End Get
        Set(ByVal value As Decimal)
            ' Same five-place rounding as WCBRate. For example, 0.045678 becomes 0.04568.
            mdecHSFRate = Math.Round(value, 5)
        End Set
    End Property

    'This cannot be set to blank. Must be equal or greater than 0.
    'Must be equal or less than 0.9999.
    '(-Decimal.MaxValue is not used as a standard because database field value is Currency (-922337203685477 to 922337203685477)

    Public Property HSFAmount() As Decimal
        Get
            Return mdecHSFAmount
        End Get
        Set(ByVal value As Decimal)
            mdecHSFAmount = Math.Round(value, 4)
        End Set
    End Property

    'This cannot be set to blank. Must be equal or greater than -99999999.99.
    'Must be equal or less than 99999999.99.
    '(-Decimal.MaxValue is not used as a standard because database field value is Currency (-922337203685477 to 922337203685477)

    Public Property Memo() As String
        Get
            Return mstrMemo
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrMemo = String.Empty
            Else
                mstrMemo = value.Trim
            End If
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Amounts must lie between -99,999,999.99 and 99,999,999.99. Both limits are passed to the
    ''' error message when a value falls outside them.
    ''' </summary>
    Friend Const mcdecNetAmountMinValue As Decimal = -99999999.99D
    Friend Const mcdecNetAmountMaxValue As Decimal = 99999999.99D

    Friend Const mcdecGrossAmountMinValue As Decimal = -99999999.99D
    Friend Const mcdecGrossAmountMaxValue As Decimal = 99999999.99D

    Friend Const mcdecWCBEligibleWagesMinValue As Decimal = -99999999.99D
    Friend Const mcdecWCBEligibleWagesMaxValue As Decimal = 99999999.99D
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

#Region "Field Data"

    Protected mstrRowID As String = String.Empty
    Protected mstrPayChequeID As String = String.Empty
    Protected mdtmDateCreated As System.DateTime

    ''' <summary>
    ''' New Date is 1 January 0001, which is earlier than the 1900 floor in validation. A cheque
    ''' whose dates were never set therefore fails validation.
    ''' </summary>
    Protected mdtmPayPeriodEndDate As System.DateTime = New Date
    Protected mdtmChequeDate As System.DateTime = New Date
    ''' <summary>
    ''' There is no initializer, so after the parameterless constructor this holds Nothing until the
    ''' property is set. Len and the "" comparisons used in validation treat Nothing the same as an
    ''' empty string.
    ''' </summary>
    Protected mstrChequeType As String
    Protected mstrEmployeeID As String = String.Empty
    Protected mstrChequeNumber As String = String.Empty
    Protected mdecNetAmount As Decimal
    Protected mdecGrossAmount As Decimal
    Protected mblnPosted As Boolean
    Protected mstrTransactionID As String = String.Empty
    Protected mstrPayChequeIDBeingReversed As String = String.Empty
    Protected mstrWCBPayrollRemittanceID As String = String.Empty
    ''' <summary>
    ''' Starts as Nothing, like ChequeType. Validation treats that as blank, so the lookup is
    ''' skipped.
    ''' </summary>
    Protected mstrWCBTaxTable As String
    Protected mdecWCBEligibleWages As Decimal
    Protected mdecWCBRate As Decimal
    Protected mdecWCBAmount As Decimal
    Protected mblnHSFRemitted As Boolean
    Protected mstrHSFTaxTable As String
    Protected mdecHSFEligibleWages As Decimal
    Protected mdecHSFRate As Decimal
    Protected mdecHSFAmount As Decimal
    Protected mstrMemo As String = String.Empty

#End Region

    ''' <summary>
    ''' Shared by insert and update. The checks run in a fixed order and return at the first
    ''' failure, so only one error is recorded per call even when several fields are wrong.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean

        Dim objPayCheque As clsGXPayCheques = Nothing

        'Check RowID.
        If Len(mstrRowID) <> 0 And Not Len(mstrRowID) = 36 Then
            Call glbError.SetError(CInt(utlMsgBase.DatagenNew.GuidValueInvalid), menmFields.RowID, "RowID", "", "")
            Return False
        End If

        'Check PayChequeID.
        If Len(mstrPayChequeID) <> 0 And Not Len(mstrPayChequeID) = 36 Then
            Call glbError.SetError(CInt(utlMsgBase.DatagenNew.GuidValueInvalid), menmFields.PayChequeID, "PayChequeID", "", "")
            Return False
        End If

        'DateCreated cannot be blank check is not required.

        'Check PayPeriodEndDate.
        If mdtmPayPeriodEndDate < #1/1/1900# Then
            Call glbError.SetError(CInt(utlMsgBase.DatagenNew.DateTooLow), menmFields.PayPeriodEndDate, "PayPeriodEndDate", "", "")
            Return False
        End If

        'Check ChequeDate.
        If mdtmChequeDate < #1/1/1900# Then
            Call glbError.SetError(CInt(utlMsgBase.DatagenNew.DateTooLow), menmFields.ChequeDate, "ChequeDate", "", "")
            Return False
        End If

        'Check ChequeType.
        If mgrGXStatic.StExists(mgrGXStatic.genmSStatic.PayChequeType, mstrChequeType) = False Then
            Call glbError.SetError(CInt(utlMsgBase.DatagenNew.NotWithinEnumLimits), menmFields.ChequeType, "ChequeType", "", "")
            Return False
        End If

        'Check EmployeeID.
        If Len(mstrEmployeeID) <> 0 And Not Len(mstrEmployeeID) = 36 Then
            Call glbError.SetError(CInt(utlMsgBase.DatagenNew.GuidValueInvalid), menmFields.EmployeeID, "EmployeeID", "", "")
            Return False
        End If

        ' EmployeeID is required. Once the length check passes, a blank value is rejected
        ' outright, and a non-blank value must load through GetEmployee.
        If mstrEmployeeID = "" Then
            Call glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.EmployeeID, "EmployeeID", "", "")
            Return False
        ElseIf Me.GetEmployee Is Nothing Then
            'Check if parent object exists.
            Call glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.EmployeeID, "EmployeeID", "", "")
            Return False
        End If

        'Check ChequeNumber.
        If Len(mstrChequeNumber) > mcintChequeNumberMaxLength Then
            Call glbError.SetError(CInt(utlMsgBase.DatagenNew.StringTooLargeForField), menmFields.ChequeNumber, "ChequeNumber", "", "")
            Return False
        ElseIf Len(mstrChequeNumber) < 0 Then
            Call glbError.SetError(CInt(utlMsgBase.DatagenNew.StringTooSmallForField), menmFields.ChequeNumber, "ChequeNumber", "", "")
            Return False
        End If

        'Check NetAmount.
        If mdecNetAmount < mcdecNetAmountMinValue Or mdecNetAmount > mcdecNetAmountMaxValue Then
            Call glbError.SetError(CInt(utlMsgBase.DatagenNew.NumericValueInvalid), menmFields.NetAmount, "NetAmount", mcdecNetAmountMinValue.ToString(), mcdecNetAmountMaxValue.ToString())
            Return False
        ElseIf Not CheckDecimals(mdecNetAmount, 2) Then
            Call glbError.SetError(CInt(utlMsgBase.DatagenNew.DecimalsInvalid), menmFields.NetAmount, "NetAmount", mcdecNetAmountMinValue.ToString(), mcdecNetAmountMaxValue.ToString())
            Return False
        End If

        'Check GrossAmount.
        If mdecGrossAmount < mcdecGrossAmountMinValue Or mdecGrossAmount > mcdecGrossAmountMaxValue Then
            Call glbError.SetError(CInt(utlMsgBase.DatagenNew.NumericValueInvalid), menmFields.GrossAmount, "GrossAmount", mcdecGrossAmountMinValue.ToString(), mcdecGrossAmountMaxValue.ToString())
            Return False
        ElseIf Not CheckDecimals(mdecGrossAmount, 2) Then
            Call glbError.SetError(CInt(utlMsgBase.DatagenNew.DecimalsInvalid), menmFields.GrossAmount, "GrossAmount", mcdecGrossAmountMinValue.ToString(), mcdecGrossAmountMaxValue.ToString())
            Return False
        End If

        'Posted has no range so we can not go wrong even if the value is invalid.

        'Check TransactionID.
        If Len(mstrTransactionID) <> 0 And Not Len(mstrTransactionID) = 36 Then
            Call glbError.SetError(CInt(utlMsgBase.DatagenNew.GuidValueInvalid), menmFields.TransactionID, "TransactionID", "", "")
            Return False
        End If

        ' TransactionID, PayChequeIDBeingReversed and WCBPayrollRemittanceID are optional. The
        ' parent lookup runs only when the key is not blank.
        If mstrTransactionID <> "" Then
            'Only check if parent object exists when field is not empty.
            If Me.GetTransaction Is Nothing Then
                'Check if parent object exists.
                Call glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.TransactionID, "TransactionID", "", "")
                Return False
            End If
        End If

        'Check PayChequeIDBeingReversed.
        If Len(mstrPayChequeIDBeingReversed) <> 0 And Not Len(mstrPayChequeIDBeingReversed) = 36 Then
            Call glbError.SetError(CInt(utlMsgBase.DatagenNew.GuidValueInvalid), menmFields.PayChequeIDBeingReversed, "PayChequeIDBeingReversed", "", "")
            Return False
        End If

        ' A cheque can name another cheque as the one it reverses. That cheque must exist, and it
        ' then blocks its own deletion in IsValidForDeleteGen.
        If mstrPayChequeIDBeingReversed <> "" Then
            'Only check if parent object exists when field is not empty.
            If Me.GetPayChequeBeingReversed Is Nothing Then
                'Check if parent object exists.
                Call glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.PayChequeIDBeingReversed, "PayChequeIDBeingReversed", "", "")
                Return False
            End If
        End If

        'Check WCBPayrollRemittanceID.
        If Len(mstrWCBPayrollRemittanceID) <> 0 And Not Len(mstrWCBPayrollRemittanceID) = 36 Then
            Call glbError.SetError(CInt(utlMsgBase.DatagenNew.GuidValueInvalid), menmFields.WCBPayrollRemittanceID, "WCBPayrollRemittanceID", "", "")
            Return False
        End If

        If mstrWCBPayrollRemittanceID <> "" Then
            'Only check if parent object exists when field is not empty.
            If Me.GetWCBPayrollRemittance Is Nothing Then
                'Check if parent object exists.
                Call glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.WCBPayrollRemittanceID, "WCBPayrollRemittanceID", "", "")
                Return False
            End If
        End If

        'Check WCBTaxTable.
        If mstrWCBTaxTable <> "" Then
            'Validate StaticData exists only if field is not blank.
            If mgrGXStatic.StExists(mgrGXStatic.genmSStatic.Province, mstrWCBTaxTable) = False Then
                Call glbError.SetError(CInt(utlMsgBase.DatagenNew.NotWithinEnumLimits), menmFields.WCBTaxTable, "WCBTaxTable", "", "")
                Return False
            End If
        End If

        'Check WCBEligibleWages.
        If mdecWCBEligibleWages < mcdecWCBEligibleWagesMinValue Or mdecWCBEligibleWages > mcdecWCBEligibleWagesMaxValue Then
            Call glbError.SetError(CInt(utlMsgBase.DatagenNew.NumericValueInvalid), menmFields.WCBEligibleWages, "WCBEligibleWages", mcdecWCBEligibleWagesMinValue.ToString(), mcdecWCBEligibleWagesMaxValue.ToString())
            Return False
        ElseIf Not CheckDecimals(mdecWCBEligibleWages, 2) Then
            Call glbError.SetError(CInt(utlMsgBase.DatagenNew.DecimalsInvalid), menmFields.WCBEligibleWages, "WCBEligibleWages", mcdecWCBEligibleWagesMinValue.ToString(), mcdecWCBEligibleWagesMaxValue.ToString())
            Return False
        End If

        'Check WCBRate.
        If mdecWCBRate < mcdecWCBRateMinValue Or mdecWCBRate > mcdecWCBRateMaxValue Then
            Call glbError.SetError(CInt(utlMsgBase.DatagenNew.NumericValueInvalid), menmFields.WCBRate, "WCBRate", mcdecWCBRateMinValue.ToString(), mcdecWCBRateMaxValue.ToString())
            Return False
        End If

        'Check WCBAmount.
        If mdecWCBAmount < mcdecWCBAmountMinValue Or mdecWCBAmount > mcdecWCBAmountMaxValue Then
            Call glbError.SetError(CInt(utlMsgBase.DatagenNew.NumericValueInvalid), menmFields.WCBAmount, "WCBAmount", mcdecWCBAmountMinValue.ToString(), mcdecWCBAmountMaxValue.ToString())
            Return False
        ElseIf Not CheckDecimals(mdecWCBAmount, 2) Then
            Call glbError.SetError(CInt(utlMsgBase.DatagenNew.DecimalsInvalid), menmFields.WCBAmount, "WCBAmount", mcdecWCBAmountMinValue.ToString(), mcdecWCBAmountMaxValue.ToString())
            Return False
        End If

        'HSFRemitted has no range so we can not go wrong even if the value is invalid.

        'Check HSFTaxTable.
        If mstrHSFTaxTable <> "" Then
            'Validate StaticData exists only if field is not blank.
            If mgrGXStatic.StExists(mgrGXStatic.genmSStatic.Province, mstrHSFTaxTable) = False Then
                Call glbError.SetError(CInt(utlMsgBase.DatagenNew.NotWithinEnumLimits), menmFields.HSFTaxTable, "HSFTaxTable", "", "")
                Return False
            End If
        End If

        'Check HSFEligibleWages.
        If mdecHSFEligibleWages < mcdecHSFEligibleWagesMinValue Or mdecHSFEligibleWages > mcdecHSFEligibleWagesMaxValue Then
            Call glbError.SetError(CInt(utlMsgBase.DatagenNew.NumericValueInvalid), menmFields.HSFEligibleWages, "HSFEligibleWages", mcdecHSFEligibleWagesMinValue.ToString(), mcdecHSFEligibleWagesMaxValue.ToString())
            Return False
        ElseIf Not CheckDecimals(mdecHSFEligibleWages, 2) Then
            Call glbError.SetError(CInt(utlMsgBase.DatagenNew.DecimalsInvalid), menmFields.HSFEligibleWages, "HSFEligibleWages", mcdecHSFEligibleWagesMinValue.ToString(), mcdecHSFEligibleWagesMaxValue.ToString())
            Return False
        End If

        'Check HSFRate.
        If mdecHSFRate < mcdecHSFRateMinValue Or mdecHSFRate > mcdecHSFRateMaxValue Then
            Call glbError.SetError(CInt(utlMsgBase.DatagenNew.NumericValueInvalid), menmFields.HSFRate, "HSFRate", mcdecHSFRateMinValue.ToString(), mcdecHSFRateMaxValue.ToString())
            Return False
        End If

        'Check HSFAmount.
        If mdecHSFAmount < mcdecHSFAmountMinValue Or mdecHSFAmount > mcdecHSFAmountMaxValue Then
            Call glbError.SetError(CInt(utlMsgBase.DatagenNew.NumericValueInvalid), menmFields.HSFAmount, "HSFAmount", mcdecHSFAmountMinValue.ToString(), mcdecHSFAmountMaxValue.ToString())
            Return False
        ElseIf Not CheckDecimals(mdecHSFAmount, 2) Then
            Call glbError.SetError(CInt(utlMsgBase.DatagenNew.DecimalsInvalid), menmFields.HSFAmount, "HSFAmount", mcdecHSFAmountMinValue.ToString(), mcdecHSFAmountMaxValue.ToString())
            Return False
        End If

        'Check Memo.
        If Len(mstrMemo) > mcintMemoMaxLength Then
            Call glbError.SetError(CInt(utlMsgBase.DatagenNew.StringTooLargeForField), menmFields.Memo, "Memo", "", "")
            Return False
        ElseIf Len(mstrMemo) < 0 Then
            Call glbError.SetError(CInt(utlMsgBase.DatagenNew.StringTooSmallForField), menmFields.Memo, "Memo", "", "")
            Return False
        End If

        'Check if pay cheque already exists.
        If mstrTransactionID <> "" Then
            objPayCheque = prvGXPayCheques.GetByTransactionID(mstrTransactionID)
            If objPayCheque IsNot Nothing Then
                If objPayCheque.RowID <> mstrRowID Then
                    Call glbError.SetError(utlMsgBase.DatagenNew.UniqueUsedByAnotherRecord, menmFields.TransactionID, "TransactionID", "", "")
                    Return False
                End If
            End If
        End If

        Return True

    End Function

    ''' <summary>
    ''' Deletion is refused in three cases: the cheque no longer exists, another cheque names it in
    ''' PayChequeIDBeingReversed, or it still has detail rows. Children are only counted, never
    ''' removed, so they must be deleted before this cheque can be.
    ''' </summary>
    Protected Function IsValidForDeleteGen() As Boolean

        'Check if pay cheque still exists.
        If prvGXPayCheques.Exists(mstrPayChequeID) = False Then
            Call glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist, "", "", "")
            Return False
        End If

        'Check if pay cheque is still referenced by children.
        If prvGXPayCheques.CountByPayChequeIDBeingReversed(mstrPayChequeID) > 0 Then
            Call glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, CInt(menmFields.PayChequeID), mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.PayCheques), "", "")
            Return False
        End If
        If prvGXPayChequeDetails.CountByPayChequeID(mstrPayChequeID) > 0 Then
            Call glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, CInt(menmFields.PayChequeID), mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.PayChequeDetails), "", "")
            Return False
        End If

        Return True

    End Function

#Region "Functions for Field.Object Values."

    ''' <summary>
    ''' Returns Nothing for a blank key without querying. A non-blank key is passed to GetByKey, and
    ''' validation treats a Nothing result as a missing parent.
    ''' </summary>
    Public Function GetEmployee() As clsGXEmployees

        If mstrEmployeeID = "" Then
            Return Nothing
        Else
            Return prvGXEmployees.GetByKey(mstrEmployeeID)
        End If

    End Function

    Public Function GetTransaction() As clsGXTransactions

        If mstrTransactionID = "" Then
            Return Nothing
        Else
            Return prvGXTransactions.GetByKey(mstrTransactionID)
        End If

    End Function

    ''' <summary>
    ''' The result is another pay cheque, not this one. A blank PayChequeIDBeingReversed returns
    ''' Nothing.
    ''' </summary>
    Public Function GetPayChequeBeingReversed() As clsGXPayCheques

        If mstrPayChequeIDBeingReversed = "" Then
            Return Nothing
        Else
            Return prvGXPayCheques.GetByKey(mstrPayChequeIDBeingReversed)
        End If

    End Function

    Public Function GetWCBPayrollRemittance() As clsGXPayrollRemittances

        If mstrWCBPayrollRemittanceID = "" Then
            Return Nothing
        Else
            Return prvGXPayrollRemittances.GetByKey(mstrWCBPayrollRemittanceID)
        End If

    End Function

#End Region

    ''' <summary>
    ''' The list key is PayChequeID, not RowID.
    ''' </summary>
    Public Function GetListKey() As String

        Return mstrPayChequeID

    End Function

    ''' <summary>
    ''' MemberwiseClone makes a shallow copy. Every field is a value type or a string, so changing a
    ''' property on the copy never changes the original.
    ''' </summary>
    Public Function Clone() As clsGXPayCheques

        Clone = CType(Me.MemberwiseClone, clsGXPayCheques)

    End Function

#Region "Constructor"

    ''' <summary>
    ''' This constructor writes the fields directly and skips the property setters. Strings are not
    ''' trimmed, Nothing is not replaced by an empty string, and amounts and rates are not rounded.
    ''' A value passed here with trailing spaces or extra decimal places reaches validation exactly
    ''' as given.
    ''' </summary>
    Public Sub New(ByVal dtmDateCreated As System.DateTime, ByVal dtmPayPeriodEndDate As Date, ByVal dtmChequeDate As Date, ByVal strChequeType As String, ByVal strEmployeeID As String, ByVal strChequeNumber As String, ByVal decNetAmount As Decimal, ByVal decGrossAmount As Decimal, ByVal blnPosted As Boolean, ByVal strTransactionID As String, ByVal strPayChequeIDBeingReversed As String, ByVal strWCBPayrollRemittanceID As String, ByVal strWCBTaxTable As String, ByVal decWCBEligibleWages As Decimal, ByVal decWCBRate As Decimal, ByVal decWCBAmount As Decimal, ByVal blnHSFRemitted As Boolean, ByVal strHSFTaxTable As String, ByVal decHSFEligibleWages As Decimal, ByVal decHSFRate As Decimal, ByVal decHSFAmount As Decimal, ByVal strMemo As String)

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
        mstrMemo = strMemo

    End Sub
    ''' <summary>
    ''' Leaves both dates at New Date, and ChequeType, WCBTaxTable and HSFTaxTable as Nothing. A new
    ''' object fails the date checks until the dates are set.
    ''' </summary>
    Public Sub New()


    End Sub

#End Region

    ''' <summary>
    ''' Insert and update apply the same checks, through IsValidForInsertUpdateGen.
    ''' </summary>
    Public Function IsValidForInsert() As Boolean

        'Check Gen parent.
        'Nothing to do

        'Check Gen with other specifics.
        If Me.IsValidForInsertUpdateGen = False Then
            Return False
        End If

        Return True

    End Function
    Public Function IsValidForUpdate() As Boolean

        'Check Gen parent.
        'Nothing to do

        'Check Gen with other specifics.
        If Me.IsValidForInsertUpdateGen = False Then
            Return False
        End If

        'Check manual parent.
        'Nothing to do.

        Return True

    End Function
    ''' <summary>
    ''' Only the delete checks run here. Field values are not validated before a delete.
    ''' </summary>
    Public Function IsValidForDelete() As Boolean

        'Check Gen parent.
        'Nothing to do

        'Check Gen with other specifics.
        If Me.IsValidForDeleteGen = False Then
            Return False
        End If

        'Check manual parent.
        'Nothing to do.

        Return True

    End Function
End Class

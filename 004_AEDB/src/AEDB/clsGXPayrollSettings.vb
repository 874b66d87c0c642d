' Holds one payroll settings record in memory and checks it before it is inserted, updated or
' deleted. Property setters normalize input as it arrives: strings are trimmed, Nothing becomes
' String.Empty, and vacation rates are rounded to nine places. The constructors instead write
' fields directly. IsValidForInsert and IsValidForUpdate first run IsValidForInsertUpdateGen,
' which walks the fields in a fixed order, loads each referenced account or contact through the
' Get methods, and stops at the first failure after recording it in glbError. They then optionally
' run ValidateVacationRates, which checks that the vacation tiers in use rise in order, and
' callers read glbError after a False result.
Option Explicit On

Namespace AEDB
    ''' <summary>
    ''' Every reference field is an ID string that is resolved through prvGXAccounts or
    ''' prvGXContacts only when a Get method or validation asks for it, so no related object is held
    ''' by this class.
    ''' </summary>
    Friend Class clsGXPayrollSettings

#Region "Class Data"

        ''' <summary>
        ''' Both constructors set these two IDs to String.Empty and neither fills them from
        ''' arguments, so they stay empty until the RowID or PayrollSettingID property is set.
        ''' Validation allows each to be empty or exactly 36 characters long.
        ''' </summary>
        Protected mstrRowID As String
        Protected mstrPayrollSettingID As String
        Protected mstrChequingAccountID As String
        Protected mstrVacationPayLiabilityAccountID As String
        Protected mstrAdvancesAccountID As String
        Protected mstrHSFAccountID As String
        Protected mstrWCBAccountID As String
        Protected mstrCRARemittanceContactID As String
        Protected mstrQuebecRemittanceContactID As String
        Protected mstrWCBRemittanceContactID As String
        ''' <summary>
        ''' Any integer may be stored here. IsValidForInsertUpdateGen passes each value to
        ''' mgrGXStatic.StExists against the RemittanceCRA or RemittanceWCB table, so the default of
        ''' zero passes only if that table contains it.
        ''' </summary>
        Protected mintRemittanceFrequency As Int32
        Protected mintWCBRemittanceFrequency As Int32
        ''' <summary>
        ''' The parameterless constructor does not set PreferredPayCycle or VacationDisplayType, so
        ''' both hold Nothing until assigned. To validate, each must be found by
        ''' mgrGXStatic.StExists in the PayCycle or VacationType table.
        ''' </summary>
        Protected mstrPreferredPayCycle As String
        Protected mblnShowEmployeeNumberOnCheque As Boolean
        Protected mblnShowPayPeriodOnCheque As Boolean
        Protected mstrVacationDisplayType As String
        ''' <summary>
        ''' There are three vacation tiers, and each rate goes with the start value of the same
        ''' number. Validation keeps each rate between 0 and 0.999999999 and each start between 0
        ''' and 99. ValidateVacationRates adds the rule that used tiers rise strictly.
        ''' </summary>
        Protected mdecVacationRate1 As Decimal
        Protected mdecVacationRate2 As Decimal
        Protected mdecVacationRate3 As Decimal
        Protected mintVacationStart1 As Int32
        Protected mintVacationStart2 As Int32
        Protected mintVacationStart3 As Int32
        ''' <summary>
        ''' This field may hold glbConstants.cndtEmptyDate as a marker for no date.
        ''' LastTD1IndexDateNullable maps that marker to and from Nothing, and validation skips the
        ''' 1900 lower bound when the marker is present.
        ''' </summary>
        Protected mdtmLastTD1IndexDate As DateTime

#End Region

#Region "Public Enumerations"

        ''' <summary>
        ''' Each failure passes one of these identifiers to glbError.SetError so the error names the
        ''' field. The values run consecutively from 528 to 550 in the same order as the fields, and
        ''' changing one changes what SetError receives.
        ''' </summary>
        Friend Enum menmFields
            RowID = 528
            PayrollSettingID = 529
            ChequingAccountID = 530
            VacationPayLiabilityAccountID = 531
            AdvancesAccountID = 532
            HSFAccountID = 533
            WCBAccountID = 534
            CRARemittanceContactID = 535
            QuebecRemittanceContactID = 536
            WCBRemittanceContactID = 537
            RemittanceFrequency = 538
            WCBRemittanceFrequency = 539
            PreferredPayCycle = 540
            ShowEmployeeNumberOnCheque = 541
            ShowPayPeriodOnCheque = 542
            VacationDisplayType = 543
            VacationRate1 = 544
            VacationRate2 = 545
            VacationRate3 = 546
            VacationStart1 = 547
            VacationStart2 = 548
            VacationStart3 = 549
            LastTD1IndexDate = 550
        End Enum

#End Region

#Region "Class Constants"

        ''' <summary>
        ''' These are inclusive limits for the range checks in IsValidForInsertUpdateGen, so a start
        ''' of 99 passes and 100 fails. The same constants are passed to SetError as strings so the
        ''' message can show the allowed range.
        ''' </summary>
        Friend Const mcintVacationStart1MinValue As Int32 = 0
        Friend Const mcintVacationStart1MaxValue As Int32 = 99
        Friend Const mcintVacationStart2MinValue As Int32 = 0
        Friend Const mcintVacationStart2MaxValue As Int32 = 99
        Friend Const mcintVacationStart3MinValue As Int32 = 0
        Friend Const mcintVacationStart3MaxValue As Int32 = 99
        ''' <summary>
        ''' The rate upper bound has nine decimal places, matching the rounding done by the
        ''' VacationRate setters. The largest accepted rate is therefore just below 1, and a rate of
        ''' 1 or more fails.
        ''' </summary>
        Friend Const mcdecVacationRate1MinValue As Decimal = 0D
        Friend Const mcdecVacationRate1MaxValue As Decimal = 0.999999999D
        Friend Const mcdecVacationRate2MinValue As Decimal = 0D
        Friend Const mcdecVacationRate2MaxValue As Decimal = 0.999999999D
        Friend Const mcdecVacationRate3MinValue As Decimal = 0D
        Friend Const mcdecVacationRate3MaxValue As Decimal = 0.999999999D

#End Region

#Region "Class Properties"

        ''' <summary>
        ''' Each string setter turns Nothing into String.Empty and trims spaces, so " abc " is
        ''' stored as "abc". The later 36-character length check sees the trimmed value, so a valid
        ''' ID padded with spaces still passes.
        ''' </summary>
        Public Property RowID As String
            Get
                Return mstrRowID
            End Get
            Set(value As String)
                If value Is Nothing Then
                    mstrRowID = String.Empty
                Else
                    mstrRowID = value.Trim
                End If
            End Set
        End Property

        Public Property PayrollSettingID As String
            Get
                Return mstrPayrollSettingID
            End Get
            Set(value As String)
                If value Is Nothing Then
                    mstrPayrollSettingID = String.Empty
                Else
                    mstrPayrollSettingID = value.Trim
                End If
            End Set
        End Property

        Public Property ChequingAccountID As String
            Get
                Return mstrChequingAccountID
            End Get
            Set(value As String)
                If value Is Nothing Then
                    mstrChequingAccountID = String.Empty
                Else
                    mstrChequingAccountID = value.Trim
                End If
            End Set
        End Property

        Public Property VacationPayLiabilityAccountID As String
            Get
                Return mstrVacationPayLiabilityAccountID
            End Get
            Set(value As String)
                If value Is Nothing Then
                    mstrVacationPayLiabilityAccountID = String.Empty
                Else
                    mstrVacationPayLiabilityAccountID = value.Trim
                End If
            End Set
        End Property

        Public Property AdvancesAccountID As String
            Get
                Return mstrAdvancesAccountID
            End Get
            Set(value As String)
                If value Is Nothing Then
                    mstrAdvancesAccountID = String.Empty
                Else
                    mstrAdvancesAccountID = value.Trim
                End If
            End Set
        End Property

        Public Property HSFAccountID As String
            Get
                Return mstrHSFAccountID
            End Get
            Set(value As String)
                If value Is Nothing Then
                    mstrHSFAccountID = String.Empty
                Else
                    mstrHSFAccountID = value.Trim
                End If
            End Set
        End Property

        Public Property WCBAccountID As String
            Get
                Return mstrWCBAccountID
            End Get
            Set(value As String)
                If value Is Nothing Then
                    mstrWCBAccountID = String.Empty
                Else
                    mstrWCBAccountID = value.Trim
                End If
            End Set
        End Property

        Public Property CRARemittanceContactID As String
            Get
                Return mstrCRARemittanceContactID
            End Get
            Set(value As String)
                If value Is Nothing Then
                    mstrCRARemittanceContactID = String.Empty
                Else
                    mstrCRARemittanceContactID = value.Trim
                End If
            End Set
        End Property

        Public Property QuebecRemittanceContactID As String
            Get
                Return mstrQuebecRemittanceContactID
            End Get
            Set(value As String)
                If value Is Nothing Then
                    mstrQuebecRemittanceContactID = String.Empty
                Else
                    mstrQuebecRemittanceContactID = value.Trim
                End If
            End Set
        End Property

        Public Property WCBRemittanceContactID As String
            Get
                Return mstrWCBRemittanceContactID
            End Get
            Set(value As String)
                If value Is Nothing Then
                    mstrWCBRemittanceContactID = String.Empty
                Else
                    mstrWCBRemittanceContactID = value.Trim
                End If
            End Set
        End Property

        ''' <summary>
        ''' Stored without any check; the RemittanceCRA lookup in IsValidForInsertUpdateGen is where
        ''' an unknown frequency is rejected.
        ''' </summary>
        Public Property RemittanceFrequency As Int32
            Get
                Return mintRemittanceFrequency
            End Get
            Set(value As Int32)
                mintRemittanceFrequency = value
            End Set
        End Property

        Public Property WCBRemittanceFrequency As Int32
            Get
                Return mintWCBRemittanceFrequency
            End Get
            Set(value As Int32)
                mintWCBRemittanceFrequency = value
            End Set
        End Property

        Public Property PreferredPayCycle As String
            Get
                Return mstrPreferredPayCycle
            End Get
            Set(value As String)
                If value Is Nothing Then
                    mstrPreferredPayCycle = String.Empty
                Else
                    mstrPreferredPayCycle = value.Trim
                End If
            End Set
        End Property

        Public Property ShowEmployeeNumberOnCheque As Boolean
            Get
                Return mblnShowEmployeeNumberOnCheque
            End Get
            Set(value As Boolean)
                mblnShowEmployeeNumberOnCheque = value
            End Set
        End Property

        Public Property ShowPayPeriodOnCheque As Boolean
            Get
                Return mblnShowPayPeriodOnCheque
            End Get
            Set(value As Boolean)
                mblnShowPayPeriodOnCheque = value
            End Set
        End Property

        Public Property VacationDisplayType As String
            Get
                Return mstrVacationDisplayType
            End Get
            Set(value As String)
                If value Is Nothing Then
                    mstrVacationDisplayType = String.Empty
                Else
                    mstrVacationDisplayType = value.Trim
                End If
            End Set
        End Property

        Public Property VacationRate1 As Decimal
            Get
                Return mdecVacationRate1
            End Get
            Set(value As Decimal)
                ' Math.Round uses banker's rounding by default, so 0.0400000005 is stored as
                ' 0.040000000 and 0.0400000015 as 0.040000002. A value such as 0.9999999996 rounds
                ' up to 1.000000000 and then fails the 0.999999999 maximum in validation.
                mdecVacationRate1 = Math.Round(value, 9)
            End Set
        End Property

        Public Property VacationRate2 As Decimal
            Get
                Return mdecVacationRate2
            End Get
            Set(value As Decimal)
                mdecVacationRate2 = Math.Round(value, 9)
            End Set
        End Property

        Public Property VacationRate3 As Decimal
            Get
                Return mdecVacationRate3
            End Get
            Set(value As Decimal)
                mdecVacationRate3 = Math.Round(value, 9)
            End Set
        End Property

        ''' <summary>
        ''' Start values are stored without checks. IsValidForInsertUpdateGen limits each to 0
        ''' through 99, and ValidateVacationRates requires each later tier in use to start later.
        ''' </summary>
        Public Property VacationStart1 As Int32
            Get
                Return mintVacationStart1
            End Get
            Set(value As Int32)
                mintVacationStart1 = value
            End Set
        End Property

        Public Property VacationStart2 As Int32
            Get
                Return mintVacationStart2
            End Get
            Set(value As Int32)
                mintVacationStart2 = value
            End Set
        End Property

        Public Property VacationStart3 As Int32
            Get
                Return mintVacationStart3
            End Get
            Set(value As Int32)
                mintVacationStart3 = value
            End Set
        End Property

        ''' <summary>
        ''' Returns the raw value, including the cndtEmptyDate marker. Use LastTD1IndexDateNullable
        ''' when Nothing should stand for no date.
        ''' </summary>
        Public Property LastTD1IndexDate As DateTime
            Get
                Return mdtmLastTD1IndexDate
            End Get
            Set(value As DateTime)
                mdtmLastTD1IndexDate = value
            End Set
        End Property

        Public Property LastTD1IndexDateNullable As Nullable(Of DateTime)
            Get
                ' Only a value equal to glbConstants.cndtEmptyDate counts as empty; any other date
                ' is returned as a value.
                If mdtmLastTD1IndexDate <> glbConstants.cndtEmptyDate Then
                    Return mdtmLastTD1IndexDate
                Else
                    Return Nothing
                End If
            End Get
            Set(value As Nullable(Of DateTime))
                ' Nothing is stored as cndtEmptyDate, so reading back through this property
                ' returns Nothing again, while LastTD1IndexDate returns the marker date itself.
                If value.HasValue = True Then
                    mdtmLastTD1IndexDate = value.Value
                Else
                    mdtmLastTD1IndexDate = glbConstants.cndtEmptyDate
                End If
            End Set
        End Property

#End Region

#Region "Class Methods"

        ''' <summary>
        ''' Checks run field by field in declaration order. The first failing check records a
        ''' message code, the field identifier and the field name in glbError, then returns False,
        ''' so at most one error is reported per call. Each account goes through four steps: length,
        ''' presence, record lookup, then account type and postability. Each contact stops after the
        ''' lookup.
        ''' </summary>
        Public Function IsValidForInsertUpdateGen() As Boolean
            Dim objChequingAccount As clsGXAccounts
            Dim objVacationPayLiabilityAccount As clsGXAccounts
            Dim objAdvancesAccount As clsGXAccounts
            Dim objHSFAccount As clsGXAccounts
            Dim objWCBAccount As clsGXAccounts
            Dim dtmMin As DateTime

            ' 36 is the length of a GUID written with hyphens in 8-4-4-4-12 groups. Only the
            ' length is tested, so any 36-character string passes, while a 32-character GUID
            ' without hyphens fails. An empty RowID passes because it is only checked for form
            ' when present.
            If (Len(mstrRowID) <> 0) And (Len(mstrRowID) <> 36) Then
                glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.RowID, "RowID", "", "")
                Return (False)
            End If

            If (Len(mstrPayrollSettingID) <> 0) And (Len(mstrPayrollSettingID) <> 36) Then
                glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.PayrollSettingID, "PayrollSettingID", "", "")
                Return (False)
            End If

            If (Len(mstrChequingAccountID) <> 0) And (Len(mstrChequingAccountID) <> 36) Then
                glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.ChequingAccountID, "ChequingAccountID", "", "")
                Return (False)
            End If
            ' This runs after the length check, so an empty ID reports DatagenNew.ForeignKeyRequired rather
            ' than DatagenNew.GuidValueInvalid. In Visual Basic, Nothing compares equal to String.Empty, so a
            ' Nothing ID is also caught here.
            If mstrChequingAccountID = String.Empty Then
                glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.ChequingAccountID, "ChequingAccountID", "", "")
                Return (False)
            End If
            ' GetChequingAccount queries prvGXAccounts on every call, and a Nothing result is
            ' reported as a missing foreign record.
            objChequingAccount = Me.GetChequingAccount
            If objChequingAccount Is Nothing Then
                glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.ChequingAccountID, "ChequingAccountID", "", "")
                Return (False)
            End If
            ' InStr looks for the account's TypeCode inside the string of allowed codes. A
            ' TypeCode of "B" returns 1, "R" returns 2, and "X" returns 0, which fails. The
            ' single-letter strings used for the other accounts work the same way.
            If InStr("BR", objChequingAccount.TypeCode) = 0 Then
                glbError.SetError(utlMsgBase.DatagenNew.AccountWrongTypeCode, menmFields.ChequingAccountID, "ChequingAccountID", "", "")
                Return (False)
            End If
            ' The chequing, HSF and WCB accounts are tested with IsPostable, while the vacation
            ' pay liability and advances accounts are tested with IsUserPostable. Either failure
            ' reports AccountWrongClassCode.
            If objChequingAccount.IsPostable = False Then
                glbError.SetError(utlMsgBase.DatagenNew.AccountWrongClassCode, menmFields.ChequingAccountID, "ChequingAccountID", "", "")
                Return (False)
            End If

            ' Same four steps as the chequing account, but the allowed TypeCode is "L" and
            ' postability is tested with IsUserPostable.
            If (Len(mstrVacationPayLiabilityAccountID) <> 0) And (Len(mstrVacationPayLiabilityAccountID) <> 36) Then
                glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.VacationPayLiabilityAccountID, "VacationPayLiabilityAccountID", "", "")
                Return (False)
            End If
            If mstrVacationPayLiabilityAccountID = String.Empty Then
                glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.VacationPayLiabilityAccountID, "VacationPayLiabilityAccountID", "", "")
                Return (False)
            End If
            objVacationPayLiabilityAccount = Me.GetVacationPayLiabilityAccount
            ' A non-empty ID that prvGXAccounts does not resolve reaches this branch; an empty one
            ' was already stopped by the presence check above.
            If objVacationPayLiabilityAccount Is Nothing Then
                glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.VacationPayLiabilityAccountID, "VacationPayLiabilityAccountID", "", "")
                Return (False)
            End If
            If InStr("L", objVacationPayLiabilityAccount.TypeCode) = 0 Then
                glbError.SetError(utlMsgBase.DatagenNew.AccountWrongTypeCode, menmFields.VacationPayLiabilityAccountID, "VacationPayLiabilityAccountID", "", "")
                Return (False)
            End If
            If objVacationPayLiabilityAccount.IsUserPostable = False Then
                glbError.SetError(utlMsgBase.DatagenNew.AccountWrongClassCode, menmFields.VacationPayLiabilityAccountID, "VacationPayLiabilityAccountID", "", "")
                Return (False)
            End If

            If (Len(mstrAdvancesAccountID) <> 0) And (Len(mstrAdvancesAccountID) <> 36) Then
                glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.AdvancesAccountID, "AdvancesAccountID", "", "")
                Return (False)
            End If
            If mstrAdvancesAccountID = String.Empty Then
                glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.AdvancesAccountID, "AdvancesAccountID", "", "")
                Return (False)
            End If
            objAdvancesAccount = Me.GetAdvancesAccount
            If objAdvancesAccount Is Nothing Then
                glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.AdvancesAccountID, "AdvancesAccountID", "", "")
                Return (False)
            End If
            ' The advances account must have a TypeCode found within "A" and must pass
            ' IsUserPostable.
            If InStr("A", objAdvancesAccount.TypeCode) = 0 Then
                glbError.SetError(utlMsgBase.DatagenNew.AccountWrongTypeCode, menmFields.AdvancesAccountID, "AdvancesAccountID", "", "")
                Return (False)
            End If
            If objAdvancesAccount.IsUserPostable = False Then
                glbError.SetError(utlMsgBase.DatagenNew.AccountWrongClassCode, menmFields.AdvancesAccountID, "AdvancesAccountID", "", "")
                Return (False)
            End If

            If (Len(mstrHSFAccountID) <> 0) And (Len(mstrHSFAccountID) <> 36) Then
                glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.HSFAccountID, "HSFAccountID", "", "")
                Return (False)
            End If
            If mstrHSFAccountID = String.Empty Then
                glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.HSFAccountID, "HSFAccountID", "", "")
                Return (False)
            End If
            objHSFAccount = Me.GetHSFAccount
            If objHSFAccount Is Nothing Then
                glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.HSFAccountID, "HSFAccountID", "", "")
                Return (False)
            End If
            ' The HSF and WCB accounts both need a TypeCode found within "E" and must pass
            ' IsPostable.
            If InStr("E", objHSFAccount.TypeCode) = 0 Then
                glbError.SetError(utlMsgBase.DatagenNew.AccountWrongTypeCode, menmFields.HSFAccountID, "HSFAccountID", "", "")
                Return (False)
            End If
            If objHSFAccount.IsPostable = False Then
                glbError.SetError(utlMsgBase.DatagenNew.AccountWrongClassCode, menmFields.HSFAccountID, "HSFAccountID", "", "")
                Return (False)
            End If

            If (Len(mstrWCBAccountID) <> 0) And (Len(mstrWCBAccountID) <> 36) Then
                glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.WCBAccountID, "WCBAccountID", "", "")
                Return (False)
            End If
            If mstrWCBAccountID = String.Empty Then
                glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.WCBAccountID, "WCBAccountID", "", "")
                Return (False)
            End If
            objWCBAccount = Me.GetWCBAccount
            If objWCBAccount Is Nothing Then
                glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.WCBAccountID, "WCBAccountID", "", "")
                Return (False)
            End If
            If InStr("E", objWCBAccount.TypeCode) = 0 Then
                glbError.SetError(utlMsgBase.DatagenNew.AccountWrongTypeCode, menmFields.WCBAccountID, "WCBAccountID", "", "")
                Return (False)
            End If
            If objWCBAccount.IsPostable = False Then
                glbError.SetError(utlMsgBase.DatagenNew.AccountWrongClassCode, menmFields.WCBAccountID, "WCBAccountID", "", "")
                Return (False)
            End If

            ' Contact IDs get the same length and presence checks as accounts. After the lookup no
            ' type or class is tested, so any contact that prvGXContacts returns passes.
            If (Len(mstrCRARemittanceContactID) <> 0) And (Len(mstrCRARemittanceContactID) <> 36) Then
                glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.CRARemittanceContactID, "CRARemittanceContactID", "", "")
                Return (False)
            End If
            If mstrCRARemittanceContactID = String.Empty Then
                glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.CRARemittanceContactID, "CRARemittanceContactID", "", "")
                Return (False)
            End If
            ' The contact object is not kept; GetCRARemittanceContact is called only to see
            ' whether it returns Nothing.
            If Me.GetCRARemittanceContact Is Nothing Then
                glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.CRARemittanceContactID, "CRARemittanceContactID", "", "")
                Return (False)
            End If

            If (Len(mstrQuebecRemittanceContactID) <> 0) And (Len(mstrQuebecRemittanceContactID) <> 36) Then
                glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.QuebecRemittanceContactID, "QuebecRemittanceContactID", "", "")
                Return (False)
            End If
            If mstrQuebecRemittanceContactID = String.Empty Then
                glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.QuebecRemittanceContactID, "QuebecRemittanceContactID", "", "")
                Return (False)
            End If
            If Me.GetQuebecRemittanceContact Is Nothing Then
                glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.QuebecRemittanceContactID, "QuebecRemittanceContactID", "", "")
                Return (False)
            End If

            If (Len(mstrWCBRemittanceContactID) <> 0) And (Len(mstrWCBRemittanceContactID) <> 36) Then
                glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.WCBRemittanceContactID, "WCBRemittanceContactID", "", "")
                Return (False)
            End If
            If mstrWCBRemittanceContactID = String.Empty Then
                glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.WCBRemittanceContactID, "WCBRemittanceContactID", "", "")
                Return (False)
            End If
            If Me.GetWCBRemittanceContact Is Nothing Then
                glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.WCBRemittanceContactID, "WCBRemittanceContactID", "", "")
                Return (False)
            End If

            ' StExists checks the integer frequency against the RemittanceCRA table selected
            ' through genmIStatic. The pay cycle and vacation type below use genmSStatic tables
            ' with string values. Every failure here is reported as NotWithinEnumLimits.
            If mgrGXStatic.StExists(mgrGXStatic.genmIStatic.RemittanceCRA, mintRemittanceFrequency) = False Then
                glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, menmFields.RemittanceFrequency, "RemittanceFrequency", "", "")
                Return (False)
            End If

            If mgrGXStatic.StExists(mgrGXStatic.genmIStatic.RemittanceWCB, mintWCBRemittanceFrequency) = False Then
                glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, menmFields.WCBRemittanceFrequency, "WCBRemittanceFrequency", "", "")
                Return (False)
            End If

            If mgrGXStatic.StExists(mgrGXStatic.genmSStatic.PayCycle, mstrPreferredPayCycle) = False Then
                glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, menmFields.PreferredPayCycle, "PreferredPayCycle", "", "")
                Return (False)
            End If

            If mgrGXStatic.StExists(mgrGXStatic.genmSStatic.VacationType, mstrVacationDisplayType) = False Then
                glbError.SetError(utlMsgBase.DatagenNew.NotWithinEnumLimits, menmFields.VacationDisplayType, "VacationDisplayType", "", "")
                Return (False)
            End If

            ' The ranges include both ends because the tests use strict less-than and
            ' greater-than. A rate of 0 passes here, even though ValidateVacationRates later
            ' rejects a first rate of 0 whenever one or more tiers are in use.
            If (mdecVacationRate1 < mcdecVacationRate1MinValue) Or (mdecVacationRate1 > mcdecVacationRate1MaxValue) Then
                glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.VacationRate1, "VacationRate1", mcdecVacationRate1MinValue.ToString, mcdecVacationRate1MaxValue.ToString)
                Return (False)
            End If

            If (mdecVacationRate2 < mcdecVacationRate2MinValue) Or (mdecVacationRate2 > mcdecVacationRate2MaxValue) Then
                glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.VacationRate2, "VacationRate2", mcdecVacationRate2MinValue.ToString, mcdecVacationRate2MaxValue.ToString)
                Return (False)
            End If

            If (mdecVacationRate3 < mcdecVacationRate3MinValue) Or (mdecVacationRate3 > mcdecVacationRate3MaxValue) Then
                glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.VacationRate3, "VacationRate3", mcdecVacationRate3MinValue.ToString, mcdecVacationRate3MaxValue.ToString)
                Return (False)
            End If

            ' Start values of 0 and 99 pass, while -1 and 100 fail with NumericValueInvalid, which
            ' carries both limits as text.
            If (mintVacationStart1 < mcintVacationStart1MinValue) Or (mintVacationStart1 > mcintVacationStart1MaxValue) Then
                glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.VacationStart1, "VacationStart1", mcintVacationStart1MinValue.ToString, mcintVacationStart1MaxValue.ToString)
                Return (False)
            End If

            If (mintVacationStart2 < mcintVacationStart2MinValue) Or (mintVacationStart2 > mcintVacationStart2MaxValue) Then
                glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.VacationStart2, "VacationStart2", mcintVacationStart2MinValue.ToString, mcintVacationStart2MaxValue.ToString)
                Return (False)
            End If

            If (mintVacationStart3 < mcintVacationStart3MinValue) Or (mintVacationStart3 > mcintVacationStart3MaxValue) Then
                glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.VacationStart3, "VacationStart3", mcintVacationStart3MinValue.ToString, mcintVacationStart3MaxValue.ToString)
                Return (False)
            End If

            ' The marker date skips the lower-bound test, so an unset date is accepted. Any other
            ' date earlier than 1 January 1900, such as 31 December 1899, fails with DateTooLow.
            If mdtmLastTD1IndexDate <> glbConstants.cndtEmptyDate Then
                dtmMin = New DateTime(1900, 1, 1)
                If mdtmLastTD1IndexDate < dtmMin Then
                    glbError.SetError(utlMsgBase.DatagenNew.DateTooLow, menmFields.LastTD1IndexDate, "LastTD1IndexDate", "", "")
                    Return (False)
                End If
            End If

            ' Reaching this line means every check passed, and this method has written nothing to
            ' glbError.
            Return (True)

        End Function

        ''' <summary>
        ''' Deletion only requires that prvGXPayrollSettings.Exists reports a record for this
        ''' PayrollSettingID; no other field or related record is checked.
        ''' </summary>
        Protected Function IsValidForDeleteGen() As Boolean

            ' A failure here reports GuidValueInvalid without a field identifier or field name.
            If prvGXPayrollSettings.Exists(mstrPayrollSettingID) = False Then
                glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, "", "", "")
                Return (False)
            End If

            Return (True)

        End Function

        ''' <summary>
        ''' Returns Nothing without a lookup when the ID is empty. Otherwise it asks prvGXAccounts
        ''' on every call, so the result always follows the current ID. Validation treats a Nothing
        ''' result as a missing record.
        ''' </summary>
        Public Function GetChequingAccount() As clsGXAccounts
            If mstrChequingAccountID = String.Empty Then
                Return (Nothing)
            Else
                Return (prvGXAccounts.GetByKey(mstrChequingAccountID))
            End If
        End Function

        Public Function GetVacationPayLiabilityAccount() As clsGXAccounts
            If mstrVacationPayLiabilityAccountID = String.Empty Then
                Return (Nothing)
            Else
                Return (prvGXAccounts.GetByKey(mstrVacationPayLiabilityAccountID))
            End If
        End Function

        Public Function GetAdvancesAccount() As clsGXAccounts
            If mstrAdvancesAccountID = String.Empty Then
                Return (Nothing)
            Else
                Return (prvGXAccounts.GetByKey(mstrAdvancesAccountID))
            End If
        End Function

        Public Function GetHSFAccount() As clsGXAccounts
            If mstrHSFAccountID = String.Empty Then
                Return (Nothing)
            Else
                Return (prvGXAccounts.GetByKey(mstrHSFAccountID))
            End If
        End Function

        Public Function GetWCBAccount() As clsGXAccounts
            If mstrWCBAccountID = String.Empty Then
                Return (Nothing)
            Else
                Return (prvGXAccounts.GetByKey(mstrWCBAccountID))
            End If
        End Function

        ''' <summary>
        ''' Contact getters follow the same rule as the account getters, reading through
        ''' prvGXContacts.
        ''' </summary>
        Public Function GetCRARemittanceContact() As clsGXContacts
            If mstrCRARemittanceContactID = String.Empty Then
                Return (Nothing)
            Else
                Return (prvGXContacts.GetByKey(mstrCRARemittanceContactID))
            End If
        End Function

        Public Function GetQuebecRemittanceContact() As clsGXContacts
            If mstrQuebecRemittanceContactID = String.Empty Then
                Return (Nothing)
            Else
                Return (prvGXContacts.GetByKey(mstrQuebecRemittanceContactID))
            End If
        End Function

        Public Function GetWCBRemittanceContact() As clsGXContacts
            If mstrWCBRemittanceContactID = String.Empty Then
                Return (Nothing)
            Else
                Return (prvGXContacts.GetByKey(mstrWCBRemittanceContactID))
            End If
        End Function

#End Region

#Region "Class Methods"

        ''' <summary>
        ''' The list key is PayrollSettingID, not RowID, so two instances with the same
        ''' PayrollSettingID share a key.
        ''' </summary>
        Public Function GetListKey() As String
            Return (mstrPayrollSettingID)
        End Function
        ''' <summary>
        ''' MemberwiseClone makes a shallow copy. Every field is a string, number, Boolean or
        ''' DateTime, so changing a property on the clone leaves the original unchanged.
        ''' </summary>
        Public Function Clone() As clsGXPayrollSettings
            Clone = DirectCast(MemberwiseClone(), clsGXPayrollSettings)
        End Function

        ''' <summary>
        ''' Fills every field except RowID and PayrollSettingID straight from the arguments,
        ''' bypassing the property setters. Strings are not trimmed, Nothing arguments stay Nothing,
        ''' and rates are not rounded to nine places. Len and the String.Empty comparisons in
        ''' validation still treat a Nothing ID as empty.
        ''' </summary>
        Sub New(ByVal strChequingAccountID As String, ByVal strVacationPayLiabilityAccountID As String, ByVal strAdvancesAccountID As String, ByVal strHSFAccountID As String, ByVal strWCBAccountID As String, ByVal strCRARemittanceContactID As String, ByVal strQuebecRemittanceContactID As String, ByVal strWCBRemittanceContactID As String, ByVal intRemittanceFrequency As Int32, ByVal intWCBRemittanceFrequency As Int32, ByVal strPreferredPayCycle As String, ByVal blnShowEmployeeNumberOnCheque As Boolean, ByVal blnShowPayPeriodOnCheque As Boolean, ByVal strVacationDisplayType As String, ByVal decVacationRate1 As Decimal, ByVal decVacationRate2 As Decimal, ByVal decVacationRate3 As Decimal, ByVal intVacationStart1 As Int32, ByVal intVacationStart2 As Int32, ByVal intVacationStart3 As Int32, ByVal dtmLastTD1IndexDate As DateTime)

            ' Only the RowID and PayrollSettingID defaults survive; the other fields set here are
            ' replaced by the arguments below.
            mstrRowID = String.Empty
            mstrPayrollSettingID = String.Empty
            mstrChequingAccountID = String.Empty
            mstrVacationPayLiabilityAccountID = String.Empty
            mstrAdvancesAccountID = String.Empty
            mstrHSFAccountID = String.Empty
            mstrWCBAccountID = String.Empty
            mstrCRARemittanceContactID = String.Empty
            mstrQuebecRemittanceContactID = String.Empty
            mstrWCBRemittanceContactID = String.Empty
            mdtmLastTD1IndexDate = New DateTime

            mstrChequingAccountID = strChequingAccountID
            mstrVacationPayLiabilityAccountID = strVacationPayLiabilityAccountID
            mstrAdvancesAccountID = strAdvancesAccountID
            mstrHSFAccountID = strHSFAccountID
            mstrWCBAccountID = strWCBAccountID
            mstrCRARemittanceContactID = strCRARemittanceContactID
            mstrQuebecRemittanceContactID = strQuebecRemittanceContactID
            mstrWCBRemittanceContactID = strWCBRemittanceContactID
            mintRemittanceFrequency = intRemittanceFrequency
            mintWCBRemittanceFrequency = intWCBRemittanceFrequency
            mstrPreferredPayCycle = strPreferredPayCycle
            mblnShowEmployeeNumberOnCheque = blnShowEmployeeNumberOnCheque
            mblnShowPayPeriodOnCheque = blnShowPayPeriodOnCheque
            mstrVacationDisplayType = strVacationDisplayType
            mdecVacationRate1 = decVacationRate1
            mdecVacationRate2 = decVacationRate2
            mdecVacationRate3 = decVacationRate3
            mintVacationStart1 = intVacationStart1
            mintVacationStart2 = intVacationStart2
            mintVacationStart3 = intVacationStart3
            mdtmLastTD1IndexDate = dtmLastTD1IndexDate

        End Sub

        ''' <summary>
        ''' Leaves every ID empty. The integer, decimal and Boolean fields keep their language
        ''' defaults of zero and False, and PreferredPayCycle and VacationDisplayType stay Nothing
        ''' until set.
        ''' </summary>
        Public Sub New()

            mstrRowID = String.Empty
            mstrPayrollSettingID = String.Empty
            mstrChequingAccountID = String.Empty
            mstrVacationPayLiabilityAccountID = String.Empty
            mstrAdvancesAccountID = String.Empty
            mstrHSFAccountID = String.Empty
            mstrWCBAccountID = String.Empty
            mstrCRARemittanceContactID = String.Empty
            mstrQuebecRemittanceContactID = String.Empty
            mstrWCBRemittanceContactID = String.Empty
            ' New DateTime is DateTime.MinValue, 1 January 0001 at midnight.
            mdtmLastTD1IndexDate = New DateTime

        End Sub

        ''' <summary>
        ''' Passing -1 for intNumRatesUsed skips tier ordering and runs only the field checks. Any
        ''' other value goes to ValidateVacationRates, which checks 1, 2 or 3 tiers and accepts
        ''' other counts. For example, 2 with rates 0.04 and 0.06 and starts 0 and 5 passes.
        ''' </summary>
        Public Function IsValidForInsert(intNumRatesUsed As Int32) As Boolean

            If IsValidForInsertUpdateGen() = False Then Return False
            If intNumRatesUsed <> -1 Then
                If ValidateVacationRates(intNumRatesUsed) = False Then
                    Return (False)
                End If
            End If

            Return (True)

        End Function

        ''' <summary>
        ''' Same checks as IsValidForInsert; passing -1 gives the same result as the parameterless
        ''' overload below.
        ''' </summary>
        Public Function IsValidForUpdate(intNumRatesUsed As Int32) As Boolean

            If IsValidForInsertUpdateGen() = False Then Return False
            If intNumRatesUsed <> -1 Then
                If ValidateVacationRates(intNumRatesUsed) = False Then
                    Return (False)
                End If
            End If

            Return (True)

        End Function

        ''' <summary>
        ''' Runs only the field checks and never the tier ordering in ValidateVacationRates.
        ''' </summary>
        Public Function IsValidForUpdate() As Boolean

            If IsValidForInsertUpdateGen() = False Then Return False

            Return (True)

        End Function

        ''' <summary>
        ''' Returns the result of IsValidForDeleteGen and leaves any error it set in glbError.
        ''' </summary>
        Public Function IsValidForDelete() As Boolean

            If IsValidForDeleteGen() = False Then Return False

            Return (True)

        End Function

        ''' <summary>
        ''' Each tier in use must have a higher rate and a later start than the tier before it. The
        ''' first rate must be above zero and the first start at least zero. Values in unused tiers
        ''' are ignored, and a count other than 1, 2 or 3 returns True without any check.
        ''' </summary>
        Public Function ValidateVacationRates(iNumRatesUsed As Int32) As Boolean

            ' Take three tiers with rates 0.04, 0.06, 0.08 and starts 0, 5, 10: they pass.
            ' Changing the third rate to 0.06 fails because VacationRate3 <= VacationRate2.
            ' Changing the second start to 0 fails because VacationStart2 <= VacationStart1.
            If iNumRatesUsed = 3 Then
                If (VacationRate3 <= VacationRate2) Or
                   (VacationStart3 <= VacationStart2) Or
                   (VacationRate2 <= VacationRate1) Or
                   (VacationStart2 <= VacationStart1) Or
                   (VacationRate1 <= 0) Or
                   (VacationStart1 < 0) Then
                    ' All conditions are joined into one test, so the error does not say which
                    ' rule failed. Or evaluates every comparison, and each one is only a property
                    ' read.
                    glbError.SetError(utlMsgBase.Payroll.ErVacationPayRateInvalid, menmFields.VacationRate1, "", "", "")
                    Return (False)
                End If
            ElseIf iNumRatesUsed = 2 Then

                ' With two tiers, the third rate and start may hold anything, including values
                ' below the second tier.
                If (VacationRate2 <= VacationRate1) Or
                   (VacationStart2 <= VacationStart1) Or
                   (VacationRate1 <= 0) Or
                   (VacationStart1 < 0) Then
                    glbError.SetError(utlMsgBase.Payroll.ErVacationPayRateInvalid, menmFields.VacationRate2, "", "", "")
                    Return (False)
                End If
            ElseIf iNumRatesUsed = 1 Then

                ' With one tier, only the first rate and start are checked: rate 0.04 with start 0
                ' passes, and rate 0 fails.
                If (VacationRate1 <= 0) Or
                   (VacationStart1 < 0) Then
                    glbError.SetError(utlMsgBase.Payroll.ErVacationPayRateInvalid, menmFields.VacationRate3, "", "", "")
                    Return (False)
                End If
            End If

            ' Counts such as 0 or 4 also reach this line with nothing checked.
            Return (True)

        End Function

#End Region

    End Class

End Namespace

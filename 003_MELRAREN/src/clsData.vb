' Holds one record each for app transactions, a fiscal year's beginning cash and report options,
' and validates it before insert, update or delete. Property setters normalize input on arrival:
' strings are trimmed with Nothing turned into an empty string, and decimals are rounded to four
' places. IsValidForInsert and IsValidForUpdate both delegate to IsValidForInsertUpdateGen, which
' stops at the first failing rule, records it through glbError.SetError with a code, the field's
' menmFields value and its name, and returns False. IsValidForDelete instead asks the matching
' provider whether the key still exists.
Option Explicit On
Option Strict On

''' <summary>
''' Record for a single app transaction; AppTransactionID is its key for lists and delete checks,
''' while RowID is a separate identifier that validation allows to stay empty.
''' </summary>
Friend Class clsGXAppTransactions
    Protected mintAuditNumber As Integer
    Protected mstrRowID As String
    Protected mstrAppTransactionID As String
    Protected mdtmTransactionDate As Date
    Protected mstrTransactionDetailType As String
    Protected mstrDescription As String
    Protected mdecAmount As Decimal
    Protected mstrInternalNotes As String
    ''' <summary>
    ''' Receipt bytes are held by reference, so the setter, the constructor and Clone all share the
    ''' same array with whoever supplied it, and changes to that array show through every holder.
    ''' </summary>
    Protected mbytReceiptImage As Byte()


    Friend Const mcintDescriptionMinLength As Integer = 1
    ''' <summary>
    ''' Upper bound used by IsValidForInsertUpdateGen; a description of 51 characters after trimming
    ''' is rejected.
    ''' </summary>
    Friend Const mcintDescriptionMaxLength As Integer = 50

    Public Property AuditNumber() As Integer
        Get
            Return mintAuditNumber
        End Get

        Set(ByVal Value As Integer)
            mintAuditNumber = Value
        End Set
    End Property

    ''' <summary>
    ''' Insert and update apply the identical rule set from IsValidForInsertUpdateGen; on failure
    ''' the error has already been recorded there, so callers only see False.
    ''' </summary>
    Public Function IsValidForInsert() As Boolean
        If Not IsValidForInsertUpdateGen() Then Return False
        IsValidForInsert = True
    End Function

    Public Function IsValidForUpdate() As Boolean
        If Not IsValidForInsertUpdateGen() Then Return False
        IsValidForUpdate = True
    End Function

    Public Function IsValidForDelete() As Boolean
        If Not IsValidForDeleteGen() Then Return False
        IsValidForDelete = True
    End Function


    ''' <summary>
    ''' The ID setters trim and turn Nothing into String.Empty, so after any assignment through a
    ''' property the length checks in validation always see a non-Nothing string.
    ''' </summary>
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

    Public Property AppTransactionID() As String
        Get
            Return mstrAppTransactionID
        End Get

        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrAppTransactionID = String.Empty
            Else
                mstrAppTransactionID = Value.Trim
            End If
        End Set
    End Property

    Public Property TransactionDate() As Date
        Get
            Return mdtmTransactionDate
        End Get

        Set(ByVal Value As Date)
            mdtmTransactionDate = Value
        End Set
    End Property

    Public Property TransactionDetailType() As String
        Get
            Return mstrTransactionDetailType
        End Get

        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrTransactionDetailType = String.Empty
            Else
                mstrTransactionDetailType = Value.Trim
            End If
        End Set
    End Property

    Public Property Description() As String
        Get
            Return mstrDescription
        End Get

        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrDescription = String.Empty
            Else
                mstrDescription = Value.Trim
            End If
        End Set
    End Property

    ''' <summary>
    ''' Inclusive amount bounds: -99,999,999.99 and 99,999,999.99 both pass, while 100,000,000 fails
    ''' the range check.
    ''' </summary>
    Friend Const mcdecAmountMinValue As Decimal = -99999999.99D
    Friend Const mcdecAmountMaxValue As Decimal = 99999999.99D

    Public Property Amount() As Decimal
        Get
            Return mdecAmount
        End Get

        Set(ByVal Value As Decimal)
            ' Rounds to four decimal places rather than two, so a value such as 12.345 keeps its
            ' third digit and is left to the CheckDecimals call in validation.
            mdecAmount = Math.Round(Value, 4)
        End Set
    End Property

    Public Property InternalNotes() As String
        Get
            Return mstrInternalNotes
        End Get

        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrInternalNotes = String.Empty
            Else
                mstrInternalNotes = Value.Trim
            End If
        End Set
    End Property

    Public Property ReceiptImage() As Byte()
        Get
            Return mbytReceiptImage
        End Get

        Set(ByVal Value As Byte())
            mbytReceiptImage = Value
        End Set
    End Property

    ''' <summary>
    ''' Runs the checks in a fixed order and returns at the first failure, so exactly one error is
    ''' recorded per failing call; True comes back only when every check passes.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean

        ' An ID is accepted either empty or exactly 36 characters long; 35 or 37 characters fail
        ' with the same code used for the other ID fields.
        If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
            glbError.SetError(&HB9F54857, menmFields.RowID, "RowID")
            Return False
        End If

        If Len(mstrAppTransactionID) <> 0 And Len(mstrAppTransactionID) <> 36 Then
            glbError.SetError(&HB9F54857, menmFields.AppTransactionID, "AppTransactionID")
            Return False
        End If

        ' A date left at Nothing, as the constructors set it before any assignment, is year 1 and
        ' so falls before 1900; a transaction without a real date fails here.
        If mdtmTransactionDate < #1/1/1900# Then
            glbError.SetError(&HEBF73F04, menmFields.TransactionDate, "TransactionDate")
            Return False
        End If

        ' The detail type must be found by mgrGXStatic.StExists in the string-keyed
        ' TransactionDetailType list; neither constructor sets this field to String.Empty, so the
        ' parameterless one leaves it Nothing until the property is set.
        If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.TransactionDetailType, mstrTransactionDetailType) Then
            glbError.SetError(&HA9F9040F, menmFields.TransactionDetailType, "TransactionDetailType")
            Return False
        End If

        ' Maximum length is checked before minimum, each with its own code; because the setter
        ' trims, a description of only spaces becomes empty and fails the second check.
        If Len(mstrDescription) > mcintDescriptionMaxLength Then
            glbError.SetError(&H46849407, menmFields.Description, "Description")
            Return False
        End If

        If Len(mstrDescription) < 1 Then
            glbError.SetError(&HE3B3A5D1, menmFields.Description, "Description")
            Return False
        End If


        ' Range is checked before precision, so an out-of-range amount reports the range error
        ' even if it also has too many decimals; both errors pass the bounds as strings for the
        ' message.
        If mdecAmount < mcdecAmountMinValue Or mdecAmount > mcdecAmountMaxValue Then
            glbError.SetError(&HEFC0444B, menmFields.Amount, "Amount", mcdecAmountMinValue.ToString, mcdecAmountMaxValue.ToString)
            Return False
        End If

        ' CheckDecimals receives the amount and 2, matching the two-place bounds; it sees the
        ' value already rounded to four places by the setter.
        If Not utlCmn.CheckDecimals(mdecAmount, 2) Then
            glbError.SetError(&H6AFA603, menmFields.Amount, "Amount", mcdecAmountMinValue.ToString, mcdecAmountMaxValue.ToString)
            Return False
        End If


        IsValidForInsertUpdateGen = True

    End Function

    ''' <summary>
    ''' Delete only requires that the provider still finds the record by AppTransactionID; no field
    ''' rules are applied, and the error call carries just a code.
    ''' </summary>
    Protected Function IsValidForDeleteGen() As Boolean

        If Not prvGXAppTransactions.Exists(mstrAppTransactionID) Then
            glbError.SetError(&HA6AE5E96)
            Return False
        End If


        IsValidForDeleteGen = True

    End Function


    ''' <summary>
    ''' Field identifiers passed to glbError.SetError to tie an error to a field; the numbers differ
    ''' between classes (52–59 here, 205–208 and 647–649 below), so no value repeats across these
    ''' three records.
    ''' </summary>
    Friend Enum menmFields
        RowID = 52
        AppTransactionID = 53
        TransactionDate = 54
        TransactionDetailType = 55
        Description = 56
        Amount = 57
        InternalNotes = 58
        ReceiptImage = 59
    End Enum

    Public Function GetListKey() As String
        Return mstrAppTransactionID
    End Function

    ''' <summary>
    ''' MemberwiseClone copies fields shallowly: strings, dates and decimals are independent
    ''' afterwards, but ReceiptImage still points at the same byte array.
    ''' </summary>
    Public Function Clone() As clsGXAppTransactions
        Return CType(MemberwiseClone(), clsGXAppTransactions)
    End Function

    ''' <summary>
    ''' Assigns fields directly instead of through the properties, so arguments are not trimmed,
    ''' Nothing strings stay Nothing and decAmount is not rounded to four places; validation then
    ''' sees the raw values.
    ''' </summary>
    Public Sub New(ByVal dtmTransactionDate As Date, ByVal strTransactionDetailType As String, ByVal strDescription As String, ByVal decAmount As Decimal, ByVal strInternalNotes As String, ByVal bytReceiptImage As Byte())
        mintAuditNumber = 0
        mstrRowID = String.Empty
        mstrAppTransactionID = String.Empty
        mdtmTransactionDate = Nothing
        mstrDescription = String.Empty
        mstrInternalNotes = String.Empty


        mdtmTransactionDate = dtmTransactionDate
        mstrTransactionDetailType = strTransactionDetailType
        mstrDescription = strDescription
        mdecAmount = decAmount
        mstrInternalNotes = strInternalNotes
        mbytReceiptImage = bytReceiptImage

    End Sub

    ''' <summary>
    ''' Leaves the date at Nothing, so a new object fails validation at the date check until a date
    ''' from 1900 onward is set.
    ''' </summary>
    Public Sub New()
        mintAuditNumber = 0
        mstrRowID = String.Empty
        mstrAppTransactionID = String.Empty
        mdtmTransactionDate = Nothing
        mstrDescription = String.Empty
        mstrInternalNotes = String.Empty

    End Sub

End Class

''' <summary>
''' Beginning cash balance for a fiscal year; validation allows at most one such record per fiscal
''' year.
''' </summary>
Friend Class clsGXCashFlowBeginningCash
    Protected mstrRowID As String
    Protected mstrCashFlowBeginningCashID As String
    Protected mstrFiscalYearID As String
    Protected mdecBeginningCash As Decimal

    Public Function IsValidForInsert() As Boolean
        If Not IsValidForInsertUpdateGen() Then Return False
        IsValidForInsert = True
    End Function

    Public Function IsValidForUpdate() As Boolean
        If Not IsValidForInsertUpdateGen() Then Return False
        IsValidForUpdate = True
    End Function

    Public Function IsValidForDelete() As Boolean
        If Not IsValidForDeleteGen() Then Return False
        IsValidForDelete = True
    End Function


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

    Public Property CashFlowBeginningCashID() As String
        Get
            Return mstrCashFlowBeginningCashID
        End Get

        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrCashFlowBeginningCashID = String.Empty
            Else
                mstrCashFlowBeginningCashID = Value.Trim
            End If
        End Set
    End Property

    Public Property FiscalYearID() As String
        Get
            Return mstrFiscalYearID
        End Get

        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrFiscalYearID = String.Empty
            Else
                mstrFiscalYearID = Value.Trim
            End If
        End Set
    End Property

    Friend Const mcdecBeginningCashMinValue As Decimal = -99999999.99D
    Friend Const mcdecBeginningCashMaxValue As Decimal = 99999999.99D

    Public Property BeginningCash() As Decimal
        Get
            Return mdecBeginningCash
        End Get

        Set(ByVal Value As Decimal)
            mdecBeginningCash = Math.Round(Value, 4)
        End Set
    End Property

    Public Function IsValidForInsertUpdateGen() As Boolean

        If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
            glbError.SetError(&HB9F54857, menmFields.RowID, "RowID")
            Return False
        End If

        If Len(mstrCashFlowBeginningCashID) <> 0 And Len(mstrCashFlowBeginningCashID) <> 36 Then
            glbError.SetError(&HB9F54857, menmFields.CashFlowBeginningCashID, "CashFlowBeginningCashID")
            Return False
        End If

        If Len(mstrFiscalYearID) <> 0 And Len(mstrFiscalYearID) <> 36 Then
            glbError.SetError(&HB9F54857, menmFields.FiscalYearID, "FiscalYearID")
            Return False
        End If

        ' An empty ID passes the length rule above, so this separate check is what makes
        ' FiscalYearID required.
        If mstrFiscalYearID = String.Empty Then
            glbError.SetError(&H3F9DA85A, menmFields.FiscalYearID, "FiscalYearID")
            Return False
        End If

        ' GetFiscalYear must find an existing fiscal year; a well-formed 36-character ID with no
        ' matching record fails here.
        If GetFiscalYear Is Nothing Then
            glbError.SetError(&H34FC0E2D, menmFields.FiscalYearID, "FiscalYearID")
            Return False
        End If

        If mdecBeginningCash < mcdecBeginningCashMinValue Or mdecBeginningCash > mcdecBeginningCashMaxValue Then
            glbError.SetError(&HEFC0444B, menmFields.BeginningCash, "BeginningCash", mcdecBeginningCashMinValue.ToString, mcdecBeginningCashMaxValue.ToString)
            Return False
        End If

        If Not utlCmn.CheckDecimals(mdecBeginningCash, 2) Then
            glbError.SetError(&H6AFA603, menmFields.BeginningCash, "BeginningCash", mcdecBeginningCashMinValue.ToString, mcdecBeginningCashMaxValue.ToString)
            Return False
        End If

        ' Uniqueness per fiscal year: if a record already exists for this fiscal year and its
        ' RowID differs from this one, the save is rejected. On update the record finds itself
        ' with the same RowID and passes; on insert RowID is normally empty, so an existing record
        ' for that year with a non-empty RowID blocks the insert.
        Dim objKeyLookIn As clsGXCashFlowBeginningCash

        objKeyLookIn = prvGXCashFlowBeginningCash.GetByFiscalYearID(mstrFiscalYearID)
        If Not objKeyLookIn Is Nothing Then
            If objKeyLookIn.RowID <> mstrRowID Then
                glbError.SetError(&H23477B23, menmFields.FiscalYearID, "FiscalYearID")
                Return False
            End If
        End If


        IsValidForInsertUpdateGen = True

    End Function

    Protected Function IsValidForDeleteGen() As Boolean

        If Not prvGXCashFlowBeginningCash.Exists(mstrCashFlowBeginningCashID) Then
            glbError.SetError(&HA6AE5E96)
            Return False
        End If


        IsValidForDeleteGen = True

    End Function


    ''' <summary>
    ''' Returns Nothing for an empty ID without querying the provider; otherwise whatever
    ''' prvGXFiscalYears.GetByKey returns.
    ''' </summary>
    Public Function GetFiscalYear() As clsGXFiscalYears
        If mstrFiscalYearID = String.Empty Then Return Nothing

        Return prvGXFiscalYears.GetByKey(mstrFiscalYearID)

    End Function

    Friend Enum menmFields
        RowID = 205
        CashFlowBeginningCashID = 206
        FiscalYearID = 207
        BeginningCash = 208
    End Enum

    Public Function GetListKey() As String
        Return mstrCashFlowBeginningCashID
    End Function

    Public Function Clone() As clsGXCashFlowBeginningCash
        Return CType(MemberwiseClone(), clsGXCashFlowBeginningCash)
    End Function

    ''' <summary>
    ''' Sets the fields directly, bypassing the trimming and four-place rounding done by the
    ''' setters.
    ''' </summary>
    Public Sub New(ByVal strFiscalYearID As String, ByVal decBeginningCash As Decimal)
        mstrRowID = String.Empty
        mstrCashFlowBeginningCashID = String.Empty
        mstrFiscalYearID = String.Empty

        mstrFiscalYearID = strFiscalYearID
        mdecBeginningCash = decBeginningCash

    End Sub

    Public Sub New()
        mstrRowID = String.Empty
        mstrCashFlowBeginningCashID = String.Empty
        mstrFiscalYearID = String.Empty

    End Sub

End Class

''' <summary>
''' Settings stored per report type; ReportType is both the validated static value and the key for
''' delete checks and lists.
''' </summary>
Friend Class clsGXReportOptions
    Protected mstrRowID As String
    Protected mintReportType As Integer
    Protected mstrReportSettings As String

    Public Function IsValidForInsert() As Boolean
        If Not IsValidForInsertUpdateGen() Then Return False
        IsValidForInsert = True
    End Function

    Public Function IsValidForUpdate() As Boolean
        If Not IsValidForInsertUpdateGen() Then Return False
        IsValidForUpdate = True
    End Function

    Public Function IsValidForDelete() As Boolean
        If Not IsValidForDeleteGen() Then Return False
        IsValidForDelete = True
    End Function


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

    Public Property ReportType() As Integer
        Get
            Return mintReportType
        End Get

        Set(ByVal Value As Integer)
            mintReportType = Value
        End Set
    End Property

    Public Property ReportSettings() As String
        Get
            Return mstrReportSettings
        End Get

        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrReportSettings = String.Empty
            Else
                mstrReportSettings = Value.Trim
            End If
        End Set
    End Property

    ''' <summary>
    ''' ReportSettings is not checked at all, so any length, including empty, is accepted.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean

        If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
            glbError.SetError(&HB9F54857, menmFields.RowID, "RowID")
            Return False
        End If

        ' ReportType must exist in the integer-keyed Report list; the default 0 from the
        ' parameterless constructor passes only if StExists finds it there.
        If Not mgrGXStatic.StExists(mgrGXStatic.genmIStatic.Report, mintReportType) Then
            glbError.SetError(&HA9F9040F, menmFields.ReportType, "ReportType")
            Return False
        End If


        IsValidForInsertUpdateGen = True

    End Function

    Protected Function IsValidForDeleteGen() As Boolean

        ' Existence for delete is looked up by ReportType, not by RowID.
        If Not prvGXReportOptions.Exists(mintReportType) Then
            glbError.SetError(&HA6AE5E96)
            Return False
        End If


        IsValidForDeleteGen = True

    End Function


    Friend Enum menmFields
        RowID = 647
        ReportType = 648
        ReportSettings = 649
    End Enum

    ''' <summary>
    ''' The integer key is converted to its string form, for example report type 3 gives "3".
    ''' </summary>
    Public Function GetListKey() As String
        Return CStr(mintReportType)
    End Function

    Public Function Clone() As clsGXReportOptions
        Return CType(MemberwiseClone(), clsGXReportOptions)
    End Function

    Public Sub New(ByVal intReportType As Integer, ByVal strReportSettings As String)
        mstrRowID = String.Empty
        mstrReportSettings = String.Empty


        mintReportType = intReportType
        mstrReportSettings = strReportSettings

    End Sub

    Public Sub New()
        mstrRowID = String.Empty
        mstrReportSettings = String.Empty

    End Sub

End Class

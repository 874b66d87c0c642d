''' <summary>
''' Carries one transaction-detail row for a tax report. It holds the account's ID, number and type
''' code; the transaction and detail IDs and detail type; description, column, amount, tax used,
''' reference, date, remittance ID, audit number and entry screen; reversal fields; a line-101 flag;
''' and three Report totals. The Report values are stored separately and are not computed from
''' Amount. All backing fields are Protected, so subclasses can read or write them directly without
''' going through the properties.
''' </summary>
Friend Class clsLinqTaxReport

    ''' <summary>
    ''' mguAccountID, mguTransactionID, mguTransactionDetailID and mguTransactionDetailType are
    ''' Strings, so these identifiers are held as text and start as Nothing.
    ''' </summary>
    Protected mguAccountID As String
    Protected mintAccountNumber As Integer
    Protected mstrAccountTypeCode As String

    Protected mguTransactionID As String
    Protected mguTransactionDetailID As String
    Protected mguTransactionDetailType As String
    Protected mstrDescription As String
    Protected mstrColumn As String
    Protected mdecAmount As Decimal
    Protected mstrTaxUsed As String
    Protected mstrReference As String
    Protected mdtTransactionDate As Date
    Protected mstrTaxRemittanceID As String
    Protected mintAuditNumber As Integer
    Protected mstrScreenEnteredWith As String
    Protected mstrTransactionDetailIDBeingReversed As String
    ''' <summary>
    ''' IsReversed and TransactionDetailIDBeingReversed are independent fields. Setting one does not
    ''' update the other, so callers must keep them in step.
    ''' </summary>
    Protected mblnIsReversed As Boolean
    Protected mblnIncludeOnLine101 As Boolean


    ''' <summary>
    ''' These three totals start at 0 and change only when assigned. Nothing here adds Amount into
    ''' them or updates them when Amount or TaxUsed changes.
    ''' </summary>
    Protected mdecReportSalesAndRevenue As Decimal
    Protected mdecReportInputTaxCredit As Decimal
    Protected mdecReportTaxCollected As Decimal

    ''' <summary>
    ''' Declared without an access modifier, so it is Public like the properties below. It numbers
    ''' 14 positions, from 0 to 13.
    ''' </summary>
    Enum menmCols
        AccountID = 0
        AccountNumber = 1
        AccountTypeCode = 2
        TransactionID = 3
        TransactionDetailID = 4
        TransactionDetailType = 5
        Description = 6
        Column = 7
        Amount = 8
        TaxUsed = 9
        Reference = 10
        TransactionDate = 11
        ''' <summary>
        ''' No property shares the name at position 12. TaxRemittanceID, ScreenEnteredWith, the
        ''' reversal fields, IncludeOnLine101 and the Report totals have no entry in this enum at
        ''' all.
        ''' </summary>
        ReturnNumber = 12
        AuditNumber = 13
    End Enum


    ''' <summary>
    ''' These properties also omit the access modifier and so default to Public. Each one just
    ''' returns or stores its Protected field.
    ''' </summary>
    Property AccountID() As String
        Get
            Return Me.mguAccountID
        End Get
        Set(ByVal Value As String)
            Me.mguAccountID = Value
        End Set
    End Property

    Property AccountNumber() As Integer
        Get
            Return Me.mintAccountNumber
        End Get
        Set(ByVal Value As Integer)
            Me.mintAccountNumber = Value
        End Set
    End Property

    Property AccountTypeCode() As String
        Get
            Return Me.mstrAccountTypeCode
        End Get
        Set(ByVal Value As String)
            Me.mstrAccountTypeCode = Value
        End Set
    End Property

    Property TransactionID() As String
        Get
            Return Me.mguTransactionID
        End Get
        Set(ByVal Value As String)
            Me.mguTransactionID = Value
        End Set
    End Property

    Property TransactionDetailID() As String
        Get
            Return Me.mguTransactionDetailID
        End Get
        Set(ByVal Value As String)
            Me.mguTransactionDetailID = Value
        End Set
    End Property

    Property TransactionDetailType() As String
        Get
            Return Me.mguTransactionDetailType
        End Get
        Set(ByVal Value As String)
            Me.mguTransactionDetailType = Value
        End Set
    End Property

    Property Description() As String
        Get
            Return Me.mstrDescription
        End Get
        Set(ByVal Value As String)
            Me.mstrDescription = Value
        End Set
    End Property

    ''' <summary>
    ''' The brackets around Column are optional because it is not a reserved word; they do not
    ''' change the property's name.
    ''' </summary>
    Property [Column]() As String
        Get
            Return Me.mstrColumn
        End Get
        Set(ByVal Value As String)
            Me.mstrColumn = Value
        End Set
    End Property

    Property Amount() As Decimal
        Get
            Return Me.mdecAmount
        End Get
        Set(ByVal Value As Decimal)
            Me.mdecAmount = Value
        End Set
    End Property


    Property TaxUsed() As String
        Get
            Return Me.mstrTaxUsed
        End Get
        Set(ByVal Value As String)
            Me.mstrTaxUsed = Value
        End Set
    End Property

    Property Reference() As String
        Get
            Return Me.mstrReference
        End Get
        Set(ByVal Value As String)
            Me.mstrReference = Value
        End Set
    End Property

    ''' <summary>
    ''' Date is a value type, so an unset TransactionDate reads as Date.MinValue. AuditNumber and
    ''' AccountNumber likewise read 0 when unset.
    ''' </summary>
    Property TransactionDate() As Date
        Get
            Return Me.mdtTransactionDate
        End Get
        Set(ByVal Value As Date)
            Me.mdtTransactionDate = Value
        End Set
    End Property

    Property TaxRemittanceID() As String
        Get
            Return Me.mstrTaxRemittanceID
        End Get
        Set(ByVal Value As String)
            Me.mstrTaxRemittanceID = Value
        End Set
    End Property

    Property AuditNumber() As Integer
        Get
            Return Me.mintAuditNumber
        End Get
        Set(ByVal Value As Integer)
            Me.mintAuditNumber = Value
        End Set
    End Property

    Property ScreenEnteredWith() As String
        Get
            Return Me.mstrScreenEnteredWith
        End Get
        Set(ByVal Value As String)
            Me.mstrScreenEnteredWith = Value
        End Set
    End Property


    Property TransactionDetailIDBeingReversed() As String
        Get
            Return Me.mstrTransactionDetailIDBeingReversed
        End Get
        Set(ByVal Value As String)
            Me.mstrTransactionDetailIDBeingReversed = Value
        End Set
    End Property

    Property IsReversed() As Boolean
        Get
            Return Me.mblnIsReversed
        End Get
        Set(ByVal Value As Boolean)
            Me.mblnIsReversed = Value
        End Set
    End Property

    ''' <summary>
    ''' Like IsReversed, this flag starts as False. Nothing here sets it from Column, Amount or
    ''' TaxUsed.
    ''' </summary>
    Property IncludeOnLine101() As Boolean
        Get
            Return Me.mblnIncludeOnLine101
        End Get
        Set(ByVal Value As Boolean)
            Me.mblnIncludeOnLine101 = Value
        End Set
    End Property

    Property ReportSalesAndRevenue() As Decimal
        Get
            Return Me.mdecReportSalesAndRevenue
        End Get
        Set(ByVal Value As Decimal)
            Me.mdecReportSalesAndRevenue = Value
        End Set
    End Property

    Property ReportInputTaxCredit() As Decimal
        Get
            Return Me.mdecReportInputTaxCredit
        End Get
        Set(ByVal Value As Decimal)
            Me.mdecReportInputTaxCredit = Value
        End Set
    End Property

    Property ReportTaxCollected() As Decimal
        Get
            Return Me.mdecReportTaxCollected
        End Get
        Set(ByVal Value As Decimal)
            Me.mdecReportTaxCollected = Value
        End Set
    End Property

End Class

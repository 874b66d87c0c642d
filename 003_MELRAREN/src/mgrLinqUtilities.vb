''' <summary>
''' Linq classes.
''' </summary>
''' <remarks></remarks>
Friend Class clsLinqBalanceSheet
    ''' <summary>
    ''' Member names match the class's properties in declaration order, so their implicit values run
    ''' 0 to 9 (AccountID = 0, Col5 = 9). Reordering or inserting members renumbers every member
    ''' after the change.
    ''' </summary>
    Public Enum enmCols
        AccountID
        AccountNumber
        ClassCode
        Category
        Description
        Col1
        Col2
        Col3
        Col4
        Col5
    End Enum

    ''' <summary>
    ''' Backing fields for the properties below. Until a field is set, strings hold Nothing and
    ''' numbers hold 0.
    ''' </summary>
    Private mstrAccountID As String
    Private mintAccountNumber As Integer
    Private mstrClassCode As String
    ''' <summary>
    ''' Holds a genmAccountCategory value despite the integer-style prefix. Any integer cast to that
    ''' enum can be stored here, because nothing checks its range.
    ''' </summary>
    Private mintCategory As mgrGXStatic.genmAccountCategory
    Private mstrDescription As String
    ''' <summary>
    ''' Five decimal amounts with no fixed meaning inside this class; the code that fills a row
    ''' decides what each column holds.
    ''' </summary>
    Private mdecCol1 As Decimal
    Private mdecCol2 As Decimal
    Private mdecCol3 As Decimal
    Private mdecCol4 As Decimal
    Private mdecCol5 As Decimal

    ''' <summary>
    ''' Every property is a plain get/set with no checks. Because the class declares no constructor,
    ''' it has an implicit parameterless one, so a LINQ query can create rows with New ... With
    ''' {...} object initializers.
    ''' </summary>
    Public Property AccountID As String
        Get
            Return mstrAccountID
        End Get
        Set(value As String)
            mstrAccountID = value
        End Set
    End Property

    Public Property AccountNumber As Integer
        Get
            Return mintAccountNumber
        End Get
        Set(value As Integer)
            mintAccountNumber = value
        End Set
    End Property

    Public Property ClassCode As String
        Get
            Return mstrClassCode
        End Get
        Set(value As String)
            mstrClassCode = value
        End Set
    End Property

    Public Property Category As mgrGXStatic.genmAccountCategory
        Get
            Return mintCategory
        End Get
        Set(value As mgrGXStatic.genmAccountCategory)
            mintCategory = value
        End Set
    End Property

    Public Property Description As String
        Get
            Return mstrDescription
        End Get
        Set(value As String)
            mstrDescription = value
        End Set
    End Property

    Public Property Col1 As Decimal
        Get
            Return mdecCol1
        End Get
        Set(value As Decimal)
            mdecCol1 = value
        End Set
    End Property

    Public Property Col2 As Decimal
        Get
            Return mdecCol2
        End Get
        Set(value As Decimal)
            mdecCol2 = value
        End Set
    End Property

    Public Property Col3 As Decimal
        Get
            Return mdecCol3
        End Get
        Set(value As Decimal)
            mdecCol3 = value
        End Set
    End Property

    Public Property Col4 As Decimal
        Get
            Return mdecCol4
        End Get
        Set(value As Decimal)
            mdecCol4 = value
        End Set
    End Property

    Public Property Col5 As Decimal
        Get
            Return mdecCol5
        End Get
        Set(value As Decimal)
            mdecCol5 = value
        End Set
    End Property

End Class

''' <summary>
''' One general-ledger row. It combines account identity, one transaction line's amount and
''' quantity, the account's beginning balance and quantity, and contact name parts used to build a
''' report description.
''' </summary>
Public Class clsLinqGeneralLedger
    ''' <summary>
    ''' Members match the properties in declaration order, so their implicit values run 0 to 20
    ''' (AccountID = 0, LastName = 20). Reordering members changes those numbers.
    ''' </summary>
    Public Enum menmCols
        AccountID
        AccountNumber
        AccountDescription
        Amount
        Quantity
        QuantityLabel
        Column
        AuditNumber
        Reference
        TransactionDescription
        TransactionDate
        TransactionID
        BeginningBalanceAsAt
        BeginningBalance
        BeginningBalanceDefaultColumn
        HideBalance
        BeginningQty
        BeginningQtyLabel
        CompanyName
        FirstName
        LastName
    End Enum

    Private mstrAccountID As String
    Private mintAccountNumber As Integer
    Private mstrAccountDescription As String
    ''' <summary>
    ''' Amount, Quantity, BeginningBalance and BeginningQty are Decimal and default to 0 until set.
    ''' </summary>
    Private mdecAmount As Decimal
    Private mdecQuantity As Decimal
    Private mstrQuantityLabel As String
    Private mstrColumn As String
    Private mintAuditNumber As Integer
    Private mstrReference As String
    Private mstrTransactionDescription As String
    ''' <summary>
    ''' Date fields that are never set hold Date.MinValue (1 January 0001), not Nothing.
    ''' </summary>
    Private mdteTransactionDate As Date
    Private mstrTransactionID As String
    Private mdteBeginningBalanceAsAt As Date
    Private mdecBeginningBalance As Decimal
    Private mstrBeginningBalanceDefaultColumn As String
    ''' <summary>
    ''' False by default. The class only stores this flag and never reads it itself.
    ''' </summary>
    Private mblnHideBalance As Boolean
    Private mdecBeginningQty As Decimal
    Private mstrBeginningQtyLabel As String
    ''' <summary>
    ''' These three name parts are read in this class only by GetReportDescription, which passes
    ''' them to mgrGXContacts.GetReportName.
    ''' </summary>
    Private mstrCompanyName As String
    Private mstrFirstName As String
    Private mstrLastName As String

    Public Property AccountID As String
        Get
            Return mstrAccountID
        End Get
        Set(value As String)
            mstrAccountID = value
        End Set
    End Property

    Public Property AccountNumber As Integer
        Get
            Return mintAccountNumber
        End Get
        Set(value As Integer)
            mintAccountNumber = value
        End Set
    End Property

    Public Property AccountDescription As String
        Get
            Return mstrAccountDescription
        End Get
        Set(value As String)
            mstrAccountDescription = value
        End Set
    End Property

    Public Property Amount As Decimal
        Get
            Return mdecAmount
        End Get
        Set(value As Decimal)
            mdecAmount = value
        End Set
    End Property

    Public Property Quantity As Decimal
        Get
            Return mdecQuantity
        End Get
        Set(value As Decimal)
            mdecQuantity = value
        End Set
    End Property

    Public Property QuantityLabel As String
        Get
            Return mstrQuantityLabel
        End Get
        Set(value As String)
            mstrQuantityLabel = value
        End Set
    End Property

    Public Property Column As String
        Get
            Return mstrColumn
        End Get
        Set(value As String)
            mstrColumn = value
        End Set
    End Property

    Public Property AuditNumber As Integer
        Get
            Return mintAuditNumber
        End Get
        Set(value As Integer)
            mintAuditNumber = value
        End Set
    End Property

    Public Property Reference As String
        Get
            Return mstrReference
        End Get
        Set(value As String)
            mstrReference = value
        End Set
    End Property

    Public Property TransactionDescription As String
        Get
            Return mstrTransactionDescription
        End Get
        Set(value As String)
            mstrTransactionDescription = value
        End Set
    End Property

    Public Property TransactionDate As Date
        Get
            Return mdteTransactionDate
        End Get
        Set(value As Date)
            mdteTransactionDate = value
        End Set
    End Property

    Public Property TransactionID As String
        Get
            Return mstrTransactionID
        End Get
        Set(value As String)
            mstrTransactionID = value
        End Set
    End Property

    Public Property BeginningBalanceAsAt As Date
        Get
            Return mdteBeginningBalanceAsAt
        End Get
        Set(value As Date)
            mdteBeginningBalanceAsAt = value
        End Set
    End Property

    Public Property BeginningBalance As Decimal
        Get
            Return mdecBeginningBalance
        End Get
        Set(value As Decimal)
            mdecBeginningBalance = value
        End Set
    End Property

    Public Property BeginningBalanceDefaultColumn As String
        Get
            Return mstrBeginningBalanceDefaultColumn
        End Get
        Set(value As String)
            mstrBeginningBalanceDefaultColumn = value
        End Set
    End Property

    Public Property HideBalance As Boolean
        Get
            Return mblnHideBalance
        End Get
        Set(value As Boolean)
            mblnHideBalance = value
        End Set
    End Property

    Public Property BeginningQty As Decimal
        Get
            Return mdecBeginningQty
        End Get
        Set(value As Decimal)
            mdecBeginningQty = value
        End Set
    End Property

    Public Property BeginningQtyLabel As String
        Get
            Return mstrBeginningQtyLabel
        End Get
        Set(value As String)
            mstrBeginningQtyLabel = value
        End Set
    End Property

    Public Property CompanyName As String
        Get
            Return mstrCompanyName
        End Get
        Set(value As String)
            mstrCompanyName = value
        End Set
    End Property

    Public Property FirstName As String
        Get
            Return mstrFirstName
        End Get
        Set(value As String)
            mstrFirstName = value
        End Set
    End Property

    Public Property LastName As String
        Get
            Return mstrLastName
        End Get
        Set(value As String)
            mstrLastName = value
        End Set
    End Property

    ''' <summary>
    ''' Prefixes the transaction description with the contact's report name from
    ''' mgrGXContacts.GetReportName, unless the name is empty or repeats the description.
    ''' </summary>
    Public Function GetReportDescription() As String
        'One-off function for G&L Report.
        Dim strName As String
        strName = mgrGXContacts.GetReportName(CompanyName, FirstName, LastName)
        ' Or does not short-circuit, so both Trim calls run on every call. Neither the name
        ' returned by GetReportName nor TransactionDescription may be Nothing. The comparison
        ' ignores leading and trailing spaces: a name "Smith Farms" and a description "Smith Farms
        ' " count as equal, and the description is returned alone.
        If strName = String.Empty Or strName.Trim = TransactionDescription.Trim Then
            Return TransactionDescription
        Else
            ' With a name "Smith Farms" and a description "Seed purchase", the result is "Smith
            ' Farms - Seed purchase".
            Return strName & " - " & TransactionDescription
        End If
    End Function

End Class

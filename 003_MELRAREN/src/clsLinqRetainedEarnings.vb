''' <summary>
''' Holds one retained-earnings row: fiscal year, transaction date, type, description, amounts for
''' current earnings, personal advance, personal drawings and a general amount, plus an optional
''' audit number and a transaction identifier. Every property simply reads or writes its Protected
''' field. Unlike the other row classes here it is Public and declares no column enum.
''' </summary>
Public Class clsLinqRetainedEarnings
    Protected mstrFiscalYear As String
    ''' <summary>
    ''' Non-nullable, so an unset date reads as Date.MinValue.
    ''' </summary>
    Protected mdtTransactionDate As Date
    Protected mstrType As String
    Protected mstrDescription As String
    Protected mdecCurrentEarnings As Decimal
    Protected mdecPersonalAdvance As Decimal
    Protected mdecPersonalDrawing As Decimal
    Protected mdecAmount As Decimal
    ''' <summary>
    ''' Nullable, so a row with no audit number holds Nothing instead of 0.
    ''' </summary>
    Protected mintAudit As Integer?
    ''' <summary>
    ''' Read and written only through the TransactionId property.
    ''' </summary>
    Protected mstrTranactionId As String

    Public Property TransactionDate() As Date
        Get
            Return (mdtTransactionDate)
        End Get
        Set(ByVal Value As Date)
            mdtTransactionDate = Value
        End Set
    End Property

    Public Property Audit() As Integer?
        Get
            Return (mintAudit)
        End Get
        Set(ByVal Value As Integer?)
            mintAudit = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return (mstrDescription)
        End Get
        Set(ByVal Value As String)
            mstrDescription = Value
        End Set
    End Property

    Public Property Type() As String
        Get
            Return (mstrType)
        End Get
        Set(ByVal Value As String)
            mstrType = Value
        End Set
    End Property

    Public Property CurrentEarnings() As Decimal
        Get
            Return (mdecCurrentEarnings)
        End Get
        Set(ByVal Value As Decimal)
            mdecCurrentEarnings = Value
        End Set
    End Property

    Public Property PersonalAdvance() As Decimal
        Get
            Return (mdecPersonalAdvance)
        End Get
        Set(ByVal Value As Decimal)
            mdecPersonalAdvance = Value
        End Set
    End Property

    ''' <summary>
    ''' The property name is plural while its backing field is singular.
    ''' </summary>
    Public Property PersonalDrawings() As Decimal
        Get
            Return (mdecPersonalDrawing)
        End Get
        Set(ByVal Value As Decimal)
            mdecPersonalDrawing = Value
        End Set
    End Property

    Public Property Amount() As Decimal
        Get
            Return (mdecAmount)
        End Get
        Set(ByVal Value As Decimal)
            mdecAmount = Value
        End Set
    End Property

    Public Property FiscalYear() As String
        Get
            Return (mstrFiscalYear)
        End Get
        Set(ByVal Value As String)
            mstrFiscalYear = Value
        End Set
    End Property

    Public Property TransactionId() As String
        Get
            Return (mstrTranactionId)
        End Get
        Set(ByVal Value As String)
            mstrTranactionId = Value
        End Set
    End Property
End Class

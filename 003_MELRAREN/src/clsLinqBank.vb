' Holds one bank transaction line: its date, reference, description, a column code, an amount, a
' cleared-on-reconciliation marker and an optional audit number. The properties store and return
' their fields without checks. The fields are Protected, so a derived class can reach them
' directly.
Imports System

''' <summary>
''' Public, unlike the Friend row classes beside it, so code outside this assembly can build and
''' read these lines.
''' </summary>
Public Class clsLinqBank

    Protected mdtTransactionDate As Date
    Protected mstrReference As String
    Protected mstrDescription As String
    Protected mstrColumn As String
    Protected mdecAmount As Decimal
    Protected mstrItemClearedOnBankRec As String
    ''' <summary>
    ''' Nullable, so a line can exist with no audit number; check HasValue before reading Value,
    ''' which throws when empty.
    ''' </summary>
    Protected mintAudit As Integer?

    Public Property TransactionDate As Date
        Get
            Return mdtTransactionDate
        End Get
        Set(value As Date)
            mdtTransactionDate = value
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

    Public Property Description As String
        Get
            Return mstrDescription
        End Get
        Set(value As String)
            mstrDescription = value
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

    Public Property Amount As Decimal
        Get
            ' A single amount, unlike the separate charge and payment fields of the payables row.
            Return mdecAmount
        End Get
        Set(value As Decimal)
            mdecAmount = value
        End Set
    End Property

    ''' <summary>
    ''' Kept as a string, not a Boolean, so whatever marker the data uses is passed through
    ''' unchanged.
    ''' </summary>
    Public Property ItemClearedOnBankRec As String
        Get
            Return mstrItemClearedOnBankRec
        End Get
        Set(value As String)
            mstrItemClearedOnBankRec = value
        End Set
    End Property

    Public Property Audit As Integer?
        Get
            Return mintAudit
        End Get
        Set(value As Integer?)
            mintAudit = value
        End Set
    End Property

End Class

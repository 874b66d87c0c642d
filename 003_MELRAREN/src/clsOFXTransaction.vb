''' <summary>
''' One imported bank statement line to be matched against a transaction in the books.
''' </summary>
Friend Class clsOFXTransaction

    Protected mstrCheckNumber As String                     ' Check Number of the imported transaction

    Protected mdtDate As System.DateTime                    ' Transaction Date
    Protected mdecAmount As Decimal                         ' Amount of Transaction
    Protected mstrVendorName As String                      ' Vendor name associated with transaction.
    Protected mstrFitid As String                           ' Financial Institution ID.
    ''' <summary>
    ''' At most one of these two is normally relevant: an exact match goes in ActualTransaction, a
    ''' near match in PossibleTransaction.
    ''' </summary>
    Protected mobjActualTransaction As clsGXTransactions    ' Transaction being synchronized is it exists
    Protected mobjPossibleTransaction As clsGXTransactions  ' Transaction being synchronized if it does not
    ' match perfectly to the transaction being synchronized.

    Public Enum menmMatchType

        ''' <summary>
        ''' The members take the implicit values 0 and 1. Reordering them changes any value already
        ''' stored or compared as a number.
        ''' </summary>
        iMatch
        iPartialMatch

    End Enum

    Public Sub New()

        mobjActualTransaction = Nothing
        mobjPossibleTransaction = Nothing

    End Sub

    Public Property CheckNumber() As String
        Get
            Return mstrCheckNumber
        End Get
        Set(ByVal Value As String)

            mstrCheckNumber = Value

        End Set
    End Property

    Public Property TransDate() As Date
        Get
            Return mdtDate
        End Get
        Set(ByVal Value As Date)

            mdtDate = Value

        End Set
    End Property

    Public Property Amount() As Decimal
        Get
            Return mdecAmount
        End Get
        Set(ByVal Value As Decimal)

            mdecAmount = Value

        End Set
    End Property

    Public Property VendorName() As String
        Get
            ' Reads pass through utlCmn.TrimString with a limit of 50 and then Trim. The setter
            ' stores the full text, so the value read back can differ from the value set.
            Return utlCmn.TrimString(mstrVendorName, 50).Trim
        End Get
        Set(ByVal Value As String)

            ' Maximum number of characters that will display needs to be 50 characters.
            mstrVendorName = Value

        End Set
    End Property

    Public Property Fitid() As String
        Get

            Return mstrFitid

        End Get
        Set(ByVal Value As String)

            mstrFitid = Value

        End Set
    End Property

    Public Property ActualTransaction() As clsGXTransactions
        Get

            Return mobjActualTransaction

        End Get
        Set(ByVal Value As clsGXTransactions)

            mobjActualTransaction = Value

        End Set
    End Property

    Public Property PossibleTransaction() As clsGXTransactions
        Get

            Return mobjPossibleTransaction

        End Get
        Set(ByVal Value As clsGXTransactions)

            mobjPossibleTransaction = Value

        End Set
    End Property

End Class

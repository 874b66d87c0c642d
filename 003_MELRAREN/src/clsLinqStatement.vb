''' <summary>
''' Holds one statement line: transaction ID, report section, date, reference, description and
''' balance. Setters normalise input so the string properties never return Nothing: Nothing becomes
''' String.Empty and other text is trimmed, while the balance is rounded to four decimal places.
''' menmCols numbers the six values in order, from 0 to 5.
''' </summary>
Friend Class clsLinqStatement

	Protected mstrTransactionID As String = String.Empty
	Protected mintStatementSection As genmStatementReportSection
	''' <summary>
	''' Assigning Nothing to a Date gives its default, midnight on 1 January of year 1, so an unset
	''' date reads as that value rather than as empty.
	''' </summary>
	Protected mdtmTransactionDate As Date = Nothing
	Protected mstrReference As String = String.Empty
	Protected mstrDescription As String = String.Empty
	Protected mdecBalance As Decimal

	Public Enum menmCols As Integer
		TranasctionId = 0
		StatementSection = 1
		TransactionDate = 2
		Reference = 3
		Description = 4
		Balance = 5
	End Enum

    Public Property TransactionID() As String
        Get
            Return mstrTransactionID
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrTransactionID = String.Empty
            Else
                mstrTransactionID = value.Trim()
            End If

        End Set
    End Property

    Public Property StatementSection() As genmStatementReportSection
        Get
            Return mintStatementSection
        End Get
        Set(ByVal value As genmStatementReportSection)
            mintStatementSection = value
        End Set
    End Property

    Public Property TransactionDate() As Date
        Get
            Return mdtmTransactionDate
        End Get
        Set(ByVal value As Date)
            mdtmTransactionDate = value
        End Set
    End Property

    Public Property Reference() As String
        Get
            Return mstrReference
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrReference = String.Empty
            Else
                mstrReference = value.Trim()
            End If

        End Set
    End Property

    Public Property Description() As String
        Get
            Return mstrDescription
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrDescription = String.Empty
            Else
                mstrDescription = value.Trim()
            End If

        End Set
    End Property

    Public Property Balance() As Decimal
        Get
            Return mdecBalance
        End Get
        Set(ByVal value As Decimal)
            ' Decimal Math.Round rounds a midpoint to the even digit, so 1.23455 becomes 1.2346
            ' but 1.23445 becomes 1.2344.
            mdecBalance = Math.Round(value, 4)
        End Set
    End Property
End Class

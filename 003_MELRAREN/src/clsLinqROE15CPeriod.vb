''' <summary>
''' Totals for one pay period on a record of employment, together with the cheques that fall in it.
''' </summary>
Friend Class clsLinqROE15CPeriod

#Region "Member Variables"
    ''' <summary>
    ''' Pay period number
    ''' </summary>
    Private mintPayPeriodNumber As Integer
    ''' <summary>
    ''' Flag on whether to use this pay period for Block 15B
    ''' </summary>
    Private mblnUseForBlock15B As Boolean
    ''' <summary>
    ''' Total number of hours for pay period
    ''' </summary>
    Private mdecHours As Decimal
    ''' <summary>
    ''' Total salary for the pay period
    ''' </summary>
    Private mdecAmount As Decimal
    ''' <summary>
    ''' Start date of pay period
    ''' </summary>
    Private mdtmPayPeriodStart As Date
    ''' <summary>
    ''' End date of pay period
    ''' </summary>
    Private mdtmPayPeriodEnd As Date
    ''' <summary>
    ''' List of cheques which apply to pay period
    ''' </summary>
    Private mlstChequesPeriod As List(Of clsLinqPayrollBalance)

#End Region

#Region "Constructors"

    ''' <summary>
    ''' The list starts empty, so ChequesPeriod is only Nothing if a caller assigns Nothing.
    ''' </summary>
    Public Sub New()

        ' ''//intialize the global variables
        mlstChequesPeriod = New List(Of clsLinqPayrollBalance)

    End Sub
#End Region

#Region "Enumerator"
    ''' <summary>
    ''' This enum will be used in order to get the name of a column and this
    ''' column will be used in reader function.
    ''' reader function will be accessed through index instead of column name
    ''' for example - mdrReader.GetValueString ( menmCols.PayPeriodNumber )
    ''' </summary>
    Enum menmCols
        ''' <summary>
        ''' PayPeriodNumber is ordinal 0 and ChequesPeriod 6. The order must match the reader's
        ''' column order.
        ''' </summary>
        PayPeriodNumber
        UseForBlock15B
        Hours
        Amount
        PayPeriodStart
        PayPeriodEnd
        ChequesPeriod
    End Enum

#End Region

#Region "Properties"

    Public Property PayPeriodNumber As Integer
        Get
            Return mintPayPeriodNumber
        End Get
        Set(value As Integer)
            mintPayPeriodNumber = value
        End Set
    End Property

    Public Property UseForBlock15B As Boolean
        Get
            Return mblnUseForBlock15B
        End Get
        Set(value As Boolean)
            mblnUseForBlock15B = value
        End Set
    End Property

    Public Property Hours() As Decimal
        Get
            Return mdecHours
        End Get
        Set(ByVal value As Decimal)
            mdecHours = value
        End Set
    End Property

    Public Property Amount() As Decimal
        Get
            Return mdecAmount
        End Get
        Set(ByVal value As Decimal)
            mdecAmount = value
        End Set
    End Property

    Public Property PayPeriodStart() As Date
        Get
            Return mdtmPayPeriodStart
        End Get
        Set(value As Date)
            ' There is no check that the start date is on or before the end date. Both dates
            ' default to Date.MinValue.
            mdtmPayPeriodStart = value
        End Set
    End Property

    Public Property PayPeriodEnd() As Date
        Get
            Return mdtmPayPeriodEnd
        End Get
        Set(value As Date)
            mdtmPayPeriodEnd = value
        End Set
    End Property

    Public Property ChequesPeriod As List(Of clsLinqPayrollBalance)
        Get
            Return mlstChequesPeriod
        End Get
        Set(value As List(Of clsLinqPayrollBalance))
            ' Replaces the list reference, so the new list is shared with whoever passed it in.
            mlstChequesPeriod = value
        End Set
    End Property
#End Region

End Class

''' <summary>
''' This class is business object / entity data transfer object.  
''' All the data members of this class will be mapping with physical
''' table field.  
''' </summary>
Friend Class clsLinqPayrollROE

#Region "Main declaration"
    ''' <summary>
    ''' Fields are Protected, so derived classes can set them without going through the properties.
    ''' Unset strings are Nothing, decimals 0 and dates Date.MinValue.
    ''' </summary>
    Protected mintROEPeriod As Integer
    ''' <summary>
    ''' There is no check that the start date is on or before the end date.
    ''' </summary>
    Protected mdtmROEPeriodStartDate As Date
    Protected mdtmROEPeriodEndDate As Date
    ''' <summary>
    ''' This class has no column enum, so it fixes no reader indexes for these fields.
    ''' </summary>
    Protected mstrPayChequeID As String
    Protected mstrTransactionID As String
    Protected mstrChequeNumber As String
    Protected mdecROEEarnings As Decimal
    Protected mdecROEHours As Decimal

#End Region

#Region "Property"

#Region "ROEPeriod"
    ''' <summary>
    ''' property of ROEPeriod
    ''' </summary>
    Public Property ROEPeriod() As Integer
        Get
            Return mintROEPeriod
        End Get
        Set(ByVal value As Integer)
            mintROEPeriod = value
        End Set
    End Property
#End Region

#Region "ROE PeriodStartDate"
    ''' <summary>
    ''' property of ROEPeriodStartDate
    ''' </summary>
    Public Property ROEPeriodStartDate() As Date
        Get
            Return mdtmROEPeriodStartDate
        End Get
        Set(ByVal value As Date)
            mdtmROEPeriodStartDate = value
        End Set
    End Property
#End Region

#Region "ROE Period EndDate"
    ''' <summary>
    ''' property of ROEPeriodEndDate
    ''' </summary>
    Public Property ROEPeriodEndDate() As Date
        Get
            Return mdtmROEPeriodEndDate
        End Get
        Set(ByVal value As Date)
            mdtmROEPeriodEndDate = value
        End Set
    End Property
#End Region

#Region "PayChequeID"
    ''' <summary>
    ''' property of PayChequeID
    ''' </summary>
    Public Property PayChequeID() As String
        Get
            Return mstrPayChequeID
        End Get
        Set(ByVal value As String)
            mstrPayChequeID = value
        End Set
    End Property
#End Region

#Region "TransactionID"
    ''' <summary>
    ''' property of TransactionID
    ''' </summary>
    Public Property TransactionID() As String
        Get
            Return mstrTransactionID
        End Get
        Set(ByVal value As String)
            mstrTransactionID = value
        End Set
    End Property
#End Region

#Region "ChequeNumber"
    ''' <summary>
    ''' property of ChequeNumber
    ''' </summary>
    Public Property ChequeNumber() As String
        Get
            Return mstrChequeNumber
        End Get
        Set(ByVal value As String)
            mstrChequeNumber = value
        End Set
    End Property
#End Region

#Region "ROEHours"
    ''' <summary>
    ''' property of ROEHours
    ''' </summary>
    Public Property ROEHours() As Decimal
        Get
            Return mdecROEHours
        End Get
        Set(ByVal value As Decimal)
            ' Values are stored as given, so negative hours or earnings are not rejected.
            mdecROEHours = value
        End Set
    End Property
#End Region

#Region "ROEEarnings"
    ''' <summary>
    ''' property of ROEEarnings
    ''' </summary>
    Public Property ROEEarnings() As Decimal
        Get
            Return mdecROEEarnings
        End Get
        Set(ByVal value As Decimal)
            mdecROEEarnings = value
        End Set
    End Property
#End Region

#End Region

End Class

''' <summary>
''' Pairs an employee's master details (identity, address, SIN, dates, tax and pay settings,
''' vacation and advance balances) with one detail line in a single row. RecordType selects whether
''' that line is a pay type, benefit or deduction. All members are auto-implemented properties with
''' no logic.
''' </summary>
Friend Class clsLinqEmployeeListingDetail

    ''' <summary>
    ''' The values 0 to 2 match those of clsLinqPayrollSetup.enmRecordType, but the two are separate
    ''' types and need an explicit conversion between them.
    ''' </summary>
    Public Enum enmRecordType
        PayTypes = 0
        Benefits = 1
        Deductions = 2
    End Enum
    
    Public Property EmployeeID As String
    Public Property EmployeeNumber As String
    Public Property LastName As String
    Public Property FirstName As String
    Public Property Address1 As String
    Public Property Address2 As String
    Public Property City As String
    Public Property Province As String
    Public Property PostalCode As String
    Public Property Phone As String
    Public Property Fax As String
    Public Property SIN As String
    ''' <summary>
    ''' SINExpiryDate and DateTerminated are nullable. DateOfBirth and DateHired are not, so they
    ''' read as Date.MinValue when never set.
    ''' </summary>
    Public Property SINExpiryDate As Date?
    Public Property DateOfBirth As Date
    Public Property TaxTable As String
    Public Property PayCycleName As String
    Public Property PayStatus As String
    Public Property DateHired As Date
    Public Property DateTerminated As Date?
    Public Property RetainVacationPay As String
    Public Property AccruedVacationPay As Decimal
    Public Property AccruedAdvances As Decimal
    Public Property Tag As String
    Public Property TD1ClaimF As Decimal
    Public Property TD1ClaimP As Decimal
    Public Property VacationExpAcctNo As Integer?
    Public Property RecordType As enmRecordType
    Public Property Rate As Decimal
    Public Property Amount As Decimal
    Public Property IsPercent As Boolean
    Public Property NonCash As String
    ''' <summary>
    ''' Not initialized here, so it stays Nothing until a caller assigns a list.
    ''' </summary>
    Public Property RL1Numbers As List(Of String)
    Public Property DetailName As String
    Public Property WCBRate As Decimal
    Public Property RPPRegNumber As String

End Class

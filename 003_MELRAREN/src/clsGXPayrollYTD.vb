''' <summary>
''' Builds year-to-date payroll totals per employee. prvGXPayrollYTD runs one grouped query over pay
''' cheques dated from January 1 of the as-at year through the as-at date, and maps each row to an
''' item plus a detail key. Rows with the same employee and key are summed into a clsGXPayrollYTD,
''' and the results are returned keyed by employee ID, with mgrGXPayrollYTD as the entry point. Each
''' clsGXPayrollYTD holds its items keyed by detail ID, and lookups give zero for absent keys. Item
''' setters round quantities to 3 places and money to 2, so every sum is rounded as it is stored.
''' </summary>
<Serializable()> Friend Class clsGXPayrollYTD
    Implements IComparable
    'data members
    Protected mstrEmployeeID As String
    ''' <summary>
    ''' Keyed by the detail ID chosen in MapToObjectAccountsBalances; Details hands out this same
    ''' instance, so changes made through it show up in every lookup here.
    ''' </summary>
    Protected mdicDetailsDictionary As System.Collections.Generic.Dictionary(Of String, clsGXPayrollYTDItems)


#Region "Construct"
    Public Sub New()
        mdicDetailsDictionary = New Dictionary(Of String, clsGXPayrollYTDItems)
    End Sub
#End Region

#Region "Properties"
    Public Property EmployeeID() As String
        Get
            EmployeeID = mstrEmployeeID
        End Get
        Set(ByVal Value As String)
            mstrEmployeeID = Value
        End Set
    End Property

    ''' <summary>
    ''' Adds the From item's four totals into the To item, then removes From; if either key is
    ''' missing nothing changes. Each += goes through the rounding setters, e.g. To Amount 100.00
    ''' plus From 25.50 leaves 125.50 under To only.
    ''' </summary>
    Public Sub Merge(strDetailIDFrom As String, strDetailIDTo As String)
        If mdicDetailsDictionary.ContainsKey(strDetailIDFrom) AndAlso mdicDetailsDictionary.ContainsKey(strDetailIDTo) Then
            With mdicDetailsDictionary(strDetailIDTo)
                .Amount += mdicDetailsDictionary(strDetailIDFrom).Amount
                .EmployerAmount += mdicDetailsDictionary(strDetailIDFrom).EmployerAmount
                .Quantity += mdicDetailsDictionary(strDetailIDFrom).Quantity
                .CashBenefitAmount += mdicDetailsDictionary(strDetailIDFrom).CashBenefitAmount
            End With
            mdicDetailsDictionary.Remove(strDetailIDFrom)
        End If
    End Sub

    ''' <summary>
    ''' Default property, so obj("X") returns the quantity; a missing key returns 0 instead of
    ''' throwing, the same as the three Get properties below.
    ''' </summary>
    Default Public ReadOnly Property GetQuantity(ByVal strDetailID As String) As Decimal
        Get
            If mdicDetailsDictionary.ContainsKey(strDetailID) Then
                Return mdicDetailsDictionary(strDetailID).Quantity
            Else
                Return 0
            End If
        End Get
    End Property


    Public ReadOnly Property GetAmount(ByVal strDetailID As String) As Decimal
        Get
            If mdicDetailsDictionary.ContainsKey(strDetailID) Then
                Return mdicDetailsDictionary(strDetailID).Amount
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property GetCashBenefitAmount(ByVal strDetailID As String) As Decimal
        Get
            If mdicDetailsDictionary.ContainsKey(strDetailID) Then
                Return mdicDetailsDictionary(strDetailID).CashBenefitAmount
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property GetEmployerAmount(ByVal strDetailID As String) As Decimal
        Get
            If mdicDetailsDictionary.ContainsKey(strDetailID) Then
                Return mdicDetailsDictionary(strDetailID).EmployerAmount
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Unlike the Get properties, a missing key here throws KeyNotFoundException from the
    ''' dictionary.
    ''' </summary>
    Public ReadOnly Property Item(ByVal strDetailID As String) As clsGXPayrollYTDItems
        Get
            Return mdicDetailsDictionary(strDetailID)
        End Get
    End Property

    Public ReadOnly Property Details As Dictionary(Of String, clsGXPayrollYTDItems)
        Get
            Return mdicDetailsDictionary
        End Get
    End Property

#End Region

#Region "Methods"


    ''' <summary>
    ''' Orders instances by EmployeeID with String.CompareTo; any object that is not a
    ''' clsGXPayrollYTD, including Nothing, raises ArgumentException.
    ''' </summary>
    Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
        Dim crrCompare As clsGXPayrollYTD = TryCast(obj, clsGXPayrollYTD)

        If crrCompare Is Nothing Then
            Throw New ArgumentException("Object is not clsGXPayrollBalance")
        End If

        Return Me.EmployeeID.CompareTo(crrCompare.EmployeeID)
    End Function

#End Region

End Class

''' <summary>
''' One detail's totals for one employee; every numeric setter rounds, so stored values never carry
''' more than 3 (quantity) or 2 (money) decimal places.
''' </summary>
Friend Class clsGXPayrollYTDItems

#Region "Data"
    'data members
    Protected mstrDetailType As String
    Protected mdecQuantity As Decimal
    Protected mdecAmount As Decimal
    Protected mdecEmployerAmount As Decimal
    Protected mdecCashBenefitAmount As Decimal
#End Region

#Region "Construct"
    Public Sub New()
    End Sub
#End Region

#Region "Properties"

    Public Property DetailType() As String
        Get
            DetailType = mstrDetailType
        End Get
        Set(ByVal Value As String)
            mstrDetailType = Value
        End Set
    End Property

    Public Property Quantity() As Decimal
        Get
            Quantity = mdecQuantity
        End Get
        Set(ByVal Value As Decimal)
            ' Math.Round with no mode rounds a midpoint to even, e.g. 2.0005 is stored as 2.000
            ' and 2.0015 as 2.002.
            mdecQuantity = System.Math.Round(Value, 3)
        End Set
    End Property

    Public Property Amount() As Decimal
        Get
            Amount = mdecAmount
        End Get
        Set(ByVal Value As Decimal)
            ' Money is kept to cents with the same to-even midpoint rule, e.g. 1.005 becomes 1.00.
            mdecAmount = System.Math.Round(Value, 2)
        End Set
    End Property

    Public Property EmployerAmount() As Decimal
        Get
            EmployerAmount = mdecEmployerAmount
        End Get
        Set(ByVal Value As Decimal)
            mdecEmployerAmount = System.Math.Round(Value, 2)
        End Set
    End Property

    Public Property CashBenefitAmount() As Decimal
        Get
            CashBenefitAmount = mdecCashBenefitAmount
        End Get
        Set(ByVal Value As Decimal)
            mdecCashBenefitAmount = System.Math.Round(Value, 2)
        End Set
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Shallow copy; every field is a String or a Decimal, so the copy can be changed without
    ''' touching the original.
    ''' </summary>
    Public Function Clone() As clsGXPayrollYTDItems
        Return MyBase.MemberwiseClone
    End Function

#End Region

End Class

Friend Class mgrGXPayrollYTD

#Region "Public"

    ''' <summary>
    ''' A year maps to December 31 of that year, so the query covers the full calendar year.
    ''' </summary>
    Public Shared Function GetPayrollBalancesEmployeeDictionary(ByVal intYear As Integer, ByVal blnPostedOnly As Boolean) As Dictionary(Of String, clsGXPayrollYTD)
        Return GetPayrollBalancesEmployeeDictionary(New Date(intYear, 12, 31), blnPostedOnly)
    End Function

    Public Shared Function GetPayrollBalancesEmployeeDictionary(ByVal dtmAsAt As Date, ByVal blnPostedOnly As Boolean) As Dictionary(Of String, clsGXPayrollYTD)
        Return prvGXPayrollYTD.GetPayrollBalancesEmployeeDictionary(dtmAsAt, blnPostedOnly)
    End Function

#End Region

End Class

Friend Class prvGXPayrollYTD

#Region "Public"

    ''' <summary>
    ''' The result holds one entry per employee ID seen in the kept rows; with blnPostedOnly True,
    ''' unposted rows are dropped before they can add an employee or a detail.
    ''' </summary>
    Public Shared Function GetPayrollBalancesEmployeeDictionary(ByVal dtmAsAtDate As Date, ByVal blnPostedOnly As Boolean) As Dictionary(Of String, clsGXPayrollYTD)
        Dim dicAccountsBalancesEmployees As New Dictionary(Of String, clsGXPayrollYTD)
        Dim objAccountsBalancesItems As clsGXPayrollYTDItems

        Dim strEmployeeID As String = String.Empty
        Dim strDetailID As String = String.Empty

        Dim blnNonCashBenefit As Boolean
        Dim blnPosted As Boolean

        Dim rdrAccountsBalances As clsDbReader = glbConnections.Connection.GetDataReader(GetAccountsBalancesSql(dtmAsAtDate))

        Do While rdrAccountsBalances.Read
            ' The ByRef arguments receive this row's employee ID, detail key and flags; the
            ' returned item holds its rounded totals.
            objAccountsBalancesItems = MapToObjectAccountsBalances(rdrAccountsBalances, strEmployeeID, strDetailID, blnNonCashBenefit, blnPosted)
            If blnPostedOnly And Not blnPosted Then Continue Do
            If Not dicAccountsBalancesEmployees.ContainsKey(strEmployeeID) Then
                dicAccountsBalancesEmployees.Add(strEmployeeID, New clsGXPayrollYTD With {.EmployeeID = strEmployeeID})
            End If

            ' The query also groups by Posted, NonCashBenefit and all three ID columns, so one
            ' detail key can arrive on several rows; the first row's item is stored and later rows
            ' add into it. E.g. posted Amount 100 and unposted Amount 50 under one pay type give
            ' 150 when unposted rows are kept.
            If Not dicAccountsBalancesEmployees(strEmployeeID).Details.ContainsKey(strDetailID) Then
                dicAccountsBalancesEmployees(strEmployeeID).Details.Add(strDetailID, objAccountsBalancesItems)
            Else
                dicAccountsBalancesEmployees(strEmployeeID).Details(strDetailID).Quantity += objAccountsBalancesItems.Quantity
                dicAccountsBalancesEmployees(strEmployeeID).Details(strDetailID).Amount += objAccountsBalancesItems.Amount
                dicAccountsBalancesEmployees(strEmployeeID).Details(strDetailID).EmployerAmount += objAccountsBalancesItems.EmployerAmount
                dicAccountsBalancesEmployees(strEmployeeID).Details(strDetailID).CashBenefitAmount += objAccountsBalancesItems.CashBenefitAmount
            End If
        Loop

        rdrAccountsBalances.Close()

        Return dicAccountsBalancesEmployees
    End Function

#End Region

#Region "Private"

    ''' <summary>
    ''' Reads columns by position, so indexes 0 to 9 must match the SELECT order in
    ''' GetAccountsBalancesSql. The key strings are reset first because the caller reuses the same
    ''' variables for every row.
    ''' </summary>
    Private Shared Function MapToObjectAccountsBalances(ByRef rdr As clsDbReader, ByRef strEmployeeID As String, ByRef strDetailID As String, ByRef blnNonCashBenefit As Boolean, ByRef blnPosted As Boolean) As clsGXPayrollYTDItems
        Dim objAccountsBalancesItems As New clsGXPayrollYTDItems
        Dim strPayTypeID As String = String.Empty
        Dim strBenefitID As String = String.Empty
        Dim strDeductionID As String = String.Empty
        strEmployeeID = String.Empty
        strDetailID = String.Empty

        rdr.MapValue(strEmployeeID, 0)
        rdr.MapValue(objAccountsBalancesItems.DetailType, 1)
        rdr.MapValue(strPayTypeID, 2)
        rdr.MapValue(strBenefitID, 3)
        rdr.MapValue(strDeductionID, 4)
        rdr.MapValue(blnNonCashBenefit, 5)
        rdr.MapValue(blnPosted, 6)
        ' Passing a property ByRef makes VB copy the value back through the setter, so these
        ' mapped totals are rounded on the way in.
        rdr.MapValue(objAccountsBalancesItems.Quantity, 7)
        rdr.MapValue(objAccountsBalancesItems.Amount, 8)
        rdr.MapValue(objAccountsBalancesItems.EmployerAmount, 9)

        ' For rows not flagged non-cash, the cash benefit total equals the amount; non-cash rows
        ' leave it at 0.
        If Not blnNonCashBenefit Then
            objAccountsBalancesItems.CashBenefitAmount = objAccountsBalancesItems.Amount
        End If

        ' The key is the first non-empty of PayTypeID, BenefitID and DeductionID, else DetailType;
        ' e.g. empty pay type with BenefitID "B1" gives "B1".
        Select Case True
            Case strPayTypeID <> String.Empty
                strDetailID = strPayTypeID
            Case strBenefitID <> String.Empty
                strDetailID = strBenefitID
            Case strDeductionID <> String.Empty
                strDetailID = strDeductionID
            Case Else
                strDetailID = objAccountsBalancesItems.DetailType
        End Select

        Return objAccountsBalancesItems
    End Function

    ''' <summary>
    ''' Both ends of BETWEEN are inclusive, so an as-at date in June covers January 1 through that
    ''' day of the same year. The summed columns come last, after the seven grouping columns,
    ''' matching the reader indexes.
    ''' </summary>
    Private Shared Function GetAccountsBalancesSql(ByVal dtmAsAtDate As Date) As String
        Dim strSql As String

        strSql = "SELECT "
        strSql += "  [EmployeeID], [DetailType], [PayTypeID], [BenefitID], [DeductionID], [NonCashBenefit], [Posted], "
        strSql += "  SUM([Quantity]) As SumQuantity, "
        strSql += "  SUM([Amount]) As SumAmount, "
        strSql += "  SUM([EmployerDeductionAmount]) As SumEmployerDeductionAmount "
        strSql += "FROM "
        strSql += "  [PayCheques], [PayChequeDetails] "
        strSql += "WHERE "
        strSql += "  [PayCheques].[PayChequeID] = [PayChequeDetails].[PayChequeID] AND "
        strSql += "  [PayCheques].[ChequeDate] BETWEEN " & utlData.DbString(New Date(dtmAsAtDate.Year, 1, 1)) & " AND " & utlData.DbString(dtmAsAtDate) & " "
        strSql += "GROUP BY "
        strSql += "  [EmployeeID], [DetailType], [PayTypeID], [BenefitID], [DeductionID], [NonCashBenefit], [Posted] "

        Return strSql
    End Function

#End Region

End Class

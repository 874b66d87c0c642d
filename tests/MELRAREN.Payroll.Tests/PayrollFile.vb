Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' A new data file with payroll turned on and one bi-weekly salaried Alberta employee who has the
''' seeded CPP, EI, federal and provincial tax deductions; cheques are made and recorded as the
''' payroll entry screen makes and records them.
''' </summary>
Public Class PayrollFile
    Implements IDisposable

    ''' <summary>
    ''' 2025 TD1 basic personal amounts, federal and Alberta, and Quebec's TP-1015.3 amount.
    ''' </summary>
    Public Const TD1Federal As Decimal = 16129D
    Public Const TD1Alberta As Decimal = 22323D
    Public Const TP1015Quebec As Decimal = 18571D

    Private ReadOnly mobjFile As NewDataFile
    Private ReadOnly mdecPay As Decimal
    Private ReadOnly mstrProvince As String
    Public ReadOnly Property EmployeeID As String

    Public Sub New(ByVal decPay As Decimal, Optional ByVal strProvince As String = "AB")
        mobjFile = New NewDataFile(strProvince)
        mdecPay = decPay
        mstrProvince = strProvince

        ' The activation state a licensed payroll user starts from, and the payroll feature shown.
        mgrGXActivation.Activation.ActivationMode = mgrGXStatic.genmActivationMode.ActivatedClientMode
        mgrGXActivation.Activation.PayrollActivationMode = mgrGXStatic.genmPayrollActivationMode.Activated
        Dim objPreferences As clsGXPreferences = mgrGXPreferences.Settings()
        objPreferences.ShowPayroll = True
        Assert.True(mgrGXPreferences.UpdatePreferences(objPreferences), Why())
        Assert.True(mgrGXPreferences.Settings().IsPayrollOn())
        EmployeeID = AddEmployee("1", "Pat", "046454286")
    End Sub

    ''' <summary>Adds another such employee; returns its id.</summary>
    Public Function AddEmployee(ByVal strNumber As String, ByVal strFirstName As String, ByVal strSIN As String) As String
        Dim strProvince As String = mstrProvince
        Dim objEmployee As New clsGXEmployees With {
            .EmployeeNumber = strNumber, .Tag = strFirstName.ToUpper(), .FirstName = strFirstName, .LastName = "Field", .Address1 = "1 Farm Road",
            .City = "Farmville", .Province = strProvince, .PostalCode = "T0A 0A0", .SIN = strSIN,
            .DateOfBirth = New Date(1990, 5, 1), .DateHired = New Date(2020, 1, 6), .Status = "A",
            .TaxTable = strProvince, .PayCycle = "26", .RetainVacationPay = "0",
            .TD1ClaimFederal = TD1Federal, .TD1ClaimProvincial = If(strProvince = "QC", TP1015Quebec, TD1Alberta)}

        ' Quebec: QPP, QPIP and Quebec tax in place of CPP and provincial tax.
        Dim astrTypes As String() = If(strProvince = "QC", {"D", "E", "F", "G", "Q"}, {"C", "E", "F", "P"})
        Dim lstDeductions As List(Of clsGXEmployeeDeductions) =
            prvGXDeductions.GetListAll().Where(Function(x) astrTypes.Contains(x.DeductionType) AndAlso Not x.Description.Contains("Non Arm")).
                                        Select(Function(x) New clsGXEmployeeDeductions("", x.DeductionID, 0D, 0D)).ToList()
        Dim strSalary As String = prvGXPayTypes.GetListAll().First(Function(x) x.Description = "Salary (Arm's Length)").PayTypeID

        Assert.True(mgrGXEmployees.InsertEmployee(objEmployee, New List(Of clsGXEmployeePayTypes) From {New clsGXEmployeePayTypes("", strSalary, 1D, mdecPay, "")},
                                                  New List(Of clsGXEmployeeBenefits), lstDeductions, New List(Of clsGXEmployeeRL1Numbers)), Why())
        Return objEmployee.EmployeeID
    End Function

    ''' <summary>
    ''' Makes and records a regular cheque for the pay period ending on the cheque date as the
    ''' payroll entry screen does in automatic mode: frmChequeEditPayroll.CreateDefaultCheque builds
    ''' and saves it (pay types, deductions recalculated on the year to date), then RecordCheques
    ''' adds the employer's shares (ProcessEmployee) and posts it; returns the amount of each
    ''' deduction type on it.
    ''' </summary>
    Public Function PayCheque(ByVal dteDate As Date, Optional ByVal strEmployeeID As String = Nothing) As Dictionary(Of String, Decimal)
        Dim objCheque As clsGXPayCheques
        Using frm As New frmChequeEditPayroll
            Assert.True(frm.CreateDefaultCheque(dteDate, dteDate, mgrGXEmployees.GetByKey(If(strEmployeeID, EmployeeID))), Why())
            objCheque = frm.GetCheque()
        End Using
        Dim lstDetails As List(Of clsGXPayChequeDetails) = mgrGXPayCheques.GetDetailsListByPayChequeID(objCheque.PayChequeID)
        Dim lstDeductions As List(Of clsGXPayChequeDetails) = lstDetails.Where(Function(x) x.DetailType = "D").ToList()
        For Each objDetail As clsGXPayChequeDetails In lstDeductions.Where(Function(x) x.GetDeduction().EmployerShareExpenseAccountID.Length > 0)
            objDetail.EmployerDeductionAmount = PayChequeTests.Round(objDetail.GetDeduction().EmployerShareRate * objDetail.Amount)
        Next

        Dim objProcess As New mgrGXTransactionsProcess()
        Assert.True(objProcess.ProcessPayCheque(mgrGXPayrollSettings.Settings().ChequingAccountID, objCheque, lstDetails), Why())
        Assert.True(mgrGXTransactions.InsertPayChequeTransaction(objProcess.GetHeader, objProcess.GetDetails, objCheque, lstDetails, objCheque.GetEmployee()), Why())
        Return lstDeductions.GroupBy(Function(x) x.GetDeduction().DeductionType).ToDictionary(Function(g) g.Key, Function(g) g.Sum(Function(x) x.Amount))
    End Function

    ''' <summary>
    ''' The error a failed call left (the message texts are not shipped, so its id and exception).
    ''' </summary>
    Public Shared Function Why() As String
        Return glbError.ErrorCode & " " & glbError.ExceptionMessage
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        mobjFile.Dispose()
    End Sub

End Class

Imports System.IO
Imports System.Text
Imports System.Xml
Imports GrapeCity.ActiveReports.Document

''' <summary>
''' T4 slips and summary for a tax year: the box figures from the year's pay cheques (with the
''' manual T4 adjustments), the printed slips and summary (rptT4Slip, rptT4SlipInfo, rptT4Summary,
''' rptT4SummaryInfo), and the CRA XML return.
''' </summary>
''' <remarks>
''' Generate keeps the slips and summary of the last run; GetT4SlipCount, GetReport, GetExport and
''' DoExport read them.
''' </remarks>
Friend Class mgrGXT4

#Region "private variables"

    ''' <summary>
    ''' Tax year the box getters take their maximums from. Generate sets it; frmPensionableIncome
    ''' sets it before calling the getters.
    ''' </summary>
    Public Shared mintYear As Integer

    ''' <summary>
    ''' Slips of the last Generate, in last-name then first-name order; GetT4SlipCount, GetReport,
    ''' GetExport and DoExport all read it. Each Generate replaces it with a new list before
    ''' building any slip.
    ''' </summary>
    Private Shared mlstT4 As New List(Of clsLinqT4)
    ''' <summary>
    ''' Summary of the last Generate, stored only once every slip is built. It is Nothing until a
    ''' Generate completes; GetReport and GetExport check for that, while DoExport needs a completed
    ''' Generate before it is called.
    ''' </summary>
    Private Shared mobjT4Summary As clsLinqT4Summary
    ''' <summary>
    ''' IDs of the employees who got a slip, added in step with mlstT4. An employee chosen but not
    ''' paid in the year is in neither list, so this can be shorter than the chosen list.
    ''' </summary>
    Private Shared mlstEmployeeIDs As New List(Of String)

    ''' <summary>
    ''' Pay type T4 boxes that are not employment income (box 14): retiring allowances and
    ''' Indian Act exempt income.
    ''' </summary>
    Private Shared ReadOnly mastrNotBox14 As String() = {"66", "67", "69", "71", "88"}
    ''' <summary>
    ''' Deduction T4 boxes that have their own place on the slip.
    ''' </summary>
    Private Shared ReadOnly mastrDeductionSlipBoxes As String() = {"20", "44", "46"}
    ''' <summary>
    ''' Deduction types the CRA receives (federal and additional tax, provincial tax, CPP, EI).
    ''' </summary>
    Private Shared ReadOnly mastrCRADeductionTypes As String() = {"A", "C", "E", "F", "P"}

    ''' <summary>
    ''' Text printed beside a box 28 column when that column's exemption code is 1.
    ''' </summary>
    Private Const mcstrExempt As String = "X"

#End Region

#Region "Settings"

    ''' <summary>
    ''' The stored T4 transmitter settings, or new ones when none are stored.
    ''' </summary>
    Public Shared Function Settings() As clsGXT4Settings
        ' Only the first stored row is used; any further rows are ignored.
        Dim objSettings As clsGXT4Settings = prvGXT4Settings.GetListAll().FirstOrDefault()
        ' With nothing stored, new settings are returned with a fixed transmitter number and the
        ' language taken from the current culture; nothing is saved here.
        If objSettings Is Nothing Then
            objSettings = New clsGXT4Settings
            objSettings.TransmitterNumber = "MM555555"
            objSettings.LanguageOfCommunication = If(glbCulture.IsFrench, "F", "E")
        End If
        Return objSettings
    End Function

    ''' <summary>
    ''' Saves the settings: insert when they have no ID or their ID is not stored, else update.
    ''' Failed validation returns False without touching the store; an exception is recorded through
    ''' glbError and also returns False.
    ''' </summary>
    Public Shared Function InsertUpdateT4Info(ByVal objSettings As clsGXT4Settings) As Boolean

        Try
            ' OrElse keeps Exists from being called with an empty ID.
            If String.IsNullOrEmpty(objSettings.T4SettingID) OrElse Not prvGXT4Settings.Exists(objSettings.T4SettingID) Then
                If objSettings.IsValidForInsert() = False Then Return False
                prvGXT4Settings.Insert(objSettings)
            Else
                If objSettings.IsValidForUpdate() = False Then Return False
                prvGXT4Settings.Update(objSettings)
            End If
        Catch ex As Exception
            glbError.SetError(ex, -1)
            Return False
        End Try

        Return True

    End Function

#End Region

#Region "Generate"

    ''' <summary>
    ''' The employer and the chosen employees must have a name and an address, and each employee
    ''' a SIN; the XML return also needs the 15-character payroll account number.
    ''' </summary>
    Public Shared Function CanGenerateT4(ByVal lstEmployeeIDs As List(Of String), ByVal blnXML As Boolean) As Boolean

        ' Reads the business information fresh on each call, so changes made since the last check
        ' count.
        Dim objBusiness As clsGXBusinessInformation = mgrGXBusinessInformation.Settings()

        ' In Visual Basic a Nothing string equals String.Empty, so a field that was never set
        ' fails here as well as a blank one.
        If objBusiness.CompanyName = String.Empty OrElse objBusiness.Address1 = String.Empty OrElse
           objBusiness.City = String.Empty OrElse objBusiness.Province = String.Empty OrElse
           objBusiness.PostalCode = String.Empty Then
            glbError.SetError(975839008)
            Return False
        End If

        ' Len of Nothing is 0, so a missing account number fails too; it reports the same error
        ' number as a missing business field.
        If blnXML AndAlso Len(mgrGXPayrollSettings.Settings().AccountNumber) <> 15 Then
            glbError.SetError(975839008)
            Return False
        End If

        ' Only last name, first name, first address line and SIN are checked per employee. The
        ' first employee that fails stops the loop, and that name goes with the error. An empty
        ' list passes.
        For Each objEmployee As clsGXEmployees In mgrGXEmployees.GetListByKeyList(lstEmployeeIDs)
            If objEmployee.LastName = String.Empty OrElse objEmployee.FirstName = String.Empty OrElse
               objEmployee.Address1 = String.Empty OrElse objEmployee.SIN = String.Empty Then
                glbError.SetError(-120115050, objEmployee.GetFullNamePicker)
                Return False
            End If
        Next

        Return True

    End Function

    ''' <summary>
    ''' Builds one slip for each chosen employee paid in the year, and the summary.
    ''' </summary>
    ''' <param name="strT4Type">O original, A amended, C cancelled.</param>
    ''' <param name="blnIncludeBox54">Print the employer's payroll account number in box 54.</param>
    Public Shared Function Generate(ByVal lstEmployeeIDs As List(Of String),
                                    ByVal intYear As Integer,
                                    ByVal strT4Type As String,
                                    ByVal blnIncludeBox54 As Boolean) As Boolean

        Try
            ' Set first because GetBox24 and GetBox26 take their maximums from mintYear, not from
            ' a parameter.
            mintYear = intYear
            ' Both result lists are replaced, so GetT4SlipCount reads only the slips of this run.
            mlstT4 = New List(Of clsLinqT4)
            mlstEmployeeIDs = New List(Of String)

            Dim objBusiness As clsGXBusinessInformation = mgrGXBusinessInformation.Settings()
            Dim strAccountNumber As String = mgrGXPayrollSettings.Settings().AccountNumber
            ' Manual T4 adjustments for the year, looked up by employee ID below.
            Dim dicAdjustments As Dictionary(Of String, clsGXEmployeeManualAdjustmentsT4) = mgrGXEmployees.GetEmployeeManualAdjustmentT4AsListItems(intYear)
            ' One query brings the year's payroll lines for every chosen employee; the loop
            ' filters them per employee.
            Dim lstAllPayroll As List(Of clsLinqPayrollBalance) = utlRptLinq.GetReportData_PayrollDetailsByEmployeeIDs(lstEmployeeIDs, intYear)

            Dim objSummary As New clsLinqT4Summary
            objSummary.Year = intYear
            objSummary.Name = objBusiness.CompanyName
            ' The three GetAddressLine calls build the same list each time and pick a different
            ' line from it.
            objSummary.Address1 = GetAddressLine(1, objBusiness.Address1, objBusiness.Address2, objBusiness.City, objBusiness.Province, objBusiness.PostalCode)
            objSummary.Address2 = GetAddressLine(2, objBusiness.Address1, objBusiness.Address2, objBusiness.City, objBusiness.Province, objBusiness.PostalCode)
            objSummary.Address3 = GetAddressLine(3, objBusiness.Address1, objBusiness.Address2, objBusiness.City, objBusiness.Province, objBusiness.PostalCode)
            objSummary.PayrollAccountNumber = strAccountNumber

            Dim objSettings As clsGXT4Settings = Settings()
            objSummary.Proprietor1SIN = objSettings.Proprietor1SIN
            objSummary.Proprietor2SIN = objSettings.Proprietor2SIN
            objSummary.ContactName = objSettings.ContactName
            ' Trim drops the joining space when the area code is empty: area "613" with number
            ' "1234567" gives "613 1234567", and no area code gives "1234567".
            objSummary.ContactTelephoneNumberFull = Trim(objSettings.ContactAreaCode & " " & objSettings.ContactTelephoneNumber)
            objSummary.ContactExtensionNumber = objSettings.ContactExtensionNumber

            ' This order fixes the slip order in the printed slips, the grids and the XML return.
            For Each objEmployee As clsGXEmployees In mgrGXEmployees.GetListByKeyList(lstEmployeeIDs).OrderBy(Function(x) x.LastName).ThenBy(Function(x) x.FirstName)

                Dim lstPayroll As List(Of clsLinqPayrollBalance) = lstAllPayroll.Where(Function(x) x.EmployeeID = objEmployee.EmployeeID).ToList()
                ' An employee with no payroll line in the year gets no slip, so is not counted in
                ' Box88 or in any summary total.
                If lstPayroll.Count = 0 Then Continue For

                Dim objAdjustment As clsGXEmployeeManualAdjustmentsT4 = Nothing
                ' TryGetValue leaves objAdjustment Nothing when the employee has no manual
                ' adjustment.
                dicAdjustments.TryGetValue(objEmployee.EmployeeID, objAdjustment)

                Dim objT4 As New clsLinqT4
                With objT4
                    .EmployerName = objSummary.Name
                    .EmployerAddress1 = objSummary.Address1
                    .EmployerAddress2 = objSummary.Address2
                    .EmployerAddress3 = objSummary.Address3
                    .EmployerYear = intYear
                    ' Nothing leaves box 54 blank when it was not asked for.
                    .EmployerPayrollAccountNumber = If(blnIncludeBox54, strAccountNumber, Nothing)
                    ' Original slips carry no mark; amended and cancelled ones show their code.
                    .T4TypeText = If(strT4Type = "O", Nothing, strT4Type)
                    .EmployeeID = objEmployee.EmployeeID
                    .EmployeeNumber = objEmployee.EmployeeNumber
                    .EmployeeNameFull = GetEmployeeNameFull(objEmployee)
                    .EmployeeAddress1 = GetAddressLine(1, objEmployee.Address1, objEmployee.Address2, objEmployee.City, objEmployee.Province, objEmployee.PostalCode)
                    .EmployeeAddress2 = GetAddressLine(2, objEmployee.Address1, objEmployee.Address2, objEmployee.City, objEmployee.Province, objEmployee.PostalCode)
                    .EmployeeAddress3 = GetAddressLine(3, objEmployee.Address1, objEmployee.Address2, objEmployee.City, objEmployee.Province, objEmployee.PostalCode)
                    .Box10 = objEmployee.TaxTable
                    ' Spaces and hyphens are removed so "123-456 789" becomes "123456789"; this
                    ' digit form goes into the XML, and FormatSIN spaces it again for printing.
                    .Box12 = objEmployee.SIN.Replace(" ", "").Replace("-", "")
                    .Box12Text = FormatSIN(.Box12)
                    .Box14 = GetBox14(lstPayroll)

                    ' Each total holds the base and second contributions together;
                    ' BaseContribution splits them.
                    Dim decCPP As Decimal = SumDeductions(lstPayroll, "C", False)
                    Dim decQPP As Decimal = SumDeductions(lstPayroll, "D", False)
                    ' For example, 4000 of CPP deducted against a base maximum of 3800 gives Box16
                    ' 3800 and Box16a 200; before 2024 Box16 is the whole 4000 and Box16a is 0.
                    .Box16 = BaseContribution(decCPP, mgrCRA.GetCPPContribMax(intYear), intYear)
                    .Box16a = decCPP - .Box16
                    .Box17 = BaseContribution(decQPP, mgrCRA.GetQPPContribMax(intYear), intYear)
                    .Box17a = decQPP - .Box17
                    .Box18 = SumDeductions(lstPayroll, "E", False)
                    .Box20 = SumDeductionBox(lstPayroll, "20")
                    ' Quebec income tax goes on the RL-1, not on the T4.
                    .Box22 = SumDeductions(lstPayroll, "A", False) + SumDeductions(lstPayroll, "F", False) + SumDeductions(lstPayroll, "P", False)

                    ' Boxes 24, 26 and 56 are computed from the cheques first, then replaced by a
                    ' manual adjustment.
                    .Box24 = GetBox24(lstPayroll, objEmployee)
                    .Box26 = GetBox26(lstPayroll, objEmployee)
                    .Box56 = GetBox56(lstPayroll, objEmployee, intYear)
                    ' Only an adjustment above zero replaces the computed figure; zero or a
                    ' negative amount keeps it.
                    If objAdjustment IsNot Nothing Then
                        If objAdjustment.Box24 > 0 Then .Box24 = objAdjustment.Box24
                        If objAdjustment.Box26 > 0 Then .Box26 = objAdjustment.Box26
                        If objAdjustment.Box56 > 0 Then .Box56 = objAdjustment.Box56
                    End If

                    ' Each exemption code is 1 or 0, and its printed text is the exempt mark only
                    ' when the code is 1.
                    .Box28CPP = GetBox28CPP(lstPayroll)
                    .Box28CPPText = If(.Box28CPP = 1, mcstrExempt, Nothing)
                    .Box28EI = GetBox28EI(lstPayroll)
                    .Box28EIText = If(.Box28EI = 1, mcstrExempt, Nothing)
                    .Box28PPIP = GetBox28PPIP(lstPayroll, objEmployee)
                    .Box28PPIPText = If(.Box28PPIP = 1, mcstrExempt, Nothing)
                    .Box29 = objEmployee.T4Box29
                    .Box44 = SumDeductionBox(lstPayroll, "44")
                    .Box45 = objEmployee.T4Box45
                    .Box46 = SumDeductionBox(lstPayroll, "46")
                    .Box50 = objEmployee.RPPRegistrationNumber
                    ' Type "G" is the PPIP premium, the same type GetBox56 and GetBox28PPIP test
                    ' for.
                    .Box55 = SumDeductions(lstPayroll, "G", False)

                    ' Pay, benefit and custom-deduction lines are grouped by their T4 box for the
                    ' other-information area.
                    .BoxOptional = GetOptionalBoxes(lstPayroll)
                End With

                ' The slip and its employee ID are added together, so both lists keep the same
                ' order and count.
                mlstT4.Add(objT4)
                mlstEmployeeIDs.Add(objEmployee.EmployeeID)

                ' The summary totals are the sums of the slips, built one employee at a time.
                With objSummary
                    .Box14 += objT4.Box14
                    .Box16 += objT4.Box16
                    .Box16a += objT4.Box16a
                    .Box18 += objT4.Box18
                    .Box20 += objT4.Box20
                    .Box22 += objT4.Box22
                    .Box52 += objT4.Box52

                    ' The employer's CPP share is split for each employee before it is added, so
                    ' each employee's base is capped on its own. Example: employer shares of 4000
                    ' and 1000 with a 3800 base maximum add 4800 to Box27 and 200 to Box27a.
                    Dim decCPPEmployer As Decimal = SumDeductions(lstPayroll, "C", True)
                    Dim decCPPEmployerBase As Decimal = BaseContribution(decCPPEmployer, mgrCRA.GetCPPContribMax(intYear), intYear)
                    .Box27 += decCPPEmployerBase
                    .Box27a += decCPPEmployer - decCPPEmployerBase
                    ' Employer EI premiums go only to the summary; no slip carries them.
                    .Box19 += SumDeductions(lstPayroll, "E", True)

                    ' Remitted amounts: only deduction lines of the CRA types that carry a
                    ' remittance ID count, with the employee and employer amounts together. QPP
                    ' (type "D") is not among those types.
                    .Box82 += lstPayroll.Where(Function(x) x.Type = "D" AndAlso mastrCRADeductionTypes.Contains(x.DeductionType) AndAlso
                                                           Not String.IsNullOrEmpty(x.PayrollRemittanceID)).
                                         Sum(Function(x) x.Amount + x.EmployerAmount)
                End With

            Next

            With objSummary
                ' Box88 is the number of slips built, not the number of employees chosen.
                .Box88 = mlstT4.Count
                ' Box80 is the total owed: employee and employer CPP, base and second, both EI
                ' shares and income tax.
                .Box80 = .Box16 + .Box16a + .Box27 + .Box27a + .Box18 + .Box19 + .Box22
                ' Example: Box80 10000 and Box82 9500 give BoxDiff 500, Box86 500 and Box84 0;
                ' Box82 10200 gives BoxDiff -200, Box84 200 and Box86 0. Each case fills at most
                ' one of the two boxes.
                .BoxDiff = .Box80 - .Box82
                .Box84 = Math.Max(-.BoxDiff, Decimal.Zero)
                .Box86 = Math.Max(.BoxDiff, Decimal.Zero)
            End With

            ' Stored only after the loop, so a failure inside the loop leaves the previous summary
            ' in place.
            mobjT4Summary = objSummary

        Catch ex As Exception
            ' Records the exception; the caller gets False and the stored results may be
            ' incomplete.
            glbError.SetError(ex, -1)
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Reads the list from the last Generate; it is 0 before the first run, since the list starts
    ''' empty.
    ''' </summary>
    Public Shared ReadOnly Property GetT4SlipCount() As Integer
        Get
            Return mlstT4.Count
        End Get
    End Property

#End Region

#Region "Boxes"

    ''' <summary>
    ''' Employment income: pay and vacation pay, except retiring allowances and exempt income,
    ''' plus taxable benefits.
    ''' </summary>
    Public Shared Function GetBox14(ByVal lstPayroll As List(Of clsLinqPayrollBalance)) As Decimal
        ' A line counts when IsEmploymentIncome accepts it; deduction lines never count.
        Return lstPayroll.Where(Function(x) IsEmploymentIncome(x)).Sum(Function(x) x.Amount)
    End Function

    ''' <summary>
    ''' EI insurable earnings: employment income on the cheques with an EI premium, up to the
    ''' year's maximum insurable earnings.
    ''' </summary>
    Public Shared Function GetBox24(ByVal lstPayroll As List(Of clsLinqPayrollBalance), ByVal objEmployee As clsGXEmployees) As Decimal
        ' The province passed to the maximum is the employee's tax table. Earnings over the
        ' maximum are cut to it, and a year with no EI on any cheque gives 0.
        Return Math.Min(EarningsOnChequesWith(lstPayroll, "E"), mgrCRA.GetEIEarningsMax(objEmployee.TaxTable, mintYear))
    End Function

    ''' <summary>
    ''' CPP/QPP pensionable earnings: employment income on the cheques with a CPP or QPP
    ''' contribution, up to the year's maximum (from 2024 the additional maximum, YAMPE).
    ''' </summary>
    Public Shared Function GetBox26(ByVal lstPayroll As List(Of clsLinqPayrollBalance), ByVal objEmployee As clsGXEmployees) As Decimal
        ' A year after 2023 takes the CPP2 earnings maximum, so 2024 uses GetCPP2EarningsMax and
        ' 2023 uses GetCPPEarningsMax.
        Dim decMax As Decimal = If(mintYear > 2023, mgrCRA.GetCPP2EarningsMax(objEmployee.TaxTable, mintYear), mgrCRA.GetCPPEarningsMax(objEmployee.TaxTable, mintYear))
        ' A cheque with either a CPP or a QPP contribution counts.
        Return Math.Min(EarningsOnChequesWith(lstPayroll, "C", "D"), decMax)
    End Function

    ''' <summary>
    ''' PPIP insurable earnings (Quebec): employment income on the cheques with a PPIP premium, up
    ''' to the year's maximum.
    ''' </summary>
    Public Shared Function GetBox56(ByVal lstPayroll As List(Of clsLinqPayrollBalance), ByVal objEmployee As clsGXEmployees, ByVal intYear As Integer) As Decimal
        ' Uses its intYear argument, where GetBox24 and GetBox26 read mintYear.
        Return Math.Min(EarningsOnChequesWith(lstPayroll, "G"), mgrCRA.GetPPIPEarningsMax(objEmployee.TaxTable, intYear))
    End Function

    ''' <summary>
    ''' 1 (exempt) when no CPP or QPP was contributed in the year, else 0.
    ''' </summary>
    Public Shared Function GetBox28CPP(ByVal lstPayroll As List(Of clsLinqPayrollBalance)) As Integer
        ' Any non-zero CPP or QPP line in the year gives 0; none gives 1.
        Return If(HasDeduction(lstPayroll, "C", "D"), 0, 1)
    End Function

    ''' <summary>
    ''' 1 (exempt) when no EI premium was deducted in the year, else 0.
    ''' </summary>
    Public Shared Function GetBox28EI(ByVal lstPayroll As List(Of clsLinqPayrollBalance)) As Integer
        Return If(HasDeduction(lstPayroll, "E"), 0, 1)
    End Function

    ''' <summary>
    ''' 1 (exempt) when a Quebec employee paid no PPIP premium in the year; 0 outside Quebec.
    ''' </summary>
    Public Shared Function GetBox28PPIP(ByVal lstPayroll As List(Of clsLinqPayrollBalance), ByVal objEmployee As clsGXEmployees) As Integer
        ' The TaxTable code "QC" marks a Quebec employee; every other employee gets 0.
        If objEmployee.TaxTable <> "QC" Then Return 0
        Return If(HasDeduction(lstPayroll, "G"), 0, 1)
    End Function

    ''' <summary>
    ''' Pay and vacation lines count unless their pay type box is one of mastrNotBox14; a line with
    ''' no pay type box counts. Benefit lines count only when taxable, and every other line type
    ''' never counts.
    ''' </summary>
    Private Shared Function IsEmploymentIncome(ByVal objBalance As clsLinqPayrollBalance) As Boolean
        Select Case objBalance.Type
            Case "P", "V"
                Return Not mastrNotBox14.Contains(objBalance.PayTypeT4Box)
            Case "B"
                Return objBalance.IsTaxable
        End Select
        Return False
    End Function

    Private Shared Function EarningsOnChequesWith(ByVal lstPayroll As List(Of clsLinqPayrollBalance), ByVal ParamArray astrDeductionTypes As String()) As Decimal

        ' Collects the pay cheques that carry a non-zero deduction of any given type. Every
        ' employment-income line on such a cheque then counts in full: with cheque A of 1000
        ' carrying an EI line of 15 and cheque B of 500 without one, the EI earnings are 1000.
        Dim hsCheques As New HashSet(Of String)(lstPayroll.Where(Function(x) x.Type = "D" AndAlso x.Amount <> 0 AndAlso astrDeductionTypes.Contains(x.DeductionType)).
                                                           Select(Function(x) x.PayChequeID))

        ' Lines on the other cheques are left out, even when they are employment income.
        Return lstPayroll.Where(Function(x) hsCheques.Contains(x.PayChequeID) AndAlso IsEmploymentIncome(x)).Sum(Function(x) x.Amount)

    End Function

    Private Shared Function HasDeduction(ByVal lstPayroll As List(Of clsLinqPayrollBalance), ByVal ParamArray astrDeductionTypes As String()) As Boolean
        ' A deduction line of amount 0 does not count, so it cannot clear an exemption code.
        Return lstPayroll.Any(Function(x) x.Type = "D" AndAlso x.Amount <> 0 AndAlso astrDeductionTypes.Contains(x.DeductionType))
    End Function

    ''' <summary>
    ''' Employee's (or, with blnEmployer, employer's) total of one deduction type.
    ''' </summary>
    Private Shared Function SumDeductions(ByVal lstPayroll As List(Of clsLinqPayrollBalance), ByVal strDeductionType As String, ByVal blnEmployer As Boolean) As Decimal
        ' Zero lines add nothing, so no amount filter is needed here as it is in HasDeduction.
        Return lstPayroll.Where(Function(x) x.Type = "D" AndAlso x.DeductionType = strDeductionType).
                          Sum(Function(x) If(blnEmployer, x.EmployerAmount, x.Amount))
    End Function

    Private Shared Function SumDeductionBox(ByVal lstPayroll As List(Of clsLinqPayrollBalance), ByVal strBox As String) As Decimal
        ' Matches on the deduction's T4 box, whatever its deduction type, so every deduction given
        ' box 20, 44 or 46 lands in that box.
        Return lstPayroll.Where(Function(x) x.Type = "D" AndAlso x.DeductionT4Box = strBox).Sum(Function(x) x.Amount)
    End Function

    ''' <summary>
    ''' The base part of a CPP/QPP total (the line holds CPP2/QPP2 too from 2024): at most the
    ''' year's base maximum; the rest is the second contribution.
    ''' </summary>
    Private Shared Function BaseContribution(ByVal decTotal As Decimal, ByVal decBaseMax As Decimal, ByVal intYear As Integer) As Decimal
        ' Before 2024, or with no base maximum, the whole total is the base contribution and the
        ' second contribution comes out 0.
        If intYear < 2024 OrElse decBaseMax <= Decimal.Zero Then Return decTotal
        Return Math.Min(decTotal, decBaseMax)
    End Function

    ''' <summary>
    ''' The "other information" boxes: pay types and taxable benefits with a T4 box, and custom
    ''' deductions with a box that has no place of its own on the slip.
    ''' </summary>
    Private Shared Function GetOptionalBoxes(ByVal lstPayroll As List(Of clsLinqPayrollBalance)) As clsOptionalBoxes

        ' One running total for each box code.
        Dim dicBoxes As New Dictionary(Of String, Decimal)
        For Each objBalance As clsLinqPayrollBalance In lstPayroll
            Dim strBox As String = Nothing
            Select Case objBalance.Type
                Case "P", "V"
                    strBox = objBalance.PayTypeT4Box
                Case "B"
                    strBox = objBalance.BenefitT4Box
                Case "D"
                    ' Only custom deductions (type "N") go here, and never those in boxes 20, 44
                    ' or 46, which Generate fills through SumDeductionBox.
                    If objBalance.DeductionType = "N" AndAlso Not mastrDeductionSlipBoxes.Contains(objBalance.DeductionT4Box) Then strBox = objBalance.DeductionT4Box
            End Select
            ' Lines with no T4 box stay out of the other-information area.
            If String.IsNullOrEmpty(strBox) Then Continue For
            ' Several lines in the same box are added together, so a box appears once per slip.
            If dicBoxes.ContainsKey(strBox) Then
                dicBoxes(strBox) += objBalance.Amount
            Else
                dicBoxes.Add(strBox, objBalance.Amount)
            End If
        Next

        ' Each entry becomes a (box, amount) pair for clsOptionalBoxes.
        Return New clsOptionalBoxes(dicBoxes.Select(Function(x) (x.Key, x.Value)))

    End Function

    Private Shared Function GetEmployeeNameFull(ByVal objEmployee As clsGXEmployees) As String
        ' Trim drops the trailing space when there is no middle initial, so "Last, First " becomes
        ' "Last, First".
        Return Trim(objEmployee.LastName & ", " & objEmployee.FirstName & " " & objEmployee.MiddleInitial)
    End Function

    ''' <summary>
    ''' Address in three lines: street, second street line, then city, province and postal code.
    ''' Without a second street line the city line moves up.
    ''' </summary>
    Private Shared Function GetAddressLine(ByVal intLine As Integer, ByVal strAddress1 As String, ByVal strAddress2 As String,
                                           ByVal strCity As String, ByVal strProvince As String, ByVal strPostalCode As String) As String

        ' Blank street lines are left out, so later lines move up.
        Dim lstLines As New List(Of String)
        If Not String.IsNullOrWhiteSpace(strAddress1) Then lstLines.Add(strAddress1)
        If Not String.IsNullOrWhiteSpace(strAddress2) Then lstLines.Add(strAddress2)
        ' The city line is always added, with two spaces before the postal code: "Ottawa", "ON",
        ' "A1A 1A1" give "Ottawa ON  A1A 1A1".
        lstLines.Add(Trim(Trim(strCity & " " & strProvince) & "  " & strPostalCode))

        Return If(intLine <= lstLines.Count, lstLines(intLine - 1), String.Empty)

    End Function

    ''' <summary>
    ''' 123456789 becomes "123 456 789".
    ''' </summary>
    Private Shared Function FormatSIN(ByVal strSIN As String) As String
        ' Any other length, such as an 8-digit SIN, is returned unchanged.
        If Len(strSIN) <> 9 Then Return strSIN
        Return strSIN.Substring(0, 3) & " " & strSIN.Substring(3, 3) & " " & strSIN.Substring(6, 3)
    End Function

#End Region

#Region "Report"

    ''' <summary>
    ''' Slips (a further sheet for each six other-information boxes past the first six), the slips'
    ''' back page, the summary and its back page, as chosen.
    ''' </summary>
    Public Shared Function GetReport(ByVal blnSlip As Boolean,
                                     ByVal blnSlipBack As Boolean,
                                     ByVal blnSummary As Boolean,
                                     ByVal blnSummaryBack As Boolean) As SectionDocument

        ' The pages of each report run are appended in turn to this one document.
        Dim objDoc As New SectionDocument()

        If blnSlip Then
            ' Each slip runs as its own report with a single data row.
            For Each objT4 As clsLinqT4 In mlstT4
                Dim rptSlip As New rptT4Slip
                rptSlip.DataSource = New List(Of clsLinqT4) From {objT4.Clone()}
                rptSlip.Run()
                objDoc.Pages.AddRange(rptSlip.Document.Pages)

                ' The first sheet shows six other-information boxes; each further sheet six more.
                For Each objMore As clsOptionalBoxes In objT4.BoxOptional.Chunk(6).Skip(1)
                    ' With 14 other-information boxes the first sheet shows 6, and two more sheets
                    ' print with 6 and then 2 boxes, each given to the report through OtherBoxes.
                    Dim rptMore As New rptT4Slip
                    rptMore.OtherBoxes = objMore
                    rptMore.DataSource = New List(Of clsLinqT4) From {objT4.Clone()}
                    rptMore.Run()
                    objDoc.Pages.AddRange(rptMore.Document.Pages)
                Next
            Next
        End If

        ' The slips' back page is added once, after all slips, not once per slip.
        If blnSlipBack Then
            Dim rptSlipInfo As New rptT4SlipInfo
            rptSlipInfo.Run()
            objDoc.Pages.AddRange(rptSlipInfo.Document.Pages)
        End If

        ' Without a completed Generate there is no summary, and this part is skipped even when
        ' asked for.
        If blnSummary AndAlso mobjT4Summary IsNot Nothing Then
            Dim rptSummary As New rptT4Summary
            ' The summary report gets the year and the IDs of the employees who got slips, along
            ' with the summary row.
            rptSummary.Year = mintYear
            rptSummary.EmployeeIDs = mlstEmployeeIDs
            rptSummary.DataSource = New List(Of clsLinqT4Summary) From {mobjT4Summary}
            rptSummary.Run()
            objDoc.Pages.AddRange(rptSummary.Document.Pages)
        End If

        ' The summary back page needs no data, so it prints even without a Generate.
        If blnSummaryBack Then
            Dim rptSummaryInfo As New rptT4SummaryInfo
            rptSummaryInfo.Run()
            objDoc.Pages.AddRange(rptSummaryInfo.Document.Pages)
        End If

        ' Pages come in this order: slips with their extra sheets, slip back page, summary,
        ' summary back page.
        Return objDoc

    End Function

    ''' <summary>
    ''' Automation: the slips, one row each, and the summary, into two grids; one column a box.
    ''' </summary>
    Public Shared Sub GetExport(ByVal flxT4 As C1.Win.C1FlexGrid.C1FlexGrid, ByVal flxT4Summary As C1.Win.C1FlexGrid.C1FlexGrid)

        ' Each name has to match a property of clsLinqT4, because FillGrid reads it by name at run
        ' time; a name that does not match throws there.
        Dim astrSlipFields As String() = {"EmployeeNumber", "EmployeeNameFull", "Box10", "Box12", "Box14", "Box16", "Box16a", "Box17", "Box17a", "Box18",
                                          "Box20", "Box22", "Box24", "Box26", "Box28CPP", "Box28EI", "Box28PPIP", "Box29", "Box44", "Box45", "Box46",
                                          "Box50", "Box52", "Box55", "Box56"}
        ' Cast to Object lets slips and summary share FillGrid.
        FillGrid(flxT4, astrSlipFields, mlstT4.Cast(Of Object)().ToList())

        Dim astrSummaryFields As String() = {"Year", "PayrollAccountNumber", "Box88", "Box14", "Box16", "Box16a", "Box18", "Box19", "Box20", "Box22",
                                             "Box27", "Box27a", "Box52", "Box80", "Box82", "BoxDiff", "Box84", "Box86"}
        ' Before any Generate the summary grid gets only its header row.
        FillGrid(flxT4Summary, astrSummaryFields, If(mobjT4Summary Is Nothing, New List(Of Object), New List(Of Object) From {mobjT4Summary}))

    End Sub

    Private Shared Sub FillGrid(ByVal flx As C1.Win.C1FlexGrid.C1FlexGrid, ByVal astrFields As String(), ByVal lstRows As List(Of Object))

        ' One fixed header row and no fixed column; the row count is the data rows plus that
        ' header.
        flx.Rows.Fixed = 1
        flx.Cols.Fixed = 0
        flx.Cols.Count = astrFields.Length
        flx.Rows.Count = lstRows.Count + 1

        For intCol As Integer = 0 To astrFields.Length - 1
            ' The header shows the property name itself.
            flx(0, intCol) = astrFields(intCol)
            For intRow As Integer = 0 To lstRows.Count - 1
                ' CallByName reads the property late-bound, so both grids can use any object type.
                flx(intRow + 1, intCol) = CallByName(lstRows(intRow), astrFields(intCol), CallType.Get)
            Next
        Next

    End Sub

#End Region

#Region "XML"

    ''' <summary>
    ''' Writes the slips and summary of the last Generate as a CRA T4 XML return (T619 transmittal
    ''' record, then the T4 slips and summary).
    ''' </summary>
    Public Shared Function DoExport(ByVal strFileName As String,
                                    ByVal lstEmployeeIDs As List(Of String),
                                    ByVal intYear As Integer,
                                    ByVal strT4Type As String,
                                    ByVal blnFiledByRepresentative As Boolean,
                                    ByVal strRepresentativeID As String,
                                    ByVal strRepresentativeBN As String,
                                    ByVal strRepresentativeBN15 As String) As Boolean

        Try
            Dim objSettings As clsGXT4Settings = Settings()
            Dim objBusiness As clsGXBusinessInformation = mgrGXBusinessInformation.Settings()
            ' ToDictionary throws on a duplicate employee ID, which ends in the Catch and returns
            ' False.
            Dim dicEmployees As Dictionary(Of String, clsGXEmployees) = mgrGXEmployees.GetListByKeyList(lstEmployeeIDs).ToDictionary(Function(x) x.EmployeeID)
            Dim strAccountNumber As String = mgrGXPayrollSettings.Settings().AccountNumber

            ' UTF-8 without a byte order mark, indented.
            Dim objXmlSettings As New XmlWriterSettings With {.Indent = True, .Encoding = New UTF8Encoding(False)}

            ' Using closes the file even when writing fails, but a failed run can leave a partly
            ' written file.
            Using objWriter As XmlWriter = XmlWriter.Create(strFileName, objXmlSettings)

                objWriter.WriteStartDocument()
                objWriter.WriteStartElement("Submission")
                ' Declares the xsi prefix so the schema location attribute that follows can use
                ' it.
                objWriter.WriteAttributeString("xmlns", "xsi", Nothing, "http://www.w3.org/2001/XMLSchema-instance")
                objWriter.WriteAttributeString("xsi", "noNamespaceSchemaLocation", "http://www.w3.org/2001/XMLSchema-instance", "layout-topologie.xsd")

                ' T619 transmittal record
                objWriter.WriteStartElement("T619")
                objWriter.WriteElementString("sbmt_ref_id", objSettings.SubmissionReferenceID)
                objWriter.WriteElementString("rpt_tcd", strT4Type)
                objWriter.WriteElementString("trnmtr_nbr", objSettings.TransmitterNumber)
                ' A representative files under its own identifier or business number.
                If blnFiledByRepresentative Then
                    ' Each representative identifier is written only when one is given.
                    If Not String.IsNullOrEmpty(strRepresentativeID) Then objWriter.WriteElementString("RepID", strRepresentativeID)
                    If Not String.IsNullOrEmpty(strRepresentativeBN15) Then objWriter.WriteElementString("bn15", strRepresentativeBN15)
                    If Not String.IsNullOrEmpty(strRepresentativeBN) Then objWriter.WriteElementString("bn9", strRepresentativeBN)
                End If
                ' 1: the employer files its own slips; 2: someone files them for it.
                objWriter.WriteElementString("trnmtr_tcd", If(blnFiledByRepresentative, "2", "1"))
                ' The return always holds one summary.
                objWriter.WriteElementString("summ_cnt", "1")
                ' Any language setting other than "F" is written as "E".
                objWriter.WriteElementString("lang_cd", If(objSettings.LanguageOfCommunication = "F", "F", "E"))
                objWriter.WriteStartElement("TRNMTR_NM")
                ' Left returns String.Empty for Nothing and cuts the name to 30 characters here.
                objWriter.WriteElementString("l1_nm", Left(objBusiness.CompanyName, 30))
                objWriter.WriteEndElement()
                WriteAddress(objWriter, "TRNMTR_ADDR", objBusiness.Address1, objBusiness.Address2, objBusiness.City, objBusiness.Province, objBusiness.PostalCode)
                WriteContact(objWriter, objSettings)
                objWriter.WriteEndElement() ' T619

                objWriter.WriteStartElement("Return")
                objWriter.WriteStartElement("T4")

                ' The slips come from the last Generate, in its order; the employee details come
                ' from lstEmployeeIDs.
                For Each objT4 As clsLinqT4 In mlstT4
                    Dim objEmployee As clsGXEmployees = Nothing
                    ' A slip whose employee is not in lstEmployeeIDs is not written.
                    If Not dicEmployees.TryGetValue(objT4.EmployeeID, objEmployee) Then Continue For

                    objWriter.WriteStartElement("T4Slip")
                    objWriter.WriteStartElement("EMPE_NM")
                    ' Names are cut to 20 characters for the surname, 12 for the given name and 1
                    ' for the initial.
                    objWriter.WriteElementString("snm", Left(objEmployee.LastName, 20))
                    objWriter.WriteElementString("gvn_nm", Left(objEmployee.FirstName, 12))
                    If Not String.IsNullOrEmpty(objEmployee.MiddleInitial) Then objWriter.WriteElementString("init", Left(objEmployee.MiddleInitial, 1))
                    objWriter.WriteEndElement()
                    WriteAddress(objWriter, "EMPE_ADDR", objEmployee.Address1, objEmployee.Address2, objEmployee.City, objEmployee.Province, objEmployee.PostalCode)
                    ' Box12 is the SIN as digits only, stripped in Generate.
                    objWriter.WriteElementString("sin", objT4.Box12)
                    If Not String.IsNullOrEmpty(objT4.EmployeeNumber) Then objWriter.WriteElementString("empe_nbr", objT4.EmployeeNumber)
                    If Not String.IsNullOrEmpty(objT4.Box50) Then objWriter.WriteElementString("rpp_dpsp_rgst_nbr", objT4.Box50)
                    ' The payroll account number goes on every slip in the XML, whether or not box
                    ' 54 was printed.
                    objWriter.WriteElementString("bn", strAccountNumber)
                    ' The exemption codes are written as "0" or "1".
                    objWriter.WriteElementString("cpp_qpp_xmpt_cd", objT4.Box28CPP.ToString())
                    objWriter.WriteElementString("ei_xmpt_cd", objT4.Box28EI.ToString())
                    objWriter.WriteElementString("prov_pip_xmpt_cd", objT4.Box28PPIP.ToString())
                    If Not String.IsNullOrEmpty(objT4.Box29) Then objWriter.WriteElementString("empt_cd", objT4.Box29)
                    objWriter.WriteElementString("rpt_tcd", strT4Type)
                    ' Box10 holds the employee's tax table, written as the province of employment.
                    objWriter.WriteElementString("empt_prov_cd", objT4.Box10)
                    If Not String.IsNullOrEmpty(objT4.Box45) Then objWriter.WriteElementString("empr_dntl_ben_rpt_cd", objT4.Box45)

                    objWriter.WriteStartElement("T4_AMT")
                    ' WriteAmount leaves out each amount that is zero.
                    WriteAmount(objWriter, "empt_incamt", objT4.Box14)
                    WriteAmount(objWriter, "cpp_cntrb_amt", objT4.Box16)
                    WriteAmount(objWriter, "cppe_cntrb_amt", objT4.Box16a)
                    WriteAmount(objWriter, "qpp_cntrb_amt", objT4.Box17)
                    WriteAmount(objWriter, "qppe_cntrb_amt", objT4.Box17a)
                    WriteAmount(objWriter, "empe_eip_amt", objT4.Box18)
                    WriteAmount(objWriter, "rpp_cntrb_amt", objT4.Box20)
                    WriteAmount(objWriter, "itx_ddct_amt", objT4.Box22)
                    WriteAmount(objWriter, "ei_insu_ern_amt", objT4.Box24)
                    WriteAmount(objWriter, "cpp_qpp_ern_amt", objT4.Box26)
                    WriteAmount(objWriter, "unn_dues_amt", objT4.Box44)
                    WriteAmount(objWriter, "chrty_dons_amt", objT4.Box46)
                    WriteAmount(objWriter, "padj_amt", objT4.Box52)
                    WriteAmount(objWriter, "prov_pip_amt", objT4.Box55)
                    WriteAmount(objWriter, "prov_insu_ern_amt", objT4.Box56)
                    objWriter.WriteEndElement() ' T4_AMT

                    ' The other-information element is written only when the slip has at least one
                    ' such box.
                    If objT4.BoxOptional IsNot Nothing AndAlso objT4.BoxOptional.Count > 0 Then
                        objWriter.WriteStartElement("OTH_INFO")
                        For Each tupBox In objT4.BoxOptional
                            objWriter.WriteStartElement("box")
                            objWriter.WriteElementString("cd", tupBox.strBoxNo)
                            ' These amounts are written even when zero, since FormatAmount is
                            ' called directly instead of WriteAmount.
                            objWriter.WriteElementString("amt", FormatAmount(tupBox.decBoxValue))
                            objWriter.WriteEndElement()
                        Next
                        objWriter.WriteEndElement() ' OTH_INFO
                    End If

                    objWriter.WriteEndElement() ' T4Slip
                Next

                ' mobjT4Summary must be set by a completed Generate; if it is Nothing, reading it
                ' throws, the Catch returns False and the file is left unfinished.
                With mobjT4Summary
                    objWriter.WriteStartElement("T4Summary")
                    objWriter.WriteElementString("bn", strAccountNumber)
                    objWriter.WriteStartElement("EMPR_NM")
                    ' The employer name is cut to 35 characters here but to 30 in the transmittal
                    ' record.
                    objWriter.WriteElementString("l1_nm", Left(objBusiness.CompanyName, 35))
                    objWriter.WriteEndElement()
                    WriteAddress(objWriter, "EMPR_ADDR", objBusiness.Address1, objBusiness.Address2, objBusiness.City, objBusiness.Province, objBusiness.PostalCode)
                    WriteContact(objWriter, objSettings)
                    ' The tax year comes from the intYear argument, not from the summary's Year.
                    objWriter.WriteElementString("tx_yr", intYear.ToString())
                    objWriter.WriteElementString("slp_cnt", .Box88.ToString())
                    ' The proprietor block is written only when at least one SIN is set, and each
                    ' SIN only when present.
                    If Not String.IsNullOrEmpty(.Proprietor1SIN) OrElse Not String.IsNullOrEmpty(.Proprietor2SIN) Then
                        objWriter.WriteStartElement("PPRTR_SIN")
                        If Not String.IsNullOrEmpty(.Proprietor1SIN) Then objWriter.WriteElementString("pprtr_1_sin", .Proprietor1SIN)
                        If Not String.IsNullOrEmpty(.Proprietor2SIN) Then objWriter.WriteElementString("pprtr_2_sin", .Proprietor2SIN)
                        objWriter.WriteEndElement()
                    End If
                    objWriter.WriteElementString("rpt_tcd", strT4Type)
                    objWriter.WriteStartElement("T4_TAMT")
                    WriteAmount(objWriter, "tot_empt_incamt", .Box14)
                    WriteAmount(objWriter, "tot_empe_cpp_amt", .Box16)
                    WriteAmount(objWriter, "tot_empe_cppe_amt", .Box16a)
                    WriteAmount(objWriter, "tot_empe_eip_amt", .Box18)
                    WriteAmount(objWriter, "tot_rpp_cntrb_amt", .Box20)
                    WriteAmount(objWriter, "tot_itx_ddct_amt", .Box22)
                    WriteAmount(objWriter, "tot_padj_amt", .Box52)
                    WriteAmount(objWriter, "tot_empr_cpp_amt", .Box27)
                    WriteAmount(objWriter, "tot_empr_cppe_amt", .Box27a)
                    WriteAmount(objWriter, "tot_empr_eip_amt", .Box19)
                    objWriter.WriteEndElement() ' T4_TAMT
                    objWriter.WriteEndElement() ' T4Summary
                End With

                ' The elements close in the reverse of the order they were opened: T4, Return,
                ' Submission.
                objWriter.WriteEndElement() ' T4
                objWriter.WriteEndElement() ' Return
                objWriter.WriteEndElement() ' Submission
                objWriter.WriteEndDocument()

            End Using

        Catch ex As Exception
            ' Records the exception and returns False.
            glbError.SetError(ex, -1)
            Return False
        End Try

        Return True

    End Function

    Private Shared Sub WriteAddress(ByVal objWriter As XmlWriter, ByVal strElement As String, ByVal strAddress1 As String, ByVal strAddress2 As String,
                                    ByVal strCity As String, ByVal strProvince As String, ByVal strPostalCode As String)
        ' The second street line is optional; the first is always written, empty when not set.
        objWriter.WriteStartElement(strElement)
        objWriter.WriteElementString("addr_l1_txt", Left(strAddress1, 30))
        If Not String.IsNullOrEmpty(strAddress2) Then objWriter.WriteElementString("addr_l2_txt", Left(strAddress2, 30))
        objWriter.WriteElementString("cty_nm", Left(strCity, 28))
        ' The province code is not cut, and the country is always "CAN".
        objWriter.WriteElementString("prov_cd", strProvince)
        objWriter.WriteElementString("cntry_cd", "CAN")
        ' Spaces are removed from the postal code, so "A1A 1A1" becomes "A1A1A1".
        objWriter.WriteElementString("pstl_cd", Replace(strPostalCode, " ", ""))
        objWriter.WriteEndElement()
    End Sub

    Private Shared Sub WriteContact(ByVal objWriter As XmlWriter, ByVal objSettings As clsGXT4Settings)
        objWriter.WriteStartElement("CNTC")
        ' The contact name is cut to 22 characters; the extension and email are written only when
        ' set.
        objWriter.WriteElementString("cntc_nm", Left(objSettings.ContactName, 22))
        objWriter.WriteElementString("cntc_area_cd", objSettings.ContactAreaCode)
        objWriter.WriteElementString("cntc_phn_nbr", objSettings.ContactTelephoneNumber)
        If Not String.IsNullOrEmpty(objSettings.ContactExtensionNumber) Then objWriter.WriteElementString("cntc_extn_nbr", objSettings.ContactExtensionNumber)
        If Not String.IsNullOrEmpty(objSettings.ContactEmailAddress) Then objWriter.WriteElementString("cntc_email_area", objSettings.ContactEmailAddress)
        objWriter.WriteEndElement()
    End Sub

    ''' <summary>
    ''' Amounts are written only when not zero, with two decimals and a period.
    ''' </summary>
    Private Shared Sub WriteAmount(ByVal objWriter As XmlWriter, ByVal strElement As String, ByVal decAmount As Decimal)
        ' Zero is skipped; a negative amount is written with its minus sign.
        If decAmount = Decimal.Zero Then Return
        objWriter.WriteElementString(strElement, FormatAmount(decAmount))
    End Sub

    Private Shared Function FormatAmount(ByVal decAmount As Decimal) As String
        ' The invariant culture keeps the period even when the program runs in French: 1234.5
        ' becomes "1234.50".
        Return decAmount.ToString("0.00", Globalization.CultureInfo.InvariantCulture)
    End Function

#End Region

End Class

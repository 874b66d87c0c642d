''' <summary>
''' Builds a CSV of test paycheques by running the payroll cheque form for chosen employees at pay
''' amounts derived from deduction rate bracket maxima. Run loads the rates and deduction IDs into
''' the shared fields, then for every scenario calls UpdateEmployee to save the pay rate,
''' CreateCheque to build and recalculate a cheque, and GetCsvLine to format the row. CreateCheque
''' reads those shared fields, so Run must fill them first. Employee and pay type records are
''' changed in the database as it goes. The Nova Scotia provincial claims are written back at the
''' end, and the file goes to the desktop.
''' </summary>
Class mgrCraTestReport

  ''' <summary>
  ''' Deduction IDs grouped by deduction type code. Run fills them, and CreateCheque uses them to
  ''' pick amounts out of the cheque details by ID.
  ''' </summary>
  Private Shared _federalTaxDeductions() As String
  Private Shared _provincialTaxDeductions() As String
  Private Shared _eiDeductions() As String
  Private Shared _cppDeductions() As String
  Private Shared _ppipDeductions() As String

  ''' <summary>
  ''' One CSV row, holding the employee inputs and the deduction amounts that result from them.
  ''' </summary>
  Private Class CraTestReportView

    Public Property Name As String
    Public Property Province As String
    Public Property FederalTd1 As Decimal
    Public Property ProvincialTd1 As Decimal
    Public Property PayYtd As Decimal
    Public Property CppYtd As Decimal
    Public Property EiYtd As Decimal
    Public Property Gross As Decimal

    Public Property FederalTax As Decimal
    Public Property ProvincialTax As Decimal
    Public Property Cpp As Decimal
    Public Property Cpp2 As Decimal
    Public Property Ei As Decimal
    Public Property Ppip As Decimal

  End Class
  ''' <summary>
  ''' Provincial claim of the first Nova Scotia employee. UpdateEmployee resets to it before
  ''' adjusting, and Run writes it back to every Nova Scotia employee at the end.
  ''' </summary>
  Private Shared _td1ProvincialBaseNovaScotia As Decimal
  ''' <summary>
  ''' Yearly pension maxima for both tiers. CreateCheque uses them to split one pension amount into
  ''' the first and second tier.
  ''' </summary>
  Private Shared _cppMax As Decimal
  Private Shared _qppMax As Decimal
  Private Shared _cpp2Max As Decimal
  Private Shared _qpp2Max As Decimal
  ''' <summary>
  ''' A bracket with this Max is open-ended. GetChequeAmounts derives that bracket's amount from the
  ''' previous one instead.
  ''' </summary>
  Private Shared ReadOnly _max As Decimal = 99999999999.99D
  Public Shared Sub Run()

    '- get change for each province entry

    Dim provinceList = mgrGXStatic.StSListValuesOnly(mgrGXStatic.genmSStatic.ProvinceCode, mgrGXStatic.genmDropDownOptions.NoOptions)
    Dim employees = mgrGXEmployees.GetListAll()
    prvGXEmployeeDeductions.GetListAll()
    Dim deductions = prvGXDeductions.GetListAll()


    Dim globules = mgrCraExport.GetDeductions()

    ' Both dates come from the first 10 characters of the first rate's date strings. For the
    ' federal and provincial tests, cheques are dated 30 days after the effective start.
    Dim payChequeDate = Date.Parse(globules.FirstOrDefault().EffectiveStartDate.Substring(0, 10))
    Dim effectiveEnddate = Date.Parse(globules.FirstOrDefault().EffectiveEndDate.Substring(0, 10))
    Dim chDate28 = DateAdd(DateInterval.Day, 30, payChequeDate)

    ' First throws if any of these four named pension rates is missing from the exported
    ' deductions.
    _cppMax = globules.First(Function(x) x.Type = DeductionType.Cpp And x.Name = "C.P.P.").Max
    _qppMax = globules.First(Function(x) x.Type = DeductionType.Qpp And x.Name = "Q.P.P.").Max

    _cpp2Max = globules.First(Function(x) x.Type = DeductionType.Cpp And x.Name = "C.P.P. 2").Max
    _qpp2Max = globules.First(Function(x) x.Type = DeductionType.Qpp And x.Name = "Q.P.P. 2").Max

    'strings
    _federalTaxDeductions = deductions.Where(Function(x) x.DeductionType = "F").Select(Function(x) x.DeductionID).ToArray()
    ' Provincial tax covers both P and Q codes. Pension covers C and D, and CreateCheque treats D
    ' as the Quebec code.
    _provincialTaxDeductions = deductions.Where(Function(x) x.DeductionType = "P" Or x.DeductionType = "Q").Select(Function(x) x.DeductionID).ToArray()
    _eiDeductions = deductions.Where(Function(x) x.DeductionType = "E").Select(Function(x) x.DeductionID).ToArray()
    _cppDeductions = deductions.Where(Function(x) x.DeductionType = "C" Or x.DeductionType = "D").Select(Function(x) x.DeductionID).ToArray()

    _ppipDeductions = deductions.Where(Function(x) x.DeductionType = "G").Select(Function(x) x.DeductionID).ToArray()

    ' Throws if no employee has the NS tax table.
    _td1ProvincialBaseNovaScotia = employees.First(Function(x) x.TaxTable = "NS").TD1ClaimProvincial

    Dim employee As clsGXEmployees
    Dim employeePayType As clsGXEmployeePayTypes

    Dim amount As Decimal
    Dim view As CraTestReportView
    Dim s = New System.Text.StringBuilder()
    ' The header has 13 columns, in the same order GetCsvLine writes them.
    s.AppendLine("""province"",""fed td1"",""prov td1"",""pay ytd"",""cpp ytd"",""eiy td"",""gross"",""fed tax"",""prov tax"",""cpp"",""cpp2"",""ei"",""ppip""")


    'first cheque that tests fed tax
    Dim fedChequeAmounts As List(Of Decimal) = GetChequeAmounts(globules.Where(Function(x) x.Type = DeductionType.FederalTax And x.Name = "Federal Tax").ToList())

    ' The federal test uses only Alberta employees. Each cheque amount gives one cheque with zero
    ' year-to-date values, and the fed flag blanks the provincial and pension columns.
    For Each employee In employees.Where(Function(x) x.TaxTable = "AB")
      employeePayType = prvGXEmployeePayTypes.GetListByEmployeeID(employee.EmployeeID).First()
      For Each amount In fedChequeAmounts

        UpdateEmployee(employee, employeePayType, amount)

        view = CreateCheque(chDate28, employee, amount, Decimal.Zero, Decimal.Zero, Decimal.Zero, True)

        s.AppendLine(GetCsvLine(view, True))
      Next
    Next

    ' prov test

    For Each province In provinceList.Select(Function(x) x.EnglishText)
      ' Province English text is matched against TaxTable, and First throws when no employee uses
      ' that table.
      employee = employees.First(Function(x) x.TaxTable = province)
      employeePayType = prvGXEmployeePayTypes.GetListByEmployeeID(employee.EmployeeID).First()

      Dim chequeAmounts = GetTaxRanges(globules, province)

      For Each amount In chequeAmounts

        UpdateEmployee(employee, employeePayType, amount)

        view = CreateCheque(chDate28, employee, amount, Decimal.Zero, Decimal.Zero, Decimal.Zero)

        s.AppendLine(GetCsvLine(view))
      Next
    Next

    ' - last one thing to check is CPP. schedule 2 and 3

    For Each province In {"AB", "QC"}
      employee = employees.First(Function(x) x.TaxTable = province)
      employeePayType = prvGXEmployeePayTypes.GetListByEmployeeID(employee.EmployeeID).First()

      ' The pension test dates every cheque on the effective start date and uses a fixed amount of
      ' 5000 per cheque.
      chDate28 = payChequeDate
      amount = 5000

      UpdateEmployee(employee, employeePayType, amount)
      Dim cppAmount = 0D
      Dim cpp2Amount = 0D
      Dim eiYtd = 0D
      ' Runs up to 26 cheques. cppAmount adds up gross pay and is passed as pay YTD. cpp2Amount
      ' adds up both pension tiers and is passed as pension YTD. For example, cheque 2 sees a pay
      ' YTD of 5000. The loop stops after the first cheque with no CPP, CPP2 or EI.
      For i = 1 To 26
        view = CreateCheque(chDate28, employee, amount, cppAmount, cpp2Amount, eiYtd)
        cppAmount += amount
        cpp2Amount += view.Cpp + view.Cpp2
        eiYtd += view.Ei

        s.AppendLine(GetCsvLine(view))
        If view.Cpp = 0 And view.Cpp2 = 0 And view.Ei = 0 Then
          'last one
          Exit For
        End If
      Next
    Next

    ' Puts back the claim that UpdateEmployee changed for Nova Scotia employees.
    For Each employee In employees.Where(Function(x) x.TaxTable = "NS")
      employee.TD1ClaimProvincial = _td1ProvincialBaseNovaScotia
      prvGXEmployees.Update(employee)
    Next

    ' The file name carries the effective start date as yyyyMMdd, and an existing file with that
    ' name is overwritten.
    System.IO.File.WriteAllText(System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory), $"PayrollTest{payChequeDate:yyyyMMdd}.csv"), s.ToString())

  End Sub


  ''' <summary>
  ''' We have to recreate these exports. the only way i can do it is
  ''' by getting the tax numbers and trying each amount.
  ''' cpp2 should b 0 for these
  ''' </summary>
  ''' <param name="deductionRates"></param>
  ''' <param name="province"></param>
  ''' <returns></returns>
  Private Shared Function GetTaxRanges(deductionRates As List(Of DeductionRate), province As String) As List(Of Decimal)

    ' Quebec uses its own tax type. BC also takes rates named "S". Every other province filters on
    ' its own province code.
    Dim maxAmounts As List(Of Decimal)
    If province = "QC" Then
      maxAmounts = GetChequeAmounts(deductionRates.Where(Function(x) x.Type = DeductionType.ProvincialTaxQuebec And x.Name = "Quebec Tax").ToList())
    ElseIf province = "BC" Then
      maxAmounts = GetChequeAmounts(deductionRates.Where(Function(x) x.Type = DeductionType.ProvincialTax And (x.Name = "Provincial Tax" Or x.Name = "S") And x.Province = province).ToList())
    Else
      maxAmounts = GetChequeAmounts(deductionRates.Where(Function(x) x.Type = DeductionType.ProvincialTax And x.Name = "Provincial Tax" And x.Province = province).ToList())
    End If
    Return maxAmounts
  End Function


  ''' <summary>
  ''' For Nova Scotia, the cheque is annualized over 26 pays. Between 25000 and 75000, 6% of the
  ''' shortfall below 75000 is added to the base claim. For example, a cheque of 1500 gives 39000 a
  ''' year, and (75000 - 39000) * 0.06 adds 2160. The pay rate and pay cycle are then saved for
  ''' every employee.
  ''' </summary>
  Private Shared Sub UpdateEmployee(employee As clsGXEmployees, payType As clsGXEmployeePayTypes, chequeAmount As Decimal, Optional payCycle As String = "26")
    If employee.TaxTable = "NS" Then
      'this gets so much complicated, i will try to handle it though.
      Dim yearlyAmount As Decimal = utlCmn.Round(chequeAmount * 26)

      '25,000 and 75,000 require td1 bumps
      employee.TD1ClaimProvincial = _td1ProvincialBaseNovaScotia

      If yearlyAmount >= 25000 And yearlyAmount <= 75000 Then
        employee.TD1ClaimProvincial += utlCmn.Round((75000 - yearlyAmount) * 0.06D)
      End If

    End If
    payType.Rate = chequeAmount
    employee.PayCycle = payCycle

    prvGXEmployees.Update(employee)
    prvGXEmployeePayTypes.Update(payType)
  End Sub

  ''' <summary>
  ''' Brackets with a zero Max are skipped, and the rest are visited in ascending Max order. Each
  ''' amount is (Max - 10) / 26, one biweekly cheque that lands just under the bracket top; for
  ''' example, a Max of 52010 gives 2000. The open-ended bracket takes the previous amount plus 20 a
  ''' year: (2000 * 26 + 20) / 26 = 2000.77. If that bracket came first, l.Last() would throw.
  ''' </summary>
  Private Shared Function GetChequeAmounts(deductionRates As List(Of DeductionRate)) As List(Of Decimal)

    Dim l = New List(Of Decimal)
    For Each globule In deductionRates.Where(Function(x) x.Max <> 0).OrderBy(Function(x) x.Max)

      If globule.Max = _max Then
        l.Add(utlCmn.Round(((l.Last() * 26) + 20) / 26))
      Else
        l.Add(utlCmn.Round((globule.Max - 10) / 26))
      End If
    Next

    Return l
  End Function

  ''' <summary>
  ''' A federal row has 8 values followed by four empty fields, so both kinds of row give 13 fields.
  ''' Values are formatted with the current culture, and only the name is quoted.
  ''' </summary>
  Private Shared Function GetCsvLine(row As CraTestReportView, Optional fed As Boolean = False) As String

    Dim s = ""

    s += $"""{row.Name}"","
    s += $"{row.FederalTd1},"
    s += $"{row.ProvincialTd1},"
    s += $"{row.PayYtd},"
    s += $"{row.CppYtd},"
    s += $"{row.EiYtd},"
    s += $"{row.Gross},"
    s += $"{row.FederalTax},"
    If fed Then
      s += ",,,,"
    Else
      s += $"{row.ProvincialTax},"
      s += $"{row.Cpp},"
      s += $"{row.Cpp2},"
      s += $"{row.Ei},"
      s += $"{row.Ppip}"
    End If
    Return s
  End Function

  ''' <summary>
  ''' pay cycle
  ''' </summary>
  ''' <param name="employee"></param>
  ''' <param name="cppYtd"></param>
  ''' <param name="eiYtd"></param>
  ''' <returns></returns>
  Private Shared Function CreateCheque(payChequeDate As Date, employee As clsGXEmployees, amount As Decimal,
                                       payYtd As Decimal, cppYtd As Decimal, eiYtd As Decimal,
                                       Optional fed As Boolean = False) As CraTestReportView

    ' Builds the default cheque through the form. If that fails, it shows the error and throws.
    Using frm = New frmChequeEditPayroll
      If Not frm.CreateDefaultCheque(payChequeDate, payChequeDate, employee) Then
        glbError.ShowError()
        Throw New Exception("Report failed.")
      End If
      Dim cheque As clsGXPayCheques = frm.GetCheque()
      Dim details = frm.GetChequeDetails()
      Dim deductionDetails = frm.GetDeductionDetails()


      If cppYtd <> Decimal.Zero Then
        Dim cppType = If(employee.Province = "QC", "D", "C")
        ' FirstOrDefault on value tuples gives a default tuple whose Item1 is Nothing when no line
        ' matches. In that case the year-to-date value is left unchanged.
        Dim globule = deductionDetails.FirstOrDefault(Function(x) x.Item1.GetDeduction().DeductionType = cppType)
        If Not globule.Item1 Is Nothing Then
          deductionDetails.Remove(globule)
          deductionDetails.Add(New ValueTuple(Of clsGXPayChequeDetails, Decimal)(globule.Item1, cppYtd))
        End If
      End If

      If eiYtd <> Decimal.Zero Then
        Dim globule = deductionDetails.FirstOrDefault(Function(x) x.Item1.GetDeduction().DeductionType = "E")
        If Not globule.Item1 Is Nothing Then
          deductionDetails.Remove(globule)
          deductionDetails.Add(New ValueTuple(Of clsGXPayChequeDetails, Decimal)(globule.Item1, eiYtd))
        End If
      End If
      ' Recalculates deductions using the replaced YTD values, with payYtd as pay so far and
      ' amount as this cheque's pay.
      mgrGXPayCheques.RecalcDeductions(cheque, deductionDetails, employee, payYtd, amount, "R")

      Dim cppMaxMaybe = If(employee.Province = "QC", _qppMax, _cppMax)
      Dim cpp2MaxMaybe = If(employee.Province = "QC", _qpp2Max, _cpp2Max)

      Dim cpp = details.First(Function(x) _cppDeductions.Contains(x.DeductionID)).Amount
      Dim cpp2 = Decimal.Zero
      ' Splits this cheque's pension between the tiers. If the YTD is already over the max, the
      ' whole amount becomes CPP2. Otherwise only the overflow moves. For example, with a max of
      ' 3800, a YTD of 3700 and a cpp of 250, cpp2 becomes 150 and cpp becomes 100.
      If cppYtd > cppMaxMaybe Then
        cpp2 = cpp
        cpp = Decimal.Zero
      ElseIf (cpp + cppYtd) > cppMaxMaybe Then
        cpp2 = cpp + cppYtd - cppMaxMaybe
        cpp = Math.Max(Decimal.Zero, cpp - cpp2)

      End If


      Dim view = New CraTestReportView
      view.Name = If(fed, "Federal", employee.FirstName)
      view.Province = employee.TaxTable
      view.FederalTd1 = employee.TD1ClaimFederal
      view.ProvincialTd1 = employee.TD1ClaimProvincial
      view.PayYtd = payYtd
      view.CppYtd = cppYtd
      view.EiYtd = eiYtd
      view.Gross = cheque.GrossAmount

      ' First throws if the cheque has no federal, provincial or EI line. PPIP is optional and
      ' defaults to zero.
      view.FederalTax = details.First(Function(x) _federalTaxDeductions.Contains(x.DeductionID)).Amount
      view.ProvincialTax = details.First(Function(x) _provincialTaxDeductions.Contains(x.DeductionID)).Amount
      view.Cpp = cpp
      view.Cpp2 = cpp2
      view.Ei = details.First(Function(x) _eiDeductions.Contains(x.DeductionID)).Amount
      view.Ppip = (details.FirstOrDefault(Function(x) _ppipDeductions.Contains(x.DeductionID))?.Amount).GetValueOrDefault()

      Return view

    End Using

  End Function

End Class

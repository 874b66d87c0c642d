Partial Friend Class utlRptLinq

#Region " Earnings and Deductions Report "

    ''' <summary>
    ''' Every line of the posted pay cheques dated (cheque date, or pay period end date when
    ''' blnIsPayPeriodDateRange) from dteStart to dteEnd, of employees in one of the given statuses
    ''' and, when set, carrying the tag or being the one employee ID asked for. Without
    ''' blnShowReversed a reversed cheque and the cheque reversing it are both left out. Each cheque's
    ''' lines stay together (by employee name, date and cheque), and CPP/QPP lines are followed by
    ''' their CPP2/QPP2 rows (EarningsAndDeductions_Detail_AddCPP2QPP2).
    ''' </summary>
    Friend Shared Function GetReportData_EarningsAndDeductions_Detail(ByVal dteStart As Date, ByVal dteEnd As Date, ByVal blnIsPayPeriodDateRange As Boolean,
                                                                      ByVal lstStatus As List(Of String), ByVal strFilterTag As String, ByVal strFilterEmployeeID As String,
                                                                      ByVal blnShowReversed As Boolean) As List(Of clsLinqEarningsAndDeductions)
        ' Rows are added already in their final sorted order, so the CPP2/QPP2 step at the end
        ' only has to insert rows and never re-sorts.
        Dim lst As New List(Of clsLinqEarningsAndDeductions)

        ' Every query below ends in ToList, so all reads finish before the context is disposed at
        ' End Using, and the returned rows use no open connection.
        Using dc As clsDbDataContext = glbConnections.Connection.CreateDataContext
            ' Only the posted flag and the status list are applied in this query. The date, tag,
            ' employee and reversal filters below run in memory on the rows it returns, one row
            ' per cheque line with its cheque and employee.
            Dim lstRows = (From pc In dc.PayCheques
                           Join emp In dc.Employees On pc.EmployeeID Equals emp.EmployeeID
                           Join pcd In dc.PayChequeDetails On pc.PayChequeID Equals pcd.PayChequeID
                           Where pc.Posted = True And lstStatus.Contains(emp.Status)
                           Select pc, emp, pcd).ToList

            ' The date used is the pay period end date when blnIsPayPeriodDateRange is set,
            ' otherwise the cheque date. Comparing .Date on both sides drops the time of day, so
            ' both ends are inclusive: a cheque timed late on the day of dteEnd still counts, even
            ' if dteEnd carries an earlier time.
            lstRows = lstRows.Where(Function(x) If(blnIsPayPeriodDateRange, x.pc.PayPeriodEndDate, x.pc.ChequeDate).Date >= dteStart.Date _
                                            And If(blnIsPayPeriodDateRange, x.pc.PayPeriodEndDate, x.pc.ChequeDate).Date <= dteEnd.Date).ToList
            ' A null or empty tag or employee ID means no filter. When both are given, both must
            ' match.
            If Not String.IsNullOrEmpty(strFilterTag) Then lstRows = lstRows.Where(Function(x) x.emp.Tag = strFilterTag).ToList
            If Not String.IsNullOrEmpty(strFilterEmployeeID) Then lstRows = lstRows.Where(Function(x) x.emp.EmployeeID = strFilterEmployeeID).ToList
            If Not blnShowReversed Then
                ' Collects, from every cheque in the database and not only the filtered rows, each
                ' cheque ID that some other cheque reverses. The HashSet makes the per-row check
                ' on the next line a constant-time lookup.
                Dim hsReversed As New HashSet(Of String)(dc.PayCheques.Where(Function(p) p.PayChequeIDBeingReversed IsNot Nothing).Select(Function(p) p.PayChequeIDBeingReversed).ToList)
                ' A row is dropped if its cheque reverses another cheque or if another cheque
                ' reverses it, so both halves of a reversal pair disappear together.
                lstRows = lstRows.Where(Function(x) String.IsNullOrEmpty(x.pc.PayChequeIDBeingReversed) And Not hsReversed.Contains(x.pc.PayChequeID)).ToList
            End If

            ' Whole tables are loaded once into dictionaries keyed by ID, so each row finds its
            ' description without another query. A duplicate ID in a table would make ToDictionary
            ' throw.
            Dim dicPayTypes As Dictionary(Of String, clsGXPayTypes) = dc.PayTypes.ToList.ToDictionary(Function(x) x.PayTypeID)
            Dim dicBenefits As Dictionary(Of String, clsGXBenefits) = dc.Benefits.ToList.ToDictionary(Function(x) x.BenefitID)
            Dim dicDeductions As Dictionary(Of String, clsGXDeductions) = dc.Deductions.ToList.ToDictionary(Function(x) x.DeductionID)

            ' The employee ID breaks ties between employees with the same name, and the cheque ID
            ' breaks ties between cheques with the same date, so the lines of one cheque stay
            ' adjacent. OrderBy is stable, so lines within a cheque keep the order the query
            ' returned.
            For Each row In lstRows.OrderBy(Function(x) x.emp.LastName).ThenBy(Function(x) x.emp.FirstName).ThenBy(Function(x) x.emp.EmployeeID) _
                                   .ThenBy(Function(x) x.pc.ChequeDate).ThenBy(Function(x) x.pc.PayChequeID)
                Dim objPayType As clsGXPayTypes = Nothing
                Dim objBenefit As clsGXBenefits = Nothing
                Dim objDeduction As clsGXDeductions = Nothing
                ' An empty ID skips the lookup, and TryGetValue leaves the object Nothing when the
                ' ID is not found. These Nothing values choose the fallback texts below.
                If Not String.IsNullOrEmpty(row.pcd.PayTypeID) Then dicPayTypes.TryGetValue(row.pcd.PayTypeID, objPayType)
                If Not String.IsNullOrEmpty(row.pcd.BenefitID) Then dicBenefits.TryGetValue(row.pcd.BenefitID, objBenefit)
                If Not String.IsNullOrEmpty(row.pcd.DeductionID) Then dicDeductions.TryGetValue(row.pcd.DeductionID, objDeduction)

                ' PayTypeDescription takes the pay type's description when one was found. When no
                ' pay type, benefit or deduction was found, it takes the static text for the
                ' line's detail type. Otherwise, for a benefit or deduction line, it is empty.
                lst.Add(New clsLinqEarningsAndDeductions With {
                        .EmployeeID = row.emp.EmployeeID,
                        .EmployeeNumber = row.emp.EmployeeNumber,
                        .FirstName = row.emp.FirstName,
                        .LastName = row.emp.LastName,
                        .Status = row.emp.Status,
                        .StatusDescription = mgrGXStatic.StText(mgrGXStatic.genmSStatic.EmployeeStatus, row.emp.Status),
                        .Tag = row.emp.Tag,
                        .PayChequeID = row.pc.PayChequeID,
                        .ChequeType = row.pc.ChequeType,
                        .PayPeriodEndDate = row.pc.PayPeriodEndDate,
                        .ChequeDate = row.pc.ChequeDate,
                        .ChequeNumber = row.pc.ChequeNumber,
                        .DetailType = row.pcd.DetailType,
                        .NonCashBenefit = row.pcd.NonCashBenefit,
                        .PayTypeID = row.pcd.PayTypeID,
                        .PayTypeDescription = If(objPayType IsNot Nothing, objPayType.Description, If(objBenefit Is Nothing AndAlso objDeduction Is Nothing, mgrGXStatic.StText(mgrGXStatic.genmSStatic.PayChequeDetailType, row.pcd.DetailType), String.Empty)),
                        .BenefitID = row.pcd.BenefitID,
                        .BenefitDescription = If(objBenefit Is Nothing, String.Empty, objBenefit.Description),
                        .DeductionID = row.pcd.DeductionID,
                        .DeductionTag = If(objDeduction Is Nothing, String.Empty, objDeduction.Tag),
                        .DeductionDescription = If(objDeduction Is Nothing, String.Empty, objDeduction.Description),
                        .DeductionType = If(objDeduction Is Nothing, String.Empty, objDeduction.DeductionType),
                        .Quantity = row.pcd.Quantity,
                        .Rate = row.pcd.Rate,
                        .Amount = row.pcd.Amount})
            Next
        End Using

        ' The list is passed on in its sorted order, and the extra CPP2/QPP2 rows are added to it.
        Return EarningsAndDeductions_Detail_AddCPP2QPP2(lst)
    End Function

#End Region

#Region " Employee Year To Date Report "

    ''' <summary>
    ''' For each employee in one of the given statuses (with the tag, or the one employee ID, when
    ''' set): one row per pay type, benefit, deduction or other line kind with its quantity and
    ''' amount summed over the posted cheques dated in intYear, the employee's accrued vacation pay
    ''' and advances on each row. Rows go by employee name, then by line kind; CPP/QPP rows are
    ''' followed by their CPP2/QPP2 rows (EmployeeYTD_AddCPP2QPP2).
    ''' </summary>
    Friend Shared Function GetReportData_EmployeeYTD(ByVal intYear As Integer, ByVal lstStatus As List(Of String), ByVal strFilterTag As String, ByVal strFilterEmployeeID As String) As List(Of clsLinqEmployeeYTD)
        ' These bounds cover the calendar year intYear inclusively, from midnight on 1 January to
        ' 23:59:59 on 31 December.
        Dim dteBegin As New Date(intYear, 1, 1)
        Dim dteEnd As New Date(intYear, 12, 31, 23, 59, 59)
        Dim lst As New List(Of clsLinqEmployeeYTD)

        Using dc As clsDbDataContext = glbConnections.Connection.CreateDataContext
            ' Here the date range is applied in the database query. No reversal filter is applied,
            ' so a reversed cheque and the cheque reversing it both count toward the sums.
            Dim lstRows = (From pc In dc.PayCheques
                           Join emp In dc.Employees On pc.EmployeeID Equals emp.EmployeeID
                           Join pcd In dc.PayChequeDetails On pc.PayChequeID Equals pcd.PayChequeID
                           Where pc.Posted = True And lstStatus.Contains(emp.Status) And pc.ChequeDate >= dteBegin And pc.ChequeDate <= dteEnd
                           Select emp, pcd).ToList
            If Not String.IsNullOrEmpty(strFilterTag) Then lstRows = lstRows.Where(Function(x) x.emp.Tag = strFilterTag).ToList
            If Not String.IsNullOrEmpty(strFilterEmployeeID) Then lstRows = lstRows.Where(Function(x) x.emp.EmployeeID = strFilterEmployeeID).ToList

            Dim dicPayTypes As Dictionary(Of String, clsGXPayTypes) = dc.PayTypes.ToList.ToDictionary(Function(x) x.PayTypeID)
            Dim dicBenefits As Dictionary(Of String, clsGXBenefits) = dc.Benefits.ToList.ToDictionary(Function(x) x.BenefitID)
            Dim dicDeductions As Dictionary(Of String, clsGXDeductions) = dc.Deductions.ToList.ToDictionary(Function(x) x.DeductionID)
            ' Sets the order of line kinds within an employee: P, then V, B and D. Any other
            ' detail type gets index 4, the array length, so for example "R" sorts after all four.
            Dim astrOrder() As String = {"P", "V", "B", "D"}

            ' Anonymous types with Key fields compare by value, so lines with the same employee,
            ' detail type, IDs and non-cash flag merge across cheques. For example, two cheques
            ' each with 40 hours and 800 of one pay type give a single row of 80 hours and 1600.
            ' Emp comes from the group's first row, and every row in a group has the same employee
            ' ID.
            Dim grouped = lstRows.GroupBy(Function(x) New With {Key x.emp.EmployeeID, Key x.pcd.DetailType, Key x.pcd.PayTypeID, Key x.pcd.BenefitID, Key x.pcd.DeductionID, Key x.pcd.NonCashBenefit}) _
                                 .Select(Function(grp) New With {grp.Key.EmployeeID, grp.Key.DetailType, grp.Key.PayTypeID, grp.Key.BenefitID, grp.Key.DeductionID, grp.Key.NonCashBenefit,
                                                                 .Emp = grp.First.emp,
                                                                 .Quantity = grp.Sum(Function(x) x.pcd.Quantity),
                                                                 .Amount = grp.Sum(Function(x) x.pcd.Amount)})

            ' GroupBy yields groups in the order their keys first appear, and OrderBy is stable.
            ' Groups of the same employee and line kind therefore keep that first-appearance
            ' order.
            For Each g In grouped.OrderBy(Function(x) x.Emp.LastName).ThenBy(Function(x) x.Emp.FirstName).ThenBy(Function(x) x.EmployeeID) _
                                 .ThenBy(Function(x) If(Array.IndexOf(astrOrder, x.DetailType) < 0, astrOrder.Length, Array.IndexOf(astrOrder, x.DetailType)))
                Dim objPayType As clsGXPayTypes = Nothing
                Dim objBenefit As clsGXBenefits = Nothing
                Dim objDeduction As clsGXDeductions = Nothing
                ' The same lookup and fallback rules as the detail report apply: an empty or
                ' unknown ID leaves the object Nothing.
                If Not String.IsNullOrEmpty(g.PayTypeID) Then dicPayTypes.TryGetValue(g.PayTypeID, objPayType)
                If Not String.IsNullOrEmpty(g.BenefitID) Then dicBenefits.TryGetValue(g.BenefitID, objBenefit)
                If Not String.IsNullOrEmpty(g.DeductionID) Then dicDeductions.TryGetValue(g.DeductionID, objDeduction)

                ' The accrued vacation pay and advances are the employee's current stored values.
                ' They are copied unchanged onto every row of that employee and are not summed per
                ' year.
                lst.Add(New clsLinqEmployeeYTD With {
                        .EmployeeID = g.EmployeeID,
                        .EmployeeNumber = g.Emp.EmployeeNumber,
                        .Name = g.Emp.GetFullNamePicker,
                        .Status = g.Emp.Status,
                        .StatusDescription = mgrGXStatic.StText(mgrGXStatic.genmSStatic.EmployeeStatus, g.Emp.Status),
                        .Tag = g.Emp.Tag,
                        .AccruedVacationPay = g.Emp.AccruedVacationPay,
                        .AccruedAdvances = g.Emp.AccruedAdvances,
                        .DetailType = g.DetailType,
                        .NonCashBenefit = g.NonCashBenefit,
                        .PayTypeID = g.PayTypeID,
                        .PayTypeDescription = If(objPayType IsNot Nothing, objPayType.Description, If(objBenefit Is Nothing AndAlso objDeduction Is Nothing, mgrGXStatic.StText(mgrGXStatic.genmSStatic.PayChequeDetailType, g.DetailType), String.Empty)),
                        .BenefitID = g.BenefitID,
                        .BenefitIsTaxable = If(objBenefit Is Nothing, String.Empty, CStr(objBenefit.IsTaxable)),
                        .BenefitDescription = If(objBenefit Is Nothing, String.Empty, objBenefit.Description),
                        .DeductionID = g.DeductionID,
                        .DeductionDescription = If(objDeduction Is Nothing, String.Empty, objDeduction.Description),
                        .DeductionType = If(objDeduction Is Nothing, String.Empty, objDeduction.DeductionType),
                        .Quantity = g.Quantity,
                        .Amount = g.Amount})
            Next
        End Using

        ' Rows whose DeductionType is "C" or "D" each get a copy typed CPP2 or QPP2, inserted
        ' directly after them. The same list object is changed and returned.
        Return EmployeeYTD_AddCPP2QPP2(lst)
    End Function

#End Region

#Region " Employee Listing Detail Report "

    ''' <summary>
    ''' For each of the employees (by name): their pay type rows (hours as text, rate, and hours
    ''' times rate), benefit rows (amount) and deduction rows (amount, or the percent with IsPercent
    ''' set), each carrying the employee's own fields, RL-1 numbers, pay cycle name and the number
    ''' of the vacation pay expense account. An employee with none of the three still gets one row.
    ''' </summary>
    Friend Shared Function GetReportData_EmployeeListingDetail(ByVal lstEmpIDs As List(Of String)) As List(Of clsLinqEmployeeListingDetail)
        ' Both lookups are fetched through manager calls before the data context opens. dicRL1 is
        ' keyed by employee ID and holds each employee's list of RL-1 numbers.
        Dim lst As New List(Of clsLinqEmployeeListingDetail)
        Dim dicRL1 As Dictionary(Of String, List(Of clsGXEmployeeRL1Numbers)) = mgrGXEmployees.GetRL1NumbersByEmployeeIDsAsDictionary(lstEmpIDs)
        ' Maps account IDs to accounts. It is used only to turn an employee's vacation pay expense
        ' account ID into its account number.
        Dim dicAccounts As Dictionary(Of String, clsGXAccounts) = mgrGXAccounts.GetAccountsDictionary

        Using dc As clsDbDataContext = glbConnections.Connection.CreateDataContext
            ' Each of the four queries runs once for the whole ID list, and the per-employee loops
            ' below filter these lists in memory. An ID with no matching employee produces no rows
            ' at all.
            Dim lstEmployees = (From emp In dc.Employees Where lstEmpIDs.Contains(emp.EmployeeID)).ToList
            Dim lstPayTypes = (From ept In dc.EmployeePayTypes Join pt In dc.PayTypes On ept.PayTypeID Equals pt.PayTypeID
                               Where lstEmpIDs.Contains(ept.EmployeeID) Select ept, pt).ToList
            Dim lstBenefits = (From eb In dc.EmployeeBenefits Join b In dc.Benefits On eb.BenefitID Equals b.BenefitID
                               Where lstEmpIDs.Contains(eb.EmployeeID) Select eb, b).ToList
            Dim lstDeductions = (From ed In dc.EmployeeDeductions Join d In dc.Deductions On ed.DeductionID Equals d.DeductionID
                                 Where lstEmpIDs.Contains(ed.EmployeeID) Select ed, d).ToList

            ' The result follows this name order, not the order of lstEmpIDs. The employee number
            ' breaks ties between employees with the same name.
            For Each emp As clsGXEmployees In lstEmployees.OrderBy(Function(e) e.LastName).ThenBy(Function(e) e.FirstName).ThenBy(Function(e) e.EmployeeNumber)
                Dim strEmployeeID As String = emp.EmployeeID
                ' Remembers the row count before this employee's rows are added, so the check
                ' after the three loops can tell whether any row was added.
                Dim intBefore As Integer = lst.Count

                For Each row In lstPayTypes.Where(Function(x) x.ept.EmployeeID = strEmployeeID).OrderBy(Function(x) x.pt.Description)
                    Dim obj As clsLinqEmployeeListingDetail = NewEmployeeListingDetail(emp, dicRL1, dicAccounts, clsLinqEmployeeListingDetail.enmRecordType.PayTypes, row.pt.Description)
                    ' For pay type rows, NonCash holds the quantity as text. Amount is the
                    ' quantity times the rate, passed through utlCmn.Round; for example, 37.5
                    ' hours at 22.40 gives 840.
                    obj.NonCash = row.ept.Quantity.ToString
                    obj.Rate = row.ept.Rate
                    obj.Amount = utlCmn.Round(row.ept.Quantity * row.ept.Rate)
                    lst.Add(obj)
                Next
                For Each row In lstBenefits.Where(Function(x) x.eb.EmployeeID = strEmployeeID).OrderBy(Function(x) x.b.Description)
                    Dim obj As clsLinqEmployeeListingDetail = NewEmployeeListingDetail(emp, dicRL1, dicAccounts, clsLinqEmployeeListingDetail.enmRecordType.Benefits, row.b.Description)
                    obj.Amount = row.eb.Amount
                    lst.Add(obj)
                Next
                For Each row In lstDeductions.Where(Function(x) x.ed.EmployeeID = strEmployeeID).OrderBy(Function(x) x.d.Description)
                    Dim obj As clsLinqEmployeeListingDetail = NewEmployeeListingDetail(emp, dicRL1, dicAccounts, clsLinqEmployeeListingDetail.enmRecordType.Deductions, row.d.Description)
                    ' A nonzero percent marks a percentage deduction, and Amount then holds the
                    ' percent instead of a money amount. For example, Percent 5 with Amount 0
                    ' gives IsPercent True and Amount 5. When both are zero, the row shows
                    ' IsPercent False and Amount 0.
                    obj.IsPercent = row.ed.Percent <> 0D
                    obj.Amount = If(obj.IsPercent, row.ed.Percent, row.ed.Amount)
                    lst.Add(obj)
                Next

                ' An employee with no pay types, benefits or deductions gets one row typed
                ' PayTypes with an empty detail name, so their own fields still print.
                If lst.Count = intBefore Then
                    lst.Add(NewEmployeeListingDetail(emp, dicRL1, dicAccounts, clsLinqEmployeeListingDetail.enmRecordType.PayTypes, String.Empty))
                End If
            Next
        End Using

        Return lst
    End Function

    Private Shared Function NewEmployeeListingDetail(ByVal emp As clsGXEmployees, ByVal dicRL1 As Dictionary(Of String, List(Of clsGXEmployeeRL1Numbers)),
                                                     ByVal dicAccounts As Dictionary(Of String, clsGXAccounts),
                                                     ByVal intRecordType As clsLinqEmployeeListingDetail.enmRecordType, ByVal strDetailName As String) As clsLinqEmployeeListingDetail
        ' Stays Nothing when the employee has no vacation pay expense account ID or when that ID
        ' is not in dicAccounts, so the report shows no account number instead of failing.
        Dim intVacationAccount As Integer? = Nothing
        If Not String.IsNullOrEmpty(emp.VacationPayExpenseAccountID) AndAlso dicAccounts.ContainsKey(emp.VacationPayExpenseAccountID) Then
            intVacationAccount = dicAccounts(emp.VacationPayExpenseAccountID).AccountNumber
        End If

        ' RL1Numbers is an empty list, never Nothing, when the employee has no entry in dicRL1.
        ' The pay cycle code is turned into its display name through the static text table.
        Return New clsLinqEmployeeListingDetail With {
            .EmployeeID = emp.EmployeeID,
            .EmployeeNumber = emp.EmployeeNumber,
            .LastName = emp.LastName,
            .FirstName = emp.FirstName,
            .Address1 = emp.Address1,
            .Address2 = emp.Address2,
            .City = emp.City,
            .Province = emp.Province,
            .PostalCode = emp.PostalCode,
            .Phone = emp.PhoneNumber,
            .Fax = emp.FaxNumber,
            .SIN = emp.SIN,
            .SINExpiryDate = emp.SINExpiryDateNullable,
            .DateOfBirth = emp.DateOfBirth,
            .TaxTable = emp.TaxTable,
            .PayCycleName = mgrGXStatic.StText(mgrGXStatic.genmSStatic.PayCycle, emp.PayCycle),
            .PayStatus = emp.Status,
            .DateHired = emp.DateHired,
            .DateTerminated = emp.DateTerminatedNullable,
            .RetainVacationPay = emp.RetainVacationPay,
            .AccruedVacationPay = emp.AccruedVacationPay,
            .AccruedAdvances = emp.AccruedAdvances,
            .Tag = emp.Tag,
            .TD1ClaimF = emp.TD1ClaimFederal,
            .TD1ClaimP = emp.TD1ClaimProvincial,
            .VacationExpAcctNo = intVacationAccount,
            .RecordType = intRecordType,
            .DetailName = strDetailName,
            .RL1Numbers = If(dicRL1.ContainsKey(emp.EmployeeID), dicRL1(emp.EmployeeID).Select(Function(r) r.RL1Number).ToList, New List(Of String)),
            .WCBRate = emp.WCBRate,
            .RPPRegNumber = emp.RPPRegistrationNumber}
    End Function

#End Region

End Class

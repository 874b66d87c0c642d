' Coordinates employee records and their child pay types, benefits, deductions and RL1 numbers by
' wrapping the prv provider calls in database transactions, validating each object before it is
' written. Insert and update follow one pattern: open a transaction from the shared glbConnections
' connection, validate, write the employee, stamp each child with the employee's EmployeeID, write
' the children, then commit. On update, each child set is replaced wholesale by deleting it and
' inserting it again. A validation failure returns False before Commit. Exceptions are shown to
' the user or recorded through glbError, and the method returns False. The other members are
' pass-through reads, SIN checks, RL1 uniqueness prompts and list-item builders for pickers.
Imports AE.DataLibrary
Imports AEL

Friend Class mgrGXEmployees

    ''' <summary>
    ''' Insert objEmployee and related record(s)
    ''' </summary>
    ''' <param name="objEmployee">clsGXEmployees</param>
    ''' <param name="lstPayTypes">List(Of clsGXEmployeePayTypes)</param>
    ''' <param name="lstBenefits">List(Of clsGXEmployeeBenefits)</param>
    ''' <param name="lstDeductions">List(Of clsGXEmployeeDeductions)</param>
    ''' <param name="lstRL1Numbers">List(Of clsGXEmployeeRL1Numbers)</param>
    ''' <returns>Boolean</returns>
    Public Shared Function InsertEmployee(objEmployee As clsGXEmployees,
                                   lstPayTypes As List(Of clsGXEmployeePayTypes),
                                   lstBenefits As List(Of clsGXEmployeeBenefits),
                                   lstDeductions As List(Of clsGXEmployeeDeductions),
                                   lstRL1Numbers As List(Of clsGXEmployeeRL1Numbers)) As Boolean

        ' Any exception from validation, a provider call or Commit lands in the Catch, is shown to
        ' the user as a message box and turns into False; nothing is rethrown.
        Try
            Using dbTran As clsDbTransaction = glbConnections.Connection.CreateTransaction()
                ' Validation runs inside the transaction, so a False here returns before anything
                ' is written and before Commit is reached.
                If Not objEmployee.IsValidForInsert(lstPayTypes, lstBenefits, lstDeductions) Then
                    Return False
                End If

                ' The children are stamped from objEmployee.EmployeeID only after this insert, so
                ' they carry whatever ID the employee holds once it has been written.
                prvGXEmployees.Insert(objEmployee)

                For Each objPayType In lstPayTypes
                    ' This overwrites any EmployeeID the caller already set on the child,
                    ' including the one AddFromImport sets.
                    objPayType.EmployeeID = objEmployee.EmployeeID
                    If Not objPayType.IsValidForInsert() Then
                        ' Returning here skips Commit, so the employee row and earlier children
                        ' written in this transaction are never committed.
                        Return False
                    End If
                    prvGXEmployeePayTypes.Insert(objPayType)
                Next

                For Each objBenefit In lstBenefits
                    objBenefit.EmployeeID = objEmployee.EmployeeID
                    If Not objBenefit.IsValidForInsert() Then
                        Return False
                    End If
                    prvGXEmployeeBenefits.Insert(objBenefit)
                Next

                For Each objDeduction In lstDeductions
                    objDeduction.EmployeeID = objEmployee.EmployeeID
                    If Not objDeduction.IsValidForInsert() Then
                        Return False
                    End If
                    prvGXEmployeeDeductions.Insert(objDeduction)
                Next

                For Each objRL1Number In lstRL1Numbers
                    objRL1Number.EmployeeID = objEmployee.EmployeeID
                    If Not objRL1Number.IsValidForInsert Then
                        Return False
                    End If
                    prvGXEmployeeRL1Numbers.Insert(objRL1Number)
                Next

                ' Commit is reached only after all four lists have been validated and inserted; an
                ' empty list simply contributes no rows.
                dbTran.Commit()
            End Using
        Catch ex As Exception
            utlMsg.ShowMessage(ex.Message, "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None, "", "", "", mgrGXStatic.genmCeresLinks.None)
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Update objEmployee and any related record(s)
    ''' </summary>
    ''' <param name="objEmployee">clsGXEmployees</param>
    ''' <param name="lstPayTypes">List(Of clsGXEmployeePayTypes)</param>
    ''' <param name="lstBenefits">List(Of clsGXEmployeeBenefits)</param>
    ''' <param name="lstDeductions">List(Of clsGXEmployeeDeductions)</param>
    ''' <param name="lstRL1Numbers">List(Of clsGXEmployeeRL1Numbers)</param>
    ''' <returns>Boolean</returns>
    Public Shared Function UpdateEmployee(objEmployee As clsGXEmployees,
                                   lstPayTypes As List(Of clsGXEmployeePayTypes),
                                   lstBenefits As List(Of clsGXEmployeeBenefits),
                                   lstDeductions As List(Of clsGXEmployeeDeductions),
                                   lstRL1Numbers As List(Of clsGXEmployeeRL1Numbers)) As Boolean

        Try
            Using dbTran As clsDbTransaction = glbConnections.Connection.CreateTransaction()
                ' The employee-level check receives the pay types, benefits and deductions. Each
                ' RL1 number is checked on its own in its loop below.
                If Not objEmployee.IsValidForUpdate(lstPayTypes, lstBenefits, lstDeductions) Then
                    Return False
                End If

                prvGXEmployees.Update(objEmployee)

                ' Replace-all strategy: every stored pay type for this employee is deleted and the
                ' list is inserted fresh, so the list must hold the complete desired set, not just
                ' changes. An empty list leaves the employee with none.
                prvGXEmployeePayTypes.DeleteByEmployeeID(objEmployee.EmployeeID)

                For Each objPayType In lstPayTypes
                    objPayType.EmployeeID = objEmployee.EmployeeID
                    ' Children are checked with IsValidForUpdate even though they are written with
                    ' Insert, because the old rows were already deleted above.
                    If Not objPayType.IsValidForUpdate Then
                        Return False
                    End If
                    prvGXEmployeePayTypes.Insert(objPayType)
                Next

                ' Each child set is deleted just before its own loop. A failure in a later loop
                ' still returns before Commit, so none of the deletes are committed.
                prvGXEmployeeBenefits.DeleteByEmployeeID(objEmployee.EmployeeID)

                For Each objBenefit In lstBenefits
                    objBenefit.EmployeeID = objEmployee.EmployeeID
                    If Not objBenefit.IsValidForUpdate Then
                        Return False
                    End If
                    prvGXEmployeeBenefits.Insert(objBenefit)
                Next

                prvGXEmployeeDeductions.DeleteByEmployeeID(objEmployee.EmployeeID)

                For Each objDeduction In lstDeductions
                    objDeduction.EmployeeID = objEmployee.EmployeeID
                    If Not objDeduction.IsValidForUpdate Then
                        Return False
                    End If
                    prvGXEmployeeDeductions.Insert(objDeduction)
                Next

                prvGXEmployeeRL1Numbers.DeleteByEmployeeID(objEmployee.EmployeeID)

                For Each objRL1Number In lstRL1Numbers
                    objRL1Number.EmployeeID = objEmployee.EmployeeID
                    If Not objRL1Number.IsValidForUpdate Then
                        Return False
                    End If
                    prvGXEmployeeRL1Numbers.Insert(objRL1Number)
                Next

                dbTran.Commit()
            End Using
        Catch ex As Exception
            utlMsg.ShowMessage(ex.Message, "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None, "", "", "", mgrGXStatic.genmCeresLinks.None)
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Updates only the employee row, with no child sets. Pass blnAlreadyInTransaction = True when
    ''' the caller has already opened a transaction; the write then joins the caller's work and the
    ''' caller must commit. Errors are recorded through glbError instead of being shown, so callers
    ''' decide how to report them.
    ''' </summary>
    Public Shared Function UpdateEmployee(objEmployee As clsGXEmployees,
                                   Optional blnAlreadyInTransaction As Boolean = False) As Boolean
        Try
            If blnAlreadyInTransaction Then
                If Not UpdateEmployeePrivate(objEmployee) Then
                    Return False
                End If
            Else
                ' Only in this branch does the method own a transaction and commit it.
                Using dbTran As clsDbTransaction = glbConnections.Connection.CreateTransaction
                    If Not UpdateEmployeePrivate(objEmployee) Then
                        Return False
                    End If
                    dbTran.Commit()
                End Using
            End If
        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Shared by both branches of UpdateEmployee so the validate-then-update rule is written once;
    ''' it opens no transaction of its own.
    ''' </summary>
    Private Shared Function UpdateEmployeePrivate(objEmployee As clsGXEmployees) As Boolean
        If Not objEmployee.IsValidForUpdate Then Return False
        prvGXEmployees.Update(objEmployee)
        Return True
    End Function

    Public Shared Function GetBenefitsList(strEmployeeID As String) As List(Of clsGXEmployeeBenefits)
        Return prvGXEmployeeBenefits.GetListByEmployeeID(strEmployeeID)
    End Function

    Public Shared Function GetDeductionsList(strEmployeeID As String) As List(Of clsGXEmployeeDeductions)
        Return prvGXEmployeeDeductions.GetListByEmployeeID(strEmployeeID)
    End Function

    Public Shared Function GetPayTypesList(strEmployeeID As String) As List(Of clsGXEmployeePayTypes)

        Return prvGXEmployeePayTypes.GetListByEmployeeID(strEmployeeID)

    End Function

    Public Shared Function GetRL1NumbersList(strEmployeeID As String) As List(Of clsGXEmployeeRL1Numbers)
        Return prvGXEmployeeRL1Numbers.GetListByEmployeeID(strEmployeeID)
    End Function

    Public Shared Function EmployeeHasDeductionType(strEmployeeID As String, strDeductionType As String) As Boolean
        Return prvGXEmployeeDeductions.EmployeeHasDeductionType(strEmployeeID, strDeductionType)
    End Function

    Public Shared Function PossibleDuplicateExists(obj As clsGXEmployees) As Boolean
        Return prvGXEmployees.PossibleDuplicateExists(obj)
    End Function

    Public Shared Function GetDefaultVacationExpAcctId() As String
        Return prvGXEmployees.GetDefaultVacationExpAcctId()
    End Function

    ''' <summary>
    ''' Returns a template for a new employee copied from an existing one. The record is read fresh
    ''' by key, then its ID, number, name, address, contact, SIN, dates and accrued balances are
    ''' blanked, while all other fields are kept. An unknown key gives Nothing.
    ''' </summary>
    Public Shared Function GetClone(strEmployeeID As String) As clsGXEmployees
        Dim objEmployee As clsGXEmployees = prvGXEmployees.GetByKey(strEmployeeID)

        If objEmployee Is Nothing Then Return Nothing

        With objEmployee
            ' An empty EmployeeID marks the object as not yet saved; RL1NumberUnique relies on
            ' this to compare against all employees.
            .EmployeeID = ""
            .EmployeeNumber = String.Empty
            .LastName = String.Empty
            .FirstName = String.Empty
            .MiddleInitial = String.Empty
            .Address1 = String.Empty
            .Address2 = String.Empty
            .City = String.Empty
            .PhoneNumber = String.Empty
            .FaxNumber = String.Empty
            .SIN = String.Empty
            .DateOfBirth = Nothing
            .DateHired = Nothing
            .DateTerminated = Nothing
            ' Accrued balances are reset so a clone does not inherit advances or vacation pay owed
            ' to the source employee.
            .AccruedAdvances = 0
            .AccruedVacationPay = 0
        End With

        Return objEmployee

    End Function

    Public Shared Function GetNextEmployeeNumber() As Integer
        Return prvGXEmployees.GetNextEmployeeNumber()
    End Function

    Public Shared Function GetByKey(strEmployeeID As String) As clsGXEmployees
        Return prvGXEmployees.GetByKey(strEmployeeID)
    End Function

    Public Shared Function GetListAll() As List(Of clsGXEmployees)
        Return prvGXEmployees.GetListAllSortedByName
    End Function

    Public Shared Function GetListByKeyList(lstEmployeeIDs As List(Of String)) As List(Of clsGXEmployees)
        Return prvGXEmployees.GetListByKeyList(lstEmployeeIDs)
    End Function

    Public Shared Function GetArrayListByYearTaxTableWithPostedCheques(strYear As String, Optional strTaxTable As String = "") As ArrayList
        Return prvGXEmployees.GetArrayListByYearTaxTableWithPostedCheques(strYear, strTaxTable)
    End Function

    Public Shared Function GetListByPayCycle(strPayCycle As String) As List(Of clsGXEmployees)
        Return prvGXEmployees.GetListByPayCycle(strPayCycle)
    End Function

    ''' <summary>
    ''' Import path that creates the employee with exactly one pay type and empty benefit, deduction
    ''' and RL1 lists. The EmployeeID set here is replaced by InsertEmployee after the employee row
    ''' is written.
    ''' </summary>
    Public Shared Function AddFromImport(obj As clsGXEmployees, strPayTypeID As String) As Boolean
        Dim lstPayTypes As New List(Of clsGXEmployeePayTypes)
        lstPayTypes.Add(New clsGXEmployeePayTypes With {.PayTypeID = strPayTypeID, .EmployeeID = obj.EmployeeID})
        Return InsertEmployee(obj, lstPayTypes, New List(Of clsGXEmployeeBenefits),
                              New List(Of clsGXEmployeeDeductions), New List(Of clsGXEmployeeRL1Numbers))
    End Function

    ''' <summary>
    ''' Validation runs inside the transaction; a failed check or exception leaves it uncommitted.
    ''' Failures are recorded as a delete-failed error with the full exception text.
    ''' </summary>
    Public Shared Function Delete(obj As clsGXEmployees) As Boolean
        Try
            Using dbTran As clsDbTransaction = glbConnections.Connection.CreateTransaction()

                If Not obj.IsValidForDelete() Then
                    Return False
                End If

                prvGXEmployees.Delete(obj)
                dbTran.Commit()
            End Using
        Catch ex As Exception
            glbError.SetError(utlMsgBase.Common.ErDeleteFailed, ex.ToString, "", "")
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' A SIN whose first character is "9" is treated as temporary. Because VB compares Nothing as
    ''' equal to String.Empty, both Nothing and "" return False without calling Substring.
    ''' </summary>
    Public Shared Function IsEmployeeTemp(strSIN As String) As Boolean
        If strSIN <> String.Empty AndAlso strSIN.Substring(0, 1) = "9" Then Return True
        Return False
    End Function

    ''' <summary>
    ''' Validates a 9-digit SIN with the Luhn check-digit scheme. The digits in positions 2, 4, 6
    ''' and 8 are joined into one number and doubled, and the digits of the result are summed. The
    ''' digits in positions 1, 3, 5 and 7 are added to that sum, and (100 - sum) Mod 10 must equal
    ''' digit 9. Example: for 123456782, 2468*2 = 4936 gives 22, odd digits give 16, 100-38 = 62 and
    ''' 62 Mod 10 = 2, which matches the last digit, so the result is True.
    ''' </summary>
    Public Shared Function CheckSIN(sSin As String) As Boolean
        ' Any conversion error, such as a non-digit character reaching CInt, jumps to InvalidSIN
        ' and returns False instead of throwing.
        On Error GoTo InvalidSIN
        Dim sEven As String
        Dim sOdd As String
        Dim iCalc As Integer
        Dim i As Integer

        ' A wrong length exits with the function's default value, False.
        If Len(sSin) <> 9 Then Exit Function

        sEven = ""
        sOdd = ""

        For i = 2 To 8 Step 2
            sEven = sEven & Mid$(sSin, i, 1)
        Next i

        For i = 1 To 7 Step 2
            sOdd = sOdd & Mid$(sSin, i, 1)
        Next i

        ' Doubling the digits as one number and then summing the digits of the product gives the
        ' same total as doubling each digit separately and summing those digits. A carry happens
        ' exactly where a single doubled digit reaches 10 or more.
        sEven = CStr(CInt(sEven) * 2)
        iCalc = 0

        For i = 1 To Len(sEven)
            iCalc = iCalc + CInt(Mid$(sEven, i, 1))
        Next i

        For i = 1 To Len(sOdd)
            iCalc = iCalc + CInt(Mid$(sOdd, i, 1))
        Next i

        ' The largest possible sum is 36 + 36 = 72, so this stays positive and Mod 10 yields a
        ' digit from 0 to 9.
        iCalc = 100 - iCalc

        If iCalc Mod 10 = CInt(Mid$(sSin, 9, 1)) Then
            CheckSIN = True
        Else
            CheckSIN = False
        End If
        Exit Function
InvalidSIN:
        CheckSIN = False
    End Function

    ''' <summary>
    ''' Display message if saving employee and already possessing data which should be removed (such as obj.AccruedVacationPay or obj.AccruedAdvances when obj.DateTerminated has a value).
    ''' </summary>
    ''' <param name="obj">clsGXEmployees</param>
    Public Shared Sub ShowInsertUpdateWarnings(obj As clsGXEmployees)

        ' Warnings apply only to terminated employees, detected as a DateTerminated different from
        ' the empty-date constant. They are informational and do not block the save.
        If obj.DateTerminated <> glbConstants.cndtEmptyDate Then
            ' Outstanding vacation pay is reported only when the payroll settings use vacation
            ' pay.
            If mgrGXPayrollSettings.VacationPayUsed And obj.AccruedVacationPay > 0 Then
                utlMsg.ShowMessage(utlMsgBase.Payroll.ErPrOutstandingVacationToPay, "", "", "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)
            End If

            If obj.AccruedAdvances > 0 Then
                utlMsg.ShowMessage(utlMsgBase.Payroll.ErPrOutstandingAdvancesToPayBack, "", "", "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns Boolean (True = IsValid to Proceed, False = Not Valid) to Proceed with saving employee.
    ''' Displays message if RL1Number is not unique for any other employee (QC Employees)
    ''' and asks user whether to save anyway with unmet conditions.
    ''' </summary>
    ''' <param name="objEmployee">clsGXEmployees</param>
    ''' <param name="lstRL1Numbers">List(Of clsGXEmployeeRL1Numbers)</param>
    ''' <returns>Boolean</returns>
    Public Shared Function CheckRL1Number(objEmployee As clsGXEmployees, lstRL1Numbers As List(Of clsGXEmployeeRL1Numbers)) As Boolean

        ' Only employees on the QC tax table are checked; all others, and employees with no RL1
        ' numbers, pass immediately.
        If objEmployee.TaxTable <> "QC" Then Return True
        If Not lstRL1Numbers.Any() Then Return True
        If Not RL1NumberUnique(objEmployee.EmployeeID, lstRL1Numbers) Then
            ' A duplicate does not force a stop: answering Yes lets the save proceed anyway, and
            ' any other answer returns False.
            If utlMsg.ShowConfirmation(utlMsgBase.Setup.WarnRL1NumberInUse, "", "", "") = DialogResult.Yes Then
                Return True
            Else
                Return False
            End If
        End If

        Return True

    End Function

    ''' <summary>
    ''' Counts stored RL1 rows whose number matches any number in the list, and returns True only
    ''' when that count is zero.
    ''' </summary>
    Private Shared Function RL1NumberUnique(strEmployeeID As String, lstRL1Numbers As List(Of clsGXEmployeeRL1Numbers)) As Boolean

        If Not lstRL1Numbers.Any Then Return True

        Dim cnt As Integer = 0

        ' An empty EmployeeID means the employee is not saved yet, so every stored row counts.
        ' Otherwise the employee's own rows are excluded: if employee E1 already owns number X,
        ' re-saving E1 with X gives a count of 0 and the number stays unique.
        If strEmployeeID.Length = 0 Then
            ' The filter is built as SQL text, with values quoted through utlData.DbStringList and
            ' DbString.
            cnt = prvGXEmployeeRL1Numbers.Count("RL1Number IN (" & utlData.DbStringList(lstRL1Numbers.Select(Function(x) x.RL1Number)) & ")")
        Else
            cnt = prvGXEmployeeRL1Numbers.Count("RL1Number IN (" & utlData.DbStringList(lstRL1Numbers.Select(Function(x) x.RL1Number)) & ") " &
                                                "AND (EmployeeID <> " & utlData.DbString(strEmployeeID) & ")")
        End If

        If cnt > 0 Then
            Return False
        Else
            Return True
        End If

    End Function

    Public Shared Function GetEmployeeTagsAsListItems(blnActive As Boolean, blnLeave As Boolean, blnTerminated As Boolean) As List(Of GARDENIA.AEListItemString)
        Return prvGXEmployees.GetEmployeeTagsAsListItems(blnActive, blnLeave, blnTerminated)
    End Function

    ''' <summary>
    ''' Builds picker items keyed by EmployeeID with the employee number as display text, in the
    ''' provider's number order for the selected statuses.
    ''' </summary>
    Public Shared Function GetEmployeeNumbersAsListItems(blnActive As Boolean, blnLeave As Boolean, blnTerminated As Boolean) As List(Of GARDENIA.AEListItemString)
        Dim lst As New List(Of GARDENIA.AEListItemString)

        For Each objEmployee In prvGXEmployees.GetEmployeesByStatusOrderByNumber(blnActive, blnLeave, blnTerminated)
            lst.Add(New GARDENIA.AEListItemString(objEmployee.EmployeeID, objEmployee.EmployeeNumber))
        Next

        Return lst

    End Function

    ''' <summary>
    ''' Same as the number picker, but displays GetFullNamePicker and follows the provider's name
    ''' order.
    ''' </summary>
    Public Shared Function GetEmployeeNamesAsListItems(blnActive As Boolean, blnLeave As Boolean, blnTerminated As Boolean) As List(Of GARDENIA.AEListItemString)
        Dim lst As New List(Of GARDENIA.AEListItemString)

        For Each objEmployee In prvGXEmployees.GetEmployeesByStatusOrderByName(blnActive, blnLeave, blnTerminated)
            lst.Add(New GARDENIA.AEListItemString(objEmployee.EmployeeID, objEmployee.GetFullNamePicker))
        Next

        Return lst

    End Function

    Public Shared Function GetEmployeesByStatusOrderByName(blnActive As Boolean, blnLeave As Boolean, blnTerminated As Boolean) As List(Of clsGXEmployees)
        Return prvGXEmployees.GetEmployeesByStatusOrderByName(blnActive, blnLeave, blnTerminated)
    End Function

    Public Shared Function GetEmployeeManualAdjustmentT4AsListItems(intTaxYear As Integer) As Dictionary(Of String, clsGXEmployeeManualAdjustmentsT4)
        Return prvGXEmployeeManualAdjustmentsT4.GetManualT4AdjustmentsDictionaryForTaxYear(intTaxYear)
    End Function

    Public Shared Function GetEmployeeManualAdjustmentRL1AsListItems(intTaxYear As Integer) As Dictionary(Of String, clsGXEmployeeManualAdjustmentsRL1)
        Return prvGXEmployeeManualAdjustmentsRL1.GetManualRL1AdjustmentsDictionaryForTaxYear(intTaxYear)
    End Function

    ''' <summary>
    ''' All updates share one transaction: one failure leaves the whole batch uncommitted and
    ''' returns False. An empty sequence commits nothing and returns True.
    ''' </summary>
    Public Shared Function UpdateEmployeeManualAdjustmentT4List(lst As IEnumerable(Of clsGXEmployeeManualAdjustmentsT4)) As Boolean
        Try
            Using dbTran As clsDbTransaction = glbConnections.Connection.CreateTransaction()
                For Each obj As clsGXEmployeeManualAdjustmentsT4 In lst
                    prvGXEmployeeManualAdjustmentsT4.Update(obj)
                Next
                dbTran.Commit()
            End Using
        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Inserts the batch all-or-nothing in one transaction, in the same way as the update version.
    ''' </summary>
    Public Shared Function InsertEmployeeManualAdjustmentT4List(lst As IEnumerable(Of clsGXEmployeeManualAdjustmentsT4)) As Boolean
        Try
            Using dbTran As clsDbTransaction = glbConnections.Connection.CreateTransaction()
                For Each obj As clsGXEmployeeManualAdjustmentsT4 In lst
                    prvGXEmployeeManualAdjustmentsT4.Insert(obj)
                Next
                dbTran.Commit()
            End Using
        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' RL1 counterpart of the T4 update batch, with the same single-transaction, all-or-nothing
    ''' behaviour.
    ''' </summary>
    Public Shared Function UpdateEmployeeManualAdjustmentRL1List(lst As IEnumerable(Of clsGXEmployeeManualAdjustmentsRL1)) As Boolean
        Try
            Using dbTran As clsDbTransaction = glbConnections.Connection.CreateTransaction()
                For Each obj As clsGXEmployeeManualAdjustmentsRL1 In lst
                    prvGXEmployeeManualAdjustmentsRL1.Update(obj)
                Next
                dbTran.Commit()
            End Using
        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' RL1 counterpart of the T4 insert batch; one exception anywhere leaves every insert
    ''' uncommitted.
    ''' </summary>
    Public Shared Function InsertEmployeeManualAdjustmentRL1List(lst As IEnumerable(Of clsGXEmployeeManualAdjustmentsRL1)) As Boolean
        Try
            Using dbTran As clsDbTransaction = glbConnections.Connection.CreateTransaction()
                For Each obj As clsGXEmployeeManualAdjustmentsRL1 In lst
                    prvGXEmployeeManualAdjustmentsRL1.Insert(obj)
                Next
                dbTran.Commit()
            End Using
        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Loads the RL1 numbers for all requested employees in one query, groups them by EmployeeID
    ''' and orders each group by Index.
    ''' </summary>
    Public Shared Function GetRL1NumbersByEmployeeIDsAsDictionary(lstEmployeeIDs As List(Of String)) As Dictionary(Of String, List(Of clsGXEmployeeRL1Numbers))
        Dim dct = prvGXEmployeeRL1Numbers.GetList("[EmployeeID] IN (" & utlData.DbStringList(lstEmployeeIDs) & ")",
                                                  "[EmployeeID],[Index]").GroupBy(
                      Function(x) x.EmployeeID).ToDictionary(
                      Function(grp) grp.Key, Function(grp) grp.OrderBy(Function(x) x.Index).ToList())

        ' Merges the grouped keys with the requested IDs so each requested employee has an entry,
        ' even without rows. Example: requesting A and B when only A has numbers gives A with its
        ' list and B with an empty list. Distinct removes duplicate IDs, so ToDictionary cannot
        ' fail on them.
        Return dct.Keys.Concat(lstEmployeeIDs).Distinct().ToDictionary(Function(x) x, Function(x) If(dct.ContainsKey(x), dct(x), New List(Of clsGXEmployeeRL1Numbers)))

    End Function


End Class

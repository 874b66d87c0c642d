' Manages employee records together with their pay-type, benefit and deduction rows, and fills
' WinForms combo boxes with employee data for pickers and reports. Insert and update first
' validate the employee against the child lists, then write the parent, then give each child the
' parent's EmployeeID before validating and writing it. Commit is called only after every child
' succeeds, so any early Return False leaves the transaction without a Commit call. Updates
' replace the child rows wholesale by deleting them for the employee and inserting the list again.
' Most read methods pass straight through to the matching prv provider class, and the report combo
' fillers share one status filter builder.
Imports System.Windows.Forms
Namespace AEDB
Friend Class mgrGXEmployees
    ''' <summary>
    ''' Reports failure as False, and shows a message box for exceptions. Each child takes
    ''' objEmployee.EmployeeID as it stands after prvGXEmployees.Insert, so any key set during that
    ''' insert carries over to the children.
    ''' </summary>
    Public Shared Function InsertEmployee(ByVal objEmployee As clsGXEmployees, _
        ByVal lstPayTypes As List(Of clsGXEmployeePayTypes), ByVal lstBenefits As List(Of clsGXEmployeeBenefits), _
        ByVal lstDeductions As List(Of clsGXEmployeeDeductions)) As Boolean
        Try
            Using trnInsert As clsDbTransaction = glbConnections.Connection.CreateTransaction
                ' The combined check runs before any write, so a False here leaves the database
                ' untouched.
                If Not objEmployee.IsValidForInsert(lstPayTypes, lstBenefits, lstDeductions) Then
                    Return False
                End If
                prvGXEmployees.Insert(objEmployee)

                For Each objPayType As clsGXEmployeePayTypes In lstPayTypes
                    ' The key is stamped before IsValidForInsert so the child is checked with its
                    ' parent key in place.
                    objPayType.EmployeeID = objEmployee.EmployeeID
                    ' A child failing here returns after the parent and earlier children were
                    ' written but before Commit is reached.
                    If Not objPayType.IsValidForInsert() Then
                        Return False
                    End If
                    prvGXEmployeePayTypes.Insert(objPayType)
                Next

                For Each objBenefit As clsGXEmployeeBenefits In lstBenefits
                    objBenefit.EmployeeID = objEmployee.EmployeeID
                    If Not objBenefit.IsValidForInsert() Then
                        Return False
                    End If
                    prvGXEmployeeBenefits.Insert(objBenefit)
                Next

                For Each objDeduction As clsGXEmployeeDeductions In lstDeductions
                    objDeduction.EmployeeID = objEmployee.EmployeeID
                    If Not objDeduction.IsValidForInsert() Then
                        Return False
                    End If
                    prvGXEmployeeDeductions.Insert(objDeduction)
                Next
                ' Reached only when all three loops finish; empty lists simply skip their loop, so
                ' an employee with no children still commits.
                trnInsert.Commit()
            End Using
        Catch ex As Exception
            utlMsg.ShowMessage(ex.Message)
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Takes the same inputs as InsertEmployee, but the children passed in become the employee's
    ''' complete set.
    ''' </summary>
    Public Shared Function UpdateEmployee(ByVal objEmployee As clsGXEmployees, _
     ByVal lstPayTypes As List(Of clsGXEmployeePayTypes), ByVal lstBenefits As List(Of clsGXEmployeeBenefits), _
     ByVal lstDeductions As List(Of clsGXEmployeeDeductions)) As Boolean
        Try
            Using trnInsert As clsDbTransaction = glbConnections.Connection.CreateTransaction
                If Not objEmployee.IsValidForUpdate(lstPayTypes, lstBenefits, lstDeductions) Then
                    Return False
                End If
                prvGXEmployees.Update(objEmployee)

                ' Deleting before the loop means rows missing from lstPayTypes are removed and
                ' rows present are not duplicated; benefits and deductions below follow the same
                ' pattern.
                prvGXEmployeePayTypes.DeleteByEmployeeID(objEmployee.EmployeeID)
                For Each objPayType As clsGXEmployeePayTypes In lstPayTypes
                    objPayType.EmployeeID = objEmployee.EmployeeID
                    ' Children are validated with IsValidForUpdate even though they are written
                    ' with Insert after the delete.
                    If Not objPayType.IsValidForUpdate() Then
                        Return False
                    End If
                    prvGXEmployeePayTypes.Insert(objPayType)
                Next

                prvGXEmployeeBenefits.DeleteByEmployeeID(objEmployee.EmployeeID)
                For Each objBenefit As clsGXEmployeeBenefits In lstBenefits
                    objBenefit.EmployeeID = objEmployee.EmployeeID
                    If Not objBenefit.IsValidForUpdate() Then
                        Return False
                    End If
                    prvGXEmployeeBenefits.Insert(objBenefit)
                Next

                prvGXEmployeeDeductions.DeleteByEmployeeID(objEmployee.EmployeeID)
                For Each objDeduction As clsGXEmployeeDeductions In lstDeductions
                    objDeduction.EmployeeID = objEmployee.EmployeeID
                    If Not objDeduction.IsValidForUpdate() Then
                        Return False
                    End If
                    prvGXEmployeeDeductions.Insert(objDeduction)
                Next
                trnInsert.Commit()
            End Using
        Catch ex As Exception
            utlMsg.ShowMessage(ex.Message)
            Return False
        End Try
        Return True
    End Function

    'Ability to update employee's information at once from Employee tab in Import file.
    Public Shared Function UpdateEmployee(ByVal objEmployee As clsGXEmployees, Optional ByVal blnAlreadyInTransaction As Boolean = False) As Boolean
        ' Writes only the employee row, with no children, and records errors through glbError
        ' instead of a message box.
        Try
            ' When the caller already holds a transaction, no transaction is opened or committed
            ' here, and committing is left to the caller.
            If blnAlreadyInTransaction Then
                If Not UpdateEmployeePrivate(objEmployee) Then
                    Return False
                End If
            Else
                Using trnUpdate As clsDbTransaction = glbConnections.Connection.CreateTransaction
                    If Not UpdateEmployeePrivate(objEmployee) Then
                        Return False
                    End If
                    trnUpdate.Commit()
                End Using
            End If
        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Shared by both branches of UpdateEmployee, so validation and the write run the same way
    ''' whether or not this method owns the transaction.
    ''' </summary>
    Private Shared Function UpdateEmployeePrivate(ByVal objEmployee As clsGXEmployees) As Boolean
        If Not objEmployee.IsValidForUpdate() Then
            Return False
        End If
        prvGXEmployees.Update(objEmployee)
        Return True
    End Function

    ''' <summary>
    ''' These list lookups return whatever the provider returns for the key, without adding any
    ''' checks.
    ''' </summary>
    Public Shared Function GetBenefitsList(ByVal strEmployeeID As String) As List(Of clsGXEmployeeBenefits)
        Return prvGXEmployeeBenefits.GetListByEmployeeID(strEmployeeID)
    End Function
    Public Shared Function GetDeductionsList(ByVal strEmployeeID As String) As List(Of clsGXEmployeeDeductions)
        Return prvGXEmployeeDeductions.GetListByEmployeeID(strEmployeeID)
    End Function
    Public Shared Function GetPayTypesList(ByVal strEmployeeID As String) As List(Of clsGXEmployeePayTypes)
        Return prvGXEmployeePayTypes.GetListByEmployeeID(strEmployeeID)
    End Function
    Public Shared Function EmployeeHasDeductionType(ByVal strEmployeeID As String, _
     ByVal strDeductionType As String) As Boolean
        Return prvGXEmployeeDeductions.EmployeeHasDeductionType(strEmployeeID, strDeductionType)
    End Function
    Public Shared Function PossibleDuplicateExists(ByVal obj As clsGXEmployees) As Boolean
        Return prvGXEmployees.PossibleDuplicateExists(obj)
    End Function
    Public Shared Function GetDefaultVacationExpAcctId() As String
        Return prvGXEmployees.GetDefaultVacationExpAcctId()
    End Function
    ''' <summary>
    ''' Loads a stored employee and blanks its identity, contact, date and accrual fields, keeping
    ''' every other property as loaded. The blank EmployeeID lets the result be passed on as a new
    ''' record. Returns Nothing when the key is not found.
    ''' </summary>
    Public Shared Function GetClone(ByVal strEmployeeID As String) As clsGXEmployees
        Dim objEmployee As clsGXEmployees = prvGXEmployees.GetByKey(strEmployeeID)
        If objEmployee Is Nothing Then
            Return Nothing
        End If
        With objEmployee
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
            .AccruedAdvances = 0
            .AccruedVacationPay = 0
            .RL1Number = String.Empty
        End With
        Return objEmployee
    End Function
    ''' <summary>
    ''' Binds employees sorted by name, using EmployeeID as the value and GetFullNamePicker as the
    ''' text.
    ''' </summary>
    Public Shared Sub LoadEmployeeCombo(ByRef cbo As ComboBox)
        Dim alList As New ArrayList
        For Each obj As clsGXEmployees In prvGXEmployees.GetListAllSortedByName()
            alList.Add(New agxListItemString(obj.EmployeeID, obj.GetFullNamePicker()))
        Next
        ' DisplayMember and ValueMember are set before DataSource so the binding uses them from
        ' the start.
        cbo.DisplayMember = "Text"
        cbo.ValueMember = "ID"
        cbo.DataSource = alList
    End Sub
    Public Shared Function GetNextEmployeeNumber() As Integer
        Return prvGXEmployees.GetNextEmployeeNumber()
    End Function
    Public Shared Function GetByKey(ByVal strEmployeeID As String) As clsGXEmployees
        Return prvGXEmployees.GetByKey(strEmployeeID)
    End Function
    Public Shared Function GetArrayListQuebecByYear(ByVal strYear As String) As ArrayList
        Return prvGXEmployees.GetArrayListQuebecByYear(strYear)
    End Function
    Public Shared Function GetListAll() As List(Of clsGXEmployees)
        Return prvGXEmployees.GetListAllSortedByName()
    End Function
    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXEmployees)
        Return prvGXEmployees.GetDictionaryAll()
    End Function
    Public Shared Function GetListByKeyList(ByVal lstEmployeeIDs As List(Of String)) As List(Of clsGXEmployees)
        Return prvGXEmployees.GetListByKeyList(lstEmployeeIDs)
    End Function
    Public Shared Function GetArrayListByYear(ByVal strYear As String) As ArrayList
        Return prvGXEmployees.GetArrayListByYear(strYear)
    End Function
    Public Shared Function GetListByPayCycle(ByVal strPayCycle As String) As List(Of clsGXEmployees)
        Return prvGXEmployees.GetListByPayCycle(strPayCycle)
    End Function
    ''' <summary>
    ''' Passes the employee's own ID so the provider can leave that record out of the uniqueness
    ''' check.
    ''' </summary>
    Public Shared Function RL1NumberUnique(ByVal strEmployeeID As String, ByVal strRL1Number As String) As Boolean
        Return prvGXEmployees.RL1NumberUnique(strEmployeeID, strRL1Number)
    End Function
    ''' <summary>
    ''' Builds an employee with one pay type and empty benefit and deduction lists, then goes
    ''' through the full InsertEmployee path, including its validation and transaction.
    ''' </summary>
    Public Shared Function AddFromImport(ByVal obj As clsGXEmployees, ByVal strPayTypeID As String) As Boolean
        Dim objPayType As New clsGXEmployeePayTypes
        objPayType.PayTypeID = strPayTypeID
        ' InsertEmployee stamps EmployeeID again after the parent insert, so the value set here is
        ' overwritten there.
        objPayType.EmployeeID = obj.EmployeeID

        Dim lstPayTypes As New List(Of clsGXEmployeePayTypes)
        lstPayTypes.Add(objPayType)
        If Not mgrGXEmployees.InsertEmployee(obj, lstPayTypes, _
           New List(Of clsGXEmployeeBenefits), _
           New List(Of clsGXEmployeeDeductions)) Then
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Validation runs inside the transaction. Failures are recorded as error 337 with the full
    ''' exception text.
    ''' </summary>
    Public Shared Function Delete(ByVal obj As clsGXEmployees) As Boolean
        Try
            Using trnUpdate As clsDbTransaction = glbConnections.Connection.CreateTransaction
                If Not obj.IsValidForDelete() Then
                    Return False
                End If
                prvGXEmployees.Delete(obj)
                trnUpdate.Commit()
            End Using
        Catch ex As Exception
            glbError.SetError(337, ex.ToString)
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' A SIN counts as temporary when its first character is "9", for example "912345678". AndAlso
    ''' keeps Substring from running on an empty string, and in Visual Basic a Nothing string equals
    ''' String.Empty, so Nothing also returns False.
    ''' </summary>
    Public Shared Function IsEmployeeTemp(ByVal strSIN As String) As Boolean
        If strSIN <> String.Empty AndAlso strSIN.Substring(0, 1) = "9" Then
            Return True
        End If
        Return False
    End Function
    Public Shared Function CheckSIN(ByVal sSin As String) As Boolean
        ' sSin -- the sin to check
        ' Return -- True if SIN is valid, false if it's not
        '
        'tests if the SIN is 9 digits long
        'doubles the number formed by the digits in the even positions
        'adds up the digits of that result and the digits in the odd positions
        'checks if the last digit matches (100 - sum) Mod 10

        On Error GoTo CheckSinError
        ' Any length other than 9, including Nothing, is rejected before the digits are split.
        If Len(sSin) <> 9 Then
            CheckSIN = False
            Exit Function
        End If
        Dim doubledSin As String = ""
        Dim undoubledSin As String = ""
        ' sort out the odd and even digits in the SIN
        Dim i As Integer
        ' Mid is 1-based, so positions 2, 4, 6 and 8 are the even digits and 1, 3, 5 and 7 are the
        ' odd ones; position 9 is the check digit. For "123456782" this gives "2468" and "1357".
        For i = 2 To 8 Step 2
            doubledSin += Mid(sSin, i, 1)
        Next
        For i = 1 To 7 Step 2
            undoubledSin += Mid(sSin, i, 1)
        Next
        ' multiply the even digits by 2
        doubledSin = CType(doubledSin, Integer) * 2
        ' add the digits of the even positions together
        Dim runningSum As Integer = 0
        For i = 1 To Len(doubledSin)
            ' For "123456782", 4+9+3+6 gives 22, and the odd digits 1+3+5+7 add 16, for a total of
            ' 38.
            runningSum = runningSum + CType(Mid(doubledSin, i, 1), Integer)
        Next
        ' add the digits of the odd positions together
        For i = 1 To Len(undoubledSin)
            runningSum = runningSum + CType(Mid(undoubledSin, i, 1), Integer)
        Next
        ' 100 minus runningsum gives the check digit
        runningSum = 100 - runningSum
        ' if the check digit is the same as the remainder 
        ' of runningSum/10 then SIN is valid
        If runningSum Mod 10 = CType(Mid(sSin, 9, 1), Integer) Then
            CheckSIN = True
        Else
            CheckSIN = False
        End If
        Exit Function

' A non-digit character makes a CType conversion fail, and the error ends up here as an invalid
' SIN.
CheckSinError:
        CheckSIN = False
        Exit Function
    End Function
    ''' <summary>
    ''' Only shows warnings and never blocks the save. Message 350 depends on both the payroll
    ''' vacation setting and a positive accrued vacation amount, while message 349 depends only on
    ''' positive accrued advances.
    ''' </summary>
    Public Shared Sub ShowInsertUpdateWarnings(ByVal obj As clsGXEmployees)
        Dim blnVacationPayUsed As Boolean = mgrGXPayrollSettings.VacationPayUsed()
        If blnVacationPayUsed And obj.AccruedVacationPay > 0 Then
            'Set AccruedVacationPay from zero to a non-zero value after employees are created.
            utlMsg.ShowMessage(350)
        End If
        If obj.AccruedAdvances > 0 Then
            utlMsg.ShowMessage(349)
        End If
    End Sub

    ''' <summary>
    ''' Only employees on the "QC" tax table with a non-empty RL1 number are checked. A duplicate
    ''' number is still accepted when the user answers Yes to confirmation 1716.
    ''' </summary>
    Public Shared Function CheckRL1Number(ByVal objEmployee As clsGXEmployees) As Boolean
        'Returns True if record is valid, false otherwse.
        If objEmployee.TaxTable <> "QC" Then
            Return True
        End If
        If objEmployee.RL1Number.Length = 0 Then
            Return True
        End If
        If RL1NumberUnique(objEmployee.EmployeeID, objEmployee.RL1Number) = False Then
            If (utlMsg.ShowConfirmation(1716) = DialogResult.Yes) Then
                Return True
            Else
                Return False
            End If
        Else
            Return True
        End If
    End Function


    'The fillEmployeeTagsList(),fillEmployeeListsItem() & getEmployeeListsByTypeFilter() is basically similar to import employee ones.
    'But here we are using combo boxes instead of list box. So there has to be dfferent code.
    'So we have created a different methods for reports.
    Public Shared Function getEmployeeListsByTypeFilter(ByVal bActive As Boolean, ByVal bLeave As Boolean, _
    ByVal bTerminated As Boolean) As String

        ' Joins the chosen statuses with OR. For example, active plus terminated gives "(Status =
        ' 'A') OR (Status = 'T')". With no flags set it returns an empty string, and the callers
        ' then leave out WHERE, which lists every status.
        Dim strWhere As String = String.Empty
        If bActive Then
            strWhere = "(Status = 'A')"
        End If
        If bLeave Then
            If Len(strWhere) = 0 Then
                strWhere = "(Status = 'L')"
            Else
                strWhere += " OR (Status = 'L')"
            End If
        End If
        If bTerminated Then
            If Len(strWhere) = 0 Then
                strWhere = "(Status = 'T')"
            Else
                strWhere += " OR (Status = 'T')"
            End If
        End If
        Return strWhere
    End Function


    ''' <summary>
    ''' Fills the combo's Items directly rather than binding. The optional "&lt;...&gt;" entry built
    ''' from string 586 is added first, so it sits above the sorted tags.
    ''' </summary>
    Public Shared Function fillEmployeeTagsList(ByVal cboTags As ComboBox, _
        ByVal bActive As Boolean, ByVal bLeave As Boolean, _
        ByVal bTerminated As Boolean, Optional ByVal blnIncludeAll As Boolean = False) As Boolean

        Dim dsLists As New DataSet
        Dim strWhere As String
        Dim strSQL As String
        Dim drEmployee As DataRow
        Dim dtbEmployee As DataTable
        Try
            strWhere = getEmployeeListsByTypeFilter(bActive, bLeave, bTerminated)

            cboTags.Items.Clear()

            If blnIncludeAll Then
                cboTags.Items.Add("<" & utlMsg.GetString(586) & ">")
            End If

            strSQL = "SELECT DISTINCT Tag"

            strSQL = strSQL & " FROM Employees"

            If Len(strWhere) <> 0 Then
                ' The filter is wrapped in another pair of parentheses so its OR terms stay
                ' grouped as one condition.
                strSQL = strSQL & " WHERE (" & strWhere & ")"
            End If
            strSQL = strSQL & " ORDER BY Tag;"
            dsLists = glbConnections.Connection.GetDataset(strSQL)
            ' "Table" is the default name a data adapter gives the first table it fills, and all
            ' three fillers read their rows from it.
            dtbEmployee = dsLists.Tables("Table")

            For Each drEmployee In dtbEmployee.Rows
                cboTags.Items.Add(drEmployee("Tag"))
            Next

            Return True
        Catch ex As Exception
            utlMsg.ShowMessage(ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Binds distinct employee numbers, sorted, with EmployeeID as the value.
    ''' </summary>
    Public Shared Function fillEmpNosLists(ByVal cboNumbers As ComboBox, _
        ByVal bActive As Boolean, ByVal bLeave As Boolean, _
        ByVal bTerminated As Boolean) As Boolean

        Dim dsLists As DataSet
        Dim strSQL As String
        Dim strWhere As String
        Try
            strWhere = getEmployeeListsByTypeFilter(bActive, bLeave, bTerminated)

            ' DataSource is cleared first because a WinForms ComboBox rejects Items.Clear while it
            ' is bound.
            cboNumbers.DataSource = Nothing
            cboNumbers.Items.Clear()
            strSQL = "SELECT DISTINCT EmployeeID,"
            strSQL = strSQL & " EmployeeNumber"

            strSQL = strSQL & " FROM Employees"

            If Len(strWhere) <> 0 Then
                strSQL = strSQL & " WHERE (" & strWhere & ")"
            End If
            strSQL = strSQL & " ORDER BY EmployeeNumber;"
            dsLists = glbConnections.Connection.GetDataset(strSQL)

            With cboNumbers
                .DisplayMember = "EmployeeNumber"
                .ValueMember = "EmployeeID"
                .DataSource = dsLists.Tables("Table")
            End With

            Return True
        Catch ex As Exception
            utlMsg.ShowMessage(ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Copies the query rows into a new two-column table, so the combo shows "Last, First" and
    ''' returns a Guid key. For example, LastName "Lee" and FirstName "Sam" show as "Lee, Sam", and
    ''' a null FirstName shows only the last name.
    ''' </summary>
    Public Shared Function fillEmpNamesList(ByVal cboNames As ComboBox, _
        ByVal bActive As Boolean, ByVal bLeave As Boolean, _
        ByVal bTerminated As Boolean) As Boolean

        Dim dsLists As DataSet
        Dim strSQL As String
        Dim strFullName As String
        Dim drEmployee As DataRow
        Dim drCombo As DataRow
        Dim dtbEmployee As DataTable
        Dim dtbCombo As DataTable
        Dim strWhere As String

        Try
            strWhere = getEmployeeListsByTypeFilter(bActive, bLeave, bTerminated)

            cboNames.DataSource = Nothing
            cboNames.Items.Clear()
            strSQL = "SELECT DISTINCT EmployeeID,"
            strSQL = strSQL & " LastName,"
            strSQL = strSQL & " FirstName"

            strSQL = strSQL & " FROM Employees"

            If Len(strWhere) <> 0 Then
                strSQL = strSQL & " WHERE (" & strWhere & ")"
            End If
            strSQL = strSQL & " ORDER BY LastName, FirstName;"
            dsLists = glbConnections.Connection.GetDataset(strSQL)
            dtbEmployee = dsLists.Tables("Table")

            dtbCombo = New DataTable()
            dtbCombo.Columns.Add(New DataColumn("EmpName", GetType(String)))
            ' EmpKey is typed Guid, so each EmployeeID must cast to Guid; a failed cast is caught
            ' below, shown as a message, and returns False.
            dtbCombo.Columns.Add(New DataColumn("EmpKey", GetType(Guid)))

            For Each drEmployee In dtbEmployee.Rows
                drCombo = dtbCombo.NewRow()
                If IsDBNull(drEmployee("FirstName")) Then
                    strFullName = CType(drEmployee("LastName"), String)
                Else
                    strFullName = CType(drEmployee("LastName"), _
                        String) & ", " & CType(drEmployee("FirstName"), String)
                End If
                drCombo("EmpName") = strFullName
                drCombo("EmpKey") = CType(drEmployee("EmployeeID"), Guid)
                dtbCombo.Rows.Add(drCombo)
            Next
            With cboNames
                .DisplayMember = "EmpName"
                .ValueMember = "EmpKey"
                .DataSource = dtbCombo
            End With
            Return True
        Catch ex As Exception
            utlMsg.ShowMessage(ex.Message)
            Return False
        End Try
    End Function
End Class
End Namespace

Option Explicit On
Option Strict On

Imports System.Collections
Imports System.Collections.Generic
Imports System.Data.SqlServerCe

Namespace AEDB
Partial Public Class AEImport

    '******************************************************************
    'object and non-enumerator variable declarations levelProposed
    '******************************************************************

    'these hash tables replace reading the account records each time
    'should be created in sorted order, based on typecode.

    '*************************************************************************
    ' Procedure:        VerifyAccountBeforeInsert
    ' Input variables:  objNew = instance of clsGX...Object
    ' Return Type:      Boolean = True if no errors occurred.
    ' Purpose:          Remove any inadvertent change made by the user at runtime.
    '                   Many accounts have fields set to default values (Zero or Negative One) 
    '                   to these data types - but this step was not taken for string data types.
    ' Modification history:
    ' Date          Reason
    ' Oct 28 2009   Make AgriStabilityCommodityType a nullable 
    '               column in database
    ' Nov 9 2010    remove GSTReportingGrouping field
    '*************************************************************************
    Private Function VerifyAccountBeforeInsert(ByRef objNew As clsGXAccounts) As Boolean
        ' Each block keeps a field only when the account's TypeCode and postable state allow it,
        ' or when the field already holds its neutral value (empty, 0 or "N"). Otherwise the field
        ' is reset to that neutral value. For example, a postable "B" account with QuantityLabel
        ' "kg" is stored with an empty label.
        If Not ((objNew.TypeCode = "E" And objNew.IsPostable) Or _
        ((objNew.TypeCode = "I") And objNew.IsPostable) Or _
        ((objNew.TypeCode = "Q") And objNew.IsPostable) Or _
        ((objNew.TypeCode = "V") And objNew.IsPostable) Or _
        (objNew.QuantityLabel.Length = 0)) Then

            objNew.QuantityLabel = String.Empty
        End If
        ' PercentBusiness survives only on postable "E" or "I" accounts with a value of 0 or more.
        ' A negative value, or any non-zero value on another type, becomes 0.
        If Not ((objNew.TypeCode = "E" And objNew.IsPostable And objNew.PercentBusiness >= 0) Or _
        ((objNew.TypeCode = "I") And objNew.IsPostable And objNew.PercentBusiness >= 0) Or _
        (objNew.PercentBusiness = 0)) Then

            objNew.PercentBusiness = 0
        End If
        ' GSTUsed is kept when it is non-empty on a postable "E", "I" or "C" account; otherwise it
        ' becomes "N". For example, an empty GSTUsed on a postable "E" account is stored as "N".
        If Not ((objNew.TypeCode = "E" And objNew.IsPostable And objNew.GSTUsed <> String.Empty) Or _
        ((objNew.TypeCode = "I") And objNew.IsPostable And objNew.GSTUsed <> String.Empty) Or _
        ((objNew.TypeCode = "C") And objNew.IsPostable And objNew.GSTUsed <> String.Empty) Or _
        objNew.GSTUsed = "N") Then

            objNew.GSTUsed = "N"
        End If
        ' PSTUsed gets the same treatment as GSTUsed: an empty PSTUsed on a postable "E" or "I"
        ' account is reset to "N".
        If Not ((objNew.TypeCode = "E" And objNew.IsPostable And objNew.PSTUsed <> String.Empty) Or _
        ((objNew.TypeCode = "I") And objNew.IsPostable And objNew.PSTUsed <> String.Empty) Or _
        ((objNew.TypeCode = "C") And objNew.IsPostable And objNew.PSTUsed <> String.Empty) Or _
        objNew.PSTUsed = "N") Then

            objNew.PSTUsed = "N"
        End If
        ' T2042CodeID and T1163CodeID, in the next block, are kept only on postable "E" and "I"
        ' accounts.
        If Not ((objNew.TypeCode = "E" And objNew.IsPostable) Or _
        ((objNew.TypeCode = "I") And objNew.IsPostable) Or _
        objNew.T2042CodeID = String.Empty) Then

            objNew.T2042CodeID = String.Empty
        End If
        If Not (((objNew.TypeCode = "E") And objNew.IsPostable) Or _
        ((objNew.TypeCode = "I") And objNew.IsPostable) Or _
        objNew.T1163CodeID = String.Empty) Then

            objNew.T1163CodeID = String.Empty
        End If
        ' This block tests IsPostableOrPrimary rather than IsPostable, so primary accounts keep
        ' their cash flow sections too.
        If Not ((objNew.IsPostableOrPrimary) Or _
            (objNew.CashFlowSections = String.Empty)) Then

            objNew.CashFlowSections = String.Empty
        End If
        ' FMPROFarmPlanSection is kept only for "E" and "N" accounts that are postable or primary.
        If Not ((objNew.TypeCode = "E" And objNew.IsPostableOrPrimary) Or _
        ((objNew.TypeCode = "N") And objNew.IsPostableOrPrimary) Or _
        objNew.FMPROFarmPlanSection = 0) Then

            objNew.FMPROFarmPlanSection = 0
        End If
        ' ExpenseCategory is kept only on postable "E" accounts.
        If Not ((objNew.TypeCode = "E" And objNew.IsPostable) Or _
        (objNew.ExpenseCategory = String.Empty)) Then

            objNew.ExpenseCategory = String.Empty
        End If
        ' NextChequeNumber survives on "B" and "R" accounts that are postable or primary and hold
        ' a value of 0 or more. A negative number becomes 0.
        If Not (((objNew.TypeCode = "B") And objNew.IsPostableOrPrimary() And objNew.NextChequeNumber >= 0) Or _
        ((objNew.TypeCode = "R") And objNew.IsPostableOrPrimary() And objNew.NextChequeNumber >= 0) Or _
        objNew.NextChequeNumber = 0) Then

            objNew.NextChequeNumber = 0
        End If

        ' AgriStabilityCommodityType is kept only on postable "V" accounts. Only this reset makes
        ' the function return False; every other reset above still ends in True.
        If Not ((objNew.TypeCode = "V" And objNew.IsPostable) Or _
        objNew.AgriStabilityCommodityType = 0) Then

            objNew.AgriStabilityCommodityType = 0
            Return False
        End If
        Return True
    End Function
    '*************************************************************************
    ' Procedure:        UpdateInventoryAccounts
    ' Input variables:  none
    ' Return Type:      Boolean = False if errors occur
    '*************************************************************************
    Private Function UpdateInventoryAccounts() As Boolean
        ' Update accounts
        Dim enmEnumerator As IEnumerator
        Dim lstAccounts As New ArrayList
        Dim objNew As New clsGXAccounts
        Dim objOld As iclsAccounts
        Dim strInventoryAccountID As String
        Dim strAccountID As String

        ' Only old accounts with InventoryAcct > 0 are read, in ascending AcctNo order.
        lstAccounts = iprvAccounts.GetArrayList("InventoryAcct > 0", "AcctNo ASC")
        Try
            enmEnumerator = lstAccounts.GetEnumerator
            Do While enmEnumerator.MoveNext

                objOld = CType(enmEnumerator.Current, iclsAccounts)

                strInventoryAccountID = String.Empty
                strAccountID = String.Empty

                ' This method needs mdctAccountMap filled, because both the account and its
                ' inventory account are looked up there. The new record is re-read by its GUID, so
                ' the update starts from what is stored.
                If mdctAccountMap.ContainsKey(objOld.AcctNo) Then
                    strInventoryAccountID = mdctAccountMap.Item(objOld.AcctNo)
                    objNew = prvGXAccounts.GetByKey(strInventoryAccountID)
                Else
                    Continue Do
                End If

                ' Map the old values to the new object
                If Not objNew Is Nothing Then
                    ' If the inventory account has no mapping, strAccountID stays empty and
                    ' InventoryAccountID is written as empty.
                    If mdctAccountMap.ContainsKey(objOld.InventoryAcct) Then
                        strAccountID = mdctAccountMap.Item(objOld.InventoryAcct)
                    End If
                End If

                objNew.InventoryAccountID = strAccountID

                ' The first record that fails validation ends the loop with False. Records updated
                ' before it are not undone here.
                If Not objNew.IsValidForUpdate(Nothing) Then
                    Return False
                Else
                    prvGXAccounts.Update(objNew)
                End If
            Loop

        Finally
            ' The enumerator is disposed only if it implements IDisposable. This runs on early
            ' Return False paths as well.
            If TypeOf enmEnumerator Is IDisposable Then
                TryCast(enmEnumerator, IDisposable).Dispose()
            End If
        End Try
        Return True

    End Function

    '*************************************************************************
    ' Procedure:        GetExpenseCategory
    ' Input variables:  iAcctNo
    ' Return Type:      String
    ' Purpose:          Get the corresponding Gx expense category code from the 
    '                   Ag64's expense category # tied to the account #
    '*************************************************************************
    Private Function GetExpenseCategory(ByVal iAcctNo As Integer) As String
        ' The lookup has two steps: AcctNo to a "row,column" key, then that key to a code. For
        ' example, an AcctNo mapped to "2,3" returns "L". An account with no mapping returns an
        ' empty string.
        Dim strCatID As String = String.Empty
        Dim strExpenseCategory As String = String.Empty

        If mdctAcctNoExpenseCategories.ContainsKey(iAcctNo) Then
            strCatID = mdctAcctNoExpenseCategories.Item(iAcctNo)
        End If

        If strCatID <> String.Empty Then
            ' strCatID must be one of the keys loaded in LoadExpenseCategoryHashTables; otherwise
            ' Item throws KeyNotFoundException.
            strExpenseCategory = mdctExpenseCategories.Item(strCatID)
        End If

        Return strExpenseCategory

    End Function

    '*************************************************************************
    ' Procedure:        LoadExpenseCategoryHashTables
    'Each row of this table has the same expense breakup to all the lists
    '
    '*************************************************************************
    Private Sub LoadExpenseCategoryHashTables()
        Dim ilngTopCategoryID As Integer = 0

        ilngTopCategoryID = iprvAccountListItemsEfficiency.GetTopCategoryID()

        ' Only account numbers under the top category ID are mapped. Accounts outside it get no
        ' expense category.
        mdctAcctNoExpenseCategories = iprvAccountListItemsEfficiency.GetAcctNoHashTableByCategoryId(ilngTopCategoryID)

        ' Keys are "row,column" strings covering 5 rows of 11 columns. The same code can sit in a
        ' different column on each row: "P" is column 1 in row 1 but column 11 in row 2. Add
        ' throws on a duplicate key, so mdctExpenseCategories must already exist and be empty when
        ' this runs.
        mdctExpenseCategories.Add("1,1", "P")
        mdctExpenseCategories.Add("1,2", "V")
        mdctExpenseCategories.Add("1,3", "D")
        mdctExpenseCategories.Add("1,4", "L")
        mdctExpenseCategories.Add("1,5", "M")
        mdctExpenseCategories.Add("1,6", "F")
        mdctExpenseCategories.Add("1,7", "T")
        mdctExpenseCategories.Add("1,8", "U")
        mdctExpenseCategories.Add("1,9", "I")
        mdctExpenseCategories.Add("1,10", "N")
        mdctExpenseCategories.Add("1,11", "O")
        mdctExpenseCategories.Add("2,1", "V")
        mdctExpenseCategories.Add("2,2", "D")
        mdctExpenseCategories.Add("2,3", "L")
        mdctExpenseCategories.Add("2,4", "M")
        mdctExpenseCategories.Add("2,5", "F")
        mdctExpenseCategories.Add("2,6", "T")
        mdctExpenseCategories.Add("2,7", "U")
        mdctExpenseCategories.Add("2,8", "I")
        mdctExpenseCategories.Add("2,9", "N")
        mdctExpenseCategories.Add("2,10", "O")
        mdctExpenseCategories.Add("2,11", "P")
        mdctExpenseCategories.Add("3,1", "S")
        mdctExpenseCategories.Add("3,2", "Z")
        mdctExpenseCategories.Add("3,3", "C")
        mdctExpenseCategories.Add("3,4", "L")
        mdctExpenseCategories.Add("3,5", "M")
        mdctExpenseCategories.Add("3,6", "F")
        mdctExpenseCategories.Add("3,7", "T")
        mdctExpenseCategories.Add("3,8", "U")
        mdctExpenseCategories.Add("3,9", "I")
        mdctExpenseCategories.Add("3,10", "N")
        mdctExpenseCategories.Add("3,11", "O")
        mdctExpenseCategories.Add("4,1", "S")
        mdctExpenseCategories.Add("4,2", "Z")
        mdctExpenseCategories.Add("4,3", "C")
        mdctExpenseCategories.Add("4,4", "L")
        mdctExpenseCategories.Add("4,5", "M")
        mdctExpenseCategories.Add("4,6", "F")
        mdctExpenseCategories.Add("4,7", "T")
        mdctExpenseCategories.Add("4,8", "U")
        mdctExpenseCategories.Add("4,9", "I")
        mdctExpenseCategories.Add("4,10", "N")
        mdctExpenseCategories.Add("4,11", "O")
        mdctExpenseCategories.Add("5,1", "S")
        mdctExpenseCategories.Add("5,2", "Z")
        mdctExpenseCategories.Add("5,3", "C")
        mdctExpenseCategories.Add("5,4", "L")
        mdctExpenseCategories.Add("5,5", "M")
        mdctExpenseCategories.Add("5,6", "F")
        mdctExpenseCategories.Add("5,7", "T")
        mdctExpenseCategories.Add("5,8", "U")
        mdctExpenseCategories.Add("5,9", "I")
        mdctExpenseCategories.Add("5,10", "N")
        mdctExpenseCategories.Add("5,11", "O")
    End Sub

    '*************************************************************************
    ' Procedure:        ConvertEnterprises
    ' Input variables:  none
    ' Return Type:      Boolean = False if errors occur
    ' Purpose:          Insert all branches, divisions, etc. into SQL, along with the 
    '                   assigned EnterpriseIDs.
    '*************************************************************************
    Private Function ConvertEnterprises() As Boolean
        Dim enmEnumerator As IEnumerator
        Dim lstItems As ArrayList
        Dim objNew As clsGXEnterprises
        Dim objOld As iclsEnterprises
        Dim htbDesc As New Hashtable
        Dim lngNumberOfSimilarEnterprises As Integer
        Dim strDescription As String

        lstItems = iprvEnterprises.GetArrayListAll()
        Try
            enmEnumerator = lstItems.GetEnumerator
            Do While enmEnumerator.MoveNext

                objOld = CType(enmEnumerator.Current, iclsEnterprises)
                objNew = Me.MapEnterprises(objOld)

                strDescription = objNew.Description
                lngNumberOfSimilarEnterprises = 0

                ' Duplicate descriptions get the smallest " (n)" suffix not yet used. For example,
                ' "Barn", "Barn", "Barn" become "Barn", "Barn (1)", "Barn (2)". This comparison is
                ' case-sensitive, unlike the payroll conversions, which upper-case names first.
                While htbDesc.ContainsValue(strDescription)
                    lngNumberOfSimilarEnterprises = lngNumberOfSimilarEnterprises + 1
                    strDescription = objNew.Description & " (" & lngNumberOfSimilarEnterprises & ")"
                End While

                ' This rebuilds the same name as the last candidate from the loop.
                If lngNumberOfSimilarEnterprises > 0 Then
                    Dim strNewDescription As String

                    strNewDescription = objNew.Description & " (" & lngNumberOfSimilarEnterprises & ")"
                    objNew.Description = strNewDescription
                End If

                If objNew.IsValidForInsert Then
                    prvGXEnterprises.Insert(objNew)
                    ' Only inserted descriptions are recorded, keyed by the new EnterpriseID.
                    ' Hashtable.Add throws if that ID repeats.
                    htbDesc.Add(objNew.EnterpriseID, objNew.Description)

                    ' When two old rows share an EnterpriseNo, the first new ID is kept.
                    If Not mdctEnterpriseMap.ContainsKey(objOld.EnterpriseNo) Then
                        mdctEnterpriseMap.Add(objOld.EnterpriseNo, objNew.EnterpriseID)
                    End If
                Else
                    mstrErrID = objOld.EnterpriseNo.ToString
                    Return False
                End If
            Loop

        Finally
            If TypeOf enmEnumerator Is IDisposable Then
                TryCast(enmEnumerator, IDisposable).Dispose()
            End If
        End Try

        Return True

    End Function
    '*************************************************************************
    ' Procedure:        ConvertEnterpriseSplits
    ' Input variables:  none
    ' Return Type:      Boolean = False if errors occur
    ' Purpose:          Insert Enterprise Detail records to mirror what is already
    '   in the Ag64 Database, so that when the Enterprise Assignment feature is
    '   opened, there are no blank records where there should be percentages.

    ' Modification history:
    ' Date          Reason
    ' Nov 9, 2010   remove GSTReportingGrouping field
    '*************************************************************************
    Private Function ConvertEnterpriseSplits() As Boolean
        Dim enmEnumerator As IEnumerator
        Dim objNew As clsGXEnterpriseSplits
        Dim objOld As iclsEnterpriseSplit
        Dim lstItems As ArrayList
        Dim blnValidateData As Boolean

        ' Clears the global error before reading splits.
        glbError.ClearError()
        lstItems = iprvEnterpriseSplit.GetArrayListAll()
        Try
            enmEnumerator = lstItems.GetEnumerator
            Do While enmEnumerator.MoveNext

                objOld = CType(enmEnumerator.Current, iclsEnterpriseSplit)
                ' Rows whose account or enterprise has no mapping are logged as info-only and
                ' skipped, so accounts and enterprises must be converted first.
                blnValidateData = PrevalidateEnterpriseSplits(objOld)
                If blnValidateData Then

                    objNew = Me.MapEnterpriseSplits(objOld)

                    If objNew.IsValidForInsert Then
                        prvGXEnterpriseSplits.Insert(objNew)
                    Else
                        ' The error ID is the AcctNo and EnterpriseNo separated by a space.
                        mstrErrID = objOld.AcctNo.ToString & " " & objOld.EnterpriseNo.ToString
                        Return False
                    End If
                End If
            Loop
        Finally
            If TypeOf enmEnumerator Is IDisposable Then
                TryCast(enmEnumerator, IDisposable).Dispose()
            End If
        End Try
        Return True

    End Function
    '*************************************************************************
    ' Procedure:        PrevalidateEnterpriseSplits
    ' Input variables:  objOld
    ' Return Type:      Boolean
    ' Purpose:          validates the source row before converts the data
    '*************************************************************************
    Private Function PrevalidateEnterpriseSplits(ByVal objOld As iclsEnterpriseSplit) As Boolean

        ' The account is checked first, so a row missing both mappings logs only one message. Both
        ' messages pass AcctNo as the argument, and the key is "AcctNo,EnterpriseNo".
        If Not mdctAccountMap.ContainsKey(objOld.AcctNo) Then
            AddConversionError(utlMsg.GetString(5314, objOld.AcctNo.ToString, String.Empty, String.Empty), objOld.AcctNo.ToString() & "," & objOld.EnterpriseNo.ToString, menmErrType.intInfoOnly)
            Return False
        End If
        If Not mdctEnterpriseMap.ContainsKey(objOld.EnterpriseNo) Then
            AddConversionError(utlMsg.GetString(5315, objOld.AcctNo.ToString, String.Empty, String.Empty), objOld.AcctNo.ToString() & "," & objOld.EnterpriseNo.ToString, menmErrType.intInfoOnly)
            Return False
        End If

        Return True
    End Function
    '*************************************************************************
    ' Procedure:        ConvertMandatoryAccounts
    ' Input variables:  none
    ' Return Type:      Boolean = False if errors occur
    ' Purpose:          Inserts data from M01 to m01 table.
    '                   The AE32 and GX table use 16 digit alpha-numeric string  to identify account rather than the Account Number (AcctNo)
    '                   used in AE16 to 31 database.

    ' Modification history:
    ' Date          Reason
    ' Oct 28, 2009  Make AgriStabilityCommodityType field nullable     
    ' Oct 27, 2011  Remove AgriStabilityProdStage and CommodityInventoryType columns.      
    '********************************************************************************
    Private Function ConvertMandatoryAccounts() As Boolean
        Dim objOld As iclsMandatoryInfo
        Dim objNew As clsGXMandatoryAccountSettings

        ' Only one mandatory record is read and inserted.
        objOld = iprvMandatoryInfo.GetByKey()

        objNew = MapMandatoryAccountSettings(objOld)

        If Not objNew.IsValidForInsert Then
            mstrErrID = "1"  'In mandatory accounts only one record can exists in m01 table for the key values 1
            Return False
        Else
            prvGXMandatoryAccountSettings.Insert(objNew)
            ' The payable and receivable GUIDs and the old record are kept only after a successful
            ' insert.
            mstrAccountsPayableGUID = objNew.AccountsPayableAccountID
            mstrAccountsReceivableGUID = objNew.AccountsReceivableAccountID
            mobjMandatoryOld = objOld

        End If

        Return True


    End Function
    '*************************************************************************
    ' Procedure:        ConvertContacts
    ' Input variables:  none
    ' Return Type:      Boolean = False if errors occur
    ' Purpose:          Mapping data of table phicrd2(Calverio database) to the t01 (GX database) table.
    '                   The phicrd2 table has additional fields like addres,city, prov, postalcode, phone, fax which is inserted in respective
    '                   GX tables.
    '*********************************************************************
    Private Function ConvertContacts() As Boolean
        Dim enmEnumerator As IEnumerator
        Dim lstItems As ArrayList
        Dim objNew As clsGXContacts
        Dim objOld As iclsCardFile
        Dim enmDisplayNameList As New List(Of String)
        Dim enmLegalNameList As New List(Of String)
        Dim intCount As Integer = 0
        Dim strGeneralDisplayName As String
        Dim strGeneralDisplayNameOriginal As String

        Dim blnIssue As Boolean = False

        lstItems = iprvCardFile.GetArrayListAll()
        Try
            enmEnumerator = lstItems.GetEnumerator

            Do While enmEnumerator.MoveNext

                objOld = CType(enmEnumerator.Current, iclsCardFile)

                objNew = MapContacts(objOld)

                ' Contacts are de-duplicated in two passes. The first pass compares FirstName,
                ' LastName and CompanyName joined together and upper-cased. The second pass
                ' compares GeneralDisplayName. For example, two cards with CompanyName "Hill
                ' Farms" and no personal names give "Hill Farms" and "Hill Farms (1)".
                strGeneralDisplayNameOriginal = objNew.FirstName & objNew.LastName & objNew.CompanyName
                Dim strGeneralDisplayNamePredicate As String = strGeneralDisplayNameOriginal.ToUpperInvariant

                intCount = 0

                Do While enmDisplayNameList.Contains(strGeneralDisplayNamePredicate)
                    intCount = intCount + 1

                    strGeneralDisplayNameOriginal = objNew.FirstName & objNew.LastName & objNew.CompanyName & " (" & intCount & ")"
                    strGeneralDisplayNamePredicate = strGeneralDisplayNameOriginal.ToUpperInvariant
                Loop

                If intCount > 0 Then
                    ' Only the first renamed contact in a run is logged. Later renames are applied
                    ' without a log entry.
                    If Not blnIssue Then
                        AddConversionError(utlMsg.GetString(5157, objOld.LastName, strGeneralDisplayNameOriginal, ""), objOld.CardNo.ToString(), menmErrType.intInfoOnly)
                        blnIssue = True
                    End If

                    ' The numeric suffix goes on CompanyName when the old Company flag equals
                    ' cnsIsCompany, and on LastName otherwise.
                    If objOld.Company = cnsIsCompany Then
                        objNew.CompanyName = objNew.CompanyName & " (" & intCount & ")"
                    Else
                        objNew.LastName = objNew.LastName & " (" & intCount & ")"
                    End If
                End If

                ' GeneralDisplayName is read only after the suffix from the first pass has been
                ' applied. The second pass then appends its own suffix directly to the display
                ' name.
                strGeneralDisplayName = objNew.GeneralDisplayName
                Dim strGeneralDisplayNameLastCheck As String = strGeneralDisplayName.ToUpperInvariant

                intCount = 0

                Do While enmLegalNameList.Contains(strGeneralDisplayNameLastCheck)
                    intCount = intCount + 1
                    strGeneralDisplayName = objNew.GeneralDisplayName & " (" & intCount & ")"
                    strGeneralDisplayNameLastCheck = strGeneralDisplayName.ToUpper
                Loop

                If intCount > 0 Then
                    objNew.GeneralDisplayName = strGeneralDisplayName
                End If

                If Not objNew.IsValidForInsert Then
                    mstrErrID = objOld.CardNo.ToString
                    Return False
                End If
                prvGXContacts.Insert(objNew)

                ' Names are recorded only after the insert, so the lists hold only names that were
                ' actually stored.
                enmDisplayNameList.Add(strGeneralDisplayNamePredicate)
                enmLegalNameList.Add(strGeneralDisplayNameLastCheck)

                ' When two cards share a CardNo, the first ContactID is kept.
                If Not mdctContactsMap.ContainsKey(objOld.CardNo) Then
                    mdctContactsMap.Add(objOld.CardNo, objNew.ContactID)
                End If

            Loop

        Finally
            If TypeOf enmEnumerator Is IDisposable Then
                TryCast(enmEnumerator, IDisposable).Dispose()
            End If
        End Try
        Return True
    End Function
    '*************************************************************************
    ' Procedure:        ConvertCCASchedule
    ' Input variables:  none
    ' Return Type:      Boolean = False if errors occur
    ' Purpose:          Mapping data of table CCASchedule(Calverio database) to the CCASs(GX database) table.

    ' Modification history:
    ' Date          Reason
    ' Nov 22, 2005  Append Class No to Name if it's joint asset
    ' Sep 14, 2012  Generate unique GUIDs
    '*********************************************************************
    Private Function ConvertCCASchedule() As Boolean
        Dim enmEnumerator As IEnumerator
        Dim lstItems As ArrayList
        Dim objNew As clsGXCCASchedule
        Dim objOld As iclsCCASchedule
        Dim objNewYear As clsGXCCAScheduleYears

        lstItems = iprvCCASchedule.GetArrayListAll()
        Try
            enmEnumerator = lstItems.GetEnumerator
            Do While enmEnumerator.MoveNext

                objOld = CType(enmEnumerator.Current, iclsCCASchedule)

                ' Invalid book value or depreciation accounts are logged as abort errors, and the
                ' whole conversion stops at the first bad row.
                If Not PrevalidateCCASchedule(objOld) Then
                    Return False
                End If
                objNew = MapCCASchedule(objOld)

                ' An AssetNo of 0 marks an ordinary class schedule, which is mapped by ClassNo. A
                ' non-zero AssetNo marks a per-asset 10.1 schedule, which is mapped by AssetNo in
                ' mdctCCASchedule101Map and validated with the True flag.
                If objOld.AssetNo = 0 Then
                    If Not objNew.IsValidForInsert(False) Then
                        mstrErrID = objOld.CCANo.ToString
                        Return False
                    Else
                        prvGXCCASchedule.Insert(objNew)
                    End If
                    'In the following collection we store Old classnos Vs. new CCASchedule GUID
                    If Not mdctCCAScheduleMap.ContainsKey(objOld.ClassNo) Then
                        mdctCCAScheduleMap.Add(objOld.ClassNo, objNew.CCAScheduleID)
                    End If
                    'The CCASchedule of 10.1 class which is treated as a CCASchedule 
                    'are collected in following collections.
                Else
                    If Not objNew.IsValidForInsert(True) Then
                        mstrErrID = objOld.CCANo.ToString
                        Return False
                    Else
                        prvGXCCASchedule.Insert(objNew)
                    End If
                    If Not mdctCCASchedule101Map.ContainsKey(objOld.AssetNo) Then
                        mdctCCASchedule101Map.Add(objOld.AssetNo, objNew.CCAScheduleID)
                    End If
                End If
                ' Every schedule row also gets a years row, which is validated against the new
                ' ClassNumber. If that row fails, the schedule row inserted just before it is not
                ' removed here.
                objNewYear = MapCCAScheduleYears(objOld, objNew)

                If Not objNewYear.IsValidForInsert(objNew.ClassNumber) Then
                    mstrErrID = objOld.CCANo.ToString
                    Return False
                Else
                    prvGXCCAScheduleYears.Insert(objNewYear)
                End If
            Loop

        Finally
            If TypeOf enmEnumerator Is IDisposable Then
                TryCast(enmEnumerator, IDisposable).Dispose()
            End If
        End Try
        Return True
    End Function
    '*************************************************************************
    ' Procedure:        PrevalidateCCASchedule
    ' Input variables:  objCCA
    ' Return Type:      Boolean
    ' Purpose:          validates the source row before converts the data
    '*********************************************************************
    Private Function PrevalidateCCASchedule(ByVal objCCA As iclsCCASchedule) As Boolean
        ' Both accounts are checked before returning, so a row with two bad accounts logs two
        ' errors. Both accounts must have TypeCode "C".
        Dim blnValid As Boolean = True
        Dim objBookValAcct As iclsAccounts
        Dim objAccDep As iclsAccounts

        'Validate Book value Account No.
        objBookValAcct = iprvAccounts.GetByKey(objCCA.BookValAcctNo)

        'Validate Accumulated Depreciation Account No.
        objAccDep = iprvAccounts.GetByKey(objCCA.AccDepAcctNo)

        If Not (objBookValAcct.TypeCode = "C") Then
            AddConversionError(utlMsg.GetString(5252, objCCA.ClassNo.ToString, objCCA.BookValAcctNo.ToString, String.Empty), _
                objCCA.CCANo.ToString, menmErrType.intAbort)
            blnValid = False
        End If
        If Not (objAccDep.TypeCode = "C") Then
            AddConversionError(utlMsg.GetString(5252, objCCA.ClassNo.ToString, objCCA.AccDepAcctNo.ToString, String.Empty), _
                objCCA.CCANo.ToString, menmErrType.intAbort)
            blnValid = False
        End If
        Return blnValid
    End Function
    '*************************************************************************
    ' Procedure:        ConvertCapitalAssets
    ' Input variables:  none
    ' Return Type:      Boolean = False if errors occur
    ' Purpose:          Mapping data of table capasset.dbf (Calverio database) to the fARal03(GX database) table.
    '                   It also copies additional data in phiFarm17(Calverio database) table to table fARal20 (GX database) table.
    '*********************************************************************

    Private Function ConvertCapitalAssets() As Boolean
        Dim enmEnumerator As IEnumerator
        Dim lstItems As ArrayList
        Dim objNew As clsGXCapitalAssets
        Dim objOld As iclsCapitalAssets
        Dim objNewFairMarketValue As clsGXCapitalAssetFairMarketValues
        Dim blnIsValid As Boolean

        lstItems = iprvCapitalAssets.GetArrayListAll()
        Try
            enmEnumerator = lstItems.GetEnumerator

            Do While enmEnumerator.MoveNext

                objOld = CType(enmEnumerator.Current, iclsCapitalAssets)

                ' Class "10.1" is accepted without a lookup. Any other class text must already be
                ' a key in mdctCCAScheduleMap, so ConvertCCASchedule has to run first. A missing
                ' class is logged as an abort and stops the conversion.
                blnIsValid = (objOld.CCAClass = "10.1") = True
                If blnIsValid Then
                    blnIsValid = True
                Else
                    blnIsValid = mdctCCAScheduleMap.ContainsKey(objOld.CCAClass)
                    If blnIsValid Then
                        blnIsValid = True
                    Else
                        blnIsValid = False

                        ' Issue Log Entry
                        mblnIssue = True
                        AddConversionError(utlMsg.GetString(5163, objOld.AssetDescription, objOld.CCAClass, String.Empty), _
                            objOld.AssetNo.ToString, menmErrType.intAbort)
                    End If

                End If

                If Not blnIsValid Then
                    Return False
                End If

                objNew = MapCapitalAssets(objOld)

                If Not objNew.IsValidForInsert Then
                    mstrErrID = objOld.AssetNo.ToString
                    Return False
                Else
                    prvGXCapitalAssets.Insert(objNew)
                    ' Dictionary.Add throws ArgumentException if two old assets share an AssetNo.
                    mdctCapitalAssetMap.Add(objOld.AssetNo, objNew.CapitalAssetID)
                End If

                ' The fair market value row is inserted after its asset. If it fails, the asset
                ' row already inserted stays.
                objNewFairMarketValue = MapCapitalAssetFairMarketValues(objOld)

                If Not objNewFairMarketValue.IsValidForInsert Then

                    mstrErrID = objOld.AssetNo.ToString
                    Return False
                Else
                    prvGXCapitalAssetFairMarketValues.Insert(objNewFairMarketValue)
                End If

            Loop

        Finally
            If TypeOf enmEnumerator Is IDisposable Then
                TryCast(enmEnumerator, IDisposable).Dispose()
            End If
        End Try

        Return True

    End Function

    '*************************************************************************
    ' Procedure:        ConvertBenefits
    ' Input variables:  none
    ' Return Type:      Boolean = False if errors occur
    ' Date:             12-Jul-2002
    ' Purpose:          PHIPDBCNJN is modeled from  tblAG16PayrollBenefits in the GX database. It is the linking between payroll (especially 
    '                   PHIPDBEMPS) and non payroll (tblAG16PayrollBenefits) world.
    '*********************************************************************
    Private Function ConvertBenefits() As Boolean
        Dim enmEnumerator As IEnumerator
        Dim lstItems As ArrayList
        Dim objNew As clsGXBenefits
        Dim objOld As iclsBenefits
        Dim htbDesc As New Dictionary(Of String, String)
        Dim strDescriptionOriginal As String
        Dim intCount As Integer
        Dim strPredicateDesc As String

        ' Collect data for AE16 M25
        lstItems = iprvBenefits.GetArrayListAll()
        Try
            enmEnumerator = lstItems.GetEnumerator

            Do While enmEnumerator.MoveNext

                objOld = CType(enmEnumerator.Current, iclsBenefits)
                objNew = MapBenefits(objOld)

                strDescriptionOriginal = objNew.Description
                strPredicateDesc = strDescriptionOriginal.ToUpperInvariant
                intCount = 0
                ' The check is case-insensitive: values are stored upper-cased and keyed by
                ' BenefitID. For example, "Health" followed by "HEALTH" gives "HEALTH (1)". Each
                ' rename is logged, unlike contacts.
                Do While htbDesc.ContainsValue(strPredicateDesc)
                    intCount = intCount + 1
                    strDescriptionOriginal = objNew.Description & " (" & intCount & ")"
                    strPredicateDesc = strDescriptionOriginal.ToUpperInvariant
                Loop
                ' Record error
                If intCount > 0 Then
                    objNew.Description = strDescriptionOriginal

                    AddConversionError(utlMsg.GetString(5166, objOld.Name, strDescriptionOriginal, String.Empty), objOld.BenefitNo.ToString, menmErrType.intInfoOnly)

                End If

                ' An ExpenseAcctNo above 0 tells validation that an expense account is present.
                If Not objNew.IsValidForInsert(objOld.ExpenseAcctNo > 0) Then
                    mstrErrID = objOld.BenefitNo.ToString
                    Return False
                Else
                    prvGXBenefits.Insert(objNew)
                    htbDesc.Add(objNew.BenefitID, strPredicateDesc)
                    ' Add throws if two old benefits share a BenefitNo.
                    mdctPayrollBenefitsMap.Add(objOld.BenefitNo, objNew.BenefitID)

                End If
            Loop

        Finally
            If TypeOf enmEnumerator Is IDisposable Then
                TryCast(enmEnumerator, IDisposable).Dispose()
            End If
        End Try

        Return True


    End Function
    '*************************************************************************
    ' Procedure:        ConvertDeductions
    ' Input variables:  none
    ' Return Type:      Boolean = False if errors occur
    ' Purpose:          PhiPDBConjN is modeled from table tblAG16PayrollDeductions. It is now the linking table between payroll and 
    '                   non-payroll world which was not the case previously.

    ' Modification history:
    ' Date          Reason 
    ' Nov 21, 2006  Change in EarnedVacAcctNo & PaidVacAcctNo mapping
    '*********************************************************************
    Private Function ConvertDeductions() As Boolean
        Dim enmEnumerator As IEnumerator
        Dim lstItems As ArrayList

        Dim blnHasLiabilityAcct As Boolean
        Dim blnHasExpenseAcct As Boolean
        Dim blnHasIncomeAcct As Boolean
        Dim objNew As clsGXDeductions
        Dim objOld As iclsDeductions
        Dim intCount As Integer
        Dim strPredicateDesc As String
        Dim htbDesc As New List(Of String)
        Dim strDescriptionOriginal As String

        ' Collect data for AE16 DI02
        lstItems = iprvDeductions.GetArrayListAll()
        Try
            enmEnumerator = lstItems.GetEnumerator
            Do While enmEnumerator.MoveNext

                objOld = CType(enmEnumerator.Current, iclsDeductions)
                objNew = MapDeductions(objOld)

                strDescriptionOriginal = objNew.Description
                strPredicateDesc = strDescriptionOriginal.ToUpperInvariant
                intCount = 0
                Do While htbDesc.Contains(strPredicateDesc)
                    intCount = intCount + 1
                    strDescriptionOriginal = objNew.Description & " (" & intCount & ")"
                    strPredicateDesc = strDescriptionOriginal.ToUpperInvariant
                Loop

                ' Record error
                If intCount > 0 Then
                    objNew.Description = strDescriptionOriginal
                    AddConversionError(utlMsg.GetString(5165, objOld.Name, strDescriptionOriginal, String.Empty), objOld.DeductionNo.ToString, menmErrType.intInfoOnly)
                End If

                ' Zero or negative account numbers count as having no account of that kind.
                blnHasLiabilityAcct = (objOld.LiabilityAcctNo > 0)
                blnHasExpenseAcct = (objOld.ExpenseAcctNo > 0)
                blnHasIncomeAcct = (objOld.IncomeAcctNo > 0)
                If Not objNew.IsValidForInsert(blnHasLiabilityAcct, blnHasExpenseAcct, blnHasIncomeAcct) Then
                    mstrErrID = objOld.DeductionNo.ToString
                    Return False
                Else
                    prvGXDeductions.Insert(objNew)
                    htbDesc.Add(strPredicateDesc)
                    ' Add throws if two old deductions share a DeductionNo.
                    mdctPayrollDeductionsMap.Add(objOld.DeductionNo, objNew.DeductionID)

                End If
            Loop

        Finally
            If TypeOf enmEnumerator Is IDisposable Then
                TryCast(enmEnumerator, IDisposable).Dispose()
            End If
        End Try

        Return True

    End Function
    '*************************************************************************
    ' Procedure:        ConvertPayTypes
    ' Input variables:  none
    ' Return Type:      Boolean = False if errors occur
    ' Date:             7-Jun-2002
    ' Purpose:          Conversion of data from the PhiPayrollFile table (payroll no. 1) and
    '                   tblAG16PayTypes table.

    ' Modification history:
    ' Date          Reason
    ' Nov 15, 2006  field name ScheduleHours changed to WorkingHoursPerWeek  
    ' Nov 22,2006   GX field name change from HourlyWageRate to HourlyPayRate
    '********************************************************************************
    Private Function ConvertPayTypes() As Boolean

        Dim enmEnumerator As IEnumerator
        Dim lstItems As ArrayList
        Dim objNew As clsGXPayTypes
        Dim objOld As iclsPayTypes
        Dim intCount As Integer
        Dim strPredicateDesc As String
        Dim htbDesc As New List(Of String)
        Dim strDescriptionOriginal As String

        ' Collect data for AE16 DI04
        lstItems = iprvPayTypes.GetArrayListAll()
        Try
            enmEnumerator = lstItems.GetEnumerator

            Do While enmEnumerator.MoveNext

                objOld = CType(enmEnumerator.Current, iclsPayTypes)
                objNew = MapPayTypes(objOld)
                strDescriptionOriginal = objNew.Description
                strPredicateDesc = strDescriptionOriginal.ToUpperInvariant
                intCount = 0
                ' Pay type names use the same case-insensitive suffixing as benefits and
                ' deductions.
                Do While htbDesc.Contains(strPredicateDesc)
                    intCount = intCount + 1
                    strDescriptionOriginal = objNew.Description & " (" & intCount & ")"
                    strPredicateDesc = strDescriptionOriginal.ToUpperInvariant
                Loop

                ' Record error
                If intCount > 0 Then
                    objNew.Description = strDescriptionOriginal

                    AddConversionError(utlMsg.GetString(5211, objOld.Name, strDescriptionOriginal, String.Empty), objOld.PayTypeNo.ToString, menmErrType.intInfoOnly)
                End If

                If Not objNew.IsValidForInsert() Then
                    mstrErrID = objOld.PayTypeNo.ToString

                    Return False
                End If

                prvGXPayTypes.Insert(objNew)
                ' Add throws if two old pay types share a PayTypeNo.
                mdctPayrollPayTypesMap.Add(objOld.PayTypeNo, objNew.PayTypeID)
                htbDesc.Add(strPredicateDesc)

            Loop

        Finally
            If TypeOf enmEnumerator Is IDisposable Then
                TryCast(enmEnumerator, IDisposable).Dispose()
            End If
        End Try

        Return True


    End Function

    '*************************************************************************
    ' Procedure:        ConvertEmployeesAndBenefits
    ' Input variables:  none
    ' Return Type:      Boolean = False if errors occur
    ' Purpose:          PHIPDBCNJN is modeled from tblAG16PayrollBenefits in the GX database. It is the linking table between payroll and 
    '                   non-payroll. The corresponding Ag32 file is tlkpayrollformulaline.
    '*********************************************************************
    Private Function ConvertEmployeesAndBenefits() As Boolean
        Dim enmEnumerator As IEnumerator
        Dim lstItems As ArrayList
        Dim objNew As clsGXEmployeeBenefits
        Dim objOld As iclsEmployeeBenefits

        lstItems = iprvEmployeeBenefits.GetArrayListAll()
        Try
            enmEnumerator = lstItems.GetEnumerator

            Do While enmEnumerator.MoveNext

                objOld = CType(enmEnumerator.Current, iclsEmployeeBenefits)

                objNew = MapEmployeeBenefits(objOld)

                If Not objNew.IsValidForInsert Then
                    ' The error ID is "EmployeeNo,BenefitNo".
                    mstrErrID = objOld.EmployeeNo.ToString & "," & objOld.BenefitNo.ToString
                    Return False
                Else

                    prvGXEmployeeBenefits.Insert(objNew)
                End If
            Loop

        Finally
            If TypeOf enmEnumerator Is IDisposable Then
                TryCast(enmEnumerator, IDisposable).Dispose()
            End If
        End Try

        Return True

    End Function
    '*************************************************************************
    ' Procedure:        ConvertEmployeesAndDeductions
    ' Input variables:  none
    ' Return Type:      Boolean = False if errors occur
    ' Purpose:          Conversion of data from the PhiPayrollFile (payroll no. 1) and
    '                   tblAG16ContactPayrollDeductions table. This table has two additional fields NoWithD1Claim 
    '                   and D1ClaimLastYear that were not in PhiPayrollFile (payroll no. 1).
    '*********************************************************************

    Private Function ConvertEmployeesAndDeductions() As Boolean
        Dim enmEnumerator As IEnumerator
        Dim lstItems As ArrayList
        Dim objNew As clsGXEmployeeDeductions
        Dim objOld As iclsEmployeeDeductions

        lstItems = iprvEmployeeDeductions.GetArrayListAll()
        Try
            enmEnumerator = lstItems.GetEnumerator

            Do While enmEnumerator.MoveNext

                objOld = CType(enmEnumerator.Current, iclsEmployeeDeductions)

                objNew = MapEmployeeDeductions(objOld)


                If Not objNew.IsValidForInsert Then
                    ' The error ID is "EmployeeNo,DeductionNo".
                    mstrErrID = objOld.EmployeeNo.ToString & "," & objOld.DeductionNo.ToString
                    Return False
                Else

                    prvGXEmployeeDeductions.Insert(objNew)

                End If
            Loop
        Finally
            If TypeOf enmEnumerator Is IDisposable Then
                TryCast(enmEnumerator, IDisposable).Dispose()
            End If
        End Try
        Return True

    End Function


End Class
End Namespace

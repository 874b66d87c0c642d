' Reads the year-end tables (Year_End_Log, Year_End_Merge_Log and Year_End_User_Changes) through
' the shared mobjImportDatahelper and turns each row into an object, and declares the record
' classes the import fills. Each reader class builds its SELECT text in GetSelectString, gets a
' reader from mobjImportDatahelper, and copies the current row into an object by column position
' in MapToObject. GetHashTable and GetArrayList loop over every row, while GetByKey maps at most
' the first row. WHERE and ORDER BY fragments from callers are appended to the SQL as given, and
' the reader each method opens is closed before it returns. The remaining classes only hold
' fields, and most of their string fields start as empty strings rather than Nothing.
Option Strict Off
Option Explicit On

Imports System.Text
Imports System.Data.OleDb

Namespace AEDB
Partial Public Class AEImport

    Partial Private Class iprvYearEndControl

		''' <summary>
		''' Builds the query text for Year_End_Control with its five columns in a fixed order; any
		''' positional mapping of these rows must follow that order.
		''' </summary>
		Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
			Dim str As New System.Text.StringBuilder(500)

			str.Append("SELECT ")
            str.Append("Mode, BackupName, DBLink, DepTransNo, TermLossTransNo ")
            str.Append("FROM Year_End_Control")

            ' Len returns 0 for both Nothing and an empty string, so either one drops the clause;
            ' the fragment is otherwise appended exactly as passed and must already be valid SQL.
            If Len(sWhere) > 0 Then str.Append(" WHERE " & sWhere)
            If Len(sOrderBy) > 0 Then str.Append(" ORDER BY " & sOrderBy)

            Return str.ToString
        End Function

    End Class	'iprvYearEndControl


    ''' <summary>
    ''' Reads Year_End_Log. The GetByKey here takes no key, and GetHashTable numbers rows by
    ''' position because no key column is read.
    ''' </summary>
    Private Class iprvYearEndLog

        ''' <summary>
        ''' Has no WHERE clause, so the result is the first row the provider returns, or Nothing
        ''' when the table is empty.
        ''' </summary>
        Public Shared Function GetByKey() As iclsYearEndLog
            Dim str As New System.Text.StringBuilder(500)
            Dim rdr As OleDbDataReader
            Dim obj As iclsYearEndLog = Nothing

            ' Uses SELECT * instead of GetSelectString, so MapToObject's ordinals here depend on
            ' the table's physical column order rather than on the listed column order.
            str.Append("SELECT * FROM Year_End_Log")

            rdr = mobjImportDatahelper.GetDataReader(str.ToString)
            ' Only one Read is made: any later rows are left unread when the reader is closed, and
            ' obj stays Nothing if there are no rows.
            If rdr.Read Then obj = MapToObject(rdr)
            rdr.Close()

            Return obj
        End Function


        ''' <summary>
        ''' Passing two empty strings skips both clauses, so every row of the table is returned in
        ''' the provider's default order.
        ''' </summary>
        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable("", "")
        End Function


        ''' <summary>
        ''' Each row is keyed by its position, "0" for the first, since a log row carries no key of
        ''' its own. A single row is then fetched with the key "0".
        ''' </summary>
        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable
            ' The keys are strings, so a lookup must use "0", not the integer 0, because a boxed
            ' Integer does not match a String key in a Hashtable.
            Dim rdr As OleDbDataReader, hsh As New Hashtable
            Dim obj As iclsYearEndLog

            rdr = GetDataReader(sWhere, sOrderBy)
            ' The Finally block closes the reader even if MapToObject throws partway through, for
            ' example on a column whose type does not match its Get call.
            Try
                Do While rdr.Read
                    obj = MapToObject(rdr)
                    ' Count is read before Add, so keys run from "0" upward. With sOrderBy
                    ' "SectionNo", the third row in that order gets key "2", and a different order
                    ' gives the same rows different keys.
                    hsh.Add(CStr(hsh.Count), obj)
                Loop
            Finally
                rdr.Close()
            End Try

            Return hsh
        End Function


        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function


        ''' <summary>
        ''' Keeps the reader's row order. The result is an empty list, not Nothing, when no rows
        ''' match.
        ''' </summary>
        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList
            Dim rdr As OleDbDataReader

            rdr = GetDataReader(sWhere, sOrderBy)
            ' The result is assigned through the function name, so the list exists before the loop
            ' and is returned as it stands when the function ends.
            GetArrayList = New ArrayList
            Do While rdr.Read
                GetArrayList.Add(MapToObject(rdr))
            Loop
            rdr.Close()

        End Function


        ''' <summary>
        ''' Maps only the row the reader is on and does not advance it, so the caller must have just
        ''' called Read and got True. Each ordinal must match the position of its column in the
        ''' query.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsYearEndLog
            'assumes all fields are being returned in table order (SELECT *)

            MapToObject = New iclsYearEndLog

            With MapToObject
                ' A NULL column is skipped, so that property keeps the value of a freshly created
                ' iclsYearEndLog. GetInt16 needs column 0 to be a 16-bit integer, because the
                ' reader does not widen or convert it.
                If Not rdr.IsDBNull(0) Then .SectionNo = rdr.GetInt16(0)
                If Not rdr.IsDBNull(1) Then .HdrStr = rdr.GetString(1)
                If Not rdr.IsDBNull(2) Then .Col1Title = rdr.GetString(2)
                If Not rdr.IsDBNull(3) Then .Col2Title = rdr.GetString(3)
                If Not rdr.IsDBNull(4) Then .Description = rdr.GetString(4)
                ' GetDecimal needs a decimal or currency column at ordinals 5 and 6; a
                ' floating-point column would not be converted here.
                If Not rdr.IsDBNull(5) Then .Col1Val = rdr.GetDecimal(5)
                If Not rdr.IsDBNull(6) Then .Col2Val = rdr.GetDecimal(6)
                ' GetString means SortDateTime must be stored as text, so any ordering on it
                ' through sOrderBy compares characters rather than points in time.
                If Not rdr.IsDBNull(7) Then .SortDateTime = rdr.GetString(7)
            End With

        End Function


        ''' <summary>
        ''' The returned reader is open, and closing it is left to the caller, as GetHashTable and
        ''' GetArrayList do.
        ''' </summary>
        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader
            GetDataReader = mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function


        ''' <summary>
        ''' Runs the same SELECT as GetDataReader but returns a DataSet built by
        ''' mobjImportDatahelper.GetDataset, without any mapping to iclsYearEndLog.
        ''' </summary>
        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
            GetDataSet = mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function


        ''' <summary>
        ''' The column order listed here must match the ordinals 0 to 7 read in MapToObject. Moving
        ''' a column in this list shifts every later ordinal.
        ''' </summary>
        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
            Dim str As New System.Text.StringBuilder(500)

            str.Append("SELECT ")
            str.Append("SectionNo, HdrStr, Col1Title, Col2Title, Description, Col1Val, Col2Val, SortDateTime ")
            str.Append("FROM Year_End_Log")

            ' Example: GetSelectString("SectionNo = 2", "SortDateTime") gives "SELECT SectionNo,
            ' ..., SortDateTime FROM Year_End_Log WHERE SectionNo = 2 ORDER BY SortDateTime".
            If Len(sWhere) > 0 Then str.Append(" WHERE " & sWhere)
            If Len(sOrderBy) > 0 Then str.Append(" ORDER BY " & sOrderBy)

            Return str.ToString
        End Function

    End Class	'iprvYearEndLog


    ''' <summary>
    ''' Reads Year_End_Merge_Log rows, which are keyed by the integer LogNo at ordinal 0.
    ''' </summary>
    Private Class iprvYearEndMergeLog

        ''' <summary>
        ''' Returns the row whose LogNo equals iLogNo, or Nothing when there is none; with SELECT *,
        ''' the table's physical column order must match MapToObject.
        ''' </summary>
        Public Shared Function GetByKey(ByVal iLogNo As Integer) As iclsYearEndMergeLog
            Dim str As New System.Text.StringBuilder(500)
            Dim rdr As OleDbDataReader
            Dim obj As iclsYearEndMergeLog = Nothing

            str.Append("SELECT * FROM Year_End_Merge_Log")

            str.Append(" WHERE ")
            ' The number is formatted with glbCulture.AppNeutral rather than the current culture.
            ' For iLogNo 42, the WHERE clause becomes "LogNo = 42".
            str.Append("LogNo = " & iLogNo.ToString(glbCulture.AppNeutral))

            rdr = mobjImportDatahelper.GetDataReader(str.ToString)
            ' If more than one row shares the LogNo, only the first one read is mapped.
            If rdr.Read Then obj = MapToObject(rdr)
            rdr.Close()

            Return obj
        End Function


        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable("", "")
        End Function


        ''' <summary>
        ''' Keys each object by its LogNo as a string, so a later lookup of log 7 uses the key "7".
        ''' </summary>
        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable
            Dim rdr As OleDbDataReader, hsh As New Hashtable
            Dim obj As iclsYearEndMergeLog

            rdr = GetDataReader(sWhere, sOrderBy)
            Do While rdr.Read
                obj = MapToObject(rdr)
                ' The key is read from column 0 directly, without the IsDBNull check MapToObject
                ' uses, so LogNo must not be NULL. It must also be unique in the result, because
                ' Hashtable.Add rejects a repeated key.
                hsh.Add(rdr.GetInt32(0).ToString, obj)
            Loop
            rdr.Close()

            Return hsh
        End Function


        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function


        ''' <summary>
        ''' Same pattern as the log version: rows are kept in reader order, and the list is empty
        ''' rather than Nothing when no rows match.
        ''' </summary>
        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList
            Dim rdr As OleDbDataReader

            rdr = GetDataReader(sWhere, sOrderBy)
            GetArrayList = New ArrayList
            Do While rdr.Read
                GetArrayList.Add(MapToObject(rdr))
            Loop
            rdr.Close()

        End Function


        ''' <summary>
        ''' Reads ordinals 0 to 6 of the current row. The seven columns named in GetSelectString,
        ''' and the table's own column order used by GetByKey, must both match these positions.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsYearEndMergeLog
            'assumes all fields are being returned in table order (SELECT *)

            MapToObject = New iclsYearEndMergeLog

            With MapToObject
                ' LogNo uses GetInt32, so the column must be a 32-bit integer. The remaining six
                ' columns are read as strings, and a NULL in any of them leaves that property as a
                ' new instance sets it.
                If Not rdr.IsDBNull(0) Then .LogNo = rdr.GetInt32(0)
                If Not rdr.IsDBNull(1) Then .Pass = rdr.GetString(1)
                If Not rdr.IsDBNull(2) Then .Category = rdr.GetString(2)
                If Not rdr.IsDBNull(3) Then .Change = rdr.GetString(3)
                If Not rdr.IsDBNull(4) Then .RowID = rdr.GetString(4)
                If Not rdr.IsDBNull(5) Then .Action = rdr.GetString(5)
                If Not rdr.IsDBNull(6) Then .Description = rdr.GetString(6)
            End With

        End Function


        ''' <summary>
        ''' Hands back an open reader that the caller must close after reading.
        ''' </summary>
        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader
            GetDataReader = mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function


        ''' <summary>
        ''' Returns the same query as a DataSet from mobjImportDatahelper.GetDataset.
        ''' </summary>
        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
            GetDataSet = mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function


        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
            Dim str As New System.Text.StringBuilder(500)

            str.Append("SELECT ")
            ' Action is written in square brackets so that the SQL parser treats it as a column
            ' name; the same applies in the user-changes query below.
            str.Append("LogNo, Pass, Category, Change, RowID, [Action], Description ")
            str.Append("FROM Year_End_Merge_Log")

            If Len(sWhere) > 0 Then str.Append(" WHERE " & sWhere)
            If Len(sOrderBy) > 0 Then str.Append(" ORDER BY " & sOrderBy)

            Return str.ToString
        End Function

    End Class	'iprvYearEndMergeLog


    ''' <summary>
    ''' Reads Year_End_User_Changes rows keyed by the integer ChangeNo. The column set matches the
    ''' merge log's without Pass and Description.
    ''' </summary>
    Private Class iprvYearEndUserChanges

        ''' <summary>
        ''' Looks up a single change by ChangeNo, formatted through glbCulture.AppNeutral. It
        ''' returns Nothing when no row matches.
        ''' </summary>
        Public Shared Function GetByKey(ByVal iChangeNo As Integer) As iclsYearEndUserChanges
            Dim str As New System.Text.StringBuilder(500)
            Dim rdr As OleDbDataReader
            Dim obj As iclsYearEndUserChanges = Nothing

            str.Append("SELECT * FROM Year_End_User_Changes")

            str.Append(" WHERE ")
            str.Append("ChangeNo = " & iChangeNo.ToString(glbCulture.AppNeutral))

            rdr = mobjImportDatahelper.GetDataReader(str.ToString)
            If rdr.Read Then obj = MapToObject(rdr)
            rdr.Close()

            Return obj
        End Function


        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable("", "")
        End Function


        ''' <summary>
        ''' Keys each object by the string form of ChangeNo, for example "15" for change 15.
        ''' </summary>
        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable
            Dim rdr As OleDbDataReader, hsh As New Hashtable
            Dim obj As iclsYearEndUserChanges

            rdr = GetDataReader(sWhere, sOrderBy)
            Do While rdr.Read
                obj = MapToObject(rdr)
                ' ChangeNo must be non-NULL and unique within the result, because it is read
                ' without a null check and Hashtable.Add fails on a repeated key.
                hsh.Add(rdr.GetInt32(0).ToString, obj)
            Loop
            rdr.Close()

            Return hsh
        End Function


        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function


        ''' <summary>
        ''' Returns every matching change in reader order, or an empty list when nothing matches.
        ''' </summary>
        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList
            Dim rdr As OleDbDataReader

            rdr = GetDataReader(sWhere, sOrderBy)
            GetArrayList = New ArrayList
            Do While rdr.Read
                GetArrayList.Add(MapToObject(rdr))
            Loop
            rdr.Close()

        End Function


        ''' <summary>
        ''' Maps the five columns at ordinals 0 to 4. Its positions must agree with both
        ''' GetSelectString and the table's order used by SELECT * in GetByKey.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsYearEndUserChanges
            'assumes all fields are being returned in table order (SELECT *)

            MapToObject = New iclsYearEndUserChanges

            With MapToObject
                If Not rdr.IsDBNull(0) Then .ChangeNo = rdr.GetInt32(0)
                If Not rdr.IsDBNull(1) Then .Category = rdr.GetString(1)
                If Not rdr.IsDBNull(2) Then .Change = rdr.GetString(2)
                If Not rdr.IsDBNull(3) Then .RowID = rdr.GetString(3)
                ' Each column is assigned only when it is not NULL, so a NULL Action keeps the
                ' value set by the constructor.
                If Not rdr.IsDBNull(4) Then .Action = rdr.GetString(4)
            End With

        End Function


        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader
            GetDataReader = mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function


        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
            GetDataSet = mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function


        ''' <summary>
        ''' Any column added to this list must also be read at its new ordinal in MapToObject, or
        ''' the fields after it will be filled from the wrong columns.
        ''' </summary>
        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
            Dim str As New System.Text.StringBuilder(500)

            str.Append("SELECT ")
            str.Append("ChangeNo, Category, Change, RowID, [Action] ")
            str.Append("FROM Year_End_User_Changes")

            If Len(sWhere) > 0 Then str.Append(" WHERE " & sWhere)
            If Len(sOrderBy) > 0 Then str.Append(" ORDER BY " & sOrderBy)

            Return str.ToString
        End Function

    End Class	'iprvYearEndUserChanges


    ''' <summary>
    ''' Pairs a list id with an account number; both are Integers that default to 0 when not set.
    ''' </summary>
    Private Class iclsAccountListItems

	    Public ListId As Integer
	    Public AcctNo As Integer

    End Class	'iclsAccountListItems


    ''' <summary>
    ''' Same pairing as iclsAccountListItems, plus a CategoryId, so one account can appear under
    ''' several category and list pairs.
    ''' </summary>
    Private Class iclsAccountListItemsEfficiency

	    Public CategoryId As Integer
	    Public ListId As Integer
	    Public AcctNo As Integer

    End Class	'iclsAccountListItemsEfficiency


    ''' <summary>
    ''' MapType and Description start as empty strings, so code that reads them does not need to
    ''' test for Nothing.
    ''' </summary>
    Private Class iclsAccountMap

	    Public MapId As Integer
		Public MapType As String = ""
		Public Description As String = ""

    End Class	'iclsAccountMap


    ''' <summary>
    ''' Colour and SortOrder are stored as plain Integers, and no conversion is applied to them in
    ''' this class.
    ''' </summary>
    Private Class iclsAccountMapCategories

	    Public MapId As Integer
	    Public CategoryId As Integer
	    Public SortOrder As Integer
	    Public Colour As Integer
		Public Description As String = ""

    End Class	'iclsAccountMapCategories


    ''' <summary>
    ''' Links an account number to a category within a map; MapId and CategoryId are the same kind
    ''' of ids held by iclsAccountMapCategories.
    ''' </summary>
    Private Class iclsAccountMapData

	    Public MapId As Integer
	    Public CategoryId As Integer
	    Public AcctNo As Integer

    End Class	'iclsAccountMapData


    ''' <summary>
    ''' Holds one account row as public fields: numeric fields default to 0 and string fields to "".
    ''' An unset InventoryAcct or PersonalPortionAcct is therefore 0, not Nothing.
    ''' </summary>
    Private Class iclsAccounts
        'local variable(s) to hold property value(s)
        Public AcctNo As Integer
        Public Description As String = ""
        Public ClassCode As String = ""
        Public TypeCode As String = ""
        Public QuantityLabel As String = ""
        Public AvgUnitValue As Decimal
        Public InventoryAcct As Integer
        Public GSTUsed As String = ""
        ''' <summary>
        ''' PercentBusiness is a Decimal with no range enforced here; any scaling is up to the code
        ''' that uses it.
        ''' </summary>
        Public PercentBusiness As Decimal
        Public PersonalPortionAcct As Integer
        Public CapitalAssetClassNo As String = ""
        Public FairMarketValue As Decimal
        Public FairMarketQty As Decimal
        Public T2042Ref As Integer
        Public NISARef As Integer
        Public NextChequeNumber As Integer
        Public PrincipleDueThisYear As Decimal
        Public InvAdjAcct As Integer
        Public T1163Ref As Integer
        Public FMMRef As Integer
        Public CashFlow As String = ""
        Public CommodityId As Integer
        Public PSTUsed As String = ""
		Public RowID As String = ""

    End Class


    ''' <summary>
    ''' TimeStamp is set to Nothing, which for a Date gives the type's default value, not a null
    ''' reference.
    ''' </summary>
    Private Class iclsActivityLog
        'local variable(s) to hold property value(s)
        Public TimeStamp As Date = Nothing
        Public TableName As String = ""
        Public Action As String = ""
        Public KeyValues As String = ""
        Public Version As Integer
        Public ActivityLogID As Integer

    End Class


    ''' <summary>
    ''' CaisEligible is a Boolean defaulting to False, while SortOrder is held as a String and will
    ''' compare as text.
    ''' </summary>
    Private Class iclsAgriStabilityCommodity
        'local variable(s) to hold property value(s)
        Public Code As String = ""
        Public AccountType As String = ""
        Public SortOrder As String = ""
        Public Section As String = ""
        Public CaisEligible As Boolean
        Public EnglishDescription As String = ""
        Public FrenchDescription As String = ""

    End Class


    ''' <summary>
    ''' Each Date field initialised to Nothing holds the default Date value until it is assigned.
    ''' </summary>
    Private Class iclsBankRecHistory
        'local variable(s) to hold property value(s)
        Public BankRecHistoryNo As Integer
        Public BankAcctNo As Integer
        Public BankDate As Date = Nothing
        Public BankBal As Decimal
        Public AccountBal As Decimal
        Public Deposits As Decimal
        Public Withdrawals As Decimal

    End Class


    ''' <summary>
    ''' Column and ItemCleared are strings defaulting to "", and DateFld defaults to the default
    ''' Date value.
    ''' </summary>
    Private Class iclsBankRecHistoryDetail
        'local variable(s) to hold property value(s)
        Public BankRecHistoryNo As Integer
        Public TransactionDetailNo As Integer
        Public TransactionNo As Integer
        Public DateFld As Date = Nothing
        Public Number As String = ""
        Public Description As String = ""
        Public Column As String = ""
        Public Amount As Decimal
        Public ItemCleared As String = ""

    End Class


    ''' <summary>
    ''' Holds one balance per bank account and date, with the same three fields as the start of
    ''' iclsBankRecHistory.
    ''' </summary>
    Private Class iclsBankRecInfo
        'local variable(s) to hold property value(s)
        Public BankAcctNo As Integer
        Public BankDate As Date = Nothing
        Public BankBal As Decimal

    End Class


    ''' <summary>
    ''' The ShowFiveYear, ShowZero and ShowChart flags are held as strings, not Booleans, so tests
    ''' on them compare text.
    ''' </summary>
    Private Class iclsBenchmarking
        'local variable(s) to hold property value(s)
        Public FinancialRatiosAccountingMethod As String = ""
        Public FinancialRatiosBalanceSource As String = ""
        Public FinancialRatiosEndDate As Date = Nothing
        Public FinancialRatiosShowFiveYear As String = ""
        Public ProductionUnitCostingReportType As String = ""
        Public ProductionUnitCostingMethod As String = ""
        Public ProductionUnitCostingQuantity As Decimal
        Public ProductionUnitCostingQuantityLabel As String = ""
        Public ProductionUnitCostingShowFiveYear As String = ""
        Public AverageSalePriceStartDate As Date = Nothing
        Public AverageSalePriceEndDate As Date = Nothing
        Public AverageSalePriceShowZero As String = ""
        Public AverageSalePriceShowFiveYear As String = ""
        Public EfficiencyMeasuresCategory As Integer
        Public EfficiencyMeasuresShowFiveYear As String = ""
        Public EfficiencyMeasuresAccountingMethod As String = ""
        Public CostOfProductionCommodityId As Integer
        Public CostOfProductionQuantity As Decimal
        Public CostOfProductionCategory As Integer
        Public CostOfProductionShowFiveYear As String = ""
        Public EfficiencyMeasuresShowChart As String = ""

    End Class


    ''' <summary>
    ''' WCB is a Boolean, while TaxableCode, T4BoxNo and RL1BoxNo are strings defaulting to "".
    ''' </summary>
    Private Class iclsBenefits
        'local variable(s) to hold property value(s)
        Public BenefitNo As Integer
        Public Name As String = ""
        Public TaxableCode As String = ""
        Public T4BoxNo As String = ""
        Public ExpenseAcctNo As Integer
        Public RL1BoxNo As String = ""
        Public HSF As String = ""
        Public WCB As Boolean

    End Class


    ''' <summary>
    ''' Holds twelve period amounts, P1 to P12, and a Total for one account in one year; this class
    ''' does not compute Total from the periods.
    ''' </summary>
    Private Class iclsBudget
        'local variable(s) to hold property value(s)
        Public Year As Integer
        Public SectionCode As String = ""
        Public AcctNo As Integer
        Public Description As String = ""
        Public ClassCode As String = ""
        Public P1 As Decimal
        Public P2 As Decimal
        Public P3 As Decimal
        Public P4 As Decimal
        Public P5 As Decimal
        Public P6 As Decimal
        Public P7 As Decimal
        Public P8 As Decimal
        Public P9 As Decimal
        Public P10 As Decimal
        Public P11 As Decimal
        Public P12 As Decimal
        Public Total As Decimal

    End Class


    ''' <summary>
    ''' The Date fields default to the type's default value and the strings to "". GSTRate and
    ''' PSTRate are Decimals with no scale set here.
    ''' </summary>
    Private Class iclsBusinessInfo
        'local variable(s) to hold property value(s)
        Public Name As String = ""
        Public Address1 As String = ""
        Public Address2 As String = ""
        Public Town As String = ""
        Public Province As String = ""
        Public PostalCode As String = ""
        Public Phone As String = ""
        Public Fax As String = ""
        Public EMail As String = ""
        Public TypeOfBusiness As String = ""
        Public FiscalYearEnd As Date = Nothing

		Public StartupDate As Date = Nothing
		Public GSTRate As Decimal
		Public PSTRate As Decimal
		Public GSTRegistrationNo As String = ""
		Public LastGSTRemitDate As Date = Nothing
        Public PSTRegistrationNo As String = ""
        Public LastPSTRemitDate As Date = Nothing
		Public PhoneEvening As String = ""
		Public GSTName As String = ""
		Public PSTName As String = ""
		Public PSTBasis As String = ""
		Public PSTDetail As String = ""
		Public FiscalYearBeg As Date = Nothing
        Public QuebecEnterpriseNumber As String = ""
        Public BusinessInfoID As Integer

    End Class


    ''' <summary>
    ''' Holds one acreage figure per GroupingId.
    ''' </summary>
    Private Class iclsCAISCrop
		
		Public GroupingId As Integer
		Public Acres As Decimal

	End Class	'iclsCAISCrop


    ''' <summary>
    ''' Keys unsalvageable acres by account and inventory grade.
    ''' </summary>
    Private Class iclsCAISCropUnsalvageable
		
		Public AcctNo As Integer
		Public InventoryGradeId As Integer
		Public Acres As Decimal

    End Class	'iclsCAISCropUnsalvageable


    ''' <summary>
    ''' Holds untyped values as text keyed by year, section and key; CAISYear is a String, not an
    ''' Integer.
    ''' </summary>
    Private Class iclsCAISOther
        'local variable(s) to hold property value(s)
        Public CAISYear As String = ""
        Public SectionName As String = ""
        Public KeyValue As String = ""
        Public TextValue As String = ""

    End Class


    ''' <summary>
    ''' Selected is a string flag rather than a Boolean.
    ''' </summary>
    Private Class iclsCapitalAssetMerge
        'local variable(s) to hold property value(s)
        Public AssetNo As Integer
        Public AssetDescription As String = ""
        Public CCAClass As String = ""
        Public Selected As String = ""

    End Class


    ''' <summary>
    ''' Holds one asset row. Unset Decimals are 0, and DisposalDate keeps the default Date value
    ''' until it is assigned, while TimeStamp here is a String.
    ''' </summary>
    Private Class iclsCapitalAssets
        'local variable(s) to hold property value(s)
        Public AssetNo As Integer
        Public CCAClass As String = ""
        Public AssetKey As String = ""
        Public AssetDescription As String = ""
        Public SerialNo As String = ""
        Public PurchaseDate As Date = Nothing
        Public OriginalCost As Decimal
        Public AdjustedCost As Decimal
        Public MarketValue As Decimal
        Public GSTPaid As Decimal
        Public BusinessPercent As Decimal
        Public BusinessAdjCost As Decimal
        Public PersonalAdjCost As Decimal
        Public PersonalPortionAcct As Integer
        Public DisposalDate As Date = Nothing
        Public DisposalAmount As Decimal
        Public DisposalGST As Decimal
        Public CapitalGain As Decimal
        Public MgtDepType As String = ""
        Public AssetLife As Integer
        Public SalvageValue As Decimal
        Public CurrentAge As Integer
        Public TimeStamp As String = ""
        Public PSTPaid As Decimal
        Public DisposalPST As Decimal
        Public DepreciationRate As Decimal
        Public NetBookValue As Decimal
        Public RowID As String = ""
        Public ScreenPSTAmount As Decimal

    End Class


    ''' <summary>
    ''' Type is bracketed because Type is a keyword in Visual Basic.
    ''' </summary>
    Private Class iclsCardFile
        'local variable(s) to hold property value(s)
        Public CardNo As Integer
        Public [Type] As String = ""
        Public Company As String = ""
        Public LastName As String = ""
        Public FirstName As String = ""
        Public Address1 As String = ""
        Public Address2 As String = ""
        Public Town As String = ""
        Public Province As String = ""
        Public PostalCode As String = ""
        Public Phone As String = ""
        Public Fax As String = ""
        Public EMail As String = ""
        Public Contact As String = ""
        Public CreditLimit As Decimal
        Public LastPaymentDate As Date = Nothing
        Public LastStatementDate As Date = Nothing
        Public Notes As String = ""
        Public RowID As String = ""
        Public Cell As String = ""

    End Class


    ''' <summary>
    ''' Holds twelve periods plus Total and LastYear per account. Mode, Section and Lock are strings
    ''' defaulting to "".
    ''' </summary>
    Private Class iclsCashFlow
        'local variable(s) to hold property value(s)
        Public Mode As String = ""
        Public Year As Integer
        Public Section As String = ""
        Public AcctNo As Integer
        Public Description As String = ""
        Public ClassCode As String = ""
        Public Lock As String = ""
        Public P1 As Decimal
        Public P2 As Decimal
        Public P3 As Decimal
        Public P4 As Decimal
        Public P5 As Decimal
        Public P6 As Decimal
        Public P7 As Decimal
        Public P8 As Decimal
        Public P9 As Decimal
        Public P10 As Decimal
        Public P11 As Decimal
        Public P12 As Decimal
        Public Total As Decimal
        Public LastYear As Decimal

    End Class


    ''' <summary>
    ''' The rates are Decimals with no range checked here, and BookValAcctNo and AccDepAcctNo
    ''' default to 0 when not set.
    ''' </summary>
    Private Class iclsCCASchedule
        'local variable(s) to hold property value(s)
        Public CCANo As Integer
        Public ClassNo As String = ""
        Public AssetNo As Integer
        Public BegBal As Decimal
        Public Purchases As Decimal
        Public Disposals As Decimal
        Public MaxCCARate As Decimal
        Public UserCCARate As Decimal
        Public BookValAcctNo As Integer
        Public AccDepAcctNo As Integer
		Public RowID As String = ""

	End Class	'iclsCCASchedule


    ''' <summary>
    ''' Has the same fields in the same order as iclsCCASchedule, so values can be copied across one
    ''' field at a time.
    ''' </summary>
    Private Class iclsCCATerminalLoss
        'local variable(s) to hold property value(s)
        Public CCANo As Integer
        Public ClassNo As String = ""
        Public AssetNo As Integer
        Public BegBal As Decimal
        Public Purchases As Decimal
        Public Disposals As Decimal
        Public MaxCCARate As Decimal
        Public UserCCARate As Decimal
        Public BookValAcctNo As Integer
        Public AccDepAcctNo As Integer
		Public RowID As String = ""

	End Class	'iclsCCATerminalLoss


    ''' <summary>
    ''' The three Desc, Qty, Amt and YTD groups are fixed numbered fields, so a fourth group would
    ''' need new fields.
    ''' </summary>
    Private Class iclsChequeDetail
        'local variable(s) to hold property value(s)
        Public ChequeNo As Integer
        Public LineNo As Integer
        Public Description As String = ""
        Public InvoiceNo As String = ""
        Public Amount As Decimal
        Public GST As Decimal
        Public PST As Decimal
        Public Desc1 As String = ""
        Public Qty1 As Decimal
        Public Amt1 As Decimal
        Public YTD1 As Decimal
        Public Desc2 As String = ""
        Public Qty2 As Decimal
        Public Amt2 As Decimal
        Public YTD2 As Decimal
        Public Desc3 As String = ""
        Public Qty3 As Decimal
        Public Amt3 As Decimal
        Public YTD3 As Decimal

    End Class


    ''' <summary>
    ''' ComputerCheques, ChequeDeleteAfterPrint and ChequesQueued are string flags, and
    ''' ChequeTemplateId defaults to 0.
    ''' </summary>
    Private Class iclsChequeInfo
        'local variable(s) to hold property value(s)
        Public ComputerCheques As String = ""
        Public ChequeNumToPrint As Integer
        Public ChequePrinterName As String = ""
        Public ChequeDeleteAfterPrint As String = ""
        Public ChequesQueued As String = ""
		Public ChequeTemplateId As Integer

	End Class	'iclsChequeInfo


    ''' <summary>
    ''' Printed and Deleted are strings, and ChequeDate keeps the default Date value until it is
    ''' assigned.
    ''' </summary>
    Private Class iclsChequeQueue
        'local variable(s) to hold property value(s)
        Public ChequeNo As Integer
        Public ChequeDate As Date = Nothing
        Public ChequeNumber As String = ""
        Public DocumentNumber As String = ""
        Public CompanyInfo As String = ""
        Public PayeeInfo As String = ""
        Public AmountVal As Decimal
        Public AmountText As String = ""
        Public Printed As String = ""
        Public RefTransNo As Integer
        Public ChequeType As String = ""
        Public PayPeriod As String = ""
        Public EmployeeNumber As String = ""
        Public Deleted As String = ""

    End Class


    ''' <summary>
    ''' Every position is an X and Y pair of Decimals defaulting to 0, and the Show settings are
    ''' held as strings.
    ''' </summary>
    Private Class iclsChequeTemplate
        'local variable(s) to hold property value(s)
        Public ChequeTemplateId As Integer
        Public ChequeTemplateName As String = ""
        Public ChequePaperType As String = ""
        Public ChequeDateFormat As String = ""
        Public ChequeStubFormat As String = ""
        Public CompanyLogoShow As String = ""
        Public BusinessInformationShow As String = ""
        Public ChequeNumberShow As String = ""
        Public DateFormatShow As String = ""
        Public DollarSignShow As String = ""
        Public CompanyLogoX As Decimal
        Public CompanyLogoY As Decimal
        Public BusinessInformationX As Decimal
        Public BusinessInformationY As Decimal
        Public ChequeNumberX As Decimal
        Public ChequeNumberY As Decimal
        Public Date1X As Decimal
        Public Date1Y As Decimal
        Public Date2X As Decimal
        Public Date2Y As Decimal
        Public Date3X As Decimal
        Public Date3Y As Decimal
        Public Date4X As Decimal
        Public Date4Y As Decimal
        Public Date5X As Decimal
        Public Date5Y As Decimal
        Public Date6X As Decimal
        Public Date6Y As Decimal
        Public Date7X As Decimal
        Public Date7Y As Decimal
        Public Date8X As Decimal
        Public Date8Y As Decimal
        Public AmountWordsX As Decimal
        Public AmountWordsY As Decimal
        Public AmountX As Decimal
        Public AmountY As Decimal
        Public PayeeInformationX As Decimal
        Public PayeeInformationY As Decimal
        ''' <summary>
        ''' CompanyLogo has no initializer, so it is Nothing until a byte array is assigned, unlike
        ''' the string fields, which start as "".
        ''' </summary>
        Public CompanyLogo() As Byte
        Public SinglePayeeLineShow As String = ""
        Public SinglePayeeLineX As Decimal
        Public SinglePayeeLineY As Decimal

    End Class


    ''' <summary>
    ''' Enabled is a Boolean that defaults to False.
    ''' </summary>
    Private Class iclsCommodities
        'local variable(s) to hold property value(s)
        Public CommodityId As Integer
        Public Description As String = ""
        Public QuantityLabel As String = ""
        Public Enabled As Boolean

    End Class


    ''' <summary>
    ''' Version is an Integer defaulting to 0, and LastBackedUpTime keeps the default Date value
    ''' until it is assigned.
    ''' </summary>
    Private Class iclsDatabaseInfo
        'local variable(s) to hold property value(s)
        Public Version As Integer
        Public Password As String = ""
        Public StarterFile As String = ""
        Public LastBackedUpTime As Date = Nothing
        Public LastBackedUpLocation As String = ""

    End Class


    ''' <summary>
    ''' The rate and maximum are Decimals, and the four account-number fields default to 0 when no
    ''' account is set.
    ''' </summary>
    Private Class iclsDeductions
        'local variable(s) to hold property value(s)
        Public DeductionNo As Integer
        Public Name As String = ""
        Public SourceDeduction As String = ""
        Public Tag As String = ""
        Public MaxAnnualContribution As Decimal
        Public LiabilityAcctNo As Integer
        Public EmpShareRate As Decimal
        Public EmpExpAcctNo As Integer
        Public ExpenseAcctNo As Integer
        Public IncomeAcctNo As Integer
        Public RL1BoxNo As String = ""
		Public T4BoxNo As String = ""

	End Class


    ''' <summary>
    ''' Links an employee to a benefit with an amount. The same EmployeeNo and BenefitNo pair could
    ''' appear in more than one instance, since nothing here prevents it.
    ''' </summary>
    Private Class iclsEmployeeBenefits

        Public EmployeeNo As Integer
        Public BenefitNo As Integer
		Public Amount As Decimal

    End Class	'iclsEmployeeBenefits


    ''' <summary>
    ''' Links an employee to a deduction with one Decimal amount.
    ''' </summary>
    Private Class iclsEmployeeDeductions

        Public EmployeeNo As Integer
        Public DeductionNo As Integer
		Public Amount As Decimal

    End Class	'iclsEmployeeDeductions


    ''' <summary>
    ''' Hours, Rate and Amount are stored separately, and this class does not derive any one of them
    ''' from the others.
    ''' </summary>
    Private Class iclsEmployeePayTypes

        Public EmployeeNo As Integer
        Public PayTypeNo As Integer
        Public Hours As Decimal
        Public Rate As Decimal
		Public Amount As Decimal

	End Class	'iclsEmployeePayTypes


    Partial Private Class iclsEmployees
        'local variable(s) to hold property value(s)
        Public EmployeeNo As Integer
        ''' <summary>
        ''' These Date fields have no initializer but still start at the default Date value, so an
        ''' unset DateTerminated cannot be told apart from that value by type alone.
        ''' </summary>
        Public DateOfBirth As Date
        Public PayCycle As Integer
        Public DateHired As Date
        Public DateTerminated As Date
        Public AccruedVacationPay As Decimal
        Public VacationExpAcctNo As Integer
        Public LastAdvance As Decimal
        Public AccruedAdvances As Decimal
        Public TD1ClaimF As Decimal
        Public TD1ClaimP As Decimal
        Public SINExpiryDate As Date
        Public WCBRate As Decimal

	End Class

End Class
End Namespace

''' <summary>
''' Maps the Preferences table to clsGXPreferences objects, using SQL text built by string
''' concatenation and run on glbConnections.Connection. Reads go from GetSelectString through
''' GetDataReader to GetList or GetTopList, which call MapToObject once per row; the count helpers
''' ask the connection for row counts instead. Insert and Update put most values straight into the
''' text through DbString or DbStringFK, but bind the two report logos and the invoice logo as named
''' command parameters. One record is kept in a shared cache: GetRecord fills it lazily from the
''' first row, SetRecord replaces it, and ResetRecord and each completed Update clear it so the next
''' GetRecord rereads the table. The column list appears in GetSelectString, MapToObject, Insert and
''' Update, and a column added to one must be added to all four.
''' </summary>
Class prvGXPreferences

	''' <summary>
	''' Cached preferences record shared by every caller in the process; Nothing means it has not
	''' been loaded. GetRecord hands out this same instance to all callers, so one caller's edits to
	''' it are seen by the others until SetRecord, ResetRecord or Update replaces or clears it.
	''' </summary>
	Private Shared mobjPreferences As clsGXPreferences = Nothing

#Region " SQL "

	''' <summary>
	''' Row-limited form of the query, used by GetTopList. It reuses the full SELECT text so the
	''' column list lives in one place. Without an ORDER BY, the database decides which rows the
	''' limit keeps.
	''' </summary>
	Private Shared Function GetSelectString(strWhere As String, strOrderBy As String, intRows As Integer) As String
		Dim strSQL As String = GetSelectString(strWhere, strOrderBy)
		' Substring(7) removes exactly the "SELECT " prefix that the other overload always starts
		' with. For intRows = 5 the text becomes SELECT TOP( plus DbString's rendering of 5, then
		' ") [RowID], ...", with any WHERE and ORDER BY kept. Changing that prefix in the other
		' overload would cut the column list in the wrong place.
		strSQL = "SELECT TOP(" & DbString(intRows) & ") " & strSQL.Substring(7)
		Return strSQL
	End Function

	''' <summary>
	''' Builds the full SELECT over every Preferences column. strWhere and strOrderBy are bare SQL
	''' fragments without their keywords and are appended unchanged, so callers must quote values
	''' themselves, as the ByXxx helpers do with DbStringFK. Len returns 0 for both an empty string
	''' and Nothing, so either one leaves that clause out.
	''' </summary>
	Private Shared Function GetSelectString(strWhere As String, strOrderBy As String) As String
		Dim strSQL As String = "SELECT "
		' Adding or removing a column means changing this list, MapToObject, Insert and Update
		' together.
		strSQL &= "[RowID], [PreferenceID], [Password], [SubtractTaxesFromTotal], [ShowPrintDateOnReports], [ShowNextTransactionNumber], [BackupReminderDays], [ShowReversed], [ShowDocumentNumberUsedWarning], [DefaultDate], [AgriStabilityProvince], [ShowStartupScreen], [ShowPSA], [ShowDetailedInventory], [ShowTransactionsCommodities], [ChequingAccountID], [GSTReceivableContactID], [GSTPayableContactID], [PSTReceivableContactID], [PSTPayableContactID], [POSCashContactID], [POSBankAccountID], [ShowCashFlowInventoryRows], [ShowCashFlowLastYearColumn], [InvoiceCopiesToPrint], [NextInvoiceNumber], [InvoicePrinterName], [StatementCopiesToPrint], [StatementPrinterName], [StatementFormat], [PrintCompanyNameOnStatement], [StatementMessage], [ChequePrinterName], [ChequeTemplateID], [ChequePrintImmediately], [ImagesFolder], [AppUserID], [AppPassword], [FairMarketValueView], [ShowCapitalAssets], [ShowPOS], [ShowEnterprises], [ShowBenchmarking], [ShowBudget], [ShowCashflow], [ShowAssetDepreciation], [ShowOptMandInventory], [ShowFMV], [ShowBankRec], [ShowLoanCalculator], [ShowDataImport], [ShowDataExport], [ShowStatements], [ShowCheques], [ReportLogoLeft], [ReportLogoRight], [ReportFooter], [InvoiceTemplate], [InvoiceDateFormat], [InvoiceShowUnitPrice], [InvoiceFont], [InvoiceColour], [InvoiceLogo], [InvoiceGreeting], [InvoiceTerms1], [InvoiceTerms2], [ShowPayroll], [ShowContactsLastNameFirst] "
		strSQL &= "FROM [Preferences]"

		If Len(strWhere) > 0 Then
			strSQL &= " WHERE " & strWhere
		End If

		If Len(strOrderBy) > 0 Then
			strSQL = strSQL & " ORDER BY " & strOrderBy
		End If

		Return strSQL
	End Function

#End Region

#Region " Exists / Count "

	''' <summary>
	''' True when at least one row has this PreferenceID. The value is quoted with DbString here,
	''' whereas ExistsByRowID quotes with DbStringFK.
	''' </summary>
	Public Shared Function Exists(strPreferenceID As String) As Boolean
		Dim strWhere As String = String.Empty
		strWhere &= "[PreferenceID] = " & DbString(strPreferenceID)
		Return Count(strWhere) > 0
	End Function

	''' <summary>
	''' Requires exactly one match. Zero rows and two or more rows with the same RowID both give
	''' False, unlike Exists, which accepts any positive count.
	''' </summary>
	Public Shared Function ExistsByRowID(strRowID As String) As Boolean
		Return glbConnections.Connection.Count("[Preferences]", "[RowID] = " & DbStringFK(strRowID)) = 1
	End Function

	''' <summary>
	''' strWhere is passed to the connection unchanged. The callers in this class pass a bare
	''' condition without the WHERE keyword.
	''' </summary>
	Public Shared Function Count(strWhere As String) As Integer
		Return glbConnections.Connection.Count("[Preferences]", strWhere)
	End Function

#End Region

#Region " PK WHERE "

	''' <summary>
	''' The returned text starts with " WHERE ", so Update appends it directly after its last SET
	''' item. Rows are matched on PreferenceID, not RowID, so an object whose PreferenceID has
	''' changed since it was read updates a different row or none. obj is only read, even though it
	''' is passed ByRef.
	''' </summary>
	Private Shared Function GetPkWhereClause(ByRef obj As clsGXPreferences) As String
		Dim strWhere As String
		strWhere = " WHERE "
		strWhere &= "[PreferenceID] = " & DbString(obj.PreferenceID)
		Return strWhere
	End Function

#End Region

#Region " Data Reader / Dataset Functions "

	''' <summary>
	''' The reader comes back open. The caller owns it and must Close it, as GetList and GetTopList
	''' do after reading every row.
	''' </summary>
	Public Shared Function GetDataReader(strWhere As String, strOrderBy As String) As clsDbReader
		Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
	End Function

	''' <summary>
	''' Same as the overload above, but limited to intRows rows through the TOP form of the query.
	''' </summary>
	Public Shared Function GetDataReader(strWhere As String, strOrderBy As String, intRows As Integer) As clsDbReader
		Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
	End Function

	''' <summary>
	''' Loads the whole result into a DataSet in one call, so no reader is returned for the caller
	''' to close.
	''' </summary>
	Public Shared Function GetDataSet(strWhere As String, strOrderBy As String) As DataSet
		Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
	End Function

#End Region

#Region " Read "

	''' <summary>
	''' Builds a fresh object from the reader's current row, one MapValue call per column named in
	''' clsGXPreferences.Columns. It does not advance the reader, so the caller must call Read
	''' first, and each row yields a separate object.
	''' </summary>
	Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXPreferences

		Dim obj As New clsGXPreferences

		rdr.MapValue(obj.RowID, clsGXPreferences.Columns.RowID)
		rdr.MapValue(obj.PreferenceID, clsGXPreferences.Columns.PreferenceID)
		rdr.MapValue(obj.Password, clsGXPreferences.Columns.Password)
		rdr.MapValue(obj.SubtractTaxesFromTotal, clsGXPreferences.Columns.SubtractTaxesFromTotal)
		rdr.MapValue(obj.ShowPrintDateOnReports, clsGXPreferences.Columns.ShowPrintDateOnReports)
		rdr.MapValue(obj.ShowNextTransactionNumber, clsGXPreferences.Columns.ShowNextTransactionNumber)
		rdr.MapValue(obj.BackupReminderDays, clsGXPreferences.Columns.BackupReminderDays)
		rdr.MapValue(obj.ShowReversed, clsGXPreferences.Columns.ShowReversed)
		rdr.MapValue(obj.ShowDocumentNumberUsedWarning, clsGXPreferences.Columns.ShowDocumentNumberUsedWarning)
		rdr.MapValue(obj.DefaultDate, clsGXPreferences.Columns.DefaultDate)
		rdr.MapValue(obj.AgriStabilityProvince, clsGXPreferences.Columns.AgriStabilityProvince)
		rdr.MapValue(obj.ShowStartupScreen, clsGXPreferences.Columns.ShowStartupScreen)
		rdr.MapValue(obj.ShowPSA, clsGXPreferences.Columns.ShowPSA)
		rdr.MapValue(obj.ShowDetailedInventory, clsGXPreferences.Columns.ShowDetailedInventory)
		rdr.MapValue(obj.ShowTransactionsCommodities, clsGXPreferences.Columns.ShowTransactionsCommodities)
		rdr.MapValue(obj.ChequingAccountID, clsGXPreferences.Columns.ChequingAccountID)
		rdr.MapValue(obj.GSTReceivableContactID, clsGXPreferences.Columns.GSTReceivableContactID)
		rdr.MapValue(obj.GSTPayableContactID, clsGXPreferences.Columns.GSTPayableContactID)
		rdr.MapValue(obj.PSTReceivableContactID, clsGXPreferences.Columns.PSTReceivableContactID)
		rdr.MapValue(obj.PSTPayableContactID, clsGXPreferences.Columns.PSTPayableContactID)
		rdr.MapValue(obj.POSCashContactID, clsGXPreferences.Columns.POSCashContactID)
		rdr.MapValue(obj.POSBankAccountID, clsGXPreferences.Columns.POSBankAccountID)
		rdr.MapValue(obj.ShowCashFlowInventoryRows, clsGXPreferences.Columns.ShowCashFlowInventoryRows)
		rdr.MapValue(obj.ShowCashFlowLastYearColumn, clsGXPreferences.Columns.ShowCashFlowLastYearColumn)
		rdr.MapValue(obj.InvoiceCopiesToPrint, clsGXPreferences.Columns.InvoiceCopiesToPrint)
		rdr.MapValue(obj.NextInvoiceNumber, clsGXPreferences.Columns.NextInvoiceNumber)
		rdr.MapValue(obj.InvoicePrinterName, clsGXPreferences.Columns.InvoicePrinterName)
		rdr.MapValue(obj.StatementCopiesToPrint, clsGXPreferences.Columns.StatementCopiesToPrint)
		rdr.MapValue(obj.StatementPrinterName, clsGXPreferences.Columns.StatementPrinterName)
		rdr.MapValue(obj.StatementFormat, clsGXPreferences.Columns.StatementFormat)
		rdr.MapValue(obj.PrintCompanyNameOnStatement, clsGXPreferences.Columns.PrintCompanyNameOnStatement)
		rdr.MapValue(obj.StatementMessage, clsGXPreferences.Columns.StatementMessage)
		rdr.MapValue(obj.ChequePrinterName, clsGXPreferences.Columns.ChequePrinterName)
		rdr.MapValue(obj.ChequeTemplateID, clsGXPreferences.Columns.ChequeTemplateID)
		rdr.MapValue(obj.ChequePrintImmediately, clsGXPreferences.Columns.ChequePrintImmediately)
		rdr.MapValue(obj.ImagesFolder, clsGXPreferences.Columns.ImagesFolder)
		rdr.MapValue(obj.AppUserID, clsGXPreferences.Columns.AppUserID)
		rdr.MapValue(obj.AppPassword, clsGXPreferences.Columns.AppPassword)
		rdr.MapValue(obj.FairMarketValueView, clsGXPreferences.Columns.FairMarketValueView)
		rdr.MapValue(obj.ShowCapitalAssets, clsGXPreferences.Columns.ShowCapitalAssets)
		rdr.MapValue(obj.ShowPOS, clsGXPreferences.Columns.ShowPOS)
		rdr.MapValue(obj.ShowEnterprises, clsGXPreferences.Columns.ShowEnterprises)
		rdr.MapValue(obj.ShowBenchmarking, clsGXPreferences.Columns.ShowBenchmarking)
		rdr.MapValue(obj.ShowBudget, clsGXPreferences.Columns.ShowBudget)
		rdr.MapValue(obj.ShowCashflow, clsGXPreferences.Columns.ShowCashflow)
		rdr.MapValue(obj.ShowAssetDepreciation, clsGXPreferences.Columns.ShowAssetDepreciation)
		rdr.MapValue(obj.ShowOptMandInventory, clsGXPreferences.Columns.ShowOptMandInventory)
		rdr.MapValue(obj.ShowFMV, clsGXPreferences.Columns.ShowFMV)
		rdr.MapValue(obj.ShowBankRec, clsGXPreferences.Columns.ShowBankRec)
		rdr.MapValue(obj.ShowLoanCalculator, clsGXPreferences.Columns.ShowLoanCalculator)
		rdr.MapValue(obj.ShowDataImport, clsGXPreferences.Columns.ShowDataImport)
		rdr.MapValue(obj.ShowDataExport, clsGXPreferences.Columns.ShowDataExport)
		rdr.MapValue(obj.ShowStatements, clsGXPreferences.Columns.ShowStatements)
		rdr.MapValue(obj.ShowCheques, clsGXPreferences.Columns.ShowCheques)
		rdr.MapValue(obj.ReportLogoLeft, clsGXPreferences.Columns.ReportLogoLeft)
		rdr.MapValue(obj.ReportLogoRight, clsGXPreferences.Columns.ReportLogoRight)
		rdr.MapValue(obj.ReportFooter, clsGXPreferences.Columns.ReportFooter)
		rdr.MapValue(obj.InvoiceTemplate, clsGXPreferences.Columns.InvoiceTemplate)
		rdr.MapValue(obj.InvoiceDateFormat, clsGXPreferences.Columns.InvoiceDateFormat)
		rdr.MapValue(obj.InvoiceShowUnitPrice, clsGXPreferences.Columns.InvoiceShowUnitPrice)
		rdr.MapValue(obj.InvoiceFont, clsGXPreferences.Columns.InvoiceFont)
		rdr.MapValue(obj.InvoiceColour, clsGXPreferences.Columns.InvoiceColour)
		rdr.MapValue(obj.InvoiceLogo, clsGXPreferences.Columns.InvoiceLogo)
		rdr.MapValue(obj.InvoiceGreeting, clsGXPreferences.Columns.InvoiceGreeting)
		rdr.MapValue(obj.InvoiceTerms1, clsGXPreferences.Columns.InvoiceTerms1)
		rdr.MapValue(obj.InvoiceTerms2, clsGXPreferences.Columns.InvoiceTerms2)
		rdr.MapValue(obj.ShowPayroll, clsGXPreferences.Columns.ShowPayroll)
		rdr.MapValue(obj.ShowContactsLastNameFirst, clsGXPreferences.Columns.ShowContactsLastNameFirst)

		Return obj

	End Function

	''' <summary>
	''' Always queries the table and leaves the cache alone, so it sees changes made since GetRecord
	''' last loaded. It reads every row and returns the first. With no ORDER BY, the database
	''' decides which row comes first when several exist. Returns Nothing on an empty table.
	''' </summary>
	Public Shared Function GetRecordNoCache() As clsGXPreferences
		Dim objList As List(Of clsGXPreferences) = GetListAll()
		If objList.Count > 0 Then
			Return objList(0)
		Else
			Return Nothing
		End If
	End Function

	''' <summary>
	''' Lazy cache: the first call reads all rows and keeps the first one, and later calls return
	''' that instance without touching the database until the cache is cleared. On an empty table it
	''' returns Nothing and leaves the cache empty, so every call queries again until a row exists.
	''' </summary>
	Public Shared Function GetRecord() As clsGXPreferences
		If mobjPreferences IsNot Nothing Then
			Return mobjPreferences
		Else
			Dim objList As List(Of clsGXPreferences) = GetListAll()
			If objList.Count > 0 Then
				mobjPreferences = objList(0)
				Return objList(0)
			Else
				Return Nothing
			End If
		End If
	End Function

	''' <summary>
	''' Replaces the cached record without writing anything to the database. Passing Nothing has the
	''' same effect as ResetRecord.
	''' </summary>
	Public Shared Sub SetRecord(ByVal obj As clsGXPreferences)
		mobjPreferences = obj
	End Sub

	''' <summary>
	''' Clears the cache so the next GetRecord rereads the table. It always returns True.
	''' </summary>
	Public Shared Function ResetRecord() As Boolean
		mobjPreferences = Nothing
		Return True
	End Function

	''' <summary>
	''' Reads every matching row into a new list. An empty result gives an empty list, never
	''' Nothing. The reader is closed only after the loop has consumed all rows.
	''' </summary>
	Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXPreferences)
		Dim objList As New List(Of clsGXPreferences)
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
		While rdr.Read
			objList.Add(MapToObject(rdr))
		End While
		rdr.Close()
		Return objList
	End Function

	''' <summary>
	''' Same as GetList but uses the TOP query, so at most intRows objects come back. Pass
	''' strOrderBy to choose which rows those are.
	''' </summary>
	Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXPreferences)
		Dim objList As New List(Of clsGXPreferences)
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)
		While rdr.Read
			objList.Add(MapToObject(rdr))
		End While
		rdr.Close()
		Return objList
	End Function

	''' <summary>
	''' Empty strings make GetSelectString omit both WHERE and ORDER BY, so every row is returned in
	''' whatever order the database gives.
	''' </summary>
	Public Shared Function GetListAll() As List(Of clsGXPreferences)
		Return GetList("", "")
	End Function

	''' <summary>
	''' Each CountBy/GetListBy pair below filters on one foreign-key column. The key is quoted with
	''' DbStringFK, the same function Insert and Update use to write that column, so a key is
	''' rendered the same way when written and when searched. The CountBy form only counts rows; the
	''' GetListBy form returns full objects.
	''' </summary>
	Public Shared Function CountByChequingAccountID(strChequingAccountID As String) As Integer
		Return glbConnections.Connection.Count("[Preferences]", "[ChequingAccountID] = " & DbStringFK(strChequingAccountID))
	End Function

	Public Shared Function GetListByChequingAccountID(strChequingAccountID As String) As List(Of clsGXPreferences)
		Return GetList("[ChequingAccountID] = " & DbStringFK(strChequingAccountID), "")
	End Function

	Public Shared Function CountByGSTReceivableContactID(strGSTReceivableContactID As String) As Integer
		Return glbConnections.Connection.Count("[Preferences]", "[GSTReceivableContactID] = " & DbStringFK(strGSTReceivableContactID))
	End Function

	Public Shared Function GetListByGSTReceivableContactID(strGSTReceivableContactID As String) As List(Of clsGXPreferences)
		Return GetList("[GSTReceivableContactID] = " & DbStringFK(strGSTReceivableContactID), "")
	End Function

	Public Shared Function CountByGSTPayableContactID(strGSTPayableContactID As String) As Integer
		Return glbConnections.Connection.Count("[Preferences]", "[GSTPayableContactID] = " & DbStringFK(strGSTPayableContactID))
	End Function

	Public Shared Function GetListByGSTPayableContactID(strGSTPayableContactID As String) As List(Of clsGXPreferences)
		Return GetList("[GSTPayableContactID] = " & DbStringFK(strGSTPayableContactID), "")
	End Function

	Public Shared Function CountByPSTReceivableContactID(strPSTReceivableContactID As String) As Integer
		Return glbConnections.Connection.Count("[Preferences]", "[PSTReceivableContactID] = " & DbStringFK(strPSTReceivableContactID))
	End Function

	Public Shared Function GetListByPSTReceivableContactID(strPSTReceivableContactID As String) As List(Of clsGXPreferences)
		Return GetList("[PSTReceivableContactID] = " & DbStringFK(strPSTReceivableContactID), "")
	End Function

	Public Shared Function CountByPSTPayableContactID(strPSTPayableContactID As String) As Integer
		Return glbConnections.Connection.Count("[Preferences]", "[PSTPayableContactID] = " & DbStringFK(strPSTPayableContactID))
	End Function

	Public Shared Function GetListByPSTPayableContactID(strPSTPayableContactID As String) As List(Of clsGXPreferences)
		Return GetList("[PSTPayableContactID] = " & DbStringFK(strPSTPayableContactID), "")
	End Function

	Public Shared Function CountByPOSCashContactID(strPOSCashContactID As String) As Integer
		Return glbConnections.Connection.Count("[Preferences]", "[POSCashContactID] = " & DbStringFK(strPOSCashContactID))
	End Function

	Public Shared Function GetListByPOSCashContactID(strPOSCashContactID As String) As List(Of clsGXPreferences)
		Return GetList("[POSCashContactID] = " & DbStringFK(strPOSCashContactID), "")
	End Function

	Public Shared Function CountByPOSBankAccountID(strPOSBankAccountID As String) As Integer
		Return glbConnections.Connection.Count("[Preferences]", "[POSBankAccountID] = " & DbStringFK(strPOSBankAccountID))
	End Function

	Public Shared Function GetListByPOSBankAccountID(strPOSBankAccountID As String) As List(Of clsGXPreferences)
		Return GetList("[POSBankAccountID] = " & DbStringFK(strPOSBankAccountID), "")
	End Function

	Public Shared Function CountByChequeTemplateID(strChequeTemplateID As String) As Integer
		Return glbConnections.Connection.Count("[Preferences]", "[ChequeTemplateID] = " & DbStringFK(strChequeTemplateID))
	End Function

	Public Shared Function GetListByChequeTemplateID(strChequeTemplateID As String) As List(Of clsGXPreferences)
		Return GetList("[ChequeTemplateID] = " & DbStringFK(strChequeTemplateID), "")
	End Function

#End Region

#Region " Write Functions "

	''' <summary>
	''' Writes obj as a new row and returns the value from ExecuteNonQuery. An empty RowID or
	''' PreferenceID is first filled with a new GUID from the connection. Because obj is a class
	''' instance, the caller's object keeps those IDs afterwards. Unlike Update, it does not clear
	''' the cached record.
	''' </summary>
	Public Shared Function Insert(ByRef obj As clsGXPreferences) As Integer
		Dim strSQL As String = ""

		' VB's = treats Nothing and "" as equal for strings, so a Nothing ID also gets a GUID
		' here.
		If obj.RowID = String.Empty Then
			obj.RowID = glbConnections.Connection.GetGuid
		End If

		' Update and Exists both key on PreferenceID, so it needs a value before the row is
		' written.
		If obj.PreferenceID = String.Empty Then
			obj.PreferenceID = glbConnections.Connection.GetGuid
		End If

		' Columns and values are matched by position, so this list and the VALUES list below must
		' keep the same order and the same count.
		strSQL = "INSERT INTO [Preferences] ("
		strSQL &= "[RowID],"
		strSQL &= "[PreferenceID],"
		strSQL &= "[Password],"
		strSQL &= "[SubtractTaxesFromTotal],"
		strSQL &= "[ShowPrintDateOnReports],"
		strSQL &= "[ShowNextTransactionNumber],"
		strSQL &= "[BackupReminderDays],"
		strSQL &= "[ShowReversed],"
		strSQL &= "[ShowDocumentNumberUsedWarning],"
		strSQL &= "[DefaultDate],"
		strSQL &= "[AgriStabilityProvince],"
		strSQL &= "[ShowStartupScreen],"
		strSQL &= "[ShowPSA],"
		strSQL &= "[ShowDetailedInventory],"
		strSQL &= "[ShowTransactionsCommodities],"
		strSQL &= "[ChequingAccountID],"
		strSQL &= "[GSTReceivableContactID],"
		strSQL &= "[GSTPayableContactID],"
		strSQL &= "[PSTReceivableContactID],"
		strSQL &= "[PSTPayableContactID],"
		strSQL &= "[POSCashContactID],"
		strSQL &= "[POSBankAccountID],"
		strSQL &= "[ShowCashFlowInventoryRows],"
		strSQL &= "[ShowCashFlowLastYearColumn],"
		strSQL &= "[InvoiceCopiesToPrint],"
		strSQL &= "[NextInvoiceNumber],"
		strSQL &= "[InvoicePrinterName],"
		strSQL &= "[StatementCopiesToPrint],"
		strSQL &= "[StatementPrinterName],"
		strSQL &= "[StatementFormat],"
		strSQL &= "[PrintCompanyNameOnStatement],"
		strSQL &= "[StatementMessage],"
		strSQL &= "[ChequePrinterName],"
		strSQL &= "[ChequeTemplateID],"
		strSQL &= "[ChequePrintImmediately],"
		strSQL &= "[ImagesFolder],"
		strSQL &= "[AppUserID],"
		strSQL &= "[AppPassword],"
		strSQL &= "[FairMarketValueView],"
		strSQL &= "[ShowCapitalAssets],"
		strSQL &= "[ShowPOS],"
		strSQL &= "[ShowEnterprises],"
		strSQL &= "[ShowBenchmarking],"
		strSQL &= "[ShowBudget],"
		strSQL &= "[ShowCashflow],"
		strSQL &= "[ShowAssetDepreciation],"
		strSQL &= "[ShowOptMandInventory],"
		strSQL &= "[ShowFMV],"
		strSQL &= "[ShowBankRec],"
		strSQL &= "[ShowLoanCalculator],"
		strSQL &= "[ShowDataImport],"
		strSQL &= "[ShowDataExport],"
		strSQL &= "[ShowStatements],"
		strSQL &= "[ShowCheques],"
		strSQL &= "[ReportLogoLeft],"
		strSQL &= "[ReportLogoRight],"
		strSQL &= "[ReportFooter],"
		strSQL &= "[InvoiceTemplate],"
		strSQL &= "[InvoiceDateFormat],"
		strSQL &= "[InvoiceShowUnitPrice],"
		strSQL &= "[InvoiceFont],"
		strSQL &= "[InvoiceColour],"
		strSQL &= "[InvoiceLogo],"
		strSQL &= "[InvoiceGreeting],"
		strSQL &= "[InvoiceTerms1],"
		strSQL &= "[InvoiceTerms2],"
		strSQL &= "[ShowPayroll],"
		strSQL &= "[ShowContactsLastNameFirst]) VALUES ("
		strSQL &= DbString(obj.RowID) & ","
		strSQL &= DbString(obj.PreferenceID) & ","
		strSQL &= DbString(obj.Password) & ","
		strSQL &= DbString(obj.SubtractTaxesFromTotal) & ","
		strSQL &= DbString(obj.ShowPrintDateOnReports) & ","
		strSQL &= DbString(obj.ShowNextTransactionNumber) & ","
		strSQL &= DbString(obj.BackupReminderDays) & ","
		strSQL &= DbString(obj.ShowReversed) & ","
		strSQL &= DbString(obj.ShowDocumentNumberUsedWarning) & ","
		strSQL &= DbString(obj.DefaultDate) & ","
		strSQL &= DbString(obj.AgriStabilityProvince) & ","
		strSQL &= DbString(obj.ShowStartupScreen) & ","
		strSQL &= DbString(obj.ShowPSA) & ","
		strSQL &= DbString(obj.ShowDetailedInventory) & ","
		strSQL &= DbString(obj.ShowTransactionsCommodities) & ","
		' Foreign-key columns go through DbStringFK rather than DbString, matching how the CountBy
		' and GetListBy lookups render the same columns.
		strSQL &= DbStringFK(obj.ChequingAccountID) & ","
		strSQL &= DbStringFK(obj.GSTReceivableContactID) & ","
		strSQL &= DbStringFK(obj.GSTPayableContactID) & ","
		strSQL &= DbStringFK(obj.PSTReceivableContactID) & ","
		strSQL &= DbStringFK(obj.PSTPayableContactID) & ","
		strSQL &= DbStringFK(obj.POSCashContactID) & ","
		strSQL &= DbStringFK(obj.POSBankAccountID) & ","
		strSQL &= DbString(obj.ShowCashFlowInventoryRows) & ","
		strSQL &= DbString(obj.ShowCashFlowLastYearColumn) & ","
		strSQL &= DbString(obj.InvoiceCopiesToPrint) & ","
		strSQL &= DbString(obj.NextInvoiceNumber) & ","
		strSQL &= DbString(obj.InvoicePrinterName) & ","
		strSQL &= DbString(obj.StatementCopiesToPrint) & ","
		strSQL &= DbString(obj.StatementPrinterName) & ","
		strSQL &= DbString(obj.StatementFormat) & ","
		strSQL &= DbString(obj.PrintCompanyNameOnStatement) & ","
		strSQL &= DbString(obj.StatementMessage) & ","
		strSQL &= DbString(obj.ChequePrinterName) & ","
		strSQL &= DbStringFK(obj.ChequeTemplateID) & ","
		strSQL &= DbString(obj.ChequePrintImmediately) & ","
		strSQL &= DbString(obj.ImagesFolder) & ","
		strSQL &= DbString(obj.AppUserID) & ","
		strSQL &= DbString(obj.AppPassword) & ","
		strSQL &= DbString(obj.FairMarketValueView) & ","
		strSQL &= DbString(obj.ShowCapitalAssets) & ","
		strSQL &= DbString(obj.ShowPOS) & ","
		strSQL &= DbString(obj.ShowEnterprises) & ","
		strSQL &= DbString(obj.ShowBenchmarking) & ","
		strSQL &= DbString(obj.ShowBudget) & ","
		strSQL &= DbString(obj.ShowCashflow) & ","
		strSQL &= DbString(obj.ShowAssetDepreciation) & ","
		strSQL &= DbString(obj.ShowOptMandInventory) & ","
		strSQL &= DbString(obj.ShowFMV) & ","
		strSQL &= DbString(obj.ShowBankRec) & ","
		strSQL &= DbString(obj.ShowLoanCalculator) & ","
		strSQL &= DbString(obj.ShowDataImport) & ","
		strSQL &= DbString(obj.ShowDataExport) & ","
		strSQL &= DbString(obj.ShowStatements) & ","
		strSQL &= DbString(obj.ShowCheques) & ","
		' These three columns take named placeholders instead of inlined text. Their values are
		' bound by AddParameter after the command is created, and each name there must match its
		' placeholder exactly.
		strSQL &= "@ParamReportLogoLeft,"
		strSQL &= "@ParamReportLogoRight,"
		strSQL &= DbString(obj.ReportFooter) & ","
		strSQL &= DbString(obj.InvoiceTemplate) & ","
		strSQL &= DbString(obj.InvoiceDateFormat) & ","
		strSQL &= DbString(obj.InvoiceShowUnitPrice) & ","
		strSQL &= DbString(obj.InvoiceFont) & ","
		strSQL &= DbString(obj.InvoiceColour) & ","
		strSQL &= "@ParamInvoiceLogo,"
		strSQL &= DbString(obj.InvoiceGreeting) & ","
		strSQL &= DbString(obj.InvoiceTerms1) & ","
		strSQL &= DbString(obj.InvoiceTerms2) & ","
		strSQL &= DbString(obj.ShowPayroll) & ","
		' Closes the VALUES list; the last value has no trailing comma.
		strSQL &= DbString(obj.ShowContactsLastNameFirst) & ");"

		' GetCommand builds the command from the finished SQL text, and the three logo parameters
		' are attached before it runs.
		Dim objDbCommand As clsDbCommand = glbConnections.Connection.GetCommand(strSQL)
		objDbCommand.AddParameter("@ParamReportLogoLeft", obj.ReportLogoLeft)
		objDbCommand.AddParameter("@ParamReportLogoRight", obj.ReportLogoRight)
		objDbCommand.AddParameter("@ParamInvoiceLogo", obj.InvoiceLogo)
		Return objDbCommand.ExecuteNonQuery
	End Function

	''' <summary>
	''' Rewrites every column except RowID and PreferenceID on the row whose PreferenceID matches
	''' obj, and returns the value from ExecuteNonQuery. RowID is ignored here, so two objects with
	''' the same PreferenceID update the same row.
	''' </summary>
	Public Shared Function Update(ByRef obj As clsGXPreferences) As Integer
		Dim strSQL As String = "UPDATE [Preferences] SET "
		strSQL &= "[Password] = " & DbString(obj.Password) & ","
		strSQL &= "[SubtractTaxesFromTotal] = " & DbString(obj.SubtractTaxesFromTotal) & ","
		strSQL &= "[ShowPrintDateOnReports] = " & DbString(obj.ShowPrintDateOnReports) & ","
		strSQL &= "[ShowNextTransactionNumber] = " & DbString(obj.ShowNextTransactionNumber) & ","
		strSQL &= "[BackupReminderDays] = " & DbString(obj.BackupReminderDays) & ","
		strSQL &= "[ShowReversed] = " & DbString(obj.ShowReversed) & ","
		strSQL &= "[ShowDocumentNumberUsedWarning] = " & DbString(obj.ShowDocumentNumberUsedWarning) & ","
		strSQL &= "[DefaultDate] = " & DbString(obj.DefaultDate) & ","
		strSQL &= "[AgriStabilityProvince] = " & DbString(obj.AgriStabilityProvince) & ","
		strSQL &= "[ShowStartupScreen] = " & DbString(obj.ShowStartupScreen) & ","
		strSQL &= "[ShowPSA] = " & DbString(obj.ShowPSA) & ","
		strSQL &= "[ShowDetailedInventory] = " & DbString(obj.ShowDetailedInventory) & ","
		strSQL &= "[ShowTransactionsCommodities] = " & DbString(obj.ShowTransactionsCommodities) & ","
		strSQL &= "[ChequingAccountID] = " & DbStringFK(obj.ChequingAccountID) & ","
		strSQL &= "[GSTReceivableContactID] = " & DbStringFK(obj.GSTReceivableContactID) & ","
		strSQL &= "[GSTPayableContactID] = " & DbStringFK(obj.GSTPayableContactID) & ","
		strSQL &= "[PSTReceivableContactID] = " & DbStringFK(obj.PSTReceivableContactID) & ","
		strSQL &= "[PSTPayableContactID] = " & DbStringFK(obj.PSTPayableContactID) & ","
		strSQL &= "[POSCashContactID] = " & DbStringFK(obj.POSCashContactID) & ","
		strSQL &= "[POSBankAccountID] = " & DbStringFK(obj.POSBankAccountID) & ","
		strSQL &= "[ShowCashFlowInventoryRows] = " & DbString(obj.ShowCashFlowInventoryRows) & ","
		strSQL &= "[ShowCashFlowLastYearColumn] = " & DbString(obj.ShowCashFlowLastYearColumn) & ","
		strSQL &= "[InvoiceCopiesToPrint] = " & DbString(obj.InvoiceCopiesToPrint) & ","
		strSQL &= "[NextInvoiceNumber] = " & DbString(obj.NextInvoiceNumber) & ","
		strSQL &= "[InvoicePrinterName] = " & DbString(obj.InvoicePrinterName) & ","
		strSQL &= "[StatementCopiesToPrint] = " & DbString(obj.StatementCopiesToPrint) & ","
		strSQL &= "[StatementPrinterName] = " & DbString(obj.StatementPrinterName) & ","
		strSQL &= "[StatementFormat] = " & DbString(obj.StatementFormat) & ","
		strSQL &= "[PrintCompanyNameOnStatement] = " & DbString(obj.PrintCompanyNameOnStatement) & ","
		strSQL &= "[StatementMessage] = " & DbString(obj.StatementMessage) & ","
		strSQL &= "[ChequePrinterName] = " & DbString(obj.ChequePrinterName) & ","
		strSQL &= "[ChequeTemplateID] = " & DbStringFK(obj.ChequeTemplateID) & ","
		strSQL &= "[ChequePrintImmediately] = " & DbString(obj.ChequePrintImmediately) & ","
		strSQL &= "[ImagesFolder] = " & DbString(obj.ImagesFolder) & ","
		strSQL &= "[AppUserID] = " & DbString(obj.AppUserID) & ","
		strSQL &= "[AppPassword] = " & DbString(obj.AppPassword) & ","
		strSQL &= "[FairMarketValueView] = " & DbString(obj.FairMarketValueView) & ","
		strSQL &= "[ShowCapitalAssets] = " & DbString(obj.ShowCapitalAssets) & ","
		strSQL &= "[ShowPOS] = " & DbString(obj.ShowPOS) & ","
		strSQL &= "[ShowEnterprises] = " & DbString(obj.ShowEnterprises) & ","
		strSQL &= "[ShowBenchmarking] = " & DbString(obj.ShowBenchmarking) & ","
		strSQL &= "[ShowBudget] = " & DbString(obj.ShowBudget) & ","
		strSQL &= "[ShowCashflow] = " & DbString(obj.ShowCashflow) & ","
		strSQL &= "[ShowAssetDepreciation] = " & DbString(obj.ShowAssetDepreciation) & ","
		strSQL &= "[ShowOptMandInventory] = " & DbString(obj.ShowOptMandInventory) & ","
		strSQL &= "[ShowFMV] = " & DbString(obj.ShowFMV) & ","
		strSQL &= "[ShowBankRec] = " & DbString(obj.ShowBankRec) & ","
		strSQL &= "[ShowLoanCalculator] = " & DbString(obj.ShowLoanCalculator) & ","
		strSQL &= "[ShowDataImport] = " & DbString(obj.ShowDataImport) & ","
		strSQL &= "[ShowDataExport] = " & DbString(obj.ShowDataExport) & ","
		strSQL &= "[ShowStatements] = " & DbString(obj.ShowStatements) & ","
		strSQL &= "[ShowCheques] = " & DbString(obj.ShowCheques) & ","
		' Same placeholder rule as in Insert: these names must match the ones given to
		' AddParameter below.
		strSQL &= "[ReportLogoLeft] = @ParamReportLogoLeft,"
		strSQL &= "[ReportLogoRight] = @ParamReportLogoRight,"
		strSQL &= "[ReportFooter] = " & DbString(obj.ReportFooter) & ","
		strSQL &= "[InvoiceTemplate] = " & DbString(obj.InvoiceTemplate) & ","
		strSQL &= "[InvoiceDateFormat] = " & DbString(obj.InvoiceDateFormat) & ","
		strSQL &= "[InvoiceShowUnitPrice] = " & DbString(obj.InvoiceShowUnitPrice) & ","
		strSQL &= "[InvoiceFont] = " & DbString(obj.InvoiceFont) & ","
		strSQL &= "[InvoiceColour] = " & DbString(obj.InvoiceColour) & ","
		strSQL &= "[InvoiceLogo] = @ParamInvoiceLogo,"
		strSQL &= "[InvoiceGreeting] = " & DbString(obj.InvoiceGreeting) & ","
		strSQL &= "[InvoiceTerms1] = " & DbString(obj.InvoiceTerms1) & ","
		strSQL &= "[InvoiceTerms2] = " & DbString(obj.InvoiceTerms2) & ","
		strSQL &= "[ShowPayroll] = " & DbString(obj.ShowPayroll) & ","
		' This is the last SET item, so it has no comma. GetPkWhereClause supplies the leading
		' space and the WHERE keyword.
		strSQL &= "[ShowContactsLastNameFirst] = " & DbString(obj.ShowContactsLastNameFirst)
		strSQL &= GetPkWhereClause(obj)

		Dim objDbCommand As clsDbCommand = glbConnections.Connection.GetCommand(strSQL)
		objDbCommand.AddParameter("@ParamReportLogoLeft", obj.ReportLogoLeft)
		objDbCommand.AddParameter("@ParamReportLogoRight", obj.ReportLogoRight)
		objDbCommand.AddParameter("@ParamInvoiceLogo", obj.InvoiceLogo)
		Dim intReturnValue As Integer = objDbCommand.ExecuteNonQuery
		' Clears the cache after the write, so the next GetRecord reads the updated row instead of
		' returning the older object. This runs only once ExecuteNonQuery has returned, so an
		' exception from the command leaves the cache unchanged.
		ResetRecord()
		Return intReturnValue
	End Function

#End Region

End Class

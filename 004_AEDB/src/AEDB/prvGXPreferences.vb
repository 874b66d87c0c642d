' Reads and writes rows of the [Preferences] table as clsGXPreferences objects. It builds SQL text
' and hands it to glbConnections.Connection. Insert and Update write every column. The select
' helpers share one column list, and MapToObject reads that list back by position to feed GetList,
' GetTopList and the lookup functions for each foreign key column. A shared field caches one
' preferences object: GetRecord fills it from the first row of an unfiltered read, SetRecord
' replaces it, and Update clears it so the next GetRecord reads the table again.
Imports AEDB

Namespace AEDB

Friend Class prvGXPreferences

	''' <summary>
	''' Holds the object that GetRecord returns; Nothing means it is not loaded yet or was cleared.
	''' It is Shared, so every caller in the process gets the same instance, and changes a caller
	''' makes to that object stay visible to later GetRecord calls until ResetRecord or Update
	''' clears the field.
	''' </summary>
	Private Shared mobjPreferences As clsGXPreferences = Nothing
	' this routine (see template for variations) inserts the record
	' whose properties are passed in obj and returns the number of
	' records affected (0 if a problem, and >0 otherwise.
	Public Shared Function Insert(ByRef obj As clsGXPreferences) As Integer

		Dim intRecordsAffected As Integer
		Dim strSQL As String

		' Empty keys get a value from Connection.GetGuid before the SQL is built. In VB a Nothing
		' string compares equal to String.Empty, so a Nothing key is filled too. The caller's
		' object keeps the generated keys, so a later Update can find the row by its PreferenceID.
		If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid
		If obj.PreferenceID = String.Empty Then obj.PreferenceID = glbConnections.Connection.GetGuid
		' This list has 42 columns. Its order must match the VALUES list below position by
		' position, since nothing else ties a value to its column.
		strSQL = "INSERT INTO [Preferences] ("
		strSQL = strSQL & "[RowID],"
		strSQL = strSQL & "[PreferenceID],"
		strSQL = strSQL & "[Password],"
		strSQL = strSQL & "[SubtractTaxesFromTotal],"
		strSQL = strSQL & "[ShowPrintDateOnReports],"
		strSQL = strSQL & "[ShowDrillDowns],"
		strSQL = strSQL & "[ShowNextTransactionNumber],"
		strSQL = strSQL & "[BackupReminderDays],"
		strSQL = strSQL & "[ShowReversed],"
		strSQL = strSQL & "[ShowDocumentNumberUsedWarning],"
		strSQL = strSQL & "[DefaultDate],"
		strSQL = strSQL & "[AgriStabilityProvince],"
		strSQL = strSQL & "[ShowStartupScreen],"
		strSQL = strSQL & "[ShowPSA],"
		strSQL = strSQL & "[ShowCCA],"
		strSQL = strSQL & "[ShowPayroll],"
		strSQL = strSQL & "[ShowDetailedInventory],"
		strSQL = strSQL & "[ShowTransactionsCommodities],"
		strSQL = strSQL & "[ChequingAccountID],"
		strSQL = strSQL & "[GSTReceivableContactID],"
		strSQL = strSQL & "[GSTPayableContactID],"
		strSQL = strSQL & "[PSTReceivableContactID],"
		strSQL = strSQL & "[PSTPayableContactID],"
		strSQL = strSQL & "[POSCashContactID],"
		strSQL = strSQL & "[POSBankAccountID],"
		strSQL = strSQL & "[ShowCashFlowInventoryRows],"
		strSQL = strSQL & "[ShowCashFlowLastYearColumn],"
		strSQL = strSQL & "[UseComputerInvoices],"
		strSQL = strSQL & "[InvoiceCopiesToPrint],"
		strSQL = strSQL & "[NextInvoiceNumber],"
		strSQL = strSQL & "[InvoicePrinterName],"
		strSQL = strSQL & "[InvoiceTemplateID],"
		strSQL = strSQL & "[UseComputerStatements],"
		strSQL = strSQL & "[StatementCopiesToPrint],"
		strSQL = strSQL & "[StatementPrinterName],"
		strSQL = strSQL & "[StatementFormat],"
		strSQL = strSQL & "[PrintCompanyNameOnStatement],"
		strSQL = strSQL & "[StatementMessage],"
		strSQL = strSQL & "[UseComputerCheques],"
		strSQL = strSQL & "[ChequePrinterName],"
		strSQL = strSQL & "[ChequeTemplateID],"
		strSQL = strSQL & "[ChequePrintImmediately]) VALUES ("
		' Values follow the column list exactly. The nine ID columns that refer to other records
		' go through DbStringFK and all other columns through DbString. Update and the
		' CountBy/GetListBy lookups use the same split, so an ID written here is encoded the same
		' way when it is searched for.
		strSQL = strSQL & DbString(obj.RowID) & ","
		strSQL = strSQL & DbString(obj.PreferenceID) & ","
		strSQL = strSQL & DbString(obj.Password) & ","
		strSQL = strSQL & DbString(obj.SubtractTaxesFromTotal) & ","
		strSQL = strSQL & DbString(obj.ShowPrintDateOnReports) & ","
		strSQL = strSQL & DbString(obj.ShowDrillDowns) & ","
		strSQL = strSQL & DbString(obj.ShowNextTransactionNumber) & ","
		strSQL = strSQL & DbString(obj.BackupReminderDays) & ","
		strSQL = strSQL & DbString(obj.ShowReversed) & ","
		strSQL = strSQL & DbString(obj.ShowDocumentNumberUsedWarning) & ","
		strSQL = strSQL & DbString(obj.DefaultDate) & ","
		strSQL = strSQL & DbString(obj.AgriStabilityProvince) & ","
		strSQL = strSQL & DbString(obj.ShowStartupScreen) & ","
		strSQL = strSQL & DbString(obj.ShowPSA) & ","
		strSQL = strSQL & DbString(obj.ShowCCA) & ","
		strSQL = strSQL & DbString(obj.ShowPayroll) & ","
		strSQL = strSQL & DbString(obj.ShowDetailedInventory) & ","
		strSQL = strSQL & DbString(obj.ShowTransactionsCommodities) & ","
		strSQL = strSQL & DbStringFK(obj.ChequingAccountID) & ","
		strSQL = strSQL & DbStringFK(obj.GSTReceivableContactID) & ","
		strSQL = strSQL & DbStringFK(obj.GSTPayableContactID) & ","
		strSQL = strSQL & DbStringFK(obj.PSTReceivableContactID) & ","
		strSQL = strSQL & DbStringFK(obj.PSTPayableContactID) & ","
		strSQL = strSQL & DbStringFK(obj.POSCashContactID) & ","
		strSQL = strSQL & DbStringFK(obj.POSBankAccountID) & ","
		strSQL = strSQL & DbString(obj.ShowCashFlowInventoryRows) & ","
		strSQL = strSQL & DbString(obj.ShowCashFlowLastYearColumn) & ","
		strSQL = strSQL & DbString(obj.UseComputerInvoices) & ","
		strSQL = strSQL & DbString(obj.InvoiceCopiesToPrint) & ","
		strSQL = strSQL & DbString(obj.NextInvoiceNumber) & ","
		strSQL = strSQL & DbString(obj.InvoicePrinterName) & ","
		strSQL = strSQL & DbStringFK(obj.InvoiceTemplateID) & ","
		strSQL = strSQL & DbString(obj.UseComputerStatements) & ","
		strSQL = strSQL & DbString(obj.StatementCopiesToPrint) & ","
		strSQL = strSQL & DbString(obj.StatementPrinterName) & ","
		strSQL = strSQL & DbString(obj.StatementFormat) & ","
		strSQL = strSQL & DbString(obj.PrintCompanyNameOnStatement) & ","
		strSQL = strSQL & DbString(obj.StatementMessage) & ","
		strSQL = strSQL & DbString(obj.UseComputerCheques) & ","
		strSQL = strSQL & DbString(obj.ChequePrinterName) & ","
		strSQL = strSQL & DbStringFK(obj.ChequeTemplateID) & ","
		strSQL = strSQL & DbString(obj.ChequePrintImmediately) & ");"
		' The count comes straight from Connection.Execute, with no further checks here. Unlike
		' Update, Insert leaves the cached record unchanged, so an object cached earlier is still
		' what GetRecord returns.
		intRecordsAffected = glbConnections.Connection.Execute(strSQL)
		Return intRecordsAffected
	End Function

	' this routine (see template for variations) updates the single record
	' in the database whose primary key match those passed in obj and
	' updates the values of the other non-primary key fields with those
	' passed in obj.  It returns the number of records affected (should
	' be 1 or 0 if an error; 0 should this record not be found)
	Public Shared Function Update(ByRef obj As clsGXPreferences) As Integer

		Dim intRecordsAffected As Integer
		Dim strSQL As String

		' RowID and PreferenceID are left out of SET. PreferenceID selects the row through
		' GetPkWhereClause, and RowID keeps the value it was given at insert.
		strSQL = "UPDATE [Preferences] SET "
		strSQL = strSQL & "[Password] = " & DbString(obj.Password) & ","
		strSQL = strSQL & "[SubtractTaxesFromTotal] = " & DbString(obj.SubtractTaxesFromTotal) & ","
		strSQL = strSQL & "[ShowPrintDateOnReports] = " & DbString(obj.ShowPrintDateOnReports) & ","
		strSQL = strSQL & "[ShowDrillDowns] = " & DbString(obj.ShowDrillDowns) & ","
		strSQL = strSQL & "[ShowNextTransactionNumber] = " & DbString(obj.ShowNextTransactionNumber) & ","
		strSQL = strSQL & "[BackupReminderDays] = " & DbString(obj.BackupReminderDays) & ","
		strSQL = strSQL & "[ShowReversed] = " & DbString(obj.ShowReversed) & ","
		strSQL = strSQL & "[ShowDocumentNumberUsedWarning] = " & DbString(obj.ShowDocumentNumberUsedWarning) & ","
		strSQL = strSQL & "[DefaultDate] = " & DbString(obj.DefaultDate) & ","
		strSQL = strSQL & "[AgriStabilityProvince] = " & DbString(obj.AgriStabilityProvince) & ","
		strSQL = strSQL & "[ShowStartupScreen] = " & DbString(obj.ShowStartupScreen) & ","
		strSQL = strSQL & "[ShowPSA] = " & DbString(obj.ShowPSA) & ","
		strSQL = strSQL & "[ShowCCA] = " & DbString(obj.ShowCCA) & ","
		strSQL = strSQL & "[ShowPayroll] = " & DbString(obj.ShowPayroll) & ","
		strSQL = strSQL & "[ShowDetailedInventory] = " & DbString(obj.ShowDetailedInventory) & ","
		strSQL = strSQL & "[ShowTransactionsCommodities] = " & DbString(obj.ShowTransactionsCommodities) & ","
		strSQL = strSQL & "[ChequingAccountID] = " & DbStringFK(obj.ChequingAccountID) & ","
		strSQL = strSQL & "[GSTReceivableContactID] = " & DbStringFK(obj.GSTReceivableContactID) & ","
		strSQL = strSQL & "[GSTPayableContactID] = " & DbStringFK(obj.GSTPayableContactID) & ","
		strSQL = strSQL & "[PSTReceivableContactID] = " & DbStringFK(obj.PSTReceivableContactID) & ","
		strSQL = strSQL & "[PSTPayableContactID] = " & DbStringFK(obj.PSTPayableContactID) & ","
		strSQL = strSQL & "[POSCashContactID] = " & DbStringFK(obj.POSCashContactID) & ","
		strSQL = strSQL & "[POSBankAccountID] = " & DbStringFK(obj.POSBankAccountID) & ","
		strSQL = strSQL & "[ShowCashFlowInventoryRows] = " & DbString(obj.ShowCashFlowInventoryRows) & ","
		strSQL = strSQL & "[ShowCashFlowLastYearColumn] = " & DbString(obj.ShowCashFlowLastYearColumn) & ","
		strSQL = strSQL & "[UseComputerInvoices] = " & DbString(obj.UseComputerInvoices) & ","
		strSQL = strSQL & "[InvoiceCopiesToPrint] = " & DbString(obj.InvoiceCopiesToPrint) & ","
		strSQL = strSQL & "[NextInvoiceNumber] = " & DbString(obj.NextInvoiceNumber) & ","
		strSQL = strSQL & "[InvoicePrinterName] = " & DbString(obj.InvoicePrinterName) & ","
		strSQL = strSQL & "[InvoiceTemplateID] = " & DbStringFK(obj.InvoiceTemplateID) & ","
		strSQL = strSQL & "[UseComputerStatements] = " & DbString(obj.UseComputerStatements) & ","
		strSQL = strSQL & "[StatementCopiesToPrint] = " & DbString(obj.StatementCopiesToPrint) & ","
		strSQL = strSQL & "[StatementPrinterName] = " & DbString(obj.StatementPrinterName) & ","
		strSQL = strSQL & "[StatementFormat] = " & DbString(obj.StatementFormat) & ","
		strSQL = strSQL & "[PrintCompanyNameOnStatement] = " & DbString(obj.PrintCompanyNameOnStatement) & ","
		strSQL = strSQL & "[StatementMessage] = " & DbString(obj.StatementMessage) & ","
		strSQL = strSQL & "[UseComputerCheques] = " & DbString(obj.UseComputerCheques) & ","
		strSQL = strSQL & "[ChequePrinterName] = " & DbString(obj.ChequePrinterName) & ","
		strSQL = strSQL & "[ChequeTemplateID] = " & DbStringFK(obj.ChequeTemplateID) & ","
		' The last assignment has no trailing comma because the WHERE clause is appended right
		' after it. GetPkWhereClause starts with a space to separate the two.
		strSQL = strSQL & "[ChequePrintImmediately] = " & DbString(obj.ChequePrintImmediately)
		strSQL = strSQL & GetPkWhereClause(obj)
		intRecordsAffected = glbConnections.Connection.Execute(strSQL)
        ' The cache is cleared whatever the affected count is, even when the cached object came
        ' from SetRecord. The next GetRecord then reloads from the table.
        ResetRecord()
        Return intRecordsAffected
	End Function

	' this routine builds the basic SQL that is used by 
	' all Select statements.  Other routines in this file will use this routine.
	Private Shared Function GetSelectString(ByVal strWhere As String, strOrderBy As String, intRows As Integer) As String
		Dim strSQL As String

		strSQL = GetSelectString(strWhere, strOrderBy)
		' The two-argument overload always starts with "SELECT " (7 characters). Substring(7)
		' drops that prefix and puts "SELECT TOP(" + DbString(intRows) + ") " in its place,
		' followed by the same column list, FROM, WHERE and ORDER BY. If the prefix in the other
		' overload changes, this offset must change with it.
		strSQL = "SELECT TOP(" & DbString(intRows) & ") " & strSQL.Substring(7)

		Return strSQL
	End Function
	''' <summary>
	''' The column order here sets the ordinals MapToObject reads, from 0 for RowID to 41 for
	''' ChequePrintImmediately. strWhere and strOrderBy are raw SQL fragments without their
	''' keywords. An empty or Nothing fragment has Len 0, so its clause is left out entirely.
	''' </summary>
	Private Shared Function GetSelectString(strWhere As String, strOrderBy As String) As String
		Dim strSQL As String

		strSQL = "SELECT "
		strSQL = strSQL & "[RowID], [PreferenceID], [Password], [SubtractTaxesFromTotal], [ShowPrintDateOnReports], [ShowDrillDowns], [ShowNextTransactionNumber], [BackupReminderDays], [ShowReversed], [ShowDocumentNumberUsedWarning], [DefaultDate], [AgriStabilityProvince], [ShowStartupScreen], [ShowPSA], [ShowCCA], [ShowPayroll], [ShowDetailedInventory], [ShowTransactionsCommodities], [ChequingAccountID], [GSTReceivableContactID], [GSTPayableContactID], [PSTReceivableContactID], [PSTPayableContactID], [POSCashContactID], [POSBankAccountID], [ShowCashFlowInventoryRows], [ShowCashFlowLastYearColumn], [UseComputerInvoices], [InvoiceCopiesToPrint], [NextInvoiceNumber], [InvoicePrinterName], [InvoiceTemplateID], [UseComputerStatements], [StatementCopiesToPrint], [StatementPrinterName], [StatementFormat], [PrintCompanyNameOnStatement], [StatementMessage], [UseComputerCheques], [ChequePrinterName], [ChequeTemplateID], [ChequePrintImmediately] "
		strSQL = strSQL & "FROM [Preferences]"
		If Len(strWhere) > 0 Then
			strSQL = strSQL & " WHERE " & strWhere
		End If
		If Len(strOrderBy) > 0 Then
			strSQL = strSQL & " ORDER BY " & strOrderBy
		End If
		Return strSQL
	End Function
	''' <summary>
	''' Counts rows with the given PreferenceID and reports True for one or more, so duplicate rows
	''' also give True.
	''' </summary>
	Public Shared Function Exists(strPreferenceID As String) As Boolean
		Dim strWhere As String = String.Empty

		strWhere = "[PreferenceID] = " & DbString(strPreferenceID)
		Return Count(strWhere) > 0
	End Function

	''' <summary>
	''' Passes the table name and the raw condition text (without WHERE) to Connection.Count. Exists
	''' passes a condition in the same form.
	''' </summary>
	Public Shared Function Count(strWhere As String) As Integer
		Return glbConnections.Connection.Count("[Preferences]", strWhere)
	End Function

	' this routine builds the "where" clause for the primary
	' key of this record.
	Private Shared Function GetPkWhereClause(ByRef obj As clsGXPreferences) As String

		Dim strWhere As String

		' The leading space matters because this text is appended directly after the last SET
		' value in Update. The key is PreferenceID alone; RowID plays no part in matching.
		strWhere = " WHERE "
		strWhere = strWhere & "[PreferenceID] = " & DbString(obj.PreferenceID)

		Return strWhere
	End Function

	' This routine (see template for variations) returns a clsDbReader class object
	' that can be used to read all records in the database for this
	' record, optionally filtered by strWhere and ordered by strOrderBy.
	' It is the responsibility of the calling program to close the
	' dbReader when finished.
	Public Shared Function GetDataReader(strWhere As String, strOrderBy As String) As clsDbReader
		' The caller must close the returned reader, as GetList and GetTopList do after their read
		' loops.
		Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
	End Function
	''' <summary>
	''' Same as the overload above, but the three-argument GetSelectString limits the result to
	''' intRows rows with TOP.
	''' </summary>
	Public Shared Function GetDataReader(strWhere As String, strOrderBy As String, intRows As Integer) As clsDbReader
		Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
	End Function
	' This routine (see template for variations) returns a dataset containing
	' all records in the database for this record, optionally
	' filtered by strWhere and ordered by strOrderBy.
	Public Shared Function GetDataSet(strWhere As String, strOrderBy As String) As DataSet
		' Uses the same unlimited select text as GetDataReader, returned as a DataSet built by the
		' connection. This method has no row-limited variant.
		Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
	End Function

	' this routine maps the current record from the reader to the
	' properties of an object.  This routine assumes the data reader was created
	' with the column list order defined by the string returned by the
	' GetSelectString() Function
	Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXPreferences

		' A new object is filled for each reader row. Each MapValue call pairs a property with a
		' fixed column ordinal from the GetSelectString list, so adding a column anywhere but the
		' end shifts every later index here.
		Dim obj As New clsGXPreferences

		With obj
			rdr.MapValue(.RowID, 0)
			rdr.MapValue(.PreferenceID, 1)
			rdr.MapValue(.Password, 2)
			rdr.MapValue(.SubtractTaxesFromTotal, 3)
			rdr.MapValue(.ShowPrintDateOnReports, 4)
			rdr.MapValue(.ShowDrillDowns, 5)
			rdr.MapValue(.ShowNextTransactionNumber, 6)
			rdr.MapValue(.BackupReminderDays, 7)
			rdr.MapValue(.ShowReversed, 8)
			rdr.MapValue(.ShowDocumentNumberUsedWarning, 9)
			rdr.MapValue(.DefaultDate, 10)
			rdr.MapValue(.AgriStabilityProvince, 11)
			rdr.MapValue(.ShowStartupScreen, 12)
			rdr.MapValue(.ShowPSA, 13)
			rdr.MapValue(.ShowCCA, 14)
			rdr.MapValue(.ShowPayroll, 15)
			rdr.MapValue(.ShowDetailedInventory, 16)
			rdr.MapValue(.ShowTransactionsCommodities, 17)
			rdr.MapValue(.ChequingAccountID, 18)
			rdr.MapValue(.GSTReceivableContactID, 19)
			rdr.MapValue(.GSTPayableContactID, 20)
			rdr.MapValue(.PSTReceivableContactID, 21)
			rdr.MapValue(.PSTPayableContactID, 22)
			rdr.MapValue(.POSCashContactID, 23)
			rdr.MapValue(.POSBankAccountID, 24)
			rdr.MapValue(.ShowCashFlowInventoryRows, 25)
			rdr.MapValue(.ShowCashFlowLastYearColumn, 26)
			rdr.MapValue(.UseComputerInvoices, 27)
			rdr.MapValue(.InvoiceCopiesToPrint, 28)
			rdr.MapValue(.NextInvoiceNumber, 29)
			rdr.MapValue(.InvoicePrinterName, 30)
			rdr.MapValue(.InvoiceTemplateID, 31)
			rdr.MapValue(.UseComputerStatements, 32)
			rdr.MapValue(.StatementCopiesToPrint, 33)
			rdr.MapValue(.StatementPrinterName, 34)
			rdr.MapValue(.StatementFormat, 35)
			rdr.MapValue(.PrintCompanyNameOnStatement, 36)
			rdr.MapValue(.StatementMessage, 37)
			rdr.MapValue(.UseComputerCheques, 38)
			rdr.MapValue(.ChequePrinterName, 39)
			rdr.MapValue(.ChequeTemplateID, 40)
			rdr.MapValue(.ChequePrintImmediately, 41)
		End With


		Return obj
	End Function

	Public Shared Function GetRecord() As clsGXPreferences

		' Once cached, the same instance is returned with no database read, so later changes in
		' the table are not seen until Update or ResetRecord clears the cache.
		If mobjPreferences IsNot Nothing Then Return mobjPreferences

		' Reads every row without ORDER BY. With several rows, which one is cached depends on the
		' order the database returns. With no rows, Nothing is returned and nothing is cached, so
		' each later call queries again.
		Dim l = GetListAll()

		If l.Count > 0 Then
			mobjPreferences = l(0)
			Return l(0)
		Else
			Return Nothing
		End If

	End Function

	''' <summary>
	''' Replaces the cached object without writing to the database. Passing Nothing has the same
	''' effect as ResetRecord.
	''' </summary>
	Public Shared Sub SetRecord(obj As clsGXPreferences)
		mobjPreferences = obj
	End Sub

	''' <summary>
	''' Always returns True; Update calls it to drop the cache after writing.
	''' </summary>
	Public Shared Function ResetRecord() As Boolean
		mobjPreferences = Nothing
		Return True
	End Function

	' This routine (see template for variations) returns a list of objects
	' which are read directly from the database, optionally filtered
	' by strWhere and ordered by strOrderBy.
	Public Shared Function GetList(strWhere As String, strOrderBy As String) As List(Of clsGXPreferences)

		Dim objList As New List(Of clsGXPreferences)
		Dim rdr As clsDbReader

		' Rows are mapped in the order the reader returns them. An empty result gives an empty
		' list, not Nothing. The reader is closed here, so the list does not depend on an open
		' connection.
		rdr = GetDataReader(strWhere, strOrderBy)

		While rdr.Read
			objList.Add(MapToObject(rdr))
		End While
		rdr.Close()
		Return objList

	End Function

	Public Shared Function GetTopList(strWhere As String, strOrderBy As String, intRows As Integer) As List(Of clsGXPreferences)

		Dim objList As New List(Of clsGXPreferences)
		Dim rdr As clsDbReader

		' Same loop as GetList, but the reader comes from the row-limited overload, so at most
		' intRows objects are returned.
		rdr = GetDataReader(strWhere, strOrderBy, intRows)

		While rdr.Read
			objList.Add(MapToObject(rdr))
		End While
		rdr.Close()
		Return objList

	End Function
	''' <summary>
	''' Empty strings make GetSelectString leave out both WHERE and ORDER BY. GetRecord relies on
	''' this unfiltered read.
	''' </summary>
	Public Shared Function GetListAll() As List(Of clsGXPreferences)
		Return GetList("", "")
	End Function
	''' <summary>
	''' Calls Connection.Count directly with a condition encoded by DbStringFK, the same encoding
	''' Insert and Update use for this column, so stored IDs match.
	''' </summary>
	Public Shared Function CountByChequingAccountID(
			strChequingAccountID As String) As Integer
		Return glbConnections.Connection.Count(
			"[Preferences]",
			"[ChequingAccountID] = " & DbStringFK(strChequingAccountID)
		)
	End Function
	''' <summary>
	''' Returns every matching row with no ordering. The same condition as the CountBy function
	''' above means the list length equals that count for the same argument.
	''' </summary>
	Public Shared Function GetListByChequingAccountID(
			strChequingAccountID As String) As List(Of clsGXPreferences)
		Return GetList(
			"[ChequingAccountID] = " & DbStringFK(strChequingAccountID),
			""
		)
	End Function
	''' <summary>
	''' Same count pattern as CountByChequingAccountID, applied to the GST receivable contact
	''' column.
	''' </summary>
	Public Shared Function CountByGSTReceivableContactID(
			strGSTReceivableContactID As String) As Integer
		Return glbConnections.Connection.Count(
			"[Preferences]",
			"[GSTReceivableContactID] = " & DbStringFK(strGSTReceivableContactID)
		)
	End Function
	''' <summary>
	''' Unordered list of rows whose GST receivable contact matches; each row is mapped through
	''' MapToObject.
	''' </summary>
	Public Shared Function GetListByGSTReceivableContactID(
			strGSTReceivableContactID As String) As List(Of clsGXPreferences)
		Return GetList(
			"[GSTReceivableContactID] = " & DbStringFK(strGSTReceivableContactID),
			""
		)
	End Function
	''' <summary>
	''' Counts rows referring to the given GST payable contact, with the same DbStringFK encoding
	''' used when writing.
	''' </summary>
	Public Shared Function CountByGSTPayableContactID(
			strGSTPayableContactID As String) As Integer
		Return glbConnections.Connection.Count(
			"[Preferences]",
			"[GSTPayableContactID] = " & DbStringFK(strGSTPayableContactID)
		)
	End Function
	Public Shared Function GetListByGSTPayableContactID(
			strGSTPayableContactID As String) As List(Of clsGXPreferences)
		Return GetList(
			"[GSTPayableContactID] = " & DbStringFK(strGSTPayableContactID),
			""
		)
	End Function
	''' <summary>
	''' Counts rows referring to the given PST receivable contact.
	''' </summary>
	Public Shared Function CountByPSTReceivableContactID(
			strPSTReceivableContactID As String) As Integer
		Return glbConnections.Connection.Count(
			"[Preferences]",
			"[PSTReceivableContactID] = " & DbStringFK(strPSTReceivableContactID)
		)
	End Function
	Public Shared Function GetListByPSTReceivableContactID(
			strPSTReceivableContactID As String) As List(Of clsGXPreferences)
		Return GetList(
			"[PSTReceivableContactID] = " & DbStringFK(strPSTReceivableContactID),
			""
		)
	End Function
	''' <summary>
	''' Counts rows referring to the given PST payable contact.
	''' </summary>
	Public Shared Function CountByPSTPayableContactID(
			strPSTPayableContactID As String) As Integer
		Return glbConnections.Connection.Count(
			"[Preferences]",
			"[PSTPayableContactID] = " & DbStringFK(strPSTPayableContactID)
		)
	End Function
	Public Shared Function GetListByPSTPayableContactID(
			strPSTPayableContactID As String) As List(Of clsGXPreferences)
		Return GetList(
			"[PSTPayableContactID] = " & DbStringFK(strPSTPayableContactID),
			""
		)
	End Function
	''' <summary>
	''' Counts rows referring to the given point-of-sale cash contact.
	''' </summary>
	Public Shared Function CountByPOSCashContactID(
			strPOSCashContactID As String) As Integer
		Return glbConnections.Connection.Count(
			"[Preferences]",
			"[POSCashContactID] = " & DbStringFK(strPOSCashContactID)
		)
	End Function
	Public Shared Function GetListByPOSCashContactID(
			strPOSCashContactID As String) As List(Of clsGXPreferences)
		Return GetList(
			"[POSCashContactID] = " & DbStringFK(strPOSCashContactID),
			""
		)
	End Function
	''' <summary>
	''' Counts rows referring to the given point-of-sale bank account.
	''' </summary>
	Public Shared Function CountByPOSBankAccountID(
			strPOSBankAccountID As String) As Integer
		Return glbConnections.Connection.Count(
			"[Preferences]",
			"[POSBankAccountID] = " & DbStringFK(strPOSBankAccountID)
		)
	End Function
	Public Shared Function GetListByPOSBankAccountID(
			strPOSBankAccountID As String) As List(Of clsGXPreferences)
		Return GetList(
			"[POSBankAccountID] = " & DbStringFK(strPOSBankAccountID),
			""
		)
	End Function
	''' <summary>
	''' Counts rows whose invoice template matches. InvoiceTemplateID is the only invoice setting
	''' written with DbStringFK.
	''' </summary>
	Public Shared Function CountByInvoiceTemplateID(
			strInvoiceTemplateID As String) As Integer
		Return glbConnections.Connection.Count(
			"[Preferences]",
			"[InvoiceTemplateID] = " & DbStringFK(strInvoiceTemplateID)
		)
	End Function
	Public Shared Function GetListByInvoiceTemplateID(
			strInvoiceTemplateID As String) As List(Of clsGXPreferences)
		Return GetList(
			"[InvoiceTemplateID] = " & DbStringFK(strInvoiceTemplateID),
			""
		)
	End Function
	''' <summary>
	''' Counts rows whose cheque template matches. Like InvoiceTemplateID, it is encoded with
	''' DbStringFK in Insert and Update.
	''' </summary>
	Public Shared Function CountByChequeTemplateID(
			strChequeTemplateID As String) As Integer
		Return glbConnections.Connection.Count(
			"[Preferences]",
			"[ChequeTemplateID] = " & DbStringFK(strChequeTemplateID)
		)
	End Function
	''' <summary>
	''' Last of the lookup pairs: an unordered list of rows with the given cheque template, read
	''' through GetList so the reader is closed before returning.
	''' </summary>
	Public Shared Function GetListByChequeTemplateID(
			strChequeTemplateID As String) As List(Of clsGXPreferences)
		Return GetList(
			"[ChequeTemplateID] = " & DbStringFK(strChequeTemplateID),
			""
		)
	End Function
End Class
End Namespace

' Reads and writes rows of the [BusinessInformation] table by building SQL text and running it
' through glbConnections.Connection. Each row is carried as a clsGXBusinessInformation. Insert and
' Update write one object. Every read goes through GetSelectString, and MapToObject turns each
' reader row into an object by column position. GetRecord keeps one shared cached record, filled
' from the first row the table returns. Update and ResetRecord clear that cache and SetRecord
' replaces it, so after an Update the next GetRecord rereads the table.
Option Strict Off
Option Explicit On

Friend Class prvGXBusinessInformation
	
	''' <summary>
	''' Shared cache behind GetRecord, where Nothing means the next GetRecord queries the table. It
	''' is held for the whole process, so every caller gets the same object, including any changes
	''' made to it in place.
	''' </summary>
	Private Shared mobjBusinessInformation As clsGXBusinessInformation = Nothing
	
	
	
	
	
	
	' ======================================================
	'   PUBLIC INTERFACE 
	' ======================================================
	
	' ------------------------------------------------------
	'   DATA MODIFICATION METHODS
	' ------------------------------------------------------
	
	
	' Insert ------------------------------------------------
	Public Shared Function Insert(ByRef obj As clsGXBusinessInformation) As Integer
		' Missing identifiers are filled in before the SQL is built: an empty RowID or
		' BusinessInformationID gets a new value from Connection.GetGuid. Because these are set on
		' the passed object, the caller keeps the keys that were written, which a later Update
		' needs to find the row.
		If obj.RowID = String.Empty Then
			obj.RowID = glbConnections.Connection.GetGuid()
		End If
		
		If obj.BusinessInformationID = String.Empty Then
			obj.BusinessInformationID = glbConnections.Connection.GetGuid()
		End If
		
		' The column list and the VALUES list below are matched by position only, so any column
		' added, removed or moved here must change identically in the values.
		Dim strSQL As String = "INSERT INTO [BusinessInformation] ("
		strSQL = strSQL & "[RowID],"
		strSQL = strSQL & "[BusinessInformationID],"
		strSQL = strSQL & "[FirstName],"
		strSQL = strSQL & "[LastName],"
		strSQL = strSQL & "[CompanyName],"
		strSQL = strSQL & "[Address1],"
		strSQL = strSQL & "[Address2],"
		strSQL = strSQL & "[City],"
		strSQL = strSQL & "[Province],"
		strSQL = strSQL & "[PostalCode],"
		strSQL = strSQL & "[PhoneNumber],"
		strSQL = strSQL & "[CellPhoneNumber],"
		strSQL = strSQL & "[FaxNumber],"
		strSQL = strSQL & "[EMail],"
		strSQL = strSQL & "[TypeOfBusiness],"
		strSQL = strSQL & "[QuebecEnterpriseNumber],"
		strSQL = strSQL & "[GSTName],"
		strSQL = strSQL & "[PSTName],"
		strSQL = strSQL & "[GSTRate],"
		strSQL = strSQL & "[PSTRate],"
		strSQL = strSQL & "[GSTRegistrationNumber],"
		strSQL = strSQL & "[PSTRegistrationNumber],"
		strSQL = strSQL & "[PSTBasis],"
		strSQL = strSQL & "[PSTDetail],"
		strSQL = strSQL & "[CurrentFiscalYearID],"
		strSQL = strSQL & "[StartupDate],"
		strSQL = strSQL & "[WebAddress]) VALUES ("
		
		strSQL = strSQL & utlData.DbString(obj.RowID) & ","
		strSQL = strSQL & utlData.DbString(obj.BusinessInformationID) & ","
		strSQL = strSQL & utlData.DbString(obj.FirstName) & ","
		strSQL = strSQL & utlData.DbString(obj.LastName) & ","
		strSQL = strSQL & utlData.DbString(obj.CompanyName) & ","
		strSQL = strSQL & utlData.DbString(obj.Address1) & ","
		strSQL = strSQL & utlData.DbString(obj.Address2) & ","
		strSQL = strSQL & utlData.DbString(obj.City) & ","
		strSQL = strSQL & utlData.DbString(obj.Province) & ","
		strSQL = strSQL & utlData.DbString(obj.PostalCode) & ","
		strSQL = strSQL & utlData.DbString(obj.PhoneNumber) & ","
		strSQL = strSQL & utlData.DbString(obj.CellPhoneNumber) & ","
		strSQL = strSQL & utlData.DbString(obj.FaxNumber) & ","
		strSQL = strSQL & utlData.DbString(obj.EMail) & ","
		strSQL = strSQL & utlData.DbString(obj.TypeOfBusiness) & ","
		strSQL = strSQL & utlData.DbString(obj.QuebecEnterpriseNumber) & ","
		strSQL = strSQL & utlData.DbString(obj.GSTName) & ","
		strSQL = strSQL & utlData.DbString(obj.PSTName) & ","
		strSQL = strSQL & utlData.DbString(obj.GSTRate) & ","
		strSQL = strSQL & utlData.DbString(obj.PSTRate) & ","
		strSQL = strSQL & utlData.DbString(obj.GSTRegistrationNumber) & ","
		strSQL = strSQL & utlData.DbString(obj.PSTRegistrationNumber) & ","
		strSQL = strSQL & utlData.DbString(obj.PSTBasis) & ","
		strSQL = strSQL & utlData.DbString(obj.PSTDetail) & ","
		' CurrentFiscalYearID is formatted with DbStringFK rather than DbString, as in Update and
		' the fiscal year lookups.
		strSQL = strSQL & utlData.DbStringFK(obj.CurrentFiscalYearID) & ","
		strSQL = strSQL & utlData.DbString(obj.StartupDate) & ","
		strSQL = strSQL & utlData.DbString(obj.WebAddress) & ");"
		
		' Returns whatever Connection.Execute reports; the cached GetRecord object is not touched
		' here.
		Return glbConnections.Connection.Execute(strSQL)
	End Function
	
	
	' Update ------------------------------------------------
	Public Shared Function Update(ByRef obj As clsGXBusinessInformation) As Integer
		
		' Every non-key column is rewritten from the object, so the caller must pass a fully
		' loaded object, or unset properties replace the stored values. RowID and
		' BusinessInformationID are not in the SET list.
		Dim strSQL As String = "UPDATE [BusinessInformation] SET "
		strSQL = strSQL & "[FirstName] = " & utlData.DbString(obj.FirstName) & ","
		strSQL = strSQL & "[LastName] = " & utlData.DbString(obj.LastName) & ","
		strSQL = strSQL & "[CompanyName] = " & utlData.DbString(obj.CompanyName) & ","
		strSQL = strSQL & "[Address1] = " & utlData.DbString(obj.Address1) & ","
		strSQL = strSQL & "[Address2] = " & utlData.DbString(obj.Address2) & ","
		strSQL = strSQL & "[City] = " & utlData.DbString(obj.City) & ","
		strSQL = strSQL & "[Province] = " & utlData.DbString(obj.Province) & ","
		strSQL = strSQL & "[PostalCode] = " & utlData.DbString(obj.PostalCode) & ","
		strSQL = strSQL & "[PhoneNumber] = " & utlData.DbString(obj.PhoneNumber) & ","
		strSQL = strSQL & "[CellPhoneNumber] = " & utlData.DbString(obj.CellPhoneNumber) & ","
		strSQL = strSQL & "[FaxNumber] = " & utlData.DbString(obj.FaxNumber) & ","
		strSQL = strSQL & "[EMail] = " & utlData.DbString(obj.EMail) & ","
		strSQL = strSQL & "[TypeOfBusiness] = " & utlData.DbString(obj.TypeOfBusiness) & ","
		strSQL = strSQL & "[QuebecEnterpriseNumber] = " & utlData.DbString(obj.QuebecEnterpriseNumber) & ","
		strSQL = strSQL & "[GSTName] = " & utlData.DbString(obj.GSTName) & ","
		strSQL = strSQL & "[PSTName] = " & utlData.DbString(obj.PSTName) & ","
		strSQL = strSQL & "[GSTRate] = " & utlData.DbString(obj.GSTRate) & ","
		strSQL = strSQL & "[PSTRate] = " & utlData.DbString(obj.PSTRate) & ","
		strSQL = strSQL & "[GSTRegistrationNumber] = " & utlData.DbString(obj.GSTRegistrationNumber) & ","
		strSQL = strSQL & "[PSTRegistrationNumber] = " & utlData.DbString(obj.PSTRegistrationNumber) & ","
		strSQL = strSQL & "[PSTBasis] = " & utlData.DbString(obj.PSTBasis) & ","
		strSQL = strSQL & "[PSTDetail] = " & utlData.DbString(obj.PSTDetail) & ","
		strSQL = strSQL & "[CurrentFiscalYearID] = " & utlData.DbStringFK(obj.CurrentFiscalYearID) & ","
		strSQL = strSQL & "[StartupDate] = " & utlData.DbString(obj.StartupDate) & ","
		strSQL = strSQL & "[WebAddress] = " & utlData.DbString(obj.WebAddress)

		
		' GetPkWhereClause starts with a space and WHERE, so it can follow the last SET value
		' directly.
		strSQL = strSQL & GetPkWhereClause(obj)
		
		Update = glbConnections.Connection.Execute(strSQL)
		' Clearing the cache after the write makes the next GetRecord reread the table instead of
		' returning the object cached before the update. Update already holds its return value, so
		' this call does not change it.
		ResetRecord()
	End Function
	
	
	' ------------------------------------------------------
	'   RETRIEVAL METHODS
	' ------------------------------------------------------
	
	' GetSelectString 
	' --------------------------------------------------------
	Private Shared Function GetSelectString(ByVal strWhere As String, _
	ByVal strOrderBy As String, ByVal intRows As Integer) As String
		
		' Builds the full statement and swaps its leading keyword. Substring(7) drops the 7
		' characters of SELECT plus its space, so SELECT [RowID], ... becomes SELECT TOP(...)
		' [RowID], ... with intRows formatted by DbString inside the brackets. This relies on the
		' two-argument overload always starting with exactly that prefix.
		Dim strSQL As String = GetSelectString(strWhere, strOrderBy)
		strSQL = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSQL.Substring(7)
		
		Return strSQL
	End Function
	Private Shared Function GetSelectString(ByVal strWhere As String, _
	ByVal strOrderBy As String) As String
		
		' Returns a SQL SELECT Statement
		Dim strSQL As String = "SELECT "
		

		' This column order fixes the ordinals MapToObject reads, RowID at 0 through WebAddress at
		' 26; change both together.
		strSQL = strSQL & "[RowID], [BusinessInformationID], [FirstName], [LastName], [CompanyName], [Address1], [Address2], [City], [Province], [PostalCode], [PhoneNumber], [CellPhoneNumber], [FaxNumber], [EMail], [TypeOfBusiness], [QuebecEnterpriseNumber], [GSTName], [PSTName], [GSTRate], [PSTRate], [GSTRegistrationNumber], [PSTRegistrationNumber], [PSTBasis], [PSTDetail], [CurrentFiscalYearID], [StartupDate], [WebAddress] "
		
		strSQL = strSQL & "FROM [BusinessInformation]"
		

		
		' An empty or Nothing filter (Len gives 0 for both) leaves out WHERE, so the whole table
		' is read; the same holds for ORDER BY, leaving row order to the database. Both fragments
		' are appended as given, as bare SQL without their keywords.
		If Len(strWhere) > 0 Then
			strSQL = strSQL & " WHERE " & strWhere
		End If

		If Len(strOrderBy) > 0 Then
			strSQL = strSQL & " ORDER BY " & strOrderBy
		End If
		
		Return strSQL
	End Function
	
	
	' Exists
	' ----------------------------------------------------------
	Public Shared Function Exists(ByVal strBusinessInformationID As String) As Boolean
		Dim strWhere As String = String.Empty
		
		' True for any positive count, while ExistsByRowID requires exactly one match.
		strWhere = "[BusinessInformationID] = " & utlData.DbString(strBusinessInformationID)
		
		Return (Count(strWhere) > 0)
	End Function
	
	
	' ExistsByRowID
	' ----------------------------------------------------------
	Public Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean
		' A count of 0, or of 2 and more, gives False.
		Return (glbConnections.Connection.Count("[BusinessInformation]", _
		"[RowID] = " & utlData.DbStringFK(strRowID)) = 1)
	End Function
	
	
	' Count
	' --------------------------------------------------------
	Public Shared Function Count(ByVal strWhere As String) As Integer
		Return (glbConnections.Connection.Count("[BusinessInformation]", strWhere))
	End Function
	
	
	' GetPkWhereClause
	' --------------------------------------------------------
	Private Shared Function GetPkWhereClause(ByRef obj As clsGXBusinessInformation) As String
		
		' The key is BusinessInformationID alone, so Update changes every row carrying that ID.
		Dim strWhere As String = " WHERE "
		
		strWhere = strWhere & "[BusinessInformationID] = " & utlData.DbString(obj.BusinessInformationID)
		
		Return strWhere
	End Function
	
	
	' ========================================================
	'   OPEN DATA READER and DATASET METHODS
	' ========================================================
	
	
	' GetDataReader
	' --------------------------------------------------------
	Public Shared Function GetDataReader(ByVal strWhere As String, _
	ByVal strOrderBy As String) As clsDbReader
		' Returns an open reader that the caller must Read through and Close, as GetList does.
		Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
	End Function
	
	
	' GetDataReader
	' --------------------------------------------------------
	Public Shared Function GetDataReader(ByVal strWhere As String, _
	ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
		Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
	End Function
	
	
	' GetDataSet
	' --------------------------------------------------------
	Public Shared Function GetDataSet(ByVal strWhere As String, _
	ByVal strOrderBy As String) As DataSet
		Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
	End Function
	
	
	
	' ========================================================
	'   LIST METHODS
	' ========================================================
	
	' Map 
	' --------------------------------------------------------
	Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXBusinessInformation
		' Fills a new object from the current reader row by column position, so it is only correct
		' for readers opened on GetSelectString's column list and after Read has returned True.
		Dim obj As clsGXBusinessInformation = New clsGXBusinessInformation()
		
		rdr.MapValue(obj.RowID, 0)
		rdr.MapValue(obj.BusinessInformationID, 1)
		rdr.MapValue(obj.FirstName, 2)
		rdr.MapValue(obj.LastName, 3)
		rdr.MapValue(obj.CompanyName, 4)
		rdr.MapValue(obj.Address1, 5)
		rdr.MapValue(obj.Address2, 6)
		rdr.MapValue(obj.City, 7)
		rdr.MapValue(obj.Province, 8)
		rdr.MapValue(obj.PostalCode, 9)
		rdr.MapValue(obj.PhoneNumber, 10)
		rdr.MapValue(obj.CellPhoneNumber, 11)
		rdr.MapValue(obj.FaxNumber, 12)
		rdr.MapValue(obj.EMail, 13)
		rdr.MapValue(obj.TypeOfBusiness, 14)
		rdr.MapValue(obj.QuebecEnterpriseNumber, 15)
		rdr.MapValue(obj.GSTName, 16)
		rdr.MapValue(obj.PSTName, 17)
		rdr.MapValue(obj.GSTRate, 18)
		rdr.MapValue(obj.PSTRate, 19)
		rdr.MapValue(obj.GSTRegistrationNumber, 20)
		rdr.MapValue(obj.PSTRegistrationNumber, 21)
		rdr.MapValue(obj.PSTBasis, 22)
		rdr.MapValue(obj.PSTDetail, 23)
		rdr.MapValue(obj.CurrentFiscalYearID, 24)
		rdr.MapValue(obj.StartupDate, 25)
		rdr.MapValue(obj.WebAddress, 26)
		
		Return obj
	End Function
	
	' Single Table List Functions
	
	' Single Table Lookup Cache (by Primary Key)
	' --------------------------------------------------------
	Public Shared Function GetRecordNoCache() As clsGXBusinessInformation
		' Queries on every call and leaves the cache alone. With no ORDER BY, which row comes
		' first among several is up to the database; an empty table gives Nothing.
		Dim list As System.Collections.Generic.List(Of clsGXBusinessInformation) = GetListAll()
		
		If (list.Count > 0) Then
			Return list.Item(0)
		Else
			Return Nothing
		End If
	End Function
	Public Shared Function GetRecord() As clsGXBusinessInformation
		' A cached object, whether loaded here or given through SetRecord, is returned without a
		' query.
		If (Not mobjBusinessInformation Is Nothing) Then Return mobjBusinessInformation
		
		Dim list As System.Collections.Generic.List(Of clsGXBusinessInformation) = GetListAll()
		
		' Only a found row is cached. For an empty table Nothing is returned and nothing is
		' stored, so each later call queries again.
		If (list.Count > 0) Then
			mobjBusinessInformation = list.Item(0)
			Return list.Item(0)
		Else
			Return Nothing
		End If
	End Function
	Public Shared Sub SetRecord(ByVal obj As clsGXBusinessInformation)
		' Replaces the cached object for every caller; passing Nothing acts like ResetRecord.
		mobjBusinessInformation = obj
	End Sub
	Public Shared Function ResetRecord() As Boolean
		mobjBusinessInformation = Nothing
		Return True
	End Function
	
	' GetList
	' --------------------------------------------------------
	Public Shared Function GetList(ByVal strWhere As String, _
	ByVal strOrderBy As String) As System.Collections.Generic.List(Of clsGXBusinessInformation)
		Dim rdr As clsDbReader
		' No match gives an empty list, never Nothing.
		Dim objList As System.Collections.Generic.List(Of clsGXBusinessInformation) = New System.Collections.Generic.List(Of clsGXBusinessInformation)
		
		rdr = GetDataReader(strWhere, strOrderBy)
		
		Do While rdr.Read()
			objList.Add(prvGXBusinessInformation.MapToObject(rdr))
		Loop

		' The reader is closed only after every row is mapped, since MapToObject reads from the
		' open reader.
		rdr.Close()
		Return objList
	End Function
	Public Shared Function GetTopList(ByVal strWhere As String, _
	ByVal strOrderBy As String, ByVal intRows As Integer) As System.Collections.Generic.List(Of clsGXBusinessInformation)
		Dim rdr As clsDbReader
		Dim objList As System.Collections.Generic.List(Of clsGXBusinessInformation) = New System.Collections.Generic.List(Of clsGXBusinessInformation)
		
		rdr = GetDataReader(strWhere, strOrderBy, intRows)
		
		Do While rdr.Read()
			objList.Add(prvGXBusinessInformation.MapToObject(rdr))
		Loop
		
		rdr.Close()
		Return objList
	End Function
	
	Public Shared Function GetListAll() As System.Collections.Generic.List(Of clsGXBusinessInformation)
		' Empty filter and ordering select every row in database order; GetRecord and
		' GetRecordNoCache take the first of these.
		Return GetList("", "")
	End Function
	
	' Foreign Key  Functions
	
	' CountByCurrentFiscalYearID
	' --------------------------------------------------------
	Public Shared Function CountByCurrentFiscalYearID( _
	ByVal strCurrentFiscalYearID As String) As Integer

		' Counts the rows pointing at one fiscal year, with the ID formatted by DbStringFK as in
		' Insert and Update.
		Return glbConnections.Connection.Count("[BusinessInformation]", _
			"[CurrentFiscalYearID] = " & utlData.DbStringFK(strCurrentFiscalYearID))
	End Function
	
	' GetListByCurrentFiscalYearID
	' --------------------------------------------------------
	Public Shared Function GetListByCurrentFiscalYearID( _
	ByVal strCurrentFiscalYearID As String) As System.Collections.Generic.List(Of clsGXBusinessInformation)

		Return GetList("[CurrentFiscalYearID] = " & _
			utlData.DbStringFK(strCurrentFiscalYearID), "")
	End Function
	

End Class

' Stores and reads cheque layout templates in the ChequeTemplates table. Each row holds a
' template's name, its paper, date and stub formats, show flags, X/Y positions for each printed
' element, and a company logo. Writes build one SQL string from values passed through
' utlData.DbString, except the logo, which goes in as the command parameter @ParamCompanyLogo. All
' reads go through GetSelectString, whose column order must match the ordinals MapToObject reads;
' readers are then turned into objects and gathered into lists, hashtables or dictionaries.
' ChequeTemplateID is the key for update, delete and lookup, and all work runs through the shared
' glbConnections.Connection.
Option Strict Off
Imports System.Data.SqlServerCe

Namespace AEDB
''' <summary>
''' Every member is Shared and the class holds no fields, so callers use it without creating an
''' instance.
''' </summary>
Friend Class prvGXChequeTemplates

	''' <summary>
	''' Returns the row count from ExecuteNonQuery, which QuickInsert reads as success when above
	''' zero; the passed object receives any IDs generated here, so the caller can use them after
	''' the call.
	''' </summary>
	Public Shared Function Insert(ByRef obj As clsGXChequeTemplates) As Integer

		Dim intResult As Integer

		' In VB a Nothing string compares equal to String.Empty, so both an unset and an empty
		' RowID or ChequeTemplateID get a fresh GUID from the connection.
		If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid
		If obj.ChequeTemplateID = String.Empty Then obj.ChequeTemplateID = glbConnections.Connection.GetGuid
		Dim strSql As String
		' The 43 column names here and the 43 values after VALUES must stay in the same order,
		' which is also the order used by GetSelectString and MapToObject; adding a column means
		' changing all four places together.
		strSql = "INSERT INTO [ChequeTemplates] ("
		strSql = strSql & "[RowID],"
		strSql = strSql & "[ChequeTemplateID],"
		strSql = strSql & "[ChequeTemplateName],"
		strSql = strSql & "[ChequePaperType],"
		strSql = strSql & "[ChequeDateFormat],"
		strSql = strSql & "[ChequeStubFormat],"
		strSql = strSql & "[ShowCompanyLogo],"
		strSql = strSql & "[ShowBusinessInformation],"
		strSql = strSql & "[ShowChequeNumber],"
		strSql = strSql & "[ShowDateFormat],"
		strSql = strSql & "[ShowDollarSign],"
		strSql = strSql & "[CompanyLogoX],"
		strSql = strSql & "[CompanyLogoY],"
		strSql = strSql & "[BusinessInformationX],"
		strSql = strSql & "[BusinessInformationY],"
		strSql = strSql & "[ChequeNumberX],"
		strSql = strSql & "[ChequeNumberY],"
		strSql = strSql & "[Date1X],"
		strSql = strSql & "[Date1Y],"
		strSql = strSql & "[Date2X],"
		strSql = strSql & "[Date2Y],"
		strSql = strSql & "[Date3X],"
		strSql = strSql & "[Date3Y],"
		strSql = strSql & "[Date4X],"
		strSql = strSql & "[Date4Y],"
		strSql = strSql & "[Date5X],"
		strSql = strSql & "[Date5Y],"
		strSql = strSql & "[Date6X],"
		strSql = strSql & "[Date6Y],"
		strSql = strSql & "[Date7X],"
		strSql = strSql & "[Date7Y],"
		strSql = strSql & "[Date8X],"
		strSql = strSql & "[Date8Y],"
		strSql = strSql & "[AmountWordsX],"
		strSql = strSql & "[AmountWordsY],"
		strSql = strSql & "[AmountX],"
		strSql = strSql & "[AmountY],"
		strSql = strSql & "[PayeeInformationX],"
		strSql = strSql & "[PayeeInformationY],"
		strSql = strSql & "[CompanyLogo],"
		strSql = strSql & "[ShowSinglePayeeLine],"
		strSql = strSql & "[SinglePayeeLineX],"
		strSql = strSql & "[SinglePayeeLineY]) VALUES ("
		strSql = strSql & utlData.DbString(obj.RowID) & ","
		strSql = strSql & utlData.DbString(obj.ChequeTemplateID) & ","
		strSql = strSql & utlData.DbString(obj.ChequeTemplateName) & ","
		strSql = strSql & utlData.DbString(obj.ChequePaperType) & ","
		strSql = strSql & utlData.DbString(obj.ChequeDateFormat) & ","
		strSql = strSql & utlData.DbString(obj.ChequeStubFormat) & ","
		strSql = strSql & utlData.DbString(obj.ShowCompanyLogo) & ","
		strSql = strSql & utlData.DbString(obj.ShowBusinessInformation) & ","
		strSql = strSql & utlData.DbString(obj.ShowChequeNumber) & ","
		strSql = strSql & utlData.DbString(obj.ShowDateFormat) & ","
		strSql = strSql & utlData.DbString(obj.ShowDollarSign) & ","
		strSql = strSql & utlData.DbString(obj.CompanyLogoX) & ","
		strSql = strSql & utlData.DbString(obj.CompanyLogoY) & ","
		strSql = strSql & utlData.DbString(obj.BusinessInformationX) & ","
		strSql = strSql & utlData.DbString(obj.BusinessInformationY) & ","
		strSql = strSql & utlData.DbString(obj.ChequeNumberX) & ","
		strSql = strSql & utlData.DbString(obj.ChequeNumberY) & ","
		strSql = strSql & utlData.DbString(obj.Date1X) & ","
		strSql = strSql & utlData.DbString(obj.Date1Y) & ","
		strSql = strSql & utlData.DbString(obj.Date2X) & ","
		strSql = strSql & utlData.DbString(obj.Date2Y) & ","
		strSql = strSql & utlData.DbString(obj.Date3X) & ","
		strSql = strSql & utlData.DbString(obj.Date3Y) & ","
		strSql = strSql & utlData.DbString(obj.Date4X) & ","
		strSql = strSql & utlData.DbString(obj.Date4Y) & ","
		strSql = strSql & utlData.DbString(obj.Date5X) & ","
		strSql = strSql & utlData.DbString(obj.Date5Y) & ","
		strSql = strSql & utlData.DbString(obj.Date6X) & ","
		strSql = strSql & utlData.DbString(obj.Date6Y) & ","
		strSql = strSql & utlData.DbString(obj.Date7X) & ","
		strSql = strSql & utlData.DbString(obj.Date7Y) & ","
		strSql = strSql & utlData.DbString(obj.Date8X) & ","
		strSql = strSql & utlData.DbString(obj.Date8Y) & ","
		strSql = strSql & utlData.DbString(obj.AmountWordsX) & ","
		strSql = strSql & utlData.DbString(obj.AmountWordsY) & ","
		strSql = strSql & utlData.DbString(obj.AmountX) & ","
		strSql = strSql & utlData.DbString(obj.AmountY) & ","
		strSql = strSql & utlData.DbString(obj.PayeeInformationX) & ","
		strSql = strSql & utlData.DbString(obj.PayeeInformationY) & ","
		' The logo is not formatted into the text; this placeholder name must match the one given
		' to AddParameter below, or the command has no value for it.
		strSql = strSql & "@ParamCompanyLogo,"
		strSql = strSql & utlData.DbString(obj.ShowSinglePayeeLine) & ","
		strSql = strSql & utlData.DbString(obj.SinglePayeeLineX) & ","
		strSql = strSql & utlData.DbString(obj.SinglePayeeLineY) & ");"
		Dim cmd As clsDbCommand
		cmd = glbConnections.Connection.GetCommand(strSql)
        ' The parameter has to be attached after GetCommand creates the command and before it is
        ' executed.
        cmd.AddParameter("@ParamCompanyLogo", obj.CompanyLogo)

		intResult = cmd.ExecuteNonQuery

		Return intResult

	End Function

	''' <summary>
	''' Overwrites every column except RowID and ChequeTemplateID, finding the row by
	''' ChequeTemplateID; returns the number of rows changed, so 0 means no template had that ID.
	''' </summary>
	Public Shared Function Update(ByRef obj As clsGXChequeTemplates) As Integer

		Dim intResult As Integer
		Dim strSql As String
		strSql = "UPDATE [ChequeTemplates] SET "
		strSql = strSql & "[ChequeTemplateName] = " & utlData.DbString(obj.ChequeTemplateName) & ","
		strSql = strSql & "[ChequePaperType] = " & utlData.DbString(obj.ChequePaperType) & ","
		strSql = strSql & "[ChequeDateFormat] = " & utlData.DbString(obj.ChequeDateFormat) & ","
		strSql = strSql & "[ChequeStubFormat] = " & utlData.DbString(obj.ChequeStubFormat) & ","
		strSql = strSql & "[ShowCompanyLogo] = " & utlData.DbString(obj.ShowCompanyLogo) & ","
		strSql = strSql & "[ShowBusinessInformation] = " & utlData.DbString(obj.ShowBusinessInformation) & ","
		strSql = strSql & "[ShowChequeNumber] = " & utlData.DbString(obj.ShowChequeNumber) & ","
		strSql = strSql & "[ShowDateFormat] = " & utlData.DbString(obj.ShowDateFormat) & ","
		strSql = strSql & "[ShowDollarSign] = " & utlData.DbString(obj.ShowDollarSign) & ","
		strSql = strSql & "[CompanyLogoX] = " & utlData.DbString(obj.CompanyLogoX) & ","
		strSql = strSql & "[CompanyLogoY] = " & utlData.DbString(obj.CompanyLogoY) & ","
		strSql = strSql & "[BusinessInformationX] = " & utlData.DbString(obj.BusinessInformationX) & ","
		strSql = strSql & "[BusinessInformationY] = " & utlData.DbString(obj.BusinessInformationY) & ","
		strSql = strSql & "[ChequeNumberX] = " & utlData.DbString(obj.ChequeNumberX) & ","
		strSql = strSql & "[ChequeNumberY] = " & utlData.DbString(obj.ChequeNumberY) & ","
		strSql = strSql & "[Date1X] = " & utlData.DbString(obj.Date1X) & ","
		strSql = strSql & "[Date1Y] = " & utlData.DbString(obj.Date1Y) & ","
		strSql = strSql & "[Date2X] = " & utlData.DbString(obj.Date2X) & ","
		strSql = strSql & "[Date2Y] = " & utlData.DbString(obj.Date2Y) & ","
		strSql = strSql & "[Date3X] = " & utlData.DbString(obj.Date3X) & ","
		strSql = strSql & "[Date3Y] = " & utlData.DbString(obj.Date3Y) & ","
		strSql = strSql & "[Date4X] = " & utlData.DbString(obj.Date4X) & ","
		strSql = strSql & "[Date4Y] = " & utlData.DbString(obj.Date4Y) & ","
		strSql = strSql & "[Date5X] = " & utlData.DbString(obj.Date5X) & ","
		strSql = strSql & "[Date5Y] = " & utlData.DbString(obj.Date5Y) & ","
		strSql = strSql & "[Date6X] = " & utlData.DbString(obj.Date6X) & ","
		strSql = strSql & "[Date6Y] = " & utlData.DbString(obj.Date6Y) & ","
		strSql = strSql & "[Date7X] = " & utlData.DbString(obj.Date7X) & ","
		strSql = strSql & "[Date7Y] = " & utlData.DbString(obj.Date7Y) & ","
		strSql = strSql & "[Date8X] = " & utlData.DbString(obj.Date8X) & ","
		strSql = strSql & "[Date8Y] = " & utlData.DbString(obj.Date8Y) & ","
		strSql = strSql & "[AmountWordsX] = " & utlData.DbString(obj.AmountWordsX) & ","
		strSql = strSql & "[AmountWordsY] = " & utlData.DbString(obj.AmountWordsY) & ","
		strSql = strSql & "[AmountX] = " & utlData.DbString(obj.AmountX) & ","
		strSql = strSql & "[AmountY] = " & utlData.DbString(obj.AmountY) & ","
		strSql = strSql & "[PayeeInformationX] = " & utlData.DbString(obj.PayeeInformationX) & ","
		strSql = strSql & "[PayeeInformationY] = " & utlData.DbString(obj.PayeeInformationY) & ","
		strSql = strSql & "[CompanyLogo] = @ParamCompanyLogo,"
		strSql = strSql & "[ShowSinglePayeeLine] = " & utlData.DbString(obj.ShowSinglePayeeLine) & ","
		strSql = strSql & "[SinglePayeeLineX] = " & utlData.DbString(obj.SinglePayeeLineX) & ","
		' The last assignment has no trailing comma because GetPkWhereClause appends the WHERE
		' clause directly after it.
		strSql = strSql & "[SinglePayeeLineY] = " & utlData.DbString(obj.SinglePayeeLineY)
		strSql = strSql & GetPkWhereClause(obj)
		Dim cmd As clsDbCommand
		cmd = glbConnections.Connection.GetCommand(strSql)
        cmd.AddParameter("@ParamCompanyLogo", obj.CompanyLogo)
		intResult = cmd.ExecuteNonQuery
		Return intResult

	End Function

	''' <summary>
	''' Builds the normal SELECT and then replaces its first seven characters, "SELECT ", with a TOP
	''' clause: "SELECT [RowID], ..." becomes "SELECT TOP(" plus the DbString form of intRows plus
	''' ") [RowID], ...". This depends on the other overload always starting with exactly "SELECT ".
	''' </summary>
	Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String
		Dim str As String
		str = GetSelectString(strWhere, strOrderBy)
		str = "SELECT TOP(" & utlData.DbString(intRows) & ") " & str.Substring(7)
		Return str
	End Function

	''' <summary>
	''' The column order here sets the ordinals 0 to 42 that MapToObject reads. strWhere and
	''' strOrderBy are appended as given, without the keywords, and Len returns 0 for Nothing, so an
	''' empty or Nothing argument leaves that clause out.
	''' </summary>
	Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String
		Dim str As String
		str = "SELECT "
		str = str & "[RowID], [ChequeTemplateID], [ChequeTemplateName], [ChequePaperType], [ChequeDateFormat], [ChequeStubFormat], [ShowCompanyLogo], [ShowBusinessInformation], [ShowChequeNumber], [ShowDateFormat], [ShowDollarSign], [CompanyLogoX], [CompanyLogoY], [BusinessInformationX], [BusinessInformationY], [ChequeNumberX], [ChequeNumberY], [Date1X], [Date1Y], [Date2X], [Date2Y], [Date3X], [Date3Y], [Date4X], [Date4Y], [Date5X], [Date5Y], [Date6X], [Date6Y], [Date7X], [Date7Y], [Date8X], [Date8Y], [AmountWordsX], [AmountWordsY], [AmountX], [AmountY], [PayeeInformationX], [PayeeInformationY], [CompanyLogo], [ShowSinglePayeeLine], [SinglePayeeLineX], [SinglePayeeLineY] "
		str = str & "FROM [ChequeTemplates]"
		If Len(strWhere) > 0 Then str = str & " WHERE " & strWhere
		If Len(strOrderBy) > 0 Then str = str & " ORDER BY " & strOrderBy
		Return str
	End Function

	''' <summary>
	''' True when at least one row has this ChequeTemplateID, found by counting rather than by
	''' loading the row.
	''' </summary>
	Public Shared Function Exists(ByVal strChequeTemplateID As String) As Boolean
		Dim strWhere As String = String.Empty
		strWhere = "[ChequeTemplateID] = " & utlData.DbString(strChequeTemplateID)
		Return Count(strWhere) > 0
	End Function

	''' <summary>
	''' strWhere is a bare condition without the WHERE keyword; CountAll passes an empty string to
	''' count every row.
	''' </summary>
	Public Shared Function Count(ByVal strWhere As String) As Integer
		Return glbConnections.Connection.Count("[ChequeTemplates]", strWhere)
	End Function

	''' <summary>
	''' The leading space in " WHERE " is required because Update appends this text straight after
	''' its last SET value.
	''' </summary>
	Private Shared Function GetPkWhereClause(ByRef obj As clsGXChequeTemplates) As String
		Dim strWhere As String = " WHERE "
		strWhere = strWhere & "[ChequeTemplateID] = " & utlData.DbString(obj.ChequeTemplateID)
		Return strWhere
	End Function

	''' <summary>
	''' The returned reader is open; the caller must close it, as every method in this class that
	''' reads does.
	''' </summary>
	Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
		Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
	End Function

	''' <summary>
	''' Limits the result to intRows rows by using the TOP form of the select.
	''' </summary>
	Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
		Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
	End Function

	''' <summary>
	''' Uses the same column list as the readers, so the DataSet's columns follow the order of
	''' GetSelectString.
	''' </summary>
	Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As System.Data.DataSet
		Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
	End Function

	''' <summary>
	''' Reads the reader's current row, so it must be called only after Read returned True; each
	''' index is the position of that column in GetSelectString.
	''' </summary>
	Protected Shared Function MapToObject(ByRef rdr As AEDB.clsDbReader) As clsGXChequeTemplates
		Dim obj As New clsGXChequeTemplates
		With rdr
			.MapValue(obj.RowID, 0)
			.MapValue(obj.ChequeTemplateID, 1)
			.MapValue(obj.ChequeTemplateName, 2)
			.MapValue(obj.ChequePaperType, 3)
			.MapValue(obj.ChequeDateFormat, 4)
			.MapValue(obj.ChequeStubFormat, 5)
			.MapValue(obj.ShowCompanyLogo, 6)
			.MapValue(obj.ShowBusinessInformation, 7)
			.MapValue(obj.ShowChequeNumber, 8)
			.MapValue(obj.ShowDateFormat, 9)
			.MapValue(obj.ShowDollarSign, 10)
			.MapValue(obj.CompanyLogoX, 11)
			.MapValue(obj.CompanyLogoY, 12)
			.MapValue(obj.BusinessInformationX, 13)
			.MapValue(obj.BusinessInformationY, 14)
			.MapValue(obj.ChequeNumberX, 15)
			.MapValue(obj.ChequeNumberY, 16)
			.MapValue(obj.Date1X, 17)
			.MapValue(obj.Date1Y, 18)
			.MapValue(obj.Date2X, 19)
			.MapValue(obj.Date2Y, 20)
			.MapValue(obj.Date3X, 21)
			.MapValue(obj.Date3Y, 22)
			.MapValue(obj.Date4X, 23)
			.MapValue(obj.Date4Y, 24)
			.MapValue(obj.Date5X, 25)
			.MapValue(obj.Date5Y, 26)
			.MapValue(obj.Date6X, 27)
			.MapValue(obj.Date6Y, 28)
			.MapValue(obj.Date7X, 29)
			.MapValue(obj.Date7Y, 30)
			.MapValue(obj.Date8X, 31)
			.MapValue(obj.Date8Y, 32)
			.MapValue(obj.AmountWordsX, 33)
			.MapValue(obj.AmountWordsY, 34)
			.MapValue(obj.AmountX, 35)
			.MapValue(obj.AmountY, 36)
			.MapValue(obj.PayeeInformationX, 37)
			.MapValue(obj.PayeeInformationY, 38)
			.MapValue(obj.CompanyLogo, 39)
			.MapValue(obj.ShowSinglePayeeLine, 40)
			.MapValue(obj.SinglePayeeLineX, 41)
			.MapValue(obj.SinglePayeeLineY, 42)
		End With
		Return obj
	End Function

	''' <summary>
	''' Returns Nothing when IsValidForInsertUpdateGen fails, in which case no insert is tried, or
	''' when no row was inserted; otherwise it returns the same object, now carrying any generated
	''' IDs.
	''' </summary>
	Public Shared Function QuickInsert(ByRef obj As clsGXChequeTemplates) As clsGXChequeTemplates
		If obj.IsValidForInsertUpdateGen = False Then Return Nothing
		If Insert(obj) > 0 Then
			Return obj
		Else
			Return Nothing
		End If
	End Function

	''' <summary>
	''' Keys each template by GetListKey; a second row with the same key makes Hashtable.Add throw,
	''' and the Finally block still closes the reader.
	''' </summary>
	Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As System.Collections.Hashtable
		Dim col As New System.Collections.Hashtable
		Dim obj As clsGXChequeTemplates
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
		Try
			While rdr.Read
				obj = MapToObject(rdr)
				col.Add(obj.GetListKey, obj)
			End While
		Finally
			rdr.Close()
		End Try
		Return col
	End Function

	''' <summary>
	''' Keeps the rows in the order given by strOrderBy, or in whatever order the database returns
	''' when that is empty.
	''' </summary>
	Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As System.Collections.ArrayList
		Dim col As New System.Collections.ArrayList
		Dim obj As clsGXChequeTemplates
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
		While rdr.Read
			obj = MapToObject(rdr)
			col.Add(obj)
		End While
		rdr.Close()
		Return col
	End Function

	''' <summary>
	''' Builds a typed list one row at a time; the reader is closed after the last row has been
	''' mapped.
	''' </summary>
	Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As System.Collections.Generic.List(Of clsGXChequeTemplates)
		Dim col As New System.Collections.Generic.List(Of clsGXChequeTemplates)
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
		While rdr.Read
			col.Add(MapToObject(rdr))
		End While
		rdr.Close()
		Return col
	End Function

	''' <summary>
	''' Without an ORDER BY, which rows fall within the first intRows is decided by the database.
	''' </summary>
	Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As System.Collections.Generic.List(Of clsGXChequeTemplates)
		Dim col As New System.Collections.Generic.List(Of clsGXChequeTemplates)
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)
		While rdr.Read
			col.Add(MapToObject(rdr))
		End While
		rdr.Close()
		Return col
	End Function

	''' <summary>
	''' Returns every template sorted by ChequeTemplateName.
	''' </summary>
	Public Shared Function GetListAll() As System.Collections.Generic.List(Of clsGXChequeTemplates)
		Return GetList("", "[ChequeTemplateName]")
	End Function

	''' <summary>
	''' Behaves like GetHashTable but is typed; Dictionary.Add throws on a duplicate GetListKey, and
	''' the reader is closed in Finally either way.
	''' </summary>
	Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As System.Collections.Generic.Dictionary(Of String, clsGXChequeTemplates)
		Dim col As New System.Collections.Generic.Dictionary(Of String, clsGXChequeTemplates)
		Dim obj As clsGXChequeTemplates
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
		Try
			While rdr.Read
				obj = MapToObject(rdr)
				col.Add(obj.GetListKey, obj)
			End While
		Finally
			rdr.Close()
		End Try
		Return col
	End Function

	Public Shared Function GetDictionaryAll() As System.Collections.Generic.Dictionary(Of String, clsGXChequeTemplates)
		Return GetDictionary("", "[ChequeTemplateName]")
	End Function

	''' <summary>
	''' Counts every row by passing an empty condition.
	''' </summary>
	Public Shared Function CountAll() As Integer
		Return Count("")
	End Function

	''' <summary>
	''' An empty or Nothing ID returns Nothing without a query. If no row matches, obj stays
	''' Nothing; if several match, the loop keeps overwriting obj, so the last row read is the one
	''' returned.
	''' </summary>
	Public Shared Function GetByKey(ByVal strChequeTemplateID As String) As clsGXChequeTemplates

		Dim obj As clsGXChequeTemplates = Nothing
		Dim rdr As clsDbReader
		Dim strWhere As String = String.Empty

		If strChequeTemplateID = String.Empty Then Return Nothing
		strWhere = "[ChequeTemplateID] = " & utlData.DbString(strChequeTemplateID)
		rdr = GetDataReader(strWhere, "")
		While rdr.Read
			obj = MapToObject(rdr)
		End While
		rdr.Close()
		Return (obj)

	End Function

	''' <summary>
	''' Unlike GetByKey, there is no early return for an empty argument, so the query always runs;
	''' when templates share a name, the last row read wins.
	''' </summary>
	Public Shared Function GetByChequeTemplateName(ByVal strChequeTemplateName As String) As clsGXChequeTemplates

		Dim obj As clsGXChequeTemplates = Nothing
		Dim rdr As clsDbReader
		Dim strWhere As String = String.Empty

		strWhere = "[ChequeTemplateName] = " & utlData.DbString(strChequeTemplateName)
		rdr = GetDataReader(strWhere, "")
		While rdr.Read
			obj = MapToObject(rdr)
		End While
		rdr.Close()
		Return (obj)

	End Function

	''' <summary>
	''' Same pattern as GetByKey but matched on RowID, with no empty-argument check, returning
	''' Nothing when no row matches.
	''' </summary>
	Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXChequeTemplates

		Dim obj As clsGXChequeTemplates = Nothing
		Dim rdr As clsDbReader
		Dim strWhere As String = String.Empty

		strWhere = "[RowID] = " & utlData.DbString(strRowID)
		rdr = GetDataReader(strWhere, "")
		While rdr.Read
			obj = MapToObject(rdr)
		End While
		rdr.Close()
		Return (obj)

	End Function

	''' <summary>
	''' Private, so callers delete through Delete, DeleteWhere or DeleteAll; returns the row count
	''' reported by Execute.
	''' </summary>
	Private Shared Function DeleteByKey(ByVal strChequeTemplateID As String) As Integer

		Dim intResult As Integer
		Dim strSql As String
		strSql = "DELETE FROM [ChequeTemplates] WHERE "
		strSql = strSql & "[ChequeTemplateID] = " & utlData.DbString(strChequeTemplateID)
		intResult = glbConnections.Connection.Execute(strSql)

		Return intResult

	End Function

	''' <summary>
	''' Uses only ChequeTemplateID; the other values in obj play no part in the delete.
	''' </summary>
	Public Shared Function Delete(ByRef obj As clsGXChequeTemplates) As Integer
		Return DeleteByKey(obj.ChequeTemplateID)
	End Function

	''' <summary>
	''' Loads every matching template first, so GetList has closed its reader before any DELETE
	''' runs, then deletes each by key and adds up the counts in the implicit return variable
	''' DeleteWhere, which starts at 0. For example, three matching templates run three DELETE
	''' statements and return 3 when each removes one row.
	''' </summary>
	Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
        For Each obj As clsGXChequeTemplates In GetList(strWhere, "")
            DeleteWhere += Delete(obj)
        Next
		Return DeleteWhere
	End Function

	''' <summary>
	''' An empty condition makes DeleteWhere load and delete every template one at a time, returning
	''' the total removed.
	''' </summary>
	Public Shared Function DeleteAll() As Integer
		Return DeleteWhere("")
	End Function

End Class
End Namespace

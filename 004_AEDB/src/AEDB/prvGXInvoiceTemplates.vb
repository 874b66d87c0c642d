' Reads and writes the InvoiceTemplates table and maps its rows to clsGXInvoiceTemplates objects.
' Inserts and updates build SQL text by joining DbString of each property, and only CompanyLogo is
' sent as a command parameter. Every read goes through GetSelectString, whose fixed 31-column
' order MapToObject depends on by ordinal. The list, dictionary, hashtable and single-row getters
' differ only in their filter and in the container they fill. Deletes match on InvoiceTemplateID,
' and callers' strWhere and strOrderBy text is placed into the SQL as given.
Imports System.Data.SqlServerCe
Imports AEDB.glbConnections

Namespace AEDB
''' <summary>
''' All members are Shared and the class keeps no fields, so each call gets its own command or
''' reader from Connection and keeps nothing between calls.
''' </summary>
Friend Class prvGXInvoiceTemplates

    ''' <summary>
    ''' Fills in missing keys before building the statement, so the caller's object comes back
    ''' holding the generated RowID and InvoiceTemplateID. Returns the affected-row count from
    ''' ExecuteNonQuery.
    ''' </summary>
    Public Shared Function Insert(ByRef obj As clsGXInvoiceTemplates) As Integer
        ' VB string equality treats Nothing as equal to String.Empty, so a Nothing RowID also gets
        ' a new GUID here.
        If obj.RowID = String.Empty Then
            obj.RowID = Connection.GetGuid()
        End If
        If obj.InvoiceTemplateID = String.Empty Then
            obj.InvoiceTemplateID = Connection.GetGuid()
        End If

        Dim cmd As clsDbCommand
        Dim strSql As String
        ' The 31 column names here must stay in the same order as the 31 values appended below,
        ' because the columns and values are paired by position.
        strSql = "INSERT INTO [InvoiceTemplates] ("
        strSql += "[RowID],"
        strSql += "[InvoiceTemplateID],"
        strSql += "[InvoiceTemplateName],"
        strSql += "[InvoicePaperType],"
        strSql += "[InvoiceDateFormat],"
        strSql += "[ShowCompanyLogo],"
        strSql += "[ShowBusinessInformation],"
        strSql += "[ShowGSTNumber],"
        strSql += "[ShowInvoiceNumber],"
        strSql += "[ShowBorder],"
        strSql += "[ShowUnitPrice],"
        strSql += "[ShowMessage],"
        strSql += "[CompanyLogoX],"
        strSql += "[CompanyLogoY],"
        strSql += "[BusinessInformationX],"
        strSql += "[BusinessInformationY],"
        strSql += "[GSTNumberX],"
        strSql += "[GSTNumberY],"
        strSql += "[InvoiceNumberX],"
        strSql += "[InvoiceNumberY],"
        strSql += "[InvoiceLabelX],"
        strSql += "[InvoiceLabelY],"
        strSql += "[DateX],"
        strSql += "[DateY],"
        strSql += "[CustomerInformationX],"
        strSql += "[CustomerInformationY],"
        strSql += "[InvoiceMessage1],"
        strSql += "[InvoiceMessage2],"
        strSql += "[InvoiceMessage3],"
        strSql += "[CompanyLogoScale],"
        strSql += "[CompanyLogo]) VALUES ("
        strSql = strSql & DbString(obj.RowID) & ","
        strSql = strSql & DbString(obj.InvoiceTemplateID) & ","
        strSql = strSql & DbString(obj.InvoiceTemplateName) & ","
        strSql = strSql & DbString(obj.InvoicePaperType) & ","
        strSql = strSql & DbString(obj.InvoiceDateFormat) & ","
        strSql = strSql & DbString(obj.ShowCompanyLogo) & ","
        strSql = strSql & DbString(obj.ShowBusinessInformation) & ","
        strSql = strSql & DbString(obj.ShowGSTNumber) & ","
        strSql = strSql & DbString(obj.ShowInvoiceNumber) & ","
        strSql = strSql & DbString(obj.ShowBorder) & ","
        strSql = strSql & DbString(obj.ShowUnitPrice) & ","
        strSql = strSql & DbString(obj.ShowMessage) & ","
        strSql = strSql & DbString(obj.CompanyLogoX) & ","
        strSql = strSql & DbString(obj.CompanyLogoY) & ","
        strSql = strSql & DbString(obj.BusinessInformationX) & ","
        strSql = strSql & DbString(obj.BusinessInformationY) & ","
        strSql = strSql & DbString(obj.GSTNumberX) & ","
        strSql = strSql & DbString(obj.GSTNumberY) & ","
        strSql = strSql & DbString(obj.InvoiceNumberX) & ","
        strSql = strSql & DbString(obj.InvoiceNumberY) & ","
        strSql = strSql & DbString(obj.InvoiceLabelX) & ","
        strSql = strSql & DbString(obj.InvoiceLabelY) & ","
        strSql = strSql & DbString(obj.DateX) & ","
        strSql = strSql & DbString(obj.DateY) & ","
        strSql = strSql & DbString(obj.CustomerInformationX) & ","
        strSql = strSql & DbString(obj.CustomerInformationY) & ","
        strSql = strSql & DbString(obj.InvoiceMessage1) & ","
        strSql = strSql & DbString(obj.InvoiceMessage2) & ","
        strSql = strSql & DbString(obj.InvoiceMessage3) & ","
        strSql = strSql & DbString(obj.CompanyLogoScale) & ","
        ' The logo is the only value not written into the SQL text. The statement names the
        ' placeholder, and it is bound just below under exactly the same name.
        strSql += "@ParamCompanyLogo);"

        cmd = Connection.GetCommand(strSql)
        cmd.AddParameter("@ParamCompanyLogo", obj.CompanyLogo)
        Insert = cmd.ExecuteNonQuery()
    End Function

    ''' <summary>
    ''' Overwrites every column except RowID and InvoiceTemplateID and finds the row by
    ''' InvoiceTemplateID alone. Returns the ExecuteNonQuery count, so 0 means no row had that ID.
    ''' RowID cannot be changed through this method.
    ''' </summary>
    Public Shared Function Update(ByRef obj As clsGXInvoiceTemplates) As Integer
        Dim cmd As clsDbCommand
        Dim strSql As String
        strSql = "UPDATE [InvoiceTemplates] SET "
        strSql = strSql & "[InvoiceTemplateName] = " & DbString(obj.InvoiceTemplateName) & ","
        strSql = strSql & "[InvoicePaperType] = " & DbString(obj.InvoicePaperType) & ","
        strSql = strSql & "[InvoiceDateFormat] = " & DbString(obj.InvoiceDateFormat) & ","
        strSql = strSql & "[ShowCompanyLogo] = " & DbString(obj.ShowCompanyLogo) & ","
        strSql = strSql & "[ShowBusinessInformation] = " & DbString(obj.ShowBusinessInformation) & ","
        strSql = strSql & "[ShowGSTNumber] = " & DbString(obj.ShowGSTNumber) & ","
        strSql = strSql & "[ShowInvoiceNumber] = " & DbString(obj.ShowInvoiceNumber) & ","
        strSql = strSql & "[ShowBorder] = " & DbString(obj.ShowBorder) & ","
        strSql = strSql & "[ShowUnitPrice] = " & DbString(obj.ShowUnitPrice) & ","
        strSql = strSql & "[ShowMessage] = " & DbString(obj.ShowMessage) & ","
        strSql = strSql & "[CompanyLogoX] = " & DbString(obj.CompanyLogoX) & ","
        strSql = strSql & "[CompanyLogoY] = " & DbString(obj.CompanyLogoY) & ","
        strSql = strSql & "[BusinessInformationX] = " & DbString(obj.BusinessInformationX) & ","
        strSql = strSql & "[BusinessInformationY] = " & DbString(obj.BusinessInformationY) & ","
        strSql = strSql & "[GSTNumberX] = " & DbString(obj.GSTNumberX) & ","
        strSql = strSql & "[GSTNumberY] = " & DbString(obj.GSTNumberY) & ","
        strSql = strSql & "[InvoiceNumberX] = " & DbString(obj.InvoiceNumberX) & ","
        strSql = strSql & "[InvoiceNumberY] = " & DbString(obj.InvoiceNumberY) & ","
        strSql = strSql & "[InvoiceLabelX] = " & DbString(obj.InvoiceLabelX) & ","
        strSql = strSql & "[InvoiceLabelY] = " & DbString(obj.InvoiceLabelY) & ","
        strSql = strSql & "[DateX] = " & DbString(obj.DateX) & ","
        strSql = strSql & "[DateY] = " & DbString(obj.DateY) & ","
        strSql = strSql & "[CustomerInformationX] = " & DbString(obj.CustomerInformationX) & ","
        strSql = strSql & "[CustomerInformationY] = " & DbString(obj.CustomerInformationY) & ","
        strSql = strSql & "[InvoiceMessage1] = " & DbString(obj.InvoiceMessage1) & ","
        strSql = strSql & "[InvoiceMessage2] = " & DbString(obj.InvoiceMessage2) & ","
        strSql = strSql & "[InvoiceMessage3] = " & DbString(obj.InvoiceMessage3) & ","
        strSql = strSql & "[CompanyLogoScale] = " & DbString(obj.CompanyLogoScale) & ","
        ' There is no trailing comma after the last assignment, because the WHERE clause is
        ' appended directly after it.
        strSql = strSql & "[CompanyLogo] = @ParamCompanyLogo"
        ' GetPkWhereClause starts with a space, which keeps the word WHERE separate from the
        ' parameter name before it.
        strSql = strSql & GetPkWhereClause(obj)
        cmd = Connection.GetCommand(strSql)
        cmd.AddParameter("@ParamCompanyLogo", obj.CompanyLogo)
        Update = cmd.ExecuteNonQuery()
    End Function

        ''' <summary>
        ''' Builds the normal select and then replaces its leading "SELECT " (7 characters) with a
        ''' TOP clause. For example, "SELECT [RowID], ..." with Substring(7) keeps "[RowID], ..."
        ''' and gets "SELECT TOP(" &amp; DbString(intRows) &amp; ") " in front of it.
        ''' </summary>
        Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String
            GetSelectString = GetSelectString(strWhere, strOrderBy)
            GetSelectString = "SELECT TOP(" & DbString(intRows) & ") " & GetSelectString.Substring(7)
        End Function

        ''' <summary>
        ''' MapToObject reads these columns by position (RowID is 0 and CompanyLogo is 30). Adding
        ''' or reordering a column here needs the same change there. An empty or Nothing strWhere or
        ''' strOrderBy adds no clause, because Len returns 0 for both.
        ''' </summary>
        Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String
        GetSelectString = "SELECT "
        GetSelectString += "[RowID], [InvoiceTemplateID], [InvoiceTemplateName], [InvoicePaperType], [InvoiceDateFormat], [ShowCompanyLogo], [ShowBusinessInformation], [ShowGSTNumber], [ShowInvoiceNumber], [ShowBorder], [ShowUnitPrice], [ShowMessage], [CompanyLogoX], [CompanyLogoY], [BusinessInformationX], [BusinessInformationY], [GSTNumberX], [GSTNumberY], [InvoiceNumberX], [InvoiceNumberY], [InvoiceLabelX], [InvoiceLabelY], [DateX], [DateY], [CustomerInformationX], [CustomerInformationY], [InvoiceMessage1], [InvoiceMessage2], [InvoiceMessage3], [CompanyLogoScale], [CompanyLogo] "
        GetSelectString += "FROM [InvoiceTemplates]"

        If Len(strWhere) > 0 Then
            GetSelectString += " WHERE " & strWhere
        End If
        If Len(strOrderBy) > 0 Then
            GetSelectString += " ORDER BY " & strOrderBy
        End If

    End Function

    ''' <summary>
    ''' Checks for the ID with a row count instead of loading the row. Any count above zero gives
    ''' True.
    ''' </summary>
    Public Shared Function Exists(ByVal strInvoiceTemplateID As String) As Boolean
        Exists = False
        Dim strWhere As String
        strWhere = String.Empty
        strWhere = "[InvoiceTemplateID] = " & DbString(strInvoiceTemplateID)

        Exists = Count(strWhere) > 0
    End Function

    ''' <summary>
    ''' Passes strWhere to Connection.Count without changes. Callers pass "" to count every row, as
    ''' CountAll does.
    ''' </summary>
    Public Shared Function Count(ByVal strWhere As String) As Integer
        Count = Connection.Count("[InvoiceTemplates]", strWhere)
    End Function

    ''' <summary>
    ''' The key used by Update is InvoiceTemplateID only, not RowID. The leading space lets the
    ''' result be appended straight onto the SET list.
    ''' </summary>
    Private Shared Function GetPkWhereClause(ByRef obj As clsGXInvoiceTemplates) As String
        GetPkWhereClause = " WHERE "
        GetPkWhereClause = GetPkWhereClause & "[InvoiceTemplateID] = " & DbString(obj.InvoiceTemplateID)
    End Function

        ''' <summary>
        ''' Returns the reader still open. The caller must Close it, which every reading helper in
        ''' this class does after its loop.
        ''' </summary>
        Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
            GetDataReader = Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
        End Function

        ''' <summary>
        ''' Same as the two-argument overload, but the select is limited to intRows rows through the
        ''' TOP overload of GetSelectString.
        ''' </summary>
        Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
            GetDataReader = Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
        End Function

        ''' <summary>
        ''' Uses the same select text as the readers but returns the rows as a DataSet instead of
        ''' mapped objects.
        ''' </summary>
        Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
            GetDataSet = Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
        End Function

        ''' <summary>
        ''' Maps only the reader's current row and does not call Read itself. Callers advance the
        ''' reader and call this once per row.
        ''' </summary>
        Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXInvoiceTemplates
        Dim obj As New clsGXInvoiceTemplates

            rdr.MapValue(obj.RowID, 0)
            rdr.MapValue(obj.InvoiceTemplateID, 1)
            rdr.MapValue(obj.InvoiceTemplateName, 2)
            rdr.MapValue(obj.InvoicePaperType, 3)
            rdr.MapValue(obj.InvoiceDateFormat, 4)
            rdr.MapValue(obj.ShowCompanyLogo, 5)
            rdr.MapValue(obj.ShowBusinessInformation, 6)
            rdr.MapValue(obj.ShowGSTNumber, 7)
            rdr.MapValue(obj.ShowInvoiceNumber, 8)
            rdr.MapValue(obj.ShowBorder, 9)
            rdr.MapValue(obj.ShowUnitPrice, 10)
            rdr.MapValue(obj.ShowMessage, 11)
            rdr.MapValue(obj.CompanyLogoX, 12)
            rdr.MapValue(obj.CompanyLogoY, 13)
            rdr.MapValue(obj.BusinessInformationX, 14)
            rdr.MapValue(obj.BusinessInformationY, 15)
            rdr.MapValue(obj.GSTNumberX, 16)
            rdr.MapValue(obj.GSTNumberY, 17)
            rdr.MapValue(obj.InvoiceNumberX, 18)
            rdr.MapValue(obj.InvoiceNumberY, 19)
            rdr.MapValue(obj.InvoiceLabelX, 20)
            rdr.MapValue(obj.InvoiceLabelY, 21)
            rdr.MapValue(obj.DateX, 22)
            rdr.MapValue(obj.DateY, 23)
            rdr.MapValue(obj.CustomerInformationX, 24)
            rdr.MapValue(obj.CustomerInformationY, 25)
            rdr.MapValue(obj.InvoiceMessage1, 26)
            rdr.MapValue(obj.InvoiceMessage2, 27)
            rdr.MapValue(obj.InvoiceMessage3, 28)
            rdr.MapValue(obj.CompanyLogoScale, 29)
            rdr.MapValue(obj.CompanyLogo, 30)

        Return obj
    End Function

    ''' <summary>
    ''' Returns Nothing if the object fails IsValidForInsertUpdateGen, in which case nothing is
    ''' written, or if Insert affects no rows. On success it returns the same instance, now holding
    ''' any keys Insert generated.
    ''' </summary>
    Public Shared Function QuickInsert(ByRef obj As clsGXInvoiceTemplates) As clsGXInvoiceTemplates
        If obj.IsValidForInsertUpdateGen = False Then Return Nothing

        If Insert(obj) > 0 Then Return obj
        Return Nothing
    End Function

        ''' <summary>
        ''' Keys each template by GetListKey. Hashtable.Add throws ArgumentException if two rows
        ''' give the same key, and the Finally block still closes the reader in that case.
        ''' </summary>
        Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
        Dim items As New Hashtable

        Dim obj As clsGXInvoiceTemplates
        Dim rdr As clsDbReader
        rdr = GetDataReader(strWhere, strOrderBy)
        Try
        While rdr.Read()
            obj = MapToObject(rdr)
            items.Add(obj.GetListKey, obj)
        End While
        Finally
        rdr.Close()
        End Try
        Return items
    End Function

        ''' <summary>
        ''' Returns the same rows as GetList, in strOrderBy order, but in a non-generic ArrayList.
        ''' </summary>
        Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
        Dim items As New ArrayList

        Dim obj As clsGXInvoiceTemplates
        Dim rdr As clsDbReader
        rdr = GetDataReader(strWhere, strOrderBy)
        While rdr.Read()
            obj = MapToObject(rdr)
            items.Add(obj)
        End While
        rdr.Close()
        Return items
    End Function


    ''' <summary>
    ''' Returns an empty list, not Nothing, when no row matches. The list order follows strOrderBy,
    ''' or whatever order the database returns when strOrderBy is empty.
    ''' </summary>
    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXInvoiceTemplates)
        Dim items As New List(Of clsGXInvoiceTemplates)

        Dim rdr As clsDbReader
        rdr = GetDataReader(strWhere, strOrderBy)
        While rdr.Read()
            items.Add(MapToObject(rdr))
        End While
        rdr.Close()
        Return items
    End Function

    ''' <summary>
    ''' Like GetList, but returns at most intRows rows. With an order, these are the first intRows
    ''' rows of that order.
    ''' </summary>
    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXInvoiceTemplates)
        Dim items As New List(Of clsGXInvoiceTemplates)

        Dim rdr As clsDbReader
        rdr = GetDataReader(strWhere, strOrderBy, intRows)
        While rdr.Read()
            items.Add(MapToObject(rdr))
        End While
        rdr.Close()
        Return items
    End Function

    ''' <summary>
    ''' Returns every template, sorted by InvoiceTemplateName.
    ''' </summary>
    Public Shared Function GetListAll() As List(Of clsGXInvoiceTemplates)
        Return GetList("", "[InvoiceTemplateName]")

    End Function

    ''' <summary>
    ''' Like GetHashTable, but returns a typed Dictionary. A duplicate GetListKey makes Add throw,
    ''' and the reader is still closed by Finally.
    ''' </summary>
    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXInvoiceTemplates)
        Dim items As New Dictionary(Of String, clsGXInvoiceTemplates)

        Dim obj As clsGXInvoiceTemplates
        Dim rdr As clsDbReader
        rdr = GetDataReader(strWhere, strOrderBy)
        Try
        While rdr.Read()
            obj = MapToObject(rdr)
            items.Add(obj.GetListKey, obj)
        End While
        Finally
        rdr.Close()
        End Try
        Return items
    End Function

    ''' <summary>
    ''' Returns every template, keyed by GetListKey. Rows are added in name order.
    ''' </summary>
    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXInvoiceTemplates)
        Return GetDictionary("", "[InvoiceTemplateName]")
    End Function

    ''' <summary>
    ''' Counts every row, because an empty filter makes Connection.Count run without a WHERE clause.
    ''' </summary>
    Public Shared Function CountAll() As Integer
        CountAll = Count("")
    End Function

    ''' <summary>
    ''' An empty or Nothing ID returns Nothing without running a query. Otherwise the loop assigns
    ''' each matching row in turn, so it returns the last row read, or Nothing if none matched.
    ''' </summary>
    Public Shared Function GetByKey(ByVal strInvoiceTemplateID As String) As clsGXInvoiceTemplates
        GetByKey = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty
        If strInvoiceTemplateID = String.Empty Then Return Nothing

        strWhere = "[InvoiceTemplateID] = " & DbString(strInvoiceTemplateID)
        rdr = GetDataReader(strWhere, "")
        While rdr.Read()
            GetByKey = MapToObject(rdr)
        End While
        rdr.Close()
    End Function


    ''' <summary>
    ''' Unlike GetByKey, this has no guard for an empty name, so an empty name is still queried. If
    ''' several templates share a name, the last row read is returned, and with no ORDER BY that
    ''' choice is not fixed.
    ''' </summary>
    Public Shared Function GetByInvoiceTemplateName(ByVal strInvoiceTemplateName As String) As clsGXInvoiceTemplates
        GetByInvoiceTemplateName = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty
        strWhere = "[InvoiceTemplateName] = " & DbString(strInvoiceTemplateName)
        rdr = GetDataReader(strWhere, "")
        While rdr.Read()
            GetByInvoiceTemplateName = MapToObject(rdr)
        End While
        rdr.Close()
    End Function

    ''' <summary>
    ''' Looks up by RowID instead of by the key used for Update and Delete. As with the other
    ''' getters, it returns the last matching row read, or Nothing if no row matches.
    ''' </summary>
    Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXInvoiceTemplates
        GetByRowID = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty
        strWhere = "[RowID] = " & DbString(strRowID)
        rdr = GetDataReader(strWhere, "")
        While rdr.Read()
            GetByRowID = MapToObject(rdr)
        End While
        rdr.Close()
    End Function

    ''' <summary>
    ''' Returns the count from Connection.Execute, which is 0 when no row has that ID.
    ''' </summary>
    Private Shared Function DeleteByKey(ByVal strInvoiceTemplateID As String) As Integer
        DeleteByKey = 0
        Dim strSQL As String
        strSQL = "DELETE FROM [InvoiceTemplates] WHERE "
        strSQL = strSQL & "[InvoiceTemplateID] = " & DbString(strInvoiceTemplateID)
        DeleteByKey = Connection.Execute(strSQL)
    End Function

        ''' <summary>
        ''' Only obj.InvoiceTemplateID is used, so any other field values on obj do not affect which
        ''' row is deleted.
        ''' </summary>
        Public Shared Function Delete(ByRef obj As clsGXInvoiceTemplates) As Integer
            Return DeleteByKey(obj.InvoiceTemplateID)
        End Function

        ''' <summary>
        ''' Reads the matching rows first and then deletes each one by its InvoiceTemplateID. The
        ''' implicit return value starts at 0 and adds up each count: three matching rows with
        ''' distinct IDs give 1 + 1 + 1 = 3. If two loaded rows share an ID, the first delete
        ''' removes both and the second adds 0.
        ''' </summary>
        Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
            Dim obj As clsGXInvoiceTemplates

            For Each obj In GetList(strWhere, "")
                DeleteWhere += Delete(obj)
            Next
        End Function

    ''' <summary>
    ''' Passes an empty filter, so every row is loaded and then deleted one statement at a time. The
    ''' result is the total number of rows removed.
    ''' </summary>
    Public Shared Function DeleteAll() As Integer
        DeleteAll = DeleteWhere("")
    End Function


End Class
End Namespace

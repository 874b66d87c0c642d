Class prvGXChequeTemplates 

    ''' <summary>
    ''' Missing keys are filled before the SQL is built, so the generated RowID and ChequeTemplateID
    ''' are both stored and left on the passed object for the caller to read after the insert.
    ''' Returns whatever ExecuteNonQuery reports for the statement.
    ''' </summary>
    Public Shared Function Insert(ByRef obj As clsGXChequeTemplates) As Integer


        ' With VB's = on strings, a Nothing value also compares equal to String.Empty, so a RowID
        ' that was never set gets a new GUID as well.
        If obj.RowID = String.Empty Then
            obj.RowID = glbConnections.Connection.GetGuid()
        End If

        ' ChequeTemplateID is the key that Update, GetByKey and the deletes match on, so it must
        ' be non-empty by the time the row is written.
        If obj.ChequeTemplateID = String.Empty Then
            obj.ChequeTemplateID = glbConnections.Connection.GetGuid()
        End If

        ' The column list and the VALUES list are positional pairs: each of the 47 column names
        ' here must line up with the value appended at the same position below, or data lands in
        ' the wrong column.
        Dim strSql As String = "INSERT INTO [ChequeTemplates] ("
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
        strSql = strSql & "[SinglePayeeLineY],"
        strSql = strSql & "[ShowMemo],"
        strSql = strSql & "[MemoX],"
        strSql = strSql & "[MemoY],"
        ' The last column closes the column list and opens VALUES in the same string, so no
        ' trailing comma may be left before the parenthesis.
        strSql = strSql & "[ShowMemoLabel]) VALUES ("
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
        ' The logo is the one value not inlined as text; this placeholder is filled at execution
        ' by the AddParameter call, and the two names must stay identical.
        strSql = strSql & "@ParamCompanyLogo,"
        strSql = strSql & utlData.DbString(obj.ShowSinglePayeeLine) & ","
        strSql = strSql & utlData.DbString(obj.SinglePayeeLineX) & ","
        strSql = strSql & utlData.DbString(obj.SinglePayeeLineY) & ","
        strSql = strSql & utlData.DbString(obj.ShowMemo) & ","
        strSql = strSql & utlData.DbString(obj.MemoX) & ","
        strSql = strSql & utlData.DbString(obj.MemoY) & ","
        strSql = strSql & utlData.DbString(obj.ShowMemoLabel) & ");"

        ' The command is created from the finished text and only then given its parameter, so the
        ' placeholder must already be in strSql when GetCommand is called.
        Dim cmdInsert As clsDbCommand = glbConnections.Connection.GetCommand(strSql)
        cmdInsert.AddParameter("@ParamCompanyLogo", obj.CompanyLogo)

        Return cmdInsert.ExecuteNonQuery()


    End Function

    ''' <summary>
    ''' Rewrites every column except RowID and ChequeTemplateID, matching the row by
    ''' ChequeTemplateID through GetPkWhereClause. RowID therefore never changes after insert, and
    ''' no GUID is generated here, so the object must already carry the key of an existing row.
    ''' </summary>
    Public Shared Function Update(ByRef obj As clsGXChequeTemplates) As Integer
        Dim strSql As String = "UPDATE [ChequeTemplates] SET "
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
        strSql = strSql & "[SinglePayeeLineY] = " & utlData.DbString(obj.SinglePayeeLineY) & ","
        strSql = strSql & "[ShowMemo] = " & utlData.DbString(obj.ShowMemo) & ","
        strSql = strSql & "[MemoX] = " & utlData.DbString(obj.MemoX) & ","
        strSql = strSql & "[MemoY] = " & utlData.DbString(obj.MemoY) & ","
        ' The final assignment has no trailing comma because the WHERE clause follows directly;
        ' GetPkWhereClause starts with a space so the two texts join correctly.
        strSql = strSql & "[ShowMemoLabel] = " & utlData.DbString(obj.ShowMemoLabel)
        strSql = strSql & GetPkWhereClause(obj)

        Dim cmd As clsDbCommand = glbConnections.Connection.GetCommand(strSql)
        cmd.AddParameter("@ParamCompanyLogo", obj.CompanyLogo)
        Return cmd.ExecuteNonQuery()

    End Function

    ''' <summary>
    ''' Builds the normal SELECT, then replaces its leading "SELECT " (exactly 7 characters) with a
    ''' TOP clause. For example, with 10 rows, "SELECT [RowID], ..." becomes "SELECT TOP(" plus the
    ''' DbString form of 10 plus ") [RowID], ...". This works only while the two-argument overload
    ''' starts its text with exactly "SELECT ".
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String

        Dim strSql As String = GetSelectString(strWhere, strOrderBy)
        strSql = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSql.Substring(7)
        Return strSql

    End Function

    ''' <summary>
    ''' strWhere and strOrderBy are raw SQL fragments appended as they are; each clause is added
    ''' only when its text has length, and Len of Nothing is 0, so an empty or Nothing argument
    ''' leaves that clause out.
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String

        Dim strSql As String = "SELECT "
        ' The order of these columns fixes the ordinals that MapToObject reads: RowID is 0,
        ' CompanyLogo is 39 and ShowMemoLabel is 46. Adding or moving a column means renumbering
        ' MapToObject to match.
        strSql = strSql & "[RowID], [ChequeTemplateID], [ChequeTemplateName], [ChequePaperType], [ChequeDateFormat], [ChequeStubFormat], [ShowCompanyLogo], [ShowBusinessInformation], [ShowChequeNumber], [ShowDateFormat], [ShowDollarSign], [CompanyLogoX], [CompanyLogoY], [BusinessInformationX], [BusinessInformationY], [ChequeNumberX], [ChequeNumberY], [Date1X], [Date1Y], [Date2X], [Date2Y], [Date3X], [Date3Y], [Date4X], [Date4Y], [Date5X], [Date5Y], [Date6X], [Date6Y], [Date7X], [Date7Y], [Date8X], [Date8Y], [AmountWordsX], [AmountWordsY], [AmountX], [AmountY], [PayeeInformationX], [PayeeInformationY], [CompanyLogo], [ShowSinglePayeeLine], [SinglePayeeLineX], [SinglePayeeLineY], [ShowMemo], [MemoX], [MemoY], [ShowMemoLabel] "
        strSql = strSql & "FROM [ChequeTemplates]"

        If Len(strWhere) > 0 Then
            strSql = strSql & " WHERE " & strWhere
        End If

        If Len(strOrderBy) > 0 Then
            strSql = strSql & " ORDER BY " & strOrderBy
        End If

        Return strSql

    End Function

    ''' <summary>
    ''' True when one or more rows have this ID, judged by a count over the same table.
    ''' </summary>
    Public Shared Function Exists(ByVal strChequeTemplateID As String) As Boolean

        Dim strWhere as string = String.Empty
        strWhere = "[ChequeTemplateID] = " & utlData.DbString(strChequeTemplateID)
        Return Count(strWhere) > 0

    End Function

    ''' <summary>
    ''' Requires exactly one match, so if two templates share a name this returns False, unlike
    ''' Exists, which accepts any positive count. The value is formatted with DbStringFK rather than
    ''' DbString.
    ''' </summary>
    Public Shared Function ExistsByChequeTemplateName(ByVal strChequeTemplateName As String) As Boolean

        Return (glbConnections.Connection.Count("[ChequeTemplates]", "[ChequeTemplateName] = " & utlData.DbStringFK(strChequeTemplateName)) = 1)


    End function

    ''' <summary>
    ''' Same exactly-one rule as ExistsByChequeTemplateName, applied to RowID.
    ''' </summary>
    Public Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean

        Return (glbConnections.Connection.Count("[ChequeTemplates]", "[RowID] = " & utlData.DbStringFK(strRowID)) = 1)


    End function

    ''' <summary>
    ''' strWhere is passed straight to the connection's Count; CountAll relies on that accepting an
    ''' empty filter.
    ''' </summary>
    Public Shared Function Count(strWhere As String) As Integer
       Return glbConnections.Connection.Count("[ChequeTemplates]", strWhere)
    End Function

    ''' <summary>
    ''' Returns text beginning with a space and the WHERE keyword, ready to append directly after
    ''' the last SET assignment in Update.
    ''' </summary>
    Private Shared Function GetPkWhereClause(ByRef obj as clsGXChequeTemplates) As String

        Dim strWhere As String = " WHERE "
        strWhere = strWhere & "[ChequeTemplateID] = " & utlData.DbString(obj.ChequeTemplateID)
        Return strWhere

    End Function

    ''' <summary>
    ''' Returns an open reader; the caller owns it and must call Close, as every loader in this
    ''' class does.
    ''' </summary>
    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As MELRAREN.clsDbReader

        Dim strSQL As String = GetSelectString(strWhere, strOrderBy)
        Return glbConnections.Connection.GetDataReader(strSQL)

    End Function

    ''' <summary>
    ''' Same as the overload above, but limited to intRows rows through the TOP form of the select.
    ''' </summary>
    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, intRows As Integer) As MELRAREN.clsDbReader

        Dim strSQL As String = GetSelectString(strWhere, strOrderBy, intRows)
        Return glbConnections.Connection.GetDataReader(strSQL)


    End Function

    ''' <summary>
    ''' Uses the same column list as the readers, so DataSet columns appear in the ordinal order set
    ''' by GetSelectString.
    ''' </summary>
    Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As System.Data.DataSet

        Dim strSQL As String = GetSelectString(strWhere, strOrderBy)
        Return glbConnections.Connection.GetDataset(strSQL)

    End Function

    ''' <summary>
    ''' Maps the reader's current row only and does not advance it, so the caller must have called
    ''' Read and got True first. Each property is taken from a fixed ordinal that must match the
    ''' column order in GetSelectString.
    ''' </summary>
    Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXChequeTemplates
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
            ' Ordinal 39 is the logo column, the same value that Insert and Update bind as a
            ' parameter.
            .MapValue(obj.CompanyLogo, 39)
            .MapValue(obj.ShowSinglePayeeLine, 40)
            .MapValue(obj.SinglePayeeLineX, 41)
            .MapValue(obj.SinglePayeeLineY, 42)
            .MapValue(obj.ShowMemo, 43)
            .MapValue(obj.MemoX, 44)
            .MapValue(obj.MemoY, 45)
            .MapValue(obj.ShowMemoLabel, 46)
        End With

        Return obj

    End Function

    ''' <summary>
    ''' Keys each object by GetListKey; Hashtable.Add throws ArgumentException if two rows produce
    ''' the same key, and the Finally block still closes the reader in that case.
    ''' </summary>
    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable

        Dim ht As New Hashtable
        Dim rdr As MELRAREN.clsDbReader = GetDataReader(strWhere, strOrderBy)

        Try
            While rdr.Read()
                Dim obj As clsGXChequeTemplates = MapToObject(rdr)
                ht.Add(obj.GetListKey(), obj)
            End While
        Finally
            rdr.Close()
        End Try
        Return ht

    End Function

    ''' <summary>
    ''' Keeps rows in the order the query returns them, so strOrderBy decides the list order; the
    ''' reader is closed after the last row has been read.
    ''' </summary>
    Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList

        Dim ar As New ArrayList
        Dim rdr As MELRAREN.clsDbReader = GetDataReader(strWhere, strOrderBy)


        While rdr.Read()
            Dim obj As clsGXChequeTemplates = MapToObject(rdr)
            ar.Add(obj)
        End While

        rdr.Close()
        Return ar

    End Function

    ''' <summary>
    ''' Same as GetArrayList but typed; an empty filter loads every row, since GetSelectString then
    ''' adds no WHERE.
    ''' </summary>
    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXChequeTemplates)
        Dim rdr As MELRAREN.clsDbReader = GetDataReader(strWhere, strOrderBy)
        Dim aList As New List(Of clsGXChequeTemplates)

        While rdr.Read()
            aList.Add(MapToObject(rdr))
        End While

        rdr.Close()
        Return aList
    End Function

    ''' <summary>
    ''' Like GetList but capped at introws rows through the TOP select, applied after strOrderBy
    ''' sorts them.
    ''' </summary>
    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String,introws As Integer) As List(Of clsGXChequeTemplates)
        Dim rdr As MELRAREN.clsDbReader = GetDataReader(strWhere, strOrderBy, introws)
        Dim aList As New List(Of clsGXChequeTemplates)

        While rdr.Read()
            aList.Add(MapToObject(rdr))
        End While

        rdr.Close()
        Return aList
    End Function

    ''' <summary>
    ''' Every template, sorted by name.
    ''' </summary>
    Public Shared Function GetListAll() As List(Of clsGXChequeTemplates)
        return GetList("", "[ChequeTemplateName]")
    End Function

    ''' <summary>
    ''' Keyed by GetListKey like GetHashTable; Dictionary.Add throws ArgumentException on a
    ''' duplicate key, and the reader is still closed by Finally.
    ''' </summary>
    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXChequeTemplates)
        Dim rdr As MELRAREN.clsDbReader = GetDataReader(strWhere, strOrderBy)
        Dim aDic As New Dictionary(Of String, clsGXChequeTemplates)

        Try
            While rdr.Read()
                Dim obj As clsGXChequeTemplates = MapToObject(rdr)
                aDic.Add(obj.GetListKey(), obj)
            End While
        Finally
            rdr.Close()
        End Try
        Return aDic
    End Function

    ''' <summary>
    ''' Every template keyed by GetListKey; the name order matters little here because Dictionary
    ''' does not promise to keep insertion order.
    ''' </summary>
    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXChequeTemplates)
        Return GetDictionary("", "[ChequeTemplateName]")
    End Function

    ''' <summary>
    ''' Passes an empty filter so the count is taken over the whole table.
    ''' </summary>
    Public Shared Function CountAll() As Integer
        Return Count("")

    End Function

    ''' <summary>
    ''' An empty or Nothing ID returns Nothing at once without querying. Otherwise the loop reads
    ''' every matching row and keeps the last one, and the result is Nothing when no row matches.
    ''' </summary>
    Public Shared Function GetByKey(ByVal strChequeTemplateID as String) As clsGXChequeTemplates

        Dim obj As clsGXChequeTemplates = Nothing
        Dim rdr As MELRAREN.clsDbReader
        Dim strWhere As String = String.Empty
        If strChequeTemplateID = String.Empty Then
            Return Nothing
        End If
        strWhere = "[ChequeTemplateID] = " & utlData.DbString(strChequeTemplateID)
        rdr = GetDataReader(strWhere,"")
        While rdr.Read()
            obj = MapToObject(rdr)
        End While

        rdr.Close()
        Return obj

    End Function

    ''' <summary>
    ''' Unlike GetByKey there is no empty-value guard, so an empty name is still queried. If several
    ''' rows share the name, the last one the reader returns is kept, and with no ORDER BY that row
    ''' is not fixed.
    ''' </summary>
    Public Shared Function GetByChequeTemplateName(ByVal strChequeTemplateName as String) As clsGXChequeTemplates

        Dim obj As clsGXChequeTemplates = Nothing
        Dim rdr As MELRAREN.clsDbReader
        Dim strWhere As String = String.Empty
        strWhere = "[ChequeTemplateName] = " & utlData.DbString(strChequeTemplateName)
        rdr = GetDataReader(strWhere, "")
        While rdr.Read()
            obj = MapToObject(rdr)
        End While

        rdr.Close()
        Return obj

    End Function

    ''' <summary>
    ''' Same read-all, keep-last pattern as GetByChequeTemplateName, matching on RowID.
    ''' </summary>
    Public Shared Function GetByRowID(ByVal strRowID as String) As clsGXChequeTemplates

        Dim obj As clsGXChequeTemplates = Nothing
        Dim rdr As MELRAREN.clsDbReader
        Dim strWhere As String = String.Empty
        strWhere = "[RowID] = " & utlData.DbString(strRowID)
        rdr = GetDataReader(strWhere, "")
        While rdr.Read()
            obj = MapToObject(rdr)
        End While

        rdr.Close()
        Return obj

    End Function

    ''' <summary>
    ''' Private, so outside code deletes through Delete, DeleteWhere or DeleteAll; returns whatever
    ''' the connection's Execute reports.
    ''' </summary>
    Private Shared Function DeleteByKey(ByVal strChequeTemplateID As String) As Integer

        Dim strSql As String = "DELETE FROM [ChequeTemplates] WHERE "
        strSql = strSql & "[ChequeTemplateID] = " & utlData.DbString(strChequeTemplateID)
        Return glbConnections.Connection.Execute(strSql)

    End Function

    ''' <summary>
    ''' Only the object's ChequeTemplateID is used; its other properties do not affect which row is
    ''' deleted.
    ''' </summary>
    Public Shared Function Delete(ByRef obj As clsGXChequeTemplates) As Integer

        Return DeleteByKey(obj.ChequeTemplateID)

    End Function

    ''' <summary>
    ''' Loads every matching row into memory first, then deletes each one by its ChequeTemplateID,
    ''' so each removal runs as its own statement. The function name serves as the running total and
    ''' starts at 0. For example, three matching rows whose deletes each report 1 return 3, and no
    ''' matches return 0.
    ''' </summary>
    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer

        For Each obj As clsGXChequeTemplates In GetList(strWhere,"")
            ' Adds each Delete result to the implicit return variable, so the total is the sum of
            ' the separate delete results.
            DeleteWhere += Delete(obj)
        Next

    End Function

    ''' <summary>
    ''' The empty filter makes GetList load the whole table, so every template is deleted one row at
    ''' a time by key.
    ''' </summary>
    Public Shared Function DeleteAll() As Integer

        Return DeleteWhere("")

    End Function

End Class

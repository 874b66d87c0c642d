''' <summary>
''' Reads and writes rows of the RL1Settings table as clsGXRL1Settings objects. It builds SQL text
''' and runs it through the shared glbConnections.Connection. Every read goes through
''' GetSelectString, and the fixed column order there must match the ordinal positions used in
''' MapToObject. The reader-based builders then map each row in turn and close the reader. Insert
''' fills a blank RowID or RL1SettingID with a new GUID, while Update, GetByKey and the delete
''' methods find rows by RL1SettingID. Callers pass raw WHERE and ORDER BY fragments, which are
''' appended exactly as given.
''' </summary>
Friend Class prvGXRL1Settings

    Public Shared Function Insert(ByRef obj As clsGXRL1Settings) As Integer

        ' Blank keys are filled before the SQL is built. The GUIDs are assigned to the object's
        ' own properties, so after the call the caller's object holds the values that were
        ' written.
        If obj.RowID = String.Empty Then
            obj.RowID = glbConnections.Connection.GetGuid
        End If

        ' RL1SettingID is the value that Update, GetByKey and Delete match on, so it needs a value
        ' before the row is written.
        If obj.RL1SettingID = String.Empty Then
            obj.RL1SettingID = glbConnections.Connection.GetGuid
        End If


        Dim strSql As String

        ' The column list and the VALUES list below are positional. A column added or moved here
        ' must also be added or moved in VALUES, in GetSelectString and in MapToObject's ordinals.
        strSql = "INSERT INTO [RL1Settings] ("
        strSql += "[RowID],"
        strSql += "[RL1SettingID],"
        strSql += "[TransmitterNumber],"
        strSql += "[ContactName],"
        strSql += "[ContactAreaCode],"
        strSql += "[ContactTelephoneNumber],"
        strSql += "[ContactExtensionNumber],"
        strSql += "[ContactEmailAddress],"
        strSql += "[CurrentRL1Number],"
        strSql += "[CurrentRL1NumberXML],"
        strSql += "[CurrentFileNumber],"
        strSql += "[TypeOfTransmitter],"
        strSql += "[NAICSCode],"
        strSql += "[Section5Renumeration]"
        strSql += ") VALUES ("
        strSql += utlData.DbString(obj.RowID) & ","
        strSql += utlData.DbString(obj.RL1SettingID) & ","
        strSql += utlData.DbString(obj.TransmitterNumber) & ","
        strSql += utlData.DbString(obj.ContactName) & ","
        strSql += utlData.DbString(obj.ContactAreaCode) & ","
        strSql += utlData.DbString(obj.ContactTelephoneNumber) & ","
        strSql += utlData.DbString(obj.ContactExtensionNumber) & ","
        strSql += utlData.DbString(obj.ContactEmailAddress) & ","
        strSql += utlData.DbString(obj.CurrentRL1Number) & ","
        strSql += utlData.DbString(obj.CurrentRL1NumberXML) & ","
        strSql += utlData.DbString(obj.CurrentFileNumber) & ","
        strSql += utlData.DbString(obj.TypeOfTransmitter) & ","
        strSql += utlData.DbString(obj.NAICSCode) & ","
        strSql += utlData.DbString(obj.Section5Renumeration)
        strSql += ");"

        ' Returns whatever the connection's Execute reports for the statement; this method adds no
        ' checks of its own.
        Return glbConnections.Connection.Execute(strSql)

    End Function

    ''' <summary>
    ''' Writes every non-key column from obj onto the row whose RL1SettingID matches obj's. RowID
    ''' and RL1SettingID are left out of SET, so neither can be changed here. If no row has that
    ''' RL1SettingID, the statement runs and matches nothing.
    ''' </summary>
    Public Shared Function Update(ByRef obj As clsGXRL1Settings) As Integer

        Dim strSql As String

        strSql = "UPDATE [RL1Settings] SET "
        strSql += "[TransmitterNumber] = " & utlData.DbString(obj.TransmitterNumber) & ","
        strSql += "[ContactName] = " & utlData.DbString(obj.ContactName) & ","
        strSql += "[ContactAreaCode] = " & utlData.DbString(obj.ContactAreaCode) & ","
        strSql += "[ContactTelephoneNumber] = " & utlData.DbString(obj.ContactTelephoneNumber) & ","
        strSql += "[ContactExtensionNumber] = " & utlData.DbString(obj.ContactExtensionNumber) & ","
        strSql += "[ContactEmailAddress] = " & utlData.DbString(obj.ContactEmailAddress) & ","
        strSql += "[CurrentRL1Number] = " & utlData.DbString(obj.CurrentRL1Number) & ","
        strSql += "[CurrentRL1NumberXML] = " & utlData.DbString(obj.CurrentRL1NumberXML) & ","
        strSql += "[CurrentFileNumber] = " & utlData.DbString(obj.CurrentFileNumber) & ","
        strSql += "[TypeOfTransmitter] = " & utlData.DbString(obj.TypeOfTransmitter) & ","
        strSql += "[NAICSCode] = " & utlData.DbString(obj.NAICSCode) & ","
        ' The last assignment has no trailing comma because the key clause is appended straight
        ' after it.
        strSql += "[Section5Renumeration] = " & utlData.DbString(obj.Section5Renumeration)
        ' GetPkWhereClause begins with its own leading space, which separates WHERE from the last
        ' value.
        strSql += GetPkWhereClause(obj)

        Return glbConnections.Connection.Execute(strSql)

    End Function

#Region " Selection Functions "   'Generated

    ' Return a select string including a selection list from the RL1Settings table
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String

        Dim strSql As String

        ' Builds the full unlimited query first, then replaces its opening so the row limit can be
        ' inserted.
        strSql = GetSelectString(strWhere, strOrderBy)
        ' Substring(7) drops the seven characters of "SELECT ", so "SELECT [RowID], …" becomes
        ' "SELECT TOP(" plus the DbString form of intRows plus ") [RowID], …". This only works
        ' while the two-argument overload always starts with that exact prefix.
        strSql = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSql.Substring(7)

        Return strSql
    End Function

    ' Return a select string including a selection list from the RL1Settings table
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String

        Dim strSql As String

        strSql = "SELECT "
        ' This column order defines ordinals 0 to 13 in MapToObject; for example, CurrentRL1Number
        ' is read at position 8.
        strSql += "[RowID], [RL1SettingID], [TransmitterNumber], [ContactName], [ContactAreaCode], [ContactTelephoneNumber], [ContactExtensionNumber], [ContactEmailAddress], [CurrentRL1Number], [CurrentRL1NumberXML], [CurrentFileNumber], [TypeOfTransmitter], [NAICSCode], [Section5Renumeration] "
        strSql += "FROM [RL1Settings]"

        ' Len returns 0 for both an empty string and Nothing, so either value leaves the clause
        ' out and the query returns every row.
        If Len(strWhere) > 0 Then
            strSql += " WHERE " & strWhere
        End If

        If Len(strOrderBy) > 0 Then
            strSql += " ORDER BY " & strOrderBy
        End If

        Return strSql
    End Function

    ' Exists Function
    Public Shared Function Exists(ByVal strRL1SettingID As String) As Boolean

        Dim strCriteria As String

        strCriteria = String.Empty

        ' True for one or more rows with this RL1SettingID.
        strCriteria &= "[RL1SettingID] = " & utlData.DbString(strRL1SettingID)

        Return (Count(strCriteria) > 0)

    End Function

    ' ExistsByRowID Function
    Public Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean

        Dim strCriteria As String

        ' Unlike Exists, this is true only when exactly one row matches, so two rows sharing a
        ' RowID give False. The value is formatted with DbStringFK here rather than DbString.
        strCriteria = "[RowID] = " & utlData.DbStringFK(strRowID)

        Return (glbConnections.Connection.Count("[RL1Settings]", strCriteria) = 1)

    End Function

    ' Count Function
    Public Shared Function Count(ByVal strWhere As String) As Integer

        ' strWhere is handed to the connection's Count unchanged; CountAll passes an empty string
        ' to count the whole table.
        Return glbConnections.Connection.Count("[RL1Settings]", strWhere)

    End Function

    Private Shared Function GetPkWhereClause(ByRef obj As clsGXRL1Settings) As String

        Dim strWhere As String

        ' The leading space lets Update concatenate this straight after its last SET value.
        strWhere = " WHERE "
        strWhere &= "[RL1SettingID] = " & utlData.DbString(obj.RL1SettingID)

        Return strWhere
    End Function

#End Region

#Region " DataReader Methods "   'Generated

    ' Return the datareader for the selection list from the RL1Settings table
    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader

        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
    End Function

    ' Return the datareader for the selection list from the RL1Settings table
    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader

        ' Row-limited overload used by GetTopList; it relies on the TOP form of the select string.
        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))

    End Function

#End Region

#Region " DataSet Methods "   'Generated

    ' Return the dataset for the selection list from the RL1Settings table
    Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet

        Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))

    End Function

#End Region

#Region " MapToObject "   'Generated

    ' Map the current row in the DataReader to an instance of clsGXRL1Settings
    Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXRL1Settings

        Dim obj As New clsGXRL1Settings

        ' Ordinals 0 to 13 follow the column order in GetSelectString. Reordering either side
        ' without the other puts values into the wrong properties.
        rdr.MapValue(obj.RowID, 0)
        rdr.MapValue(obj.RL1SettingID, 1)
        rdr.MapValue(obj.TransmitterNumber, 2)
        rdr.MapValue(obj.ContactName, 3)
        rdr.MapValue(obj.ContactAreaCode, 4)
        rdr.MapValue(obj.ContactTelephoneNumber, 5)
        rdr.MapValue(obj.ContactExtensionNumber, 6)
        rdr.MapValue(obj.ContactEmailAddress, 7)
        rdr.MapValue(obj.CurrentRL1Number, 8)
        rdr.MapValue(obj.CurrentRL1NumberXML, 9)
        rdr.MapValue(obj.CurrentFileNumber, 10)
        rdr.MapValue(obj.TypeOfTransmitter, 11)
        rdr.MapValue(obj.NAICSCode, 12)
        rdr.MapValue(obj.Section5Renumeration, 13)

        Return obj

    End Function

#End Region

#Region " GetHashTable, GetArrayList, GetList, GetTopList GetListAll, GetDictionary, GetDictionaryAll, CountAll, FillByXXX "   'Generated

    ' Return the selection list from the RL1Settings table as a HashTable
    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable

        Dim rdr As clsDbReader
        Dim clsGXRL1Settings As clsGXRL1Settings
        Dim ht As New Hashtable

        ' The reader is walked to the end before Close. Each entry is keyed by whatever GetListKey
        ' returns, and Hashtable.Add throws if two rows produce the same key.
        rdr = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            clsGXRL1Settings = MapToObject(rdr)
            ht.Add(clsGXRL1Settings.GetListKey, clsGXRL1Settings)
        End While

        rdr.Close()

        Return ht
    End Function

    ' Return the selection list from the RL1Settings table as an ArrayList
    Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList

        Dim rdr As clsDbReader
        Dim clsGXRL1Settings As clsGXRL1Settings
        Dim al As New ArrayList

        ' Rows are appended in reader order, which follows strOrderBy when one is given.
        rdr = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            clsGXRL1Settings = MapToObject(rdr)
            al.Add(clsGXRL1Settings)
        End While

        rdr.Close()

        Return al
    End Function

    ' Return the selection list from the RL1Settings table as a List of clsGXRL1Settings
    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXRL1Settings)

        Dim rdr As clsDbReader
        Dim clsGXRL1Settings As clsGXRL1Settings
        Dim serList As New List(Of clsGXRL1Settings)

        rdr = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            clsGXRL1Settings = MapToObject(rdr)
            serList.Add(clsGXRL1Settings)
        End While

        rdr.Close()

        Return serList
    End Function

    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXRL1Settings)

        Dim rdr As clsDbReader
        Dim clsGXRL1Settings As clsGXRL1Settings
        Dim serList As New List(Of clsGXRL1Settings)

        ' Same loop as GetList, but the query is capped at intRows rows through the TOP form.
        rdr = GetDataReader(strWhere, strOrderBy, intRows)
        While rdr.Read
            clsGXRL1Settings = MapToObject(rdr)
            serList.Add(clsGXRL1Settings)
        End While

        rdr.Close()

        Return serList
    End Function

    Public Shared Function GetListAll() As List(Of clsGXRL1Settings)
        ' No filter and no ordering, so rows come back in whatever order the database returns
        ' them.
        Return GetList("", "")
    End Function

    ' Return the selection list from the RL1Settings table as a Dictionary
    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXRL1Settings)

        Dim rdr As clsDbReader
        Dim clsGXRL1Settings As clsGXRL1Settings
        Dim dic As New Dictionary(Of String, clsGXRL1Settings)

        rdr = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            clsGXRL1Settings = MapToObject(rdr)
            ' Dictionary.Add throws on a repeated GetListKey value, the same as the Hashtable
            ' version.
            dic.Add(clsGXRL1Settings.GetListKey, clsGXRL1Settings)
        End While

        rdr.Close()

        Return dic
    End Function

    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXRL1Settings)
        Return GetDictionary("", "")
    End Function

    ' Count all rows in RL1Settings
    Public Shared Function CountAll() As Integer
        ' An empty filter makes Count cover every row of the table.
        Return Count("")
    End Function

#End Region

#Region " GetByKey "   'Generated

    ' Return the row from the RL1Settings matching the passed key
    Public Shared Function GetByKey(ByVal strRL1SettingID As String) As clsGXRL1Settings

        Dim strWhere As String
        Dim clsGXRL1Settings As clsGXRL1Settings = Nothing
        Dim rdr As clsDbReader
        Dim strOrderBy As String

        'Lets create the where clause
        strWhere = String.Empty

        'Lets add conditions to WHERE clause
        strWhere &= "[RL1SettingID] = " & utlData.DbString(strRL1SettingID)

        ' The clause is built before this check, but an empty key returns Nothing without querying
        ' the database.
        If strRL1SettingID = String.Empty Then
            'Return nothing
            Return Nothing
        End If

        strOrderBy = ""

        rdr = GetDataReader(strWhere, strOrderBy)

        ' If several rows match, each one overwrites the previous one and the last row read is
        ' returned. With no match, the Nothing set at declaration is returned.
        While rdr.Read
            clsGXRL1Settings = MapToObject(rdr)
        End While

        rdr.Close()

        Return clsGXRL1Settings

    End Function

    ' Return the row from the RL1Settings matching the passed row id
    Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXRL1Settings

        Dim strWhere As String
        Dim clsGXRL1Settings As clsGXRL1Settings = Nothing
        Dim rdr As clsDbReader
        Dim strOrderBy As String

        'Lets create the where clause
        strWhere = String.Empty

        'Lets add conditions to WHERE clause
        strWhere &= "[RowID] = " & utlData.DbString(strRowID)

        strOrderBy = ""

        ' There is no empty-string guard here, unlike GetByKey, so an empty RowID is still sent as
        ' a query.
        rdr = GetDataReader(strWhere, strOrderBy)

        ' Same last-row-wins loop as GetByKey; Nothing is returned when no row has this RowID.
        While rdr.Read
            clsGXRL1Settings = MapToObject(rdr)
        End While

        rdr.Close()

        Return clsGXRL1Settings

    End Function

#End Region

#Region " Delete "   'Generated

    Private Shared Function DeleteByKey(ByVal strRL1SettingID As String) As Integer

        Dim strSql As String

        strSql = "DELETE FROM [RL1Settings] WHERE "
        ' Matches on RL1SettingID only, the same key that Update uses.
        strSql += "[RL1SettingID] = " & utlData.DbString(strRL1SettingID)

        Return glbConnections.Connection.Execute(strSql)
    End Function

    ' Delete the passed object from the RL1Settings table
    Public Shared Function Delete(ByRef obj As clsGXRL1Settings) As Integer

        ' Only obj.RL1SettingID is used; the object's other properties do not affect which row is
        ' removed.
        Return DeleteByKey(obj.RL1SettingID)

    End Function

    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer

        Dim clsGXRL1Settings As clsGXRL1Settings
        Dim intCount As Integer = Nothing

        ' GetList reads every matching row and closes its reader before the loop starts, and each
        ' row is then deleted one at a time by its key. The total is the sum of the per-row
        ' Execute results and starts at 0, because Nothing assigned to an Integer is 0. An empty
        ' strWhere selects every row, which is how DeleteAll clears the table.
        For Each clsGXRL1Settings In GetList(strWhere, "")
            intCount += Delete(clsGXRL1Settings)
        Next

        Return intCount

    End Function

    Public Shared Function DeleteAll() As Integer

        Return DeleteWhere("")

    End Function

#End Region

End Class

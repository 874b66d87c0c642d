' Builds SQL text for the RL1Settings table, runs it through the shared glbConnections.Connection,
' and turns result rows into clsGXRL1Settings objects. Every read goes the same way:
' GetSelectString builds the query, GetDataReader opens a reader, MapToObject converts each row,
' and the caller closes the reader. The column order in GetSelectString fixes the ordinals
' MapToObject reads, so the two must change together. Insert fills any empty RowID or RL1SettingID
' with a new GUID first. Update and Delete find the row by RL1SettingID, and DeleteWhere loads the
' matching rows before deleting each one by key.
Option Strict Off
Option Explicit On


Imports System.Collections
Imports System.Collections.Generic
Imports System.Data
Imports Enterprises.BaseClasses
Imports Enterprises.BaseClasses.Data
Imports System.Data.SqlServerCe

Namespace AEDB
''' <summary>
''' All methods in this class are STATIC. 
''' </summary>
Friend Class prvGXRL1Settings

    ''' <summary>
    ''' Inserts a new clsGXRL1Settings object into the database.
    ''' </summary>
    Public Overloads Shared Function Insert(ByRef obj As clsGXRL1Settings) As Integer

        ' The generated IDs are written onto the caller's object, so after the insert it carries
        ' the keys that were stored. QuickInsert relies on this when it returns the same object.
        If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid()
        If obj.RL1SettingID = String.Empty Then obj.RL1SettingID = glbConnections.Connection.GetGuid()

        Dim strInsertStatement As String

        ' The column list here and the VALUES list below both name the same 14 fields in the same
        ' order. A column added to one list must be added at the same position in the other.
        strInsertStatement = "INSERT INTO [RL1Settings] ("
        strInsertStatement &= "[RowID],"
        strInsertStatement &= "[RL1SettingID],"
        strInsertStatement &= "[TransmitterNumber],"
        strInsertStatement &= "[LanguageOfCommunication],"
        strInsertStatement &= "[ContactName],"
        strInsertStatement &= "[ContactAreaCode],"
        strInsertStatement &= "[ContactTelephoneNumber],"
        strInsertStatement &= "[ContactExtensionNumber],"
        strInsertStatement &= "[ContactEmailAddress],"
        strInsertStatement &= "[CurrentRL1Number],"
        strInsertStatement &= "[CurrentRL1NumberXML],"
        strInsertStatement &= "[CurrentFileNumber],"
        strInsertStatement &= "[TypeOfTransmitter],"
        strInsertStatement &= "[AccountNumber]) VALUES ("

        strInsertStatement &= utlData.DbString(obj.RowID) & ","
        strInsertStatement &= utlData.DbString(obj.RL1SettingID) & ","
        strInsertStatement &= utlData.DbString(obj.TransmitterNumber) & ","
        strInsertStatement &= utlData.DbString(obj.LanguageOfCommunication) & ","
        strInsertStatement &= utlData.DbString(obj.ContactName) & ","
        strInsertStatement &= utlData.DbString(obj.ContactAreaCode) & ","
        strInsertStatement &= utlData.DbString(obj.ContactTelephoneNumber) & ","
        strInsertStatement &= utlData.DbString(obj.ContactExtensionNumber) & ","
        strInsertStatement &= utlData.DbString(obj.ContactEmailAddress) & ","
        strInsertStatement &= utlData.DbString(obj.CurrentRL1Number) & ","
        strInsertStatement &= utlData.DbString(obj.CurrentRL1NumberXML) & ","
        strInsertStatement &= utlData.DbString(obj.CurrentFileNumber) & ","
        strInsertStatement &= utlData.DbString(obj.TypeOfTransmitter) & ","
        strInsertStatement &= utlData.DbString(obj.AccountNumber) & ");"

        ' Returns whatever Execute reports without checking it. QuickInsert treats a value above
        ' zero as success.
        Insert = glbConnections.Connection.Execute(strInsertStatement)

    End Function

    ''' <summary>
    ''' Updates an existing clsGXRL1Settings object.
    ''' </summary>
    Public Overloads Shared Function Update(ByRef obj As clsGXRL1Settings) As Integer

        Dim strUpdateStatement As String

        ' RowID and RL1SettingID are not in the SET list, so an update never changes either key.
        ' The target row is chosen only by RL1SettingID through GetPkWhereClause.
        strUpdateStatement = "UPDATE [RL1Settings] SET "
        strUpdateStatement &= "[TransmitterNumber] = " & utlData.DbString(obj.TransmitterNumber) & ","
        strUpdateStatement &= "[LanguageOfCommunication] = " & utlData.DbString(obj.LanguageOfCommunication) & ","
        strUpdateStatement &= "[ContactName] = " & utlData.DbString(obj.ContactName) & ","
        strUpdateStatement &= "[ContactAreaCode] = " & utlData.DbString(obj.ContactAreaCode) & ","
        strUpdateStatement &= "[ContactTelephoneNumber] = " & utlData.DbString(obj.ContactTelephoneNumber) & ","
        strUpdateStatement &= "[ContactExtensionNumber] = " & utlData.DbString(obj.ContactExtensionNumber) & ","
        strUpdateStatement &= "[ContactEmailAddress] = " & utlData.DbString(obj.ContactEmailAddress) & ","
        strUpdateStatement &= "[CurrentRL1Number] = " & utlData.DbString(obj.CurrentRL1Number) & ","
        strUpdateStatement &= "[CurrentRL1NumberXML] = " & utlData.DbString(obj.CurrentRL1NumberXML) & ","
        strUpdateStatement &= "[CurrentFileNumber] = " & utlData.DbString(obj.CurrentFileNumber) & ","
        strUpdateStatement &= "[TypeOfTransmitter] = " & utlData.DbString(obj.TypeOfTransmitter) & ","
        strUpdateStatement &= "[AccountNumber] = " & utlData.DbString(obj.AccountNumber)

        ' The clause starts with " WHERE " including its leading space, so it can be appended
        ' directly after the last assignment.
        strUpdateStatement &= GetPkWhereClause(obj)

        Update = glbConnections.Connection.Execute(strUpdateStatement)
    End Function

    Private Overloads Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String

        Dim strSelect As String = GetSelectString(strWhere, strOrderBy)
        ' Substring(7) drops the leading "SELECT " (six letters plus a space) from the
        ' two-argument result and puts the TOP prefix in its place. For example, "SELECT [RowID],
        ' ..." becomes "SELECT TOP(5) [RowID], ..." when intRows is 5. This only works while that
        ' overload starts with exactly that text.
        strSelect = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSelect.Substring(7)

        Return strSelect

    End Function

    Private Overloads Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String

        ' The column positions set here are the ordinals MapToObject reads: RowID is 0 and
        ' AccountNumber is 13.
        Dim strSelect As String = "SELECT "

        strSelect &= "[RowID], "
        strSelect &= "[RL1SettingID], "
        strSelect &= "[TransmitterNumber], "
        strSelect &= "[LanguageOfCommunication], "
        strSelect &= "[ContactName], "
        strSelect &= "[ContactAreaCode], "
        strSelect &= "[ContactTelephoneNumber], "
        strSelect &= "[ContactExtensionNumber], "
        strSelect &= "[ContactEmailAddress], "
        strSelect &= "[CurrentRL1Number], "
        strSelect &= "[CurrentRL1NumberXML], "
        strSelect &= "[CurrentFileNumber], "
        strSelect &= "[TypeOfTransmitter], "
        strSelect &= "[AccountNumber] "
        strSelect &= "FROM [RL1Settings]"

        ' In VB, Len of an empty string or Nothing is 0, so the WHERE clause is left out. Passing
        ' "" therefore selects every row, which GetListAll, GetDictionaryAll and DeleteAll rely
        ' on.
        If Len(strWhere) > 0 Then
            strSelect = strSelect & " WHERE " & strWhere
        End If

        ' If there is no order-by text, the rows come back in whatever order the database returns
        ' them.
        If Len(strOrderBy) > 0 Then
            strSelect = strSelect & " ORDER BY " & strOrderBy
        End If

        Return strSelect

    End Function

    ''' <summary>
    ''' Returns if a clsGXRL1Settings object exists in the database.
    ''' </summary>
    Public Overloads Shared Function Exists(ByVal strRL1SettingID As String) As Boolean
        Dim strWhere As String = String.Empty

        ' Existence is tested on RL1SettingID alone. RowID plays no part here.
        strWhere = "[RL1SettingID] = " & utlData.DbString(strRL1SettingID)


        Exists = (Count(strWhere) > 0)
    End Function


    ''' <summary>
    ''' Returns the number of clsGXRL1Settings objects that match the passed in where clause.
    ''' </summary>
    Public Overloads Shared Function Count(ByVal strWhere As String) As Integer
        ' The table name and the caller's raw filter go straight to the connection. An empty
        ' filter is how CountAll counts every row.
        Return glbConnections.Connection.Count("[RL1Settings]", strWhere)
    End Function

    ''' <summary>
    ''' Used by Update. It identifies a row by RL1SettingID only.
    ''' </summary>
    Private Overloads Shared Function GetPkWhereClause(ByRef obj As clsGXRL1Settings) As String
        Dim strWhere As String = " WHERE "
        strWhere = strWhere & "[RL1SettingID] = " & utlData.DbString(obj.RL1SettingID)

        Return strWhere
    End Function

    ''' <summary>
    ''' Returns an open DbReader for the passed in where clause and order by.
    ''' </summary>
    Public Overloads Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
        ' The reader is returned open, so the caller must Close it. Each list builder in this
        ' class does so after its read loop.
        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
    End Function

    Public Overloads Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
    End Function

    ''' <summary>
    ''' Returns a dataset for the passed in where clause and order by.
    ''' </summary>
    Public Overloads Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
        Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
    End Function

    ''' <summary>
    ''' Take the values from the DbReader and maps them on to the business object.
    ''' </summary>
    Protected Overloads Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXRL1Settings
        Dim obj As New clsGXRL1Settings

        ' Each ordinal matches a column position in GetSelectString. Changing either side without
        ' the other maps values onto the wrong properties.
        rdr.MapValue(obj.RowID, 0)
        rdr.MapValue(obj.RL1SettingID, 1)
        rdr.MapValue(obj.TransmitterNumber, 2)
        rdr.MapValue(obj.LanguageOfCommunication, 3)
        rdr.MapValue(obj.ContactName, 4)
        rdr.MapValue(obj.ContactAreaCode, 5)
        rdr.MapValue(obj.ContactTelephoneNumber, 6)
        rdr.MapValue(obj.ContactExtensionNumber, 7)
        rdr.MapValue(obj.ContactEmailAddress, 8)
        rdr.MapValue(obj.CurrentRL1Number, 9)
        rdr.MapValue(obj.CurrentRL1NumberXML, 10)
        rdr.MapValue(obj.CurrentFileNumber, 11)
        rdr.MapValue(obj.TypeOfTransmitter, 12)
        rdr.MapValue(obj.AccountNumber, 13)

        Return obj
    End Function

    ''' <summary>
    ''' If the record you are trying to insert does not validate, Nothing will be returned.
    ''' </summary>
    Public Overloads Shared Function QuickInsert(ByRef obj As clsGXRL1Settings) As clsGXRL1Settings
        Dim intErr As Integer

        ' An invalid object returns before any database call. Because a failed insert also returns
        ' Nothing, the caller cannot tell the two cases apart.
        If Not obj.IsValidForInsertUpdateGen Then
            Return Nothing
        End If

        intErr = Insert(obj)

        ' A result of 1, for one inserted row, returns the same object, which now carries any
        ' GUIDs Insert generated.
        If intErr > 0 Then
            Return obj
        Else
            Return Nothing
        End If
    End Function


    ''' <summary>
    ''' Returns a hash table of clsGXRL1Settings objects.
    ''' </summary>
    Public Overloads Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
        Dim col As New Hashtable

        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

        Dim obj As clsGXRL1Settings
        Do While rdr.Read()
            obj = MapToObject(rdr)
            ' Hashtable.Add throws ArgumentException if two rows produce the same GetListKey
            ' value.
            col.Add(obj.GetListKey(), obj)
        Loop

        ' The reader is closed only after every row has been read.
        rdr.Close()

        Return col
    End Function


    ''' <summary>
    ''' Returns an ArrayList of clsGXRL1Settings objects.
    ''' </summary>
    Public Overloads Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
        Dim col As New ArrayList

        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

        Dim obj As clsGXRL1Settings
        Do While rdr.Read()
            obj = MapToObject(rdr)
            ' An ArrayList keeps the reader's row order and accepts duplicates, so no key is
            ' needed.
            col.Add(obj)
        Loop

        rdr.Close()

        Return col
    End Function


    ''' <summary>
    ''' Returns a list of clsGXRL1Settings objects.
    ''' </summary>
    Public Overloads Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXRL1Settings)
        Dim col As New List(Of clsGXRL1Settings)

        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

        Do While rdr.Read()
            col.Add(MapToObject(rdr))
        Loop

        rdr.Close()

        Return col
    End Function

    Public Overloads Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXRL1Settings)

        Dim col As New List(Of clsGXRL1Settings)
        ' The row limit goes into a TOP prefix. Which rows are kept depends on strOrderBy, and
        ' without it the choice is up to the database.
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)

        Do While rdr.Read()
            col.Add(MapToObject(rdr))
        Loop

        rdr.Close()

        Return col

    End Function

    ''' <summary>
    ''' Returns a list of all clsGXRL1Settings objects.
    ''' </summary>
    Public Overloads Shared Function GetListAll() As List(Of clsGXRL1Settings)
        ' Empty strings mean no WHERE and no ORDER BY, so every row is returned in the database's
        ' order.
        Return GetList("", "")
    End Function


    ''' <summary>
    ''' Returns a dictionary of clsGXRL1Settings objects.
    ''' </summary>
    Public Overloads Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXRL1Settings)
        Dim col As New Dictionary(Of String, clsGXRL1Settings)

        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

        Dim obj As clsGXRL1Settings
        Do While rdr.Read()
            obj = MapToObject(rdr)
            ' Dictionary.Add throws ArgumentException when two rows produce the same GetListKey
            ' value, just as the Hashtable version does.
            col.Add(obj.GetListKey(), obj)
        Loop

        rdr.Close()

        Return col
    End Function

    ''' <summary>
    ''' Returns a dictionary of all clsGXRL1Settings objects.
    ''' </summary>
    Public Overloads Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXRL1Settings)
        Return GetDictionary("", "")
    End Function

    ''' <summary>
    ''' Returns the number of clsGXRL1Settings objects in the database.
    ''' </summary>
    Public Overloads Shared Function CountAll() As Integer
        Return Count("")
    End Function


    ''' <summary>
    ''' Returns one clsGXRL1Settings object based on the PK.
    ''' </summary>
    Public Overloads Shared Function GetByKey(ByVal strRL1SettingID As String) As clsGXRL1Settings
        Dim obj As clsGXRL1Settings = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty

        ' An empty key returns Nothing at once, without running a query.
        If strRL1SettingID = String.Empty Then
            Return Nothing
        End If

        strWhere = "[RL1SettingID] = " & utlData.DbString(strRL1SettingID)

        rdr = GetDataReader(strWhere, "")
        ' Each row read replaces obj, so if several rows matched, the last one wins. If none
        ' matched, obj stays Nothing.
        Do While rdr.Read()
            obj = MapToObject(rdr)
        Loop

        rdr.Close()

        Return obj
    End Function

    ''' <summary>
    ''' Returns one clsGXRL1Settings object based on the RowID.
    ''' </summary>
    Public Overloads Shared Function GetByRowID(ByVal strRowID As String) As clsGXRL1Settings
        Dim obj As clsGXRL1Settings = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty

        ' Unlike GetByKey, there is no empty-string check here, so an empty RowID still runs a
        ' query.
        strWhere = "[RowID] = " & utlData.DbString(strRowID)

        rdr = GetDataReader(strWhere, "")
        Do While rdr.Read()
            obj = MapToObject(rdr)
        Loop

        rdr.Close()

        Return obj
    End Function

    ''' <summary>
    ''' Private, so outside callers delete through Delete, which supplies the key from an object.
    ''' </summary>
    Private Overloads Shared Function DeleteByKey(strRL1SettingID As String) As Integer
        Dim strDelete As String

        strDelete = "DELETE FROM [RL1Settings] WHERE "
        strDelete = strDelete & "[RL1SettingID] = " & utlData.DbString(strRL1SettingID)

        ' Returns Execute's result, which DeleteWhere adds up across the rows it deletes.
        DeleteByKey = glbConnections.Connection.Execute(strDelete)

    End Function

    ''' <summary>
    ''' Deletes the object from the database based on the PK.
    ''' </summary>
    Public Overloads Shared Function Delete(ByRef obj As clsGXRL1Settings) As Integer
        Return DeleteByKey(obj.RL1SettingID)
    End Function


    ''' <summary>
    ''' Deletes objects from the database based on a where clause.
    ''' </summary>
    Public Overloads Shared Function DeleteWhere(ByVal strWhere As String) As Integer

        Dim intErr As Integer

        ' GetList reads every match and closes its reader before the loop starts, so no reader is
        ' open while the deletes run. Each row is then deleted by its RL1SettingID.
        For Each obj As clsGXRL1Settings In GetList(strWhere, "")
            ' The total is the sum of the per-row results. For example, three matching rows that
            ' each report 1 give 3.
            intErr = intErr + Delete(obj)
        Next

        DeleteWhere = intErr
    End Function


    ''' <summary>
    ''' Deletes all the records of the table. USE WITH CAUTION.
    ''' </summary>
    Public Overloads Shared Function DeleteAll() As Integer
        ' An empty filter matches every row, so each record is loaded and then deleted one at a
        ' time by key.
        Return DeleteWhere("")
    End Function

End Class
End Namespace

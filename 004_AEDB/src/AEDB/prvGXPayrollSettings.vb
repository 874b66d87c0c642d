' Stores the payroll settings in the PayrollSettings table, using SQL text built by concatenation.
' Values pass through utlData.DbString, or through utlData.DbStringFK for the eight account and
' contact foreign keys, and statements run on glbConnections.Connection. Reads go through
' GetSelectString, GetDataReader and MapToObject, whose ordinals 0 to 22 follow the SELECT column
' order. A Shared field caches one settings object for GetRecord. Update and Delete clear that
' cache after writing, so the next GetRecord reloads from the table, while Insert leaves the cache
' alone and SetRecord replaces it without writing anything.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Runtime.InteropServices

Namespace AEDB

#Region "prvGXPayrollSettings"

    ''' <summary>
    ''' Every member is Shared, and the only state is the cached settings object behind GetRecord,
    ''' which all callers in the application domain share.
    ''' </summary>
    Friend Class prvGXPayrollSettings

        '**********************************************************************
        ' 
        ' File:     prvGXPayrollSettings
        '
        ' Created:  Tuesday, July 22, 2008
        '
        '**********************************************************************

#Region "General"

#Region "Persistence Interface"

        '**********************************************************************
        ' Insert Procedure for PayrollSettings
        ' Created [Tuesday, July 22, 2008]
        '**********************************************************************
        Public Shared Function Insert(ByRef obj As clsGXPayrollSettings) As Integer

            '----- need to assess PK of type char : setting new Guid

            If obj.RowID = String.Empty Then
                ' The generated keys are stored on the caller's object before the SQL is built, so
                ' after the call the object carries the RowID and PayrollSettingID that were
                ' written.
                obj.RowID = glbConnections.Connection.GetGuid
            End If

            '----- need to assess PK of type char : setting new Guid

            If obj.PayrollSettingID = String.Empty Then
                ' An empty or Nothing value gets a new GUID, since VB string comparison treats
                ' both as String.Empty; any other value is used as the key.
                obj.PayrollSettingID = glbConnections.Connection.GetGuid
            End If

            ' Twenty-three columns match the twenty-three values below in the same order, so a new
            ' column must be added to both lists, to Update, to the SELECT column list and to
            ' MapToObject with the next ordinal.
            Dim strSQL As String
            strSQL = "INSERT INTO [PayrollSettings] ("
            strSQL = strSQL & "[RowID],"
            strSQL = strSQL & "[PayrollSettingID],"
            strSQL = strSQL & "[ChequingAccountID],"
            strSQL = strSQL & "[VacationPayLiabilityAccountID],"
            strSQL = strSQL & "[AdvancesAccountID],"
            strSQL = strSQL & "[HSFAccountID],"
            strSQL = strSQL & "[WCBAccountID],"
            strSQL = strSQL & "[CRARemittanceContactID],"
            strSQL = strSQL & "[QuebecRemittanceContactID],"
            strSQL = strSQL & "[WCBRemittanceContactID],"
            strSQL = strSQL & "[RemittanceFrequency],"
            strSQL = strSQL & "[WCBRemittanceFrequency],"
            strSQL = strSQL & "[PreferredPayCycle],"
            strSQL = strSQL & "[ShowEmployeeNumberOnCheque],"
            strSQL = strSQL & "[ShowPayPeriodOnCheque],"
            strSQL = strSQL & "[VacationDisplayType],"
            strSQL = strSQL & "[VacationRate1],"
            strSQL = strSQL & "[VacationRate2],"
            strSQL = strSQL & "[VacationRate3],"
            strSQL = strSQL & "[VacationStart1],"
            strSQL = strSQL & "[VacationStart2],"
            strSQL = strSQL & "[VacationStart3],"
            strSQL = strSQL & "[LastTD1IndexDate]) VALUES ("
            strSQL = strSQL & utlData.DbString(obj.RowID) & ","
            strSQL = strSQL & utlData.DbString(obj.PayrollSettingID) & ","
            ' The eight account and contact IDs, from ChequingAccountID through
            ' WCBRemittanceContactID, go through DbStringFK, and every other setting uses
            ' DbString.
            strSQL = strSQL & utlData.DbStringFK(obj.ChequingAccountID) & ","
            strSQL = strSQL & utlData.DbStringFK(obj.VacationPayLiabilityAccountID) & ","
            strSQL = strSQL & utlData.DbStringFK(obj.AdvancesAccountID) & ","
            strSQL = strSQL & utlData.DbStringFK(obj.HSFAccountID) & ","
            strSQL = strSQL & utlData.DbStringFK(obj.WCBAccountID) & ","
            strSQL = strSQL & utlData.DbStringFK(obj.CRARemittanceContactID) & ","
            strSQL = strSQL & utlData.DbStringFK(obj.QuebecRemittanceContactID) & ","
            strSQL = strSQL & utlData.DbStringFK(obj.WCBRemittanceContactID) & ","
            strSQL = strSQL & utlData.DbString(obj.RemittanceFrequency) & ","
            strSQL = strSQL & utlData.DbString(obj.WCBRemittanceFrequency) & ","
            strSQL = strSQL & utlData.DbString(obj.PreferredPayCycle) & ","
            strSQL = strSQL & utlData.DbString(obj.ShowEmployeeNumberOnCheque) & ","
            strSQL = strSQL & utlData.DbString(obj.ShowPayPeriodOnCheque) & ","
            strSQL = strSQL & utlData.DbString(obj.VacationDisplayType) & ","
            strSQL = strSQL & utlData.DbString(obj.VacationRate1) & ","
            strSQL = strSQL & utlData.DbString(obj.VacationRate2) & ","
            strSQL = strSQL & utlData.DbString(obj.VacationRate3) & ","
            strSQL = strSQL & utlData.DbString(obj.VacationStart1) & ","
            strSQL = strSQL & utlData.DbString(obj.VacationStart2) & ","
            strSQL = strSQL & utlData.DbString(obj.VacationStart3) & ","
            strSQL = strSQL & utlData.DbString(obj.LastTD1IndexDate) & ");"

            ' The cache is not cleared here, so an object that GetRecord already holds stays in
            ' place after an insert; only when the cache is empty does the next GetRecord read the
            ' table again.
            Insert = glbConnections.Connection.Execute(strSQL)
        End Function

        '**********************************************************************
        ' Update Procedure for PayrollSettings
        ' Created [Tuesday, July 22, 2008]
        '**********************************************************************
        Public Shared Function Update(ByRef obj As clsGXPayrollSettings) As Integer

            ' All twenty-one columns except RowID and PayrollSettingID are rewritten from obj, and
            ' GetPkWhereClause finds the row by PayrollSettingID.
            Dim strSQL As String
            strSQL = "UPDATE [PayrollSettings] SET "
            strSQL = strSQL & "[ChequingAccountID] = " & utlData.DbStringFK(obj.ChequingAccountID) & ","
            strSQL = strSQL & "[VacationPayLiabilityAccountID] = " & utlData.DbStringFK(obj.VacationPayLiabilityAccountID) & ","
            strSQL = strSQL & "[AdvancesAccountID] = " & utlData.DbStringFK(obj.AdvancesAccountID) & ","
            strSQL = strSQL & "[HSFAccountID] = " & utlData.DbStringFK(obj.HSFAccountID) & ","
            strSQL = strSQL & "[WCBAccountID] = " & utlData.DbStringFK(obj.WCBAccountID) & ","
            strSQL = strSQL & "[CRARemittanceContactID] = " & utlData.DbStringFK(obj.CRARemittanceContactID) & ","
            strSQL = strSQL & "[QuebecRemittanceContactID] = " & utlData.DbStringFK(obj.QuebecRemittanceContactID) & ","
            strSQL = strSQL & "[WCBRemittanceContactID] = " & utlData.DbStringFK(obj.WCBRemittanceContactID) & ","
            strSQL = strSQL & "[RemittanceFrequency] = " & utlData.DbString(obj.RemittanceFrequency) & ","
            strSQL = strSQL & "[WCBRemittanceFrequency] = " & utlData.DbString(obj.WCBRemittanceFrequency) & ","
            strSQL = strSQL & "[PreferredPayCycle] = " & utlData.DbString(obj.PreferredPayCycle) & ","
            strSQL = strSQL & "[ShowEmployeeNumberOnCheque] = " & utlData.DbString(obj.ShowEmployeeNumberOnCheque) & ","
            strSQL = strSQL & "[ShowPayPeriodOnCheque] = " & utlData.DbString(obj.ShowPayPeriodOnCheque) & ","
            strSQL = strSQL & "[VacationDisplayType] = " & utlData.DbString(obj.VacationDisplayType) & ","
            strSQL = strSQL & "[VacationRate1] = " & utlData.DbString(obj.VacationRate1) & ","
            strSQL = strSQL & "[VacationRate2] = " & utlData.DbString(obj.VacationRate2) & ","
            strSQL = strSQL & "[VacationRate3] = " & utlData.DbString(obj.VacationRate3) & ","
            strSQL = strSQL & "[VacationStart1] = " & utlData.DbString(obj.VacationStart1) & ","
            strSQL = strSQL & "[VacationStart2] = " & utlData.DbString(obj.VacationStart2) & ","
            strSQL = strSQL & "[VacationStart3] = " & utlData.DbString(obj.VacationStart3) & ","
            strSQL = strSQL & "[LastTD1IndexDate] = " & utlData.DbString(obj.LastTD1IndexDate)
            strSQL = strSQL & GetPkWhereClause(obj)

            Update = glbConnections.Connection.Execute(strSQL)
            ' The cache is cleared whatever Execute returns, so even an update that matches no row
            ' makes the next GetRecord reread the table; the caller still gets the Execute result.
            ResetRecord()
        End Function

#End Region

#Region "Select"

        ''' <summary>
        ''' Builds the full SELECT, then Substring(7) removes its seven-character "SELECT " and puts
        ''' "SELECT TOP(" plus the DbString form of intRows plus ") " in its place. This needs the
        ''' other overload to keep starting with exactly "SELECT ".
        ''' </summary>
        Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String

            GetSelectString = GetSelectString(strWhere, strOrderBy)
            GetSelectString = "SELECT TOP(" & utlData.DbString(intRows) & ") " & GetSelectString.Substring(7)

        End Function

        '**********************************************************************
        ' Select for PayrollSettings
        ' Created [Tuesday, July 22, 2008]
        '**********************************************************************
        Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String

            Dim strSQL As String

            strSQL = "SELECT "
            ' This column order fixes the ordinals that MapToObject reads, from RowID at 0 to
            ' LastTD1IndexDate at 22.
            strSQL = strSQL & "[RowID], [PayrollSettingID], [ChequingAccountID], [VacationPayLiabilityAccountID], [AdvancesAccountID], [HSFAccountID], [WCBAccountID], [CRARemittanceContactID], [QuebecRemittanceContactID], [WCBRemittanceContactID], [RemittanceFrequency], [WCBRemittanceFrequency], [PreferredPayCycle], [ShowEmployeeNumberOnCheque], [ShowPayPeriodOnCheque], [VacationDisplayType], [VacationRate1], [VacationRate2], [VacationRate3], [VacationStart1], [VacationStart2], [VacationStart3], [LastTD1IndexDate] "
            strSQL = strSQL & "FROM [PayrollSettings]"

            ' Empty strings add no WHERE or ORDER BY, which is how GetListAll reads every row;
            ' non-empty ones are inserted as raw SQL text.
            If Len(strWhere) > 0 Then
                strSQL = strSQL & " WHERE " & strWhere
            End If

            If Len(strOrderBy) > 0 Then
                strSQL = strSQL & " ORDER BY " & strOrderBy
            End If


            GetSelectString = strSQL

        End Function

        ''' <summary>
        ''' Returns True when at least one row has this PayrollSettingID, found by counting rather
        ''' than by reading the row.
        ''' </summary>
        Public Shared Function Exists(ByVal strPayrollSettingID As String) As Boolean

            Dim strWhere As String = String.Empty
            strWhere = "[PayrollSettingID] = " & utlData.DbString(strPayrollSettingID)
            Return Count(strWhere) > 0

        End Function

        Public Shared Function Count(ByVal strWhere As String) As Integer

            Return glbConnections.Connection.Count("[PayrollSettings]", strWhere)

        End Function

        ''' <summary>
        ''' Only Update uses this; the leading space lets it follow the last SET assignment
        ''' directly.
        ''' </summary>
        Private Shared Function GetPkWhereClause(ByRef obj As clsGXPayrollSettings) As String

            Dim strSQL As String

            strSQL = " WHERE "
            strSQL = strSQL & "[PayrollSettingID] = " & utlData.DbString(obj.PayrollSettingID)

            GetPkWhereClause = strSQL

        End Function

        Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader

            Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))

        End Function

        Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader

            Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))

        End Function

        ''' <summary>
        ''' Returns a DataSet built from the same SELECT text that the two-argument GetDataReader
        ''' uses.
        ''' </summary>
        Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet

            Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))

        End Function

        '**********************************************************************
        ' MapToObject maps the returned value from a SELECT
        ' to a POCO Object
        ' Created [Tuesday, July 22, 2008]
        '**********************************************************************
        Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXPayrollSettings

            Dim obj As New clsGXPayrollSettings

            ' Each ordinal must match the position of its column in GetSelectString; reordering
            ' either side without the other breaks the mapping for every column after the change.
            rdr.MapValue(obj.RowID, 0)
            rdr.MapValue(obj.PayrollSettingID, 1)
            rdr.MapValue(obj.ChequingAccountID, 2)
            rdr.MapValue(obj.VacationPayLiabilityAccountID, 3)
            rdr.MapValue(obj.AdvancesAccountID, 4)
            rdr.MapValue(obj.HSFAccountID, 5)
            rdr.MapValue(obj.WCBAccountID, 6)
            rdr.MapValue(obj.CRARemittanceContactID, 7)
            rdr.MapValue(obj.QuebecRemittanceContactID, 8)
            rdr.MapValue(obj.WCBRemittanceContactID, 9)
            rdr.MapValue(obj.RemittanceFrequency, 10)
            rdr.MapValue(obj.WCBRemittanceFrequency, 11)
            rdr.MapValue(obj.PreferredPayCycle, 12)
            rdr.MapValue(obj.ShowEmployeeNumberOnCheque, 13)
            rdr.MapValue(obj.ShowPayPeriodOnCheque, 14)
            rdr.MapValue(obj.VacationDisplayType, 15)
            rdr.MapValue(obj.VacationRate1, 16)
            rdr.MapValue(obj.VacationRate2, 17)
            rdr.MapValue(obj.VacationRate3, 18)
            rdr.MapValue(obj.VacationStart1, 19)
            rdr.MapValue(obj.VacationStart2, 20)
            rdr.MapValue(obj.VacationStart3, 21)
            rdr.MapValue(obj.LastTD1IndexDate, 22)

            Return obj

        End Function

#End Region

#Region "Validate Record"

        ''' <summary>
        ''' Holds the settings object that GetRecord hands out; Nothing means no record is cached,
        ''' so the next GetRecord queries the table.
        ''' </summary>
        Private Shared mobjPayrollSettings As clsGXPayrollSettings = Nothing

        ''' <summary>
        ''' Returns the cached object when one is held. Otherwise it loads every row with
        ''' GetListAll, then caches and returns the first; with no ORDER BY, the database decides
        ''' which row comes first when the table holds several. An empty table returns Nothing and
        ''' caches nothing, so each later call queries again until a row exists.
        ''' </summary>
        Public Shared Function GetRecord() As clsGXPayrollSettings

            If Not mobjPayrollSettings Is Nothing Then
                Return mobjPayrollSettings
            End If

            Dim l As List(Of clsGXPayrollSettings)
            l = GetListAll()

            If l.Count > 0 Then
                mobjPayrollSettings = l(0)
                ' The list element and the cached field are the same object, so changes a caller
                ' makes to the returned settings are seen by later GetRecord calls until the cache
                ' is reset.
                Return l(0)
            End If

            Return Nothing

        End Function

        ''' <summary>
        ''' Replaces the cached object without writing to the database, and later GetRecord calls
        ''' return obj until Update, Delete or ResetRecord clears it. Passing Nothing has the same
        ''' effect as ResetRecord.
        ''' </summary>
        Public Shared Sub SetRecord(ByVal obj As clsGXPayrollSettings)

            mobjPayrollSettings = obj

        End Sub

        ''' <summary>
        ''' Always returns True; Update and Delete call it after their statements so that the next
        ''' GetRecord reads the table instead of returning the previous object.
        ''' </summary>
        Public Shared Function ResetRecord() As Boolean

            mobjPayrollSettings = Nothing
            Return True

        End Function

#End Region

#Region "Select Methods"

        '**********************************************************************
        ' Returns a Generic List of PayrollSettings
        ' Created [Tuesday, July 22, 2008]
        '**********************************************************************
        Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXPayrollSettings)

            Dim l As New List(Of clsGXPayrollSettings)
            Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

            While rdr.Read
                l.Add(MapToObject(rdr))
            End While

            rdr.Close()
            Return l

        End Function

        '**********************************************************************
        ' Returns a Generic List of PayrollSettings with a row limit
        ' Created [Tuesday, July 22, 2008]
        '**********************************************************************
        Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXPayrollSettings)

            ' Works like GetList, but the three-argument GetSelectString caps the row count with
            ' TOP.
            Dim l As New List(Of clsGXPayrollSettings)
            Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)

            While rdr.Read
                l.Add(MapToObject(rdr))
            End While

            rdr.Close()
            Return l

        End Function

        Public Shared Function GetListAll() As List(Of clsGXPayrollSettings)

            ' With an empty filter and sort order this returns every row in the order the database
            ' gives them; GetRecord takes the first of these.
            Return GetList("", "")

        End Function

#End Region

#Region "Delete"

        ''' <summary>
        ''' This is private, so callers go through Delete, which also clears the GetRecord cache.
        ''' </summary>
        Private Shared Function DeleteByKey(ByVal strPayrollSettingID As String) As Integer

            Dim strSQL As String
            strSQL = "DELETE FROM [PayrollSettings] WHERE "
            strSQL = strSQL & "[PayrollSettingID] = " & utlData.DbString(strPayrollSettingID)

            DeleteByKey = glbConnections.Connection.Execute(strSQL)

        End Function

        Public Shared Function Delete(ByRef obj As clsGXPayrollSettings) As Integer

            ' The GetRecord cache is cleared after the delete, so the next GetRecord rereads the
            ' table.
            Delete = DeleteByKey(obj.PayrollSettingID)
            ResetRecord()

        End Function

#End Region

#End Region

#Region "Foreign Key Clauses"

#Region "Retrieval by ChequingAccountID"

        '----- m:1 dependent

        Public Shared Function CountByChequingAccountID(ByVal strChequingAccountID As String) As Integer

            ' Each of the eight foreign key regions follows this pattern: a count and a list
            ' filtered on one column, with the value passed through DbStringFK, the same helper
            ' Insert and Update use for that column.
            Return glbConnections.Connection.Count("[PayrollSettings]", "[ChequingAccountID] = " & utlData.DbStringFK(strChequingAccountID))

        End Function

        Public Shared Function GetListByChequingAccountID(ByVal strChequingAccountID As String) As List(Of clsGXPayrollSettings)

            ' No sort order is passed, so matching rows come back in whatever order the database
            ' returns them.
            Return GetList("[ChequingAccountID] = " & utlData.DbStringFK(strChequingAccountID), "")

        End Function

#End Region

#Region "Retrieval by VacationPayLiabilityAccountID"

        '----- m:1 dependent

        Public Shared Function CountByVacationPayLiabilityAccountID(ByVal strVacationPayLiabilityAccountID As String) As Integer

            Return glbConnections.Connection.Count("[PayrollSettings]", "[VacationPayLiabilityAccountID] = " & utlData.DbStringFK(strVacationPayLiabilityAccountID))

        End Function

        Public Shared Function GetListByVacationPayLiabilityAccountID(ByVal strVacationPayLiabilityAccountID As String) As List(Of clsGXPayrollSettings)

            Return GetList("[VacationPayLiabilityAccountID] = " & utlData.DbStringFK(strVacationPayLiabilityAccountID), "")

        End Function

#End Region

#Region "Retrieval by AdvancesAccountID"

        '----- m:1 dependent

        Public Shared Function CountByAdvancesAccountID(ByVal strAdvancesAccountID As String) As Integer

            Return glbConnections.Connection.Count("[PayrollSettings]", "[AdvancesAccountID] = " & utlData.DbStringFK(strAdvancesAccountID))

        End Function

        Public Shared Function GetListByAdvancesAccountID(ByVal strAdvancesAccountID As String) As List(Of clsGXPayrollSettings)

            Return GetList("[AdvancesAccountID] = " & utlData.DbStringFK(strAdvancesAccountID), "")

        End Function

#End Region

#Region "Retrieval by HSFAccountID"

        '----- m:1 dependent

        Public Shared Function CountByHSFAccountID(ByVal strHSFAccountID As String) As Integer

            ' Counts the settings rows whose HSFAccountID matches, without building any objects.
            Return glbConnections.Connection.Count("[PayrollSettings]", "[HSFAccountID] = " & utlData.DbStringFK(strHSFAccountID))

        End Function

        Public Shared Function GetListByHSFAccountID(ByVal strHSFAccountID As String) As List(Of clsGXPayrollSettings)

            Return GetList("[HSFAccountID] = " & utlData.DbStringFK(strHSFAccountID), "")

        End Function

#End Region

#Region "Retrieval by WCBAccountID"

        '----- m:1 dependent

        Public Shared Function CountByWCBAccountID(ByVal strWCBAccountID As String) As Integer

            Return glbConnections.Connection.Count("[PayrollSettings]", "[WCBAccountID] = " & utlData.DbStringFK(strWCBAccountID))

        End Function

        Public Shared Function GetListByWCBAccountID(ByVal strWCBAccountID As String) As List(Of clsGXPayrollSettings)

            Return GetList("[WCBAccountID] = " & utlData.DbStringFK(strWCBAccountID), "")

        End Function

#End Region

#Region "Retrieval by CRARemittanceContactID"

        '----- m:1 dependent

        Public Shared Function CountByCRARemittanceContactID(ByVal strCRARemittanceContactID As String) As Integer

            Return glbConnections.Connection.Count("[PayrollSettings]", "[CRARemittanceContactID] = " & utlData.DbStringFK(strCRARemittanceContactID))

        End Function

        Public Shared Function GetListByCRARemittanceContactID(ByVal strCRARemittanceContactID As String) As List(Of clsGXPayrollSettings)

            Return GetList("[CRARemittanceContactID] = " & utlData.DbStringFK(strCRARemittanceContactID), "")

        End Function

#End Region

#Region "Retrieval by QuebecRemittanceContactID"

        '----- m:1 dependent

        Public Shared Function CountByQuebecRemittanceContactID(ByVal strQuebecRemittanceContactID As String) As Integer

            ' As with the other filters, the value goes through DbStringFK, the helper Insert and
            ' Update use to write this column.
            Return glbConnections.Connection.Count("[PayrollSettings]", "[QuebecRemittanceContactID] = " & utlData.DbStringFK(strQuebecRemittanceContactID))

        End Function

        Public Shared Function GetListByQuebecRemittanceContactID(ByVal strQuebecRemittanceContactID As String) As List(Of clsGXPayrollSettings)

            Return GetList("[QuebecRemittanceContactID] = " & utlData.DbStringFK(strQuebecRemittanceContactID), "")

        End Function

#End Region

#Region "Retrieval by WCBRemittanceContactID"

        '----- m:1 dependent

        Public Shared Function CountByWCBRemittanceContactID(ByVal strWCBRemittanceContactID As String) As Integer

            Return glbConnections.Connection.Count("[PayrollSettings]", "[WCBRemittanceContactID] = " & utlData.DbStringFK(strWCBRemittanceContactID))

        End Function

        Public Shared Function GetListByWCBRemittanceContactID(ByVal strWCBRemittanceContactID As String) As List(Of clsGXPayrollSettings)

            ' This is the last of the eight filters; like the others it goes through GetList, so
            ' MapToObject builds each row and the reader is closed after the loop.
            Return GetList("[WCBRemittanceContactID] = " & utlData.DbStringFK(strWCBRemittanceContactID), "")

        End Function

#End Region

#End Region

    End Class

#End Region

End Namespace

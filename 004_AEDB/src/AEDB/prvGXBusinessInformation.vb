' Reads and writes rows of the BusinessInformation table by building SQL text and running it
' through glbConnections.Connection, and keeps one of those rows in a shared cache. Insert and
' Update send every data column. The select builders produce a fixed column list whose order
' MapToObject depends on, and GetList, GetTopList and the reader and dataset methods all go
' through them. GetRecord loads the first row once and then serves it from the cache until
' SetRecord replaces it or ResetRecord clears it. Update also clears the cache, so the next
' GetRecord reads the new values.
Option Explicit On
Imports System
Imports System.Data.SqlClient
Namespace AEDB

    Friend Class prvGXBusinessInformation


        ' persistence
        Private Shared mobjBusinessInformation As clsGXBusinessInformation = Nothing

            ''''''''''''''''''''''''''''''''''''
            ' insert 
            ''''''''''''''''''''''''''''''''''''
            Public Shared Function Insert(ByRef obj As clsGXBusinessInformation) As Integer

                Dim intRowsAffected As Integer
                Dim strSQL As String

                ' Missing identifiers are generated before the SQL is built. Because they are set
                ' on the passed object, the caller sees the new RowID and BusinessInformationID
                ' after the call and can use them later, for example with Exists or with Update,
                ' which finds its row by BusinessInformationID.
                If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid()
                If obj.BusinessInformationID = String.Empty Then obj.BusinessInformationID = glbConnections.Connection.GetGuid()

                ' The column list and the VALUES list below must stay in the same order, one value
                ' per column, 26 of each. A new column has to be added in both places, and also in
                ' Update, the select list and MapToObject.
                strSQL = "INSERT INTO [BusinessInformation] ("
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
                strSQL = strSQL & "[PhoneNumberDay],"
                strSQL = strSQL & "[PhoneNumberEvening],"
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
                strSQL = strSQL & "[StartupDate]) VALUES ("
                strSQL = strSQL & DbString(obj.RowID) & ","
                strSQL = strSQL & DbString(obj.BusinessInformationID) & ","
                strSQL = strSQL & DbString(obj.FirstName) & ","
                strSQL = strSQL & DbString(obj.LastName) & ","
                strSQL = strSQL & DbString(obj.CompanyName) & ","
                strSQL = strSQL & DbString(obj.Address1) & ","
                strSQL = strSQL & DbString(obj.Address2) & ","
                strSQL = strSQL & DbString(obj.City) & ","
                strSQL = strSQL & DbString(obj.Province) & ","
                strSQL = strSQL & DbString(obj.PostalCode) & ","
                strSQL = strSQL & DbString(obj.PhoneNumberDay) & ","
                strSQL = strSQL & DbString(obj.PhoneNumberEvening) & ","
                strSQL = strSQL & DbString(obj.FaxNumber) & ","
                strSQL = strSQL & DbString(obj.EMail) & ","
                strSQL = strSQL & DbString(obj.TypeOfBusiness) & ","
                strSQL = strSQL & DbString(obj.QuebecEnterpriseNumber) & ","
                strSQL = strSQL & DbString(obj.GSTName) & ","
                strSQL = strSQL & DbString(obj.PSTName) & ","
                strSQL = strSQL & DbString(obj.GSTRate) & ","
                strSQL = strSQL & DbString(obj.PSTRate) & ","
                strSQL = strSQL & DbString(obj.GSTRegistrationNumber) & ","
                strSQL = strSQL & DbString(obj.PSTRegistrationNumber) & ","
                strSQL = strSQL & DbString(obj.PSTBasis) & ","
                strSQL = strSQL & DbString(obj.PSTDetail) & ","
                ' CurrentFiscalYearID is the one value formatted with DbStringFK rather than
                ' DbString, which matches CountByCurrentFiscalYearID and
                ' GetListByCurrentFiscalYearID.
                strSQL = strSQL & DbStringFK(obj.CurrentFiscalYearID) & ","
                strSQL = strSQL & DbString(obj.StartupDate) & ");"

                ' The result is whatever row count Execute reports; Insert does no checking of its
                ' own.
                intRowsAffected = glbConnections.Connection.Execute(strSQL)

                Return intRowsAffected
            End Function

            ''''''''''''''''''''''''''''''''''''
            ' update 
            ''''''''''''''''''''''''''''''''''''
            Public Shared Function Update(ByRef obj As clsGXBusinessInformation) As Integer

                Dim intRowsAffected As Integer
                Dim strSQL As String

                ' RowID and BusinessInformationID are left out of the SET list. The row is found
                ' by BusinessInformationID through GetPkWhereClause, so the object must carry the
                ' ID of an existing row or nothing is updated.
                strSQL = "UPDATE [BusinessInformation] SET "
            strSQL = strSQL & "[FirstName] = " & DbString(obj.FirstName) & ","
            strSQL = strSQL & "[LastName] = " & DbString(obj.LastName) & ","
            strSQL = strSQL & "[CompanyName] = " & DbString(obj.CompanyName) & ","
            strSQL = strSQL & "[Address1] = " & DbString(obj.Address1) & ","
            strSQL = strSQL & "[Address2] = " & DbString(obj.Address2) & ","
            strSQL = strSQL & "[City] = " & DbString(obj.City) & ","
            strSQL = strSQL & "[Province] = " & DbString(obj.Province) & ","
            strSQL = strSQL & "[PostalCode] = " & DbString(obj.PostalCode) & ","
            strSQL = strSQL & "[PhoneNumberDay] = " & DbString(obj.PhoneNumberDay) & ","
            strSQL = strSQL & "[PhoneNumberEvening] = " & DbString(obj.PhoneNumberEvening) & ","
            strSQL = strSQL & "[FaxNumber] = " & DbString(obj.FaxNumber) & ","
            strSQL = strSQL & "[EMail] = " & DbString(obj.EMail) & ","
            strSQL = strSQL & "[TypeOfBusiness] = " & DbString(obj.TypeOfBusiness) & ","
            strSQL = strSQL & "[QuebecEnterpriseNumber] = " & DbString(obj.QuebecEnterpriseNumber) & ","
            strSQL = strSQL & "[GSTName] = " & DbString(obj.GSTName) & ","
            strSQL = strSQL & "[PSTName] = " & DbString(obj.PSTName) & ","
            strSQL = strSQL & "[GSTRate] = " & DbString(obj.GSTRate) & ","
            strSQL = strSQL & "[PSTRate] = " & DbString(obj.PSTRate) & ","
            strSQL = strSQL & "[GSTRegistrationNumber] = " & DbString(obj.GSTRegistrationNumber) & ","
            strSQL = strSQL & "[PSTRegistrationNumber] = " & DbString(obj.PSTRegistrationNumber) & ","
            strSQL = strSQL & "[PSTBasis] = " & DbString(obj.PSTBasis) & ","
            strSQL = strSQL & "[PSTDetail] = " & DbString(obj.PSTDetail) & ","
            strSQL = strSQL & "[CurrentFiscalYearID] = " & DbStringFK(obj.CurrentFiscalYearID) & ","
            ' There is no trailing comma here because GetPkWhereClause appends the WHERE clause
            ' with its own leading space.
            strSQL = strSQL & "[StartupDate] = " & DbString(obj.StartupDate)
            strSQL = strSQL & GetPkWhereClause(obj)

            intRowsAffected = glbConnections.Connection.Execute(strSQL)

            ' Clears the cached record so the next GetRecord reloads it from the table. This
            ' happens whatever the row count, even when no row matched.
            ResetRecord()

            Return intRowsAffected
        End Function

            ''''''''''''''''''''''''''''''''''''
            ' GetSelectString
            ''''''''''''''''''''''''''''''''''''
            Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String

                Dim strSQL As String

                ' Builds the unlimited query first, then swaps its opening keyword for one that
                ' carries a TOP clause.
                strSQL = GetSelectString(strWhere, strOrderBy)

                ' Substring(7) drops the seven characters of "SELECT " that the two-argument
                ' overload always starts with. With intRows = 5, "SELECT [RowID], ..." becomes
                ' "SELECT TOP(" plus the DbString form of 5 plus ") [RowID], ...". Changing that
                ' prefix breaks this offset.
                strSQL = "SELECT TOP(" & DbString(intRows) & ") " & strSQL.Substring(7)

                Return strSQL

            End Function

            ''''''''''''''''''''''''''''''''''''
            ' GetSelectString
            ''''''''''''''''''''''''''''''''''''
            Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String

                Dim strSQL As String

                strSQL = "SELECT "
                ' The position of each column here is the ordinal MapToObject reads it from, RowID
                ' at 0 through StartupDate at 25, so reorder or add columns in both places
                ' together.
                strSQL = strSQL & "[RowID], [BusinessInformationID], [FirstName], [LastName], [CompanyName], [Address1], [Address2], [City], [Province], [PostalCode], [PhoneNumberDay], [PhoneNumberEvening], [FaxNumber], [EMail], [TypeOfBusiness], [QuebecEnterpriseNumber], [GSTName], [PSTName], [GSTRate], [PSTRate], [GSTRegistrationNumber], [PSTRegistrationNumber], [PSTBasis], [PSTDetail], [CurrentFiscalYearID], [StartupDate] "
                strSQL = strSQL & "FROM [BusinessInformation]"

                ' Where and order text are appended as given. An empty string, or Nothing, for
                ' which Len returns 0, leaves the clause out, which is how GetListAll reads every
                ' row in database order.
                If Len(strWhere) > 0 Then
                    strSQL = strSQL & " WHERE " & strWhere
                End If

                If Len(strOrderBy) > 0 Then
                    strSQL = strSQL & " ORDER BY " & strOrderBy
                End If

                Return strSQL

            End Function

            ''''''''''''''''''''''''''''''''''''
            ' Exists
            ''''''''''''''''''''''''''''''''''''
            Public Shared Function Exists(ByVal strBusinessInformationID As String) As Boolean

                Dim strWhere As String = String.Empty

                ' Existence means at least one row with this BusinessInformationID, the same
                ' column Update uses to find its row.
                strWhere = "[BusinessInformationID] = " & DbString(strBusinessInformationID)

                Return Count(strWhere) > 0

            End Function

            ''''''''''''''''''''''''''''''''''''
            ' Count
            ''''''''''''''''''''''''''''''''''''
            Public Shared Function Count(ByVal strWhere As String) As Integer
                ' The where text is passed through unchanged to the connection's Count together
                ' with the bracketed table name.
                Return glbConnections.Connection.Count("[BusinessInformation]", strWhere)
            End Function

            ''''''''''''''''''''''''''''''''''''
            ' GetPkWhereClause
            ''''''''''''''''''''''''''''''''''''
            Private Shared Function GetPkWhereClause(ByRef obj As clsGXBusinessInformation) As String

                Dim strSQL As String

                strSQL = " WHERE "
                ' Only BusinessInformationID identifies the row that Update changes.
                strSQL = strSQL & "[BusinessInformationID] = " & DbString(obj.BusinessInformationID)

                Return strSQL
            End Function

            ''''''''''''''''''''''''''''''''''''
            ' GetDataReader
            ''''''''''''''''''''''''''''''''''''
            Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader

                ' The returned reader is open; callers such as GetList read it to the end and then
                ' close it.
                GetDataReader = glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
            End Function

            ''''''''''''''''''''''''''''''''''''
            ' GetDataReader
            ''''''''''''''''''''''''''''''''''''
            Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader

                ' Same as the two-argument overload but limited to intRows rows through the TOP
                ' form of the select.
                GetDataReader = glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
            End Function

            ''''''''''''''''''''''''''''''''''''
            ' GetDataSet
            ''''''''''''''''''''''''''''''''''''
            Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As Data.DataSet

                ' Uses the same select text as the reader, so the dataset has the same columns in
                ' the same order.
                GetDataSet = glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
            End Function

            ''''''''''''''''''''''''''''''''''''
            ' MapToObject
            ''''''''''''''''''''''''''''''''''''
            Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXBusinessInformation

                Dim obj As New clsGXBusinessInformation

                ' Columns are read by ordinal, so each index must match the column position in
                ' GetSelectString.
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
        rdr.MapValue(obj.PhoneNumberDay, 10)
        rdr.MapValue(obj.PhoneNumberEvening, 11)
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

                Return obj

            End Function

            ''''''''''''''''''''''''''''''''''''
            ' GetRecord
            ''''''''''''''''''''''''''''''''''''
            Public Shared Function GetRecord() As clsGXBusinessInformation

                ' Once filled, the cache answers every call without touching the database until
                ' Update, SetRecord or ResetRecord changes it.
                If mobjBusinessInformation IsNot Nothing Then Return mobjBusinessInformation

                Dim objList As List(Of clsGXBusinessInformation)
                ' Reads all rows with no ordering and keeps only the first. With several rows,
                ' which one becomes the record depends on the order the database returns them.
                objList = GetListAll()

                ' An empty table returns Nothing and leaves the cache empty, so each later call
                ' queries again until a row exists.
                If objList.Count > 0 Then
                    mobjBusinessInformation = objList(0)
                    Return objList(0)
                Else
                    Return Nothing
                End If

            End Function

            ''''''''''''''''''''''''''''''''''''
            ' SetRecord 
            ''''''''''''''''''''''''''''''''''''
            Public Shared Sub SetRecord(obj As clsGXBusinessInformation)
                ' Replaces the cache without writing anything to the database; passing Nothing has
                ' the same effect as ResetRecord.
                mobjBusinessInformation = obj
            End Sub

            ''''''''''''''''''''''''''''''''''''
            ' ResetRecord
            ''''''''''''''''''''''''''''''''''''
            Public Shared Function ResetRecord() As Boolean
                ' Returns True on every call; the value carries no status.
                mobjBusinessInformation = Nothing
                Return True
            End Function

            ''''''''''''''''''''''''''''''''''''
            ' GetList
            ''''''''''''''''''''''''''''''''''''
            Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXBusinessInformation)

                Dim rdr As clsDbReader
                Dim theList As List(Of clsGXBusinessInformation)

                ' Rows are mapped one at a time while the reader is open, and the reader is closed
                ' only after the last row, so the whole result is in memory before return. No
                ' match gives an empty list, not Nothing.
                theList = New List(Of clsGXBusinessInformation)
                rdr = GetDataReader(strWhere, strOrderBy)
                While rdr.Read()
                    theList.Add(MapToObject(rdr))
                End While

                rdr.Close()
                Return theList

            End Function

            ''''''''''''''''''''''''''''''''''''
            ' GetTopList
            ''''''''''''''''''''''''''''''''''''
            Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXBusinessInformation)

                Dim rdr As clsDbReader
                Dim theList As List(Of clsGXBusinessInformation)

                theList = New List(Of clsGXBusinessInformation)
                ' Same as GetList, but the query carries TOP with intRows, so at most that many
                ' rows come back, in strOrderBy order when one is given.
                rdr = GetDataReader(strWhere, strOrderBy, intRows)
                While rdr.Read()
                    theList.Add(MapToObject(rdr))
                End While

                rdr.Close()
                Return theList

            End Function

            ''''''''''''''''''''''''''''''''''''
            ' GetListAll
            ''''''''''''''''''''''''''''''''''''
            Public Shared Function GetListAll() As List(Of clsGXBusinessInformation)

                ' Empty where and order strings make the select omit both clauses, returning every
                ' row.
                GetListAll = GetList("", "")
            End Function

            ''''''''''''''''''''''''''''''''''''
            ' CountByCurrentFiscalYearID
            ''''''''''''''''''''''''''''''''''''
            Public Shared Function CountByCurrentFiscalYearID(ByVal strCurrentFiscalYearID As String) As Integer

                ' Counts rows that point at one fiscal year, formatting the ID with DbStringFK as
                ' Insert and Update do for this column.
                Return glbConnections.Connection.Count("[BusinessInformation]", "[CurrentFiscalYearID] = " & DbStringFK(strCurrentFiscalYearID))
            End Function

            ''''''''''''''''''''''''''''''''''''
            ' GetListByCurrentFiscalYearID
            ''''''''''''''''''''''''''''''''''''
            Public Shared Function GetListByCurrentFiscalYearID(ByVal strCurrentFiscalYearID As String) As List(Of clsGXBusinessInformation)

                ' Same filter as CountByCurrentFiscalYearID, returned as mapped objects with no
                ' ordering.
                Return GetList("[CurrentFiscalYearID] = " & DbStringFK(strCurrentFiscalYearID), "")
            End Function

    End Class

End Namespace

' Reads rows from several tables of an import database and turns them into typed record objects,
' with one nested helper class per table and every class following the same pattern. A select
' builder lists the table's columns in a fixed order. A reader helper runs that text through the
' shared mobjImportDatahelper. A mapper then copies each column by ordinal position into a new
' record, and leaves a property untouched when its column is null. List methods keep the mapped
' records in reader order, hashtable methods index the same records by their key columns joined
' with commas, and key lookups build their own SELECT * with literal values and map only the first
' row.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Text

Namespace AEDB
Partial Public Class AEImport

    Partial Private Class iprvBenefits
        ''' <summary>
        ''' Builds the column-listed SELECT for the Benefits table, and the column order here fixes
        ''' the ordinals that any reader over this text sees. sWhere and sOrderBy are appended
        ''' verbatim after their keywords, so callers pass bare SQL fragments such as BenefitNo &gt;
        ''' 5 and must quote and escape any literals themselves.
        ''' </summary>
        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
            Dim sSQL As New StringBuilder(500)

            sSQL.Append("SELECT ")

            sSQL.Append("BenefitNo, ")
            sSQL.Append("Name, ")
            sSQL.Append("TaxableCode, ")
            sSQL.Append("T4BoxNo, ")
            sSQL.Append("ExpenseAcctNo, ")
            sSQL.Append("RL1BoxNo, ")
            sSQL.Append("HSF, ")
            ' The last column has no trailing comma and ends with a space before FROM, so a column
            ' added after it needs a comma added here.
            sSQL.Append("WCB ")

            sSQL.Append("FROM Benefits")

            ' Len returns 0 for both an empty string and Nothing, so either value leaves the WHERE
            ' clause out.
            If Len(sWhere) > 0 Then
                sSQL.Append(" WHERE " & sWhere)
            End If

            If Len(sOrderBy) > 0 Then
                ' The ordering text is used as given, for example Name DESC.
                sSQL.Append(" ORDER BY " & sOrderBy)
            End If

            Return sSQL.ToString

        End Function
    End Class

    ''' <summary>
    ''' Shared-only accessor for the Budget table, where a row is identified by year, section code
    ''' and account number together.
    ''' </summary>
    Private Class iprvBudget
        ''' <summary>
        ''' Looks up one budget row by its three-part key and returns Nothing when no row matches.
        ''' The WHERE text is built by concatenation, so each value is turned into a SQL literal
        ''' here.
        ''' </summary>
        Public Shared Function GetByKey(ByVal iYear As Integer, ByVal sSectionCode As String, ByVal iAcctNo As Integer) As iclsBudget

            Const sNAME As String = "GetByKey"
            Dim sSQL As New StringBuilder(500)
            Dim rdr As OleDbDataReader
            Dim obj As iclsBudget = Nothing

            sSQL.Append("SELECT * FROM Budget")

            sSQL.Append(" WHERE ")
            ' The column name is bracketed so that it is read as a column and not as the Year
            ' function. The number is formatted with the culture in glbCulture.AppNeutral instead
            ' of the thread's current culture, so the literal text does not change with regional
            ' settings.
            sSQL.Append("[Year] = " & iYear.ToString(glbCulture.AppNeutral) & " AND ")
            ' Single quotes inside the section code are doubled so the value stays one string
            ' literal, for example A'1 becomes 'A''1'.
            sSQL.Append("SectionCode = '" & Replace(sSectionCode, "'", "''") & "' AND ")
            sSQL.Append("AcctNo = " & iAcctNo.ToString(glbCulture.AppNeutral))

            ' This path uses SELECT * instead of GetSelectString, so MapToObject's ordinals 0 to
            ' 17 must also match the table's own column order.
            rdr = mobjImportDatahelper.GetDataReader(sSQL.ToString)
            ' Only the first row is mapped, and any further rows with the same key are ignored.
            If rdr.Read Then
                obj = MapToObject(rdr)
            End If
            rdr.Close()

            Return obj

        End Function

        ''' <summary>
        ''' Unfiltered and unordered variant: both fragments are empty, so the query is the bare
        ''' column list FROM Budget.
        ''' </summary>
        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable("", "")
        End Function
        ''' <summary>
        ''' Indexes every matching budget row by a string built from columns 0, 1 and 2 joined with
        ''' commas. For example, year 2010, section A and account 4100 give the key 2010,A,4100.
        ''' Hashtable.Add throws ArgumentException on a repeated key, so the filter must not return
        ''' two rows with the same three values.
        ''' </summary>
        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable

            Const sNAME As String = "GetHashTable"
            Dim rdr As OleDbDataReader
            Dim objCol As Hashtable
            Dim obj As iclsBudget

            rdr = GetDataReader(sWhere, sOrderBy)
            objCol = New Hashtable
            While rdr.Read
                obj = MapToObject(rdr)
                ' The key columns are read directly, without the DBNull check that MapToObject
                ' applies, so they must hold non-null values of exactly these types: a 16-bit
                ' year, a string section and a 32-bit account number.
                objCol.Add(rdr.GetInt16(0).ToString & "," & rdr.GetString(1) & "," & rdr.GetInt32(2).ToString, obj)
            End While
            rdr.Close()

            Return objCol

        End Function

        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function
        ''' <summary>
        ''' Returns every matching row as a record, in the order given by sOrderBy or otherwise in
        ''' the provider's order. An empty result gives an empty list, not Nothing. sOrderBy is
        ''' optional here and defaults to an empty string.
        ''' </summary>
        Public Shared Function GetArrayList(ByVal sWhere As String, Optional ByVal sOrderBy As String = "") As ArrayList

            Const sNAME As String = "GetArrayList"
            Dim rdr As OleDbDataReader
            Dim objCol As ArrayList
            Dim obj As iclsBudget

            rdr = GetDataReader(sWhere, sOrderBy)
            objCol = New ArrayList
            While rdr.Read
                obj = MapToObject(rdr)
                objCol.Add(obj)
            End While
            rdr.Close()

            Return objCol

        End Function

        ''' <summary>
        ''' Builds a record from the reader's current row by ordinal: 0 Year, 1 SectionCode, 2
        ''' AcctNo, 3 Description, 4 ClassCode, 5 to 16 P1 to P12, and 17 Total. A null column
        ''' leaves that property at the value a new iclsBudget already holds. The reader is only
        ''' read from and is not advanced.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsBudget

            Const sNAME As String = "MapToObject"
            Dim obj As New iclsBudget
            If Not rdr.IsDBNull(0) Then
                ' The year is read as a 16-bit integer, which matches the Int16 read that
                ' GetHashTable uses for its key.
                obj.Year = rdr.GetInt16(0)
            End If
            If Not rdr.IsDBNull(1) Then
                obj.SectionCode = rdr.GetString(1)
            End If
            If Not rdr.IsDBNull(2) Then
                obj.AcctNo = rdr.GetInt32(2)
            End If
            If Not rdr.IsDBNull(3) Then
                obj.Description = rdr.GetString(3)
            End If
            If Not rdr.IsDBNull(4) Then
                obj.ClassCode = rdr.GetString(4)
            End If
            If Not rdr.IsDBNull(5) Then
                ' GetDecimal does no conversion, so the period and total columns must come back
                ' from the provider as a decimal or currency type.
                obj.P1 = rdr.GetDecimal(5)
            End If
            If Not rdr.IsDBNull(6) Then
                obj.P2 = rdr.GetDecimal(6)
            End If
            If Not rdr.IsDBNull(7) Then
                obj.P3 = rdr.GetDecimal(7)
            End If
            If Not rdr.IsDBNull(8) Then
                obj.P4 = rdr.GetDecimal(8)
            End If
            If Not rdr.IsDBNull(9) Then
                obj.P5 = rdr.GetDecimal(9)
            End If
            If Not rdr.IsDBNull(10) Then
                obj.P6 = rdr.GetDecimal(10)
            End If
            If Not rdr.IsDBNull(11) Then
                obj.P7 = rdr.GetDecimal(11)
            End If
            If Not rdr.IsDBNull(12) Then
                obj.P8 = rdr.GetDecimal(12)
            End If
            If Not rdr.IsDBNull(13) Then
                obj.P9 = rdr.GetDecimal(13)
            End If
            If Not rdr.IsDBNull(14) Then
                obj.P10 = rdr.GetDecimal(14)
            End If
            If Not rdr.IsDBNull(15) Then
                obj.P11 = rdr.GetDecimal(15)
            End If
            If Not rdr.IsDBNull(16) Then
                obj.P12 = rdr.GetDecimal(16)
            End If
            If Not rdr.IsDBNull(17) Then
                obj.Total = rdr.GetDecimal(17)
            End If
            Return obj

        End Function
        ''' <summary>
        ''' Runs the column-listed SELECT from GetSelectString through the shared import data helper
        ''' and hands the open reader back to the caller, which must close it after reading.
        ''' </summary>
        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader

            Const sNAME As String = "GetDataReader"
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))

        End Function

        ''' <summary>
        ''' Uses the same query text as GetDataReader but returns it through the helper's GetDataset
        ''' instead of as a reader.
        ''' </summary>
        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet

            Const sNAME As String = "GetDataSet"
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))

        End Function

        ''' <summary>
        ''' Column order here defines the ordinals that MapToObject reads on the list and hashtable
        ''' paths, so inserting a column shifts every later ordinal.
        ''' </summary>
        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
            Dim sSQL As New StringBuilder(500)

            sSQL.Append("SELECT ")

            sSQL.Append("[Year], ")
            sSQL.Append("SectionCode, ")
            sSQL.Append("AcctNo, ")
            sSQL.Append("Description, ")
            sSQL.Append("ClassCode, ")
            sSQL.Append("P1, ")
            sSQL.Append("P2, ")
            sSQL.Append("P3, ")
            sSQL.Append("P4, ")
            sSQL.Append("P5, ")
            sSQL.Append("P6, ")
            sSQL.Append("P7, ")
            sSQL.Append("P8, ")
            sSQL.Append("P9, ")
            sSQL.Append("P10, ")
            sSQL.Append("P11, ")
            sSQL.Append("P12, ")
            sSQL.Append("Total ")

            sSQL.Append("FROM Budget")

            ' sWhere is appended as raw SQL, so any literal inside it must already be quoted and
            ' escaped by the caller.
            If Len(sWhere) > 0 Then
                sSQL.Append(" WHERE " & sWhere)
            End If

            If Len(sOrderBy) > 0 Then
                sSQL.Append(" ORDER BY " & sOrderBy)
            End If

            Return sSQL.ToString

        End Function
    End Class

    ''' <summary>
    ''' Accessor for Business_Info, whose key column BusinessInfoID is the last of the 26 selected
    ''' columns, at ordinal 25.
    ''' </summary>
    Private Class iprvBusinessInfo
        ''' <summary>
        ''' Returns the first record from an unfiltered, unordered read, or Nothing when the table
        ''' is empty. When several rows exist, the provider decides which one comes first.
        ''' </summary>
        Public Shared Function GetRecord() As iclsBusinessInfo

            Const sNAME As String = "GetRecord"
            Dim objReturn As ArrayList

            objReturn = iprvBusinessInfo.GetArrayListAll()

            If objReturn.Count > 0 Then
                ' The ArrayList item is typed Object and is narrowed to iclsBusinessInfo
                ' implicitly, which Option Strict Off permits.
                Return objReturn.Item(0)
            Else
                Return Nothing
            End If

        End Function
        Public Shared Function GetByKey(ByVal iBusinessInfoID As Integer) As iclsBusinessInfo

            Const sNAME As String = "GetByKey"
            Dim sSQL As New StringBuilder(500)
            Dim rdr As OleDbDataReader
            Dim obj As iclsBusinessInfo = Nothing

            ' SELECT * relies on the table's physical column order matching MapToObject's
            ' ordinals, including BusinessInfoID at ordinal 25.
            sSQL.Append("SELECT * FROM Business_Info")

            sSQL.Append(" WHERE ")
            sSQL.Append("BusinessInfoID = " & iBusinessInfoID.ToString(glbCulture.AppNeutral))

            rdr = mobjImportDatahelper.GetDataReader(sSQL.ToString)
            If rdr.Read Then
                obj = MapToObject(rdr)
            End If
            rdr.Close()

            Return obj

        End Function

        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable("", "")
        End Function
        ''' <summary>
        ''' Keys each record by BusinessInfoID as text, so ID 7 becomes the key 7. A duplicate ID
        ''' makes Hashtable.Add throw, and a null ID fails the GetInt32 read.
        ''' </summary>
        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable

            Const sNAME As String = "GetHashTable"
            Dim rdr As OleDbDataReader
            Dim objCol As Hashtable
            Dim obj As iclsBusinessInfo

            rdr = GetDataReader(sWhere, sOrderBy)
            objCol = New Hashtable
            While rdr.Read
                obj = MapToObject(rdr)
                objCol.Add(rdr.GetInt32(25).ToString, obj)
            End While
            rdr.Close()

            Return objCol

        End Function

        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function
        ''' <summary>
        ''' List form of the same column-listed query, in reader order; GetRecord calls it with no
        ''' filter and no ordering.
        ''' </summary>
        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList

            Const sNAME As String = "GetArrayList"
            Dim rdr As OleDbDataReader
            Dim objCol As ArrayList
            Dim obj As iclsBusinessInfo

            rdr = GetDataReader(sWhere, sOrderBy)
            objCol = New ArrayList
            While rdr.Read
                obj = MapToObject(rdr)
                objCol.Add(obj)
            End While
            rdr.Close()

            Return objCol

        End Function

        ''' <summary>
        ''' Maps the 26 columns by ordinal in the order GetSelectString lists them. The four date
        ''' columns use GetDateTime, and the two tax rates are read as Double.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsBusinessInfo

            Const sNAME As String = "MapToObject"
            Dim obj As New iclsBusinessInfo
            If Not rdr.IsDBNull(0) Then
                obj.Name = rdr.GetString(0)
            End If
            If Not rdr.IsDBNull(1) Then
                obj.Address1 = rdr.GetString(1)
            End If
            If Not rdr.IsDBNull(2) Then
                obj.Address2 = rdr.GetString(2)
            End If
            If Not rdr.IsDBNull(3) Then
                obj.Town = rdr.GetString(3)
            End If
            If Not rdr.IsDBNull(4) Then
                obj.Province = rdr.GetString(4)
            End If
            If Not rdr.IsDBNull(5) Then
                obj.PostalCode = rdr.GetString(5)
            End If
            If Not rdr.IsDBNull(6) Then
                obj.Phone = rdr.GetString(6)
            End If
            If Not rdr.IsDBNull(7) Then
                obj.Fax = rdr.GetString(7)
            End If
            If Not rdr.IsDBNull(8) Then
                obj.EMail = rdr.GetString(8)
            End If
            If Not rdr.IsDBNull(9) Then
                obj.TypeOfBusiness = rdr.GetString(9)
            End If
            If Not rdr.IsDBNull(10) Then
                obj.FiscalYearEnd = rdr.GetDateTime(10)
            End If
            If Not rdr.IsDBNull(11) Then
                obj.StartupDate = rdr.GetDateTime(11)
            End If
            If Not rdr.IsDBNull(12) Then
                ' The rate columns are read with GetDouble because GetDecimal does no conversion
                ' from a floating-point column. The Double is then converted to Decimal with
                ' CType.
                obj.GSTRate = CType(rdr.GetDouble(12), Decimal)
            End If
            If Not rdr.IsDBNull(13) Then
                obj.PSTRate = CType(rdr.GetDouble(13), Decimal)
            End If
            If Not rdr.IsDBNull(14) Then
                obj.GSTRegistrationNo = rdr.GetString(14)
            End If
            If Not rdr.IsDBNull(15) Then
                obj.LastGSTRemitDate = rdr.GetDateTime(15)
            End If
            If Not rdr.IsDBNull(16) Then
                obj.PSTRegistrationNo = rdr.GetString(16)
            End If
            If Not rdr.IsDBNull(17) Then
                obj.LastPSTRemitDate = rdr.GetDateTime(17)
            End If
            If Not rdr.IsDBNull(18) Then
                obj.PhoneEvening = rdr.GetString(18)
            End If
            If Not rdr.IsDBNull(19) Then
                obj.GSTName = rdr.GetString(19)
            End If
            If Not rdr.IsDBNull(20) Then
                obj.PSTName = rdr.GetString(20)
            End If
            If Not rdr.IsDBNull(21) Then
                obj.PSTBasis = rdr.GetString(21)
            End If
            If Not rdr.IsDBNull(22) Then
                obj.PSTDetail = rdr.GetString(22)
            End If
            If Not rdr.IsDBNull(23) Then
                obj.FiscalYearBeg = rdr.GetDateTime(23)
            End If
            If Not rdr.IsDBNull(24) Then
                obj.QuebecEnterpriseNumber = rdr.GetString(24)
            End If
            If Not rdr.IsDBNull(25) Then
                ' The key column is read last, which matches its position at the end of
                ' GetSelectString's list.
                obj.BusinessInfoID = rdr.GetInt32(25)
            End If
            Return obj

        End Function
        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader

            Const sNAME As String = "GetDataReader"
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))

        End Function

        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet

            Const sNAME As String = "GetDataSet"
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))

        End Function

        ''' <summary>
        ''' Lists all 26 columns with BusinessInfoID last, which is why GetHashTable reads its key
        ''' from ordinal 25.
        ''' </summary>
        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
            Dim sSQL As New StringBuilder(500)

            sSQL.Append("SELECT ")

            sSQL.Append("Name, ")
            sSQL.Append("Address1, ")
            sSQL.Append("Address2, ")
            sSQL.Append("Town, ")
            sSQL.Append("Province, ")
            sSQL.Append("PostalCode, ")
            sSQL.Append("Phone, ")
            sSQL.Append("Fax, ")
            sSQL.Append("EMail, ")
            sSQL.Append("TypeOfBusiness, ")
            sSQL.Append("FiscalYearEnd, ")
            sSQL.Append("StartupDate, ")
            sSQL.Append("GSTRate, ")
            sSQL.Append("PSTRate, ")
            sSQL.Append("GSTRegistrationNo, ")
            sSQL.Append("LastGSTRemitDate, ")
            sSQL.Append("PSTRegistrationNo, ")
            sSQL.Append("LastPSTRemitDate, ")
            sSQL.Append("PhoneEvening, ")
            sSQL.Append("GSTName, ")
            sSQL.Append("PSTName, ")
            sSQL.Append("PSTBasis, ")
            sSQL.Append("PSTDetail, ")
            sSQL.Append("FiscalYearBeg, ")
            sSQL.Append("QuebecEnterpriseNumber, ")
            sSQL.Append("BusinessInfoID ")

            sSQL.Append("FROM Business_Info")

            ' An empty sWhere selects every Business_Info row, which is how GetRecord reads the
            ' whole table.
            If Len(sWhere) > 0 Then
                sSQL.Append(" WHERE " & sWhere)
            End If

            If Len(sOrderBy) > 0 Then
                sSQL.Append(" ORDER BY " & sOrderBy)
            End If

            Return sSQL.ToString

        End Function
    End Class

    ''' <summary>
    ''' Accessor for CAIS_Crop, a two-column table keyed by the integer GroupingId.
    ''' </summary>
    Private Class iprvCAISCrop
        ''' <summary>
        ''' Returns the row whose GroupingId equals the argument, or Nothing if there is none. The
        ''' number is formatted with glbCulture.AppNeutral so the literal text does not depend on
        ''' the current culture.
        ''' </summary>
        Public Shared Function GetByKey(ByVal iGroupingId As Integer) As iclsCAISCrop

            Const sNAME As String = "GetByKey"
            Dim sSQL As New StringBuilder(500)
            Dim rdr As OleDbDataReader
            Dim obj As iclsCAISCrop = Nothing

            sSQL.Append("SELECT * FROM CAIS_Crop")

            sSQL.Append(" WHERE ")
            sSQL.Append("GroupingId = " & iGroupingId.ToString(glbCulture.AppNeutral))

            rdr = mobjImportDatahelper.GetDataReader(sSQL.ToString)
            If rdr.Read Then
                obj = MapToObject(rdr)
            End If
            rdr.Close()

            Return obj

        End Function

        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable("", "")
        End Function
        ''' <summary>
        ''' The key is GroupingId as text from ordinal 0, and a repeated GroupingId in the result
        ''' makes Hashtable.Add throw.
        ''' </summary>
        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable

            Const sNAME As String = "GetHashTable"
            Dim rdr As OleDbDataReader
            Dim objCol As Hashtable
            Dim obj As iclsCAISCrop

            rdr = GetDataReader(sWhere, sOrderBy)
            objCol = New Hashtable
            While rdr.Read
                obj = MapToObject(rdr)
                objCol.Add(rdr.GetInt32(0).ToString, obj)
            End While
            rdr.Close()

            Return objCol

        End Function

        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function
        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList

            Const sNAME As String = "GetArrayList"
            Dim rdr As OleDbDataReader
            Dim objCol As ArrayList
            Dim obj As iclsCAISCrop

            rdr = GetDataReader(sWhere, sOrderBy)
            objCol = New ArrayList
            While rdr.Read
                obj = MapToObject(rdr)
                objCol.Add(obj)
            End While
            rdr.Close()

            Return objCol

        End Function

        ''' <summary>
        ''' Ordinal 0 is GroupingId and ordinal 1 is Acres, matching GetSelectString.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsCAISCrop

            Const sNAME As String = "MapToObject"
            Dim obj As New iclsCAISCrop
            If Not rdr.IsDBNull(0) Then
                obj.GroupingId = rdr.GetInt32(0)
            End If
            If Not rdr.IsDBNull(1) Then
                ' Acres is read with GetDouble and then converted to Decimal, so the column must
                ' be a floating-point type for the read to succeed.
                obj.Acres = CType(rdr.GetDouble(1), Decimal)
            End If
            Return obj

        End Function
        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader

            Const sNAME As String = "GetDataReader"
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))

        End Function

        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet

            Const sNAME As String = "GetDataSet"
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))

        End Function

        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
            Dim sSQL As New StringBuilder(500)

            sSQL.Append("SELECT ")

            sSQL.Append("GroupingId, ")
            sSQL.Append("Acres ")

            sSQL.Append("FROM CAIS_Crop")

            If Len(sWhere) > 0 Then
                sSQL.Append(" WHERE " & sWhere)
            End If

            If Len(sOrderBy) > 0 Then
                sSQL.Append(" ORDER BY " & sOrderBy)
            End If

            Return sSQL.ToString

        End Function
    End Class

    ''' <summary>
    ''' Accessor for CAIS_Crop_Unsalvageable, where a row is identified by account number and
    ''' inventory grade together.
    ''' </summary>
    Private Class iprvCAISCropUnsalvageable
        ''' <summary>
        ''' Both key parts are numbers formatted with glbCulture.AppNeutral and joined with AND.
        ''' Nothing is returned when no row matches.
        ''' </summary>
        Public Shared Function GetByKey(ByVal iAcctNo As Integer, ByVal iInventoryGradeId As Integer) As iclsCAISCropUnsalvageable

            Const sNAME As String = "GetByKey"
            Dim sSQL As New StringBuilder(500)
            Dim rdr As OleDbDataReader
            Dim obj As iclsCAISCropUnsalvageable = Nothing

            sSQL.Append("SELECT * FROM CAIS_Crop_Unsalvageable")

            sSQL.Append(" WHERE ")
            sSQL.Append("AcctNo = " & iAcctNo.ToString(glbCulture.AppNeutral) & " AND ")
            sSQL.Append("InventoryGradeId = " & iInventoryGradeId.ToString(glbCulture.AppNeutral))

            rdr = mobjImportDatahelper.GetDataReader(sSQL.ToString)
            If rdr.Read Then
                obj = MapToObject(rdr)
            End If
            rdr.Close()

            Return obj

        End Function

        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable("", "")
        End Function
        ''' <summary>
        ''' Uses the composite key AcctNo,InventoryGradeId, so account 1200 with grade 3 gives the
        ''' key 1200,3. Duplicate pairs make Hashtable.Add throw.
        ''' </summary>
        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable

            Const sNAME As String = "GetHashTable"
            Dim rdr As OleDbDataReader
            Dim objCol As Hashtable
            Dim obj As iclsCAISCropUnsalvageable

            rdr = GetDataReader(sWhere, sOrderBy)
            objCol = New Hashtable
            While rdr.Read
                obj = MapToObject(rdr)
                ' The grade is read as Int16, so the column must be a 16-bit integer that is not
                ' null.
                objCol.Add(rdr.GetInt32(0).ToString & "," & rdr.GetInt16(1).ToString, obj)
            End While
            rdr.Close()

            Return objCol

        End Function

        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function
        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList

            Const sNAME As String = "GetArrayList"
            Dim rdr As OleDbDataReader
            Dim objCol As ArrayList
            Dim obj As iclsCAISCropUnsalvageable

            rdr = GetDataReader(sWhere, sOrderBy)
            objCol = New ArrayList
            While rdr.Read
                obj = MapToObject(rdr)
                objCol.Add(obj)
            End While
            rdr.Close()

            Return objCol

        End Function

        ''' <summary>
        ''' Ordinals 0 to 2 follow GetSelectString. InventoryGradeId is read as Int16 here, even
        ''' though GetByKey takes it as an Integer.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsCAISCropUnsalvageable

            Const sNAME As String = "MapToObject"
            Dim obj As New iclsCAISCropUnsalvageable
            If Not rdr.IsDBNull(0) Then
                obj.AcctNo = rdr.GetInt32(0)
            End If
            If Not rdr.IsDBNull(1) Then
                obj.InventoryGradeId = rdr.GetInt16(1)
            End If
            If Not rdr.IsDBNull(2) Then
                obj.Acres = CType(rdr.GetDouble(2), Decimal)
            End If
            Return obj

        End Function
        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader

            Const sNAME As String = "GetDataReader"
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))

        End Function

        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet

            Const sNAME As String = "GetDataSet"
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))

        End Function

        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
            Dim sSQL As New StringBuilder(500)

            sSQL.Append("SELECT ")

            sSQL.Append("AcctNo, ")
            sSQL.Append("InventoryGradeId, ")
            sSQL.Append("Acres ")

            sSQL.Append("FROM CAIS_Crop_Unsalvageable")

            If Len(sWhere) > 0 Then
                sSQL.Append(" WHERE " & sWhere)
            End If

            If Len(sOrderBy) > 0 Then
                sSQL.Append(" ORDER BY " & sOrderBy)
            End If

            Return sSQL.ToString

        End Function
    End Class

    ''' <summary>
    ''' Accessor for CAIS_Other, a text key/value table keyed by year, section name and key, with
    ''' all three parts held as strings.
    ''' </summary>
    Private Class iprvCAISOther
        ''' <summary>
        ''' All three key parts are string literals with single quotes doubled. CAISYear is compared
        ''' as text, so the caller must pass exactly the stored text; for example, 2010 does not
        ''' match the value 2010 with a leading space.
        ''' </summary>
        Public Shared Function GetByKey(ByVal sCAISYear As String, ByVal sSectionName As String, ByVal sKeyValue As String) As iclsCAISOther

            Const sNAME As String = "GetByKey"
            Dim sSQL As New StringBuilder(500)
            Dim rdr As OleDbDataReader
            Dim obj As iclsCAISOther = Nothing

            sSQL.Append("SELECT * FROM CAIS_Other")

            sSQL.Append(" WHERE ")
            sSQL.Append("CAISYear = '" & Replace(sCAISYear, "'", "''") & "' AND ")
            sSQL.Append("SectionName = '" & Replace(sSectionName, "'", "''") & "' AND ")
            ' Only this last clause closes with a quote and no AND, which ends the WHERE text.
            sSQL.Append("KeyValue = '" & Replace(sKeyValue, "'", "''") & "'")

            rdr = mobjImportDatahelper.GetDataReader(sSQL.ToString)
            If rdr.Read Then
                obj = MapToObject(rdr)
            End If
            rdr.Close()

            Return obj

        End Function

        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable("", "")
        End Function
        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable

            Const sNAME As String = "GetHashTable"
            Dim rdr As OleDbDataReader
            Dim objCol As Hashtable
            Dim obj As iclsCAISOther

            rdr = GetDataReader(sWhere, sOrderBy)
            objCol = New Hashtable
            While rdr.Read
                obj = MapToObject(rdr)
                ' The key joins three free-text columns with commas. A comma inside one part can
                ' therefore make two different rows produce the same key, and Hashtable.Add then
                ' rejects the second.
                objCol.Add(rdr.GetString(0) & "," & rdr.GetString(1) & "," & rdr.GetString(2), obj)
            End While
            rdr.Close()

            Return objCol

        End Function

        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function
        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList

            Const sNAME As String = "GetArrayList"
            Dim rdr As OleDbDataReader
            Dim objCol As ArrayList
            Dim obj As iclsCAISOther

            rdr = GetDataReader(sWhere, sOrderBy)
            objCol = New ArrayList
            While rdr.Read
                obj = MapToObject(rdr)
                objCol.Add(obj)
            End While
            rdr.Close()

            Return objCol

        End Function

        ''' <summary>
        ''' Maps four string columns by ordinal; TextValue is the only one that is not part of the
        ''' key.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsCAISOther

            Const sNAME As String = "MapToObject"
            Dim obj As New iclsCAISOther
            If Not rdr.IsDBNull(0) Then
                obj.CAISYear = rdr.GetString(0)
            End If
            If Not rdr.IsDBNull(1) Then
                obj.SectionName = rdr.GetString(1)
            End If
            If Not rdr.IsDBNull(2) Then
                obj.KeyValue = rdr.GetString(2)
            End If
            If Not rdr.IsDBNull(3) Then
                obj.TextValue = rdr.GetString(3)
            End If
            Return obj

        End Function
        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader

            Const sNAME As String = "GetDataReader"
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))

        End Function

        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet

            Const sNAME As String = "GetDataSet"
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))

        End Function

        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
            Dim sSQL As New StringBuilder(500)

            sSQL.Append("SELECT ")

            sSQL.Append("CAISYear, ")
            sSQL.Append("SectionName, ")
            sSQL.Append("KeyValue, ")
            sSQL.Append("TextValue ")

            sSQL.Append("FROM CAIS_Other")

            If Len(sWhere) > 0 Then
                sSQL.Append(" WHERE " & sWhere)
            End If

            If Len(sOrderBy) > 0 Then
                sSQL.Append(" ORDER BY " & sOrderBy)
            End If

            Return sSQL.ToString

        End Function
    End Class

    ''' <summary>
    ''' Accessor for Capital_Asset_Merge, keyed by the integer AssetNo.
    ''' </summary>
    Private Class iprvCapitalAssetMerge
        ''' <summary>
        ''' Returns the row for one asset number, or Nothing. Its SELECT * relies on AssetNo being
        ''' at ordinal 0, as MapToObject expects.
        ''' </summary>
        Public Shared Function GetByKey(ByVal iAssetNo As Integer) As iclsCapitalAssetMerge

            Const sNAME As String = "GetByKey"
            Dim sSQL As New StringBuilder(500)
            Dim rdr As OleDbDataReader
            Dim obj As iclsCapitalAssetMerge = Nothing

            sSQL.Append("SELECT * FROM Capital_Asset_Merge")

            sSQL.Append(" WHERE ")
            sSQL.Append("AssetNo = " & iAssetNo.ToString(glbCulture.AppNeutral))

            rdr = mobjImportDatahelper.GetDataReader(sSQL.ToString)
            If rdr.Read Then
                obj = MapToObject(rdr)
            End If
            rdr.Close()

            Return obj

        End Function

        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable("", "")
        End Function
        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable

            Const sNAME As String = "GetHashTable"
            Dim rdr As OleDbDataReader
            Dim objCol As Hashtable
            Dim obj As iclsCapitalAssetMerge

            rdr = GetDataReader(sWhere, sOrderBy)
            objCol = New Hashtable
            While rdr.Read
                obj = MapToObject(rdr)
                ' Keyed by AssetNo as text from ordinal 0, and a repeated asset number makes
                ' Hashtable.Add throw.
                objCol.Add(rdr.GetInt32(0).ToString, obj)
            End While
            rdr.Close()

            Return objCol

        End Function

        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function
        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList

            Const sNAME As String = "GetArrayList"
            Dim rdr As OleDbDataReader
            Dim objCol As ArrayList
            Dim obj As iclsCapitalAssetMerge

            rdr = GetDataReader(sWhere, sOrderBy)
            objCol = New ArrayList
            While rdr.Read
                obj = MapToObject(rdr)
                objCol.Add(obj)
            End While
            rdr.Close()

            Return objCol

        End Function

        ''' <summary>
        ''' Maps AssetNo, AssetDescription, CCAClass and Selected by ordinal 0 to 3, in
        ''' GetSelectString's order.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsCapitalAssetMerge

            Const sNAME As String = "MapToObject"
            Dim obj As New iclsCapitalAssetMerge
            If Not rdr.IsDBNull(0) Then
                obj.AssetNo = rdr.GetInt32(0)
            End If
            If Not rdr.IsDBNull(1) Then
                obj.AssetDescription = rdr.GetString(1)
            End If
            If Not rdr.IsDBNull(2) Then
                obj.CCAClass = rdr.GetString(2)
            End If
            If Not rdr.IsDBNull(3) Then
                ' Selected is read with GetString, so the column must be a text type, and its
                ' value passes through unchanged.
                obj.Selected = rdr.GetString(3)
            End If
            Return obj

        End Function
        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader

            Const sNAME As String = "GetDataReader"
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))

        End Function

        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet

            Const sNAME As String = "GetDataSet"
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))

        End Function

        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
            Dim sSQL As New StringBuilder(500)

            sSQL.Append("SELECT ")

            sSQL.Append("AssetNo, ")
            sSQL.Append("AssetDescription, ")
            sSQL.Append("CCAClass, ")
            sSQL.Append("Selected ")

            sSQL.Append("FROM Capital_Asset_Merge")

            If Len(sWhere) > 0 Then
                sSQL.Append(" WHERE " & sWhere)
            End If

            ' The ordering text is appended as given, so it decides the order of the list built
            ' from this query.
            If Len(sOrderBy) > 0 Then
                sSQL.Append(" ORDER BY " & sOrderBy)
            End If

            Return sSQL.ToString

        End Function
    End Class

    Partial Private Class iprvCapitalAssets
        ''' <summary>
        ''' Looks up a Capital_Assets row by AssetNo with SELECT * and maps only the first match, or
        ''' returns Nothing when there is none.
        ''' </summary>
        Public Shared Function GetByKey(ByVal iAssetNo As Integer) As iclsCapitalAssets

            Const sNAME As String = "GetByKey"
            Dim sSQL As New StringBuilder(500)
            Dim rdr As OleDbDataReader
            Dim obj As iclsCapitalAssets = Nothing

            sSQL.Append("SELECT * FROM Capital_Assets")

            sSQL.Append(" WHERE ")
            sSQL.Append("AssetNo = " & iAssetNo.ToString(glbCulture.AppNeutral))

            rdr = mobjImportDatahelper.GetDataReader(sSQL.ToString)
            If rdr.Read Then
                obj = MapToObject(rdr)
            End If
            rdr.Close()

            Return obj

        End Function

        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable("", "")
        End Function
        ''' <summary>
        ''' Indexes capital assets by the text of the integer at ordinal 0, so the query behind
        ''' GetDataReader must put AssetNo first and never return the same asset number twice.
        ''' </summary>
        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable

            Const sNAME As String = "GetHashTable"
            Dim rdr As OleDbDataReader
            Dim objCol As Hashtable
            Dim obj As iclsCapitalAssets

            rdr = GetDataReader(sWhere, sOrderBy)
            objCol = New Hashtable
            While rdr.Read
                obj = MapToObject(rdr)
                objCol.Add(rdr.GetInt32(0).ToString, obj)
            End While
            rdr.Close()

            Return objCol

        End Function

        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function
        ''' <summary>
        ''' Returns the mapped capital assets in reader order. An empty result yields an empty list,
        ''' not Nothing.
        ''' </summary>
        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList

            Const sNAME As String = "GetArrayList"
            Dim rdr As OleDbDataReader
            Dim objCol As ArrayList
            Dim obj As iclsCapitalAssets

            rdr = GetDataReader(sWhere, sOrderBy)
            objCol = New ArrayList
            While rdr.Read
                obj = MapToObject(rdr)
                objCol.Add(obj)
            End While
            rdr.Close()

            Return objCol

        End Function

    End Class

End Class
End Namespace

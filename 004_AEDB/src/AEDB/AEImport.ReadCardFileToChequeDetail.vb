' Loads rows from the import database into in-memory record objects for capital assets, cards,
' cash flow, two CCA tables and cheque detail lines. Each nested class works the same way. It
' builds SQL text, asks the shared mobjImportDatahelper for a reader, and maps each row by column
' position through its own MapToObject. It closes the reader before returning a single object, a
' Hashtable keyed by the row's key columns, or an ArrayList in reader order. Because mapping is
' positional, each class's column list and its MapToObject ordinals must stay in the same order.
' Card balances are the one place that reaches further, via iprvBusinessInfo and
' iprvCardFileBalance.
Imports VB = Microsoft.VisualBasic
Imports System.Collections
Imports System.Text
Imports System.Data
Imports System.Data.SqlServerCe
Imports System.Data.OleDb

Namespace AEDB

Partial Public Class AEImport

    Partial Private Class iprvCapitalAssets

        ''' <summary>
        ''' Copies one reader row into a new iclsCapitalAssets by ordinal, 0 through 28, matching
        ''' the column order written in GetSelectString. A NULL column is skipped, so that property
        ''' keeps whatever default the object gives it. Inserting or reordering a column in the
        ''' SELECT list means renumbering every ordinal after it here.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsCapitalAssets

            Dim obj As New iclsCapitalAssets

            If Not rdr.IsDBNull(0) Then obj.AssetNo = rdr.GetInt32(0)
            If Not rdr.IsDBNull(1) Then obj.CCAClass = rdr.GetString(1)
            If Not rdr.IsDBNull(2) Then obj.AssetKey = rdr.GetString(2)
            If Not rdr.IsDBNull(3) Then obj.AssetDescription = rdr.GetString(3)
            If Not rdr.IsDBNull(4) Then obj.SerialNo = rdr.GetString(4)
            If Not rdr.IsDBNull(5) Then obj.PurchaseDate = rdr.GetDateTime(5)
            If Not rdr.IsDBNull(6) Then obj.OriginalCost = rdr.GetDecimal(6)
            If Not rdr.IsDBNull(7) Then obj.AdjustedCost = rdr.GetDecimal(7)
            If Not rdr.IsDBNull(8) Then obj.MarketValue = rdr.GetDecimal(8)
            If Not rdr.IsDBNull(9) Then obj.GSTPaid = rdr.GetDecimal(9)
            ' The column is read as a Double and converted because the property is Decimal;
            ' GetDecimal on a floating-point column would raise a cast error instead.
            If Not rdr.IsDBNull(10) Then obj.BusinessPercent = CType(rdr.GetDouble(10), Decimal)
            If Not rdr.IsDBNull(11) Then obj.BusinessAdjCost = rdr.GetDecimal(11)
            If Not rdr.IsDBNull(12) Then obj.PersonalAdjCost = rdr.GetDecimal(12)
            If Not rdr.IsDBNull(13) Then obj.PersonalPortionAcct = rdr.GetInt32(13)
            If Not rdr.IsDBNull(14) Then obj.DisposalDate = rdr.GetDateTime(14)
            If Not rdr.IsDBNull(15) Then obj.DisposalAmount = rdr.GetDecimal(15)
            If Not rdr.IsDBNull(16) Then obj.DisposalGST = rdr.GetDecimal(16)
            If Not rdr.IsDBNull(17) Then obj.CapitalGain = rdr.GetDecimal(17)
            If Not rdr.IsDBNull(18) Then obj.MgtDepType = rdr.GetString(18)
            If Not rdr.IsDBNull(19) Then obj.AssetLife = rdr.GetInt16(19)
            If Not rdr.IsDBNull(20) Then obj.SalvageValue = rdr.GetDecimal(20)
            If Not rdr.IsDBNull(21) Then obj.CurrentAge = rdr.GetInt16(21)
            ' Ordinal 22 is the bracketed [TimeStamp] column and is read as text, so its column
            ' type must be a string type for GetString to succeed.
            If Not rdr.IsDBNull(22) Then obj.TimeStamp = rdr.GetString(22)
            If Not rdr.IsDBNull(23) Then obj.PSTPaid = rdr.GetDecimal(23)
            If Not rdr.IsDBNull(24) Then obj.DisposalPST = rdr.GetDecimal(24)
            ' Same Double-to-Decimal conversion as BusinessPercent, for the same reason.
            If Not rdr.IsDBNull(25) Then obj.DepreciationRate = CType(rdr.GetDouble(25), Decimal)
            If Not rdr.IsDBNull(26) Then obj.NetBookValue = rdr.GetDecimal(26)
            If Not rdr.IsDBNull(27) Then obj.RowID = rdr.GetString(27)
            If Not rdr.IsDBNull(28) Then obj.ScreenPSTAmount = rdr.GetDecimal(28)

            Return obj

        End Function

        ''' <summary>
        ''' Returns an open reader over the composed query; whoever calls this owns the reader and
        ''' has to Close it, as every caller in this file does after its loop.
        ''' </summary>
        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function

        ''' <summary>
        ''' Runs the same composed SELECT as GetDataReader but lets the helper load the full result
        ''' into a DataSet, so no open reader is handed back.
        ''' </summary>
        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function

        ''' <summary>
        ''' Builds the SELECT text from a fixed column list plus optional clauses, passing sWhere
        ''' and sOrderBy through verbatim. For example, sWhere "AssetNo &gt; 5" and sOrderBy
        ''' "AssetNo" give "SELECT AssetNo, ... ScreenPSTAmount FROM Capital_Assets WHERE AssetNo
        ''' &gt; 5 ORDER BY AssetNo".
        ''' </summary>
        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String

            Dim sb As StringBuilder = New StringBuilder(500)

            sb.Append("SELECT ")
            ' TimeStamp is bracketed so the provider reads it as a column name even where the word
            ' clashes with an SQL keyword. The trailing space keeps "FROM" separate.
            sb.Append("AssetNo, CCAClass, AssetKey, AssetDescription, SerialNo, PurchaseDate, OriginalCost, AdjustedCost, MarketValue, GSTPaid, BusinessPercent, BusinessAdjCost, PersonalAdjCost, PersonalPortionAcct, DisposalDate, DisposalAmount, DisposalGST, CapitalGain, MgtDepType, AssetLife, SalvageValue, CurrentAge, [TimeStamp], PSTPaid, DisposalPST, DepreciationRate, NetBookValue, RowID, ScreenPSTAmount ")
            sb.Append("FROM Capital_Assets")
            ' VB's Len returns 0 for both an empty string and Nothing, so either value omits the
            ' clause rather than leaving a bare WHERE.
            If Len(sWhere) > 0 Then
                sb.Append(" WHERE " & sWhere)
            End If
            If Len(sOrderBy) > 0 Then
                sb.Append(" ORDER BY " & sOrderBy)
            End If

            Return sb.ToString()

        End Function

    End Class

    ''' <summary>
    ''' Reads Card_File rows. Lookups by key, hash table and list all map through the same
    ''' positional MapToObject, and balance totals are delegated to iprvCardFileBalance.
    ''' </summary>
    Private Class iprvCardFile

        ''' <summary>
        ''' Returns the card whose CardNo matches, or Nothing when no row is found. Only the first
        ''' row read is mapped.
        ''' </summary>
        Public Shared Function GetByKey(ByVal iCardNo As Integer) As iclsCardFile

            Dim rdr As OleDbDataReader
            Dim obj As iclsCardFile
            Dim sb As StringBuilder = New StringBuilder(500)

            obj = Nothing

            ' SELECT * means the mapping relies on the table's own column order matching the
            ' ordinals in MapToObject, unlike the list and hash methods which name their columns.
            sb.Append("SELECT * FROM Card_File")
            sb.Append(" WHERE ")
            ' The number is formatted through glbCulture.AppNeutral, so the digits placed into the
            ' SQL text do not follow the user's regional settings.
            sb.Append("CardNo = " & iCardNo.ToString(glbCulture.AppNeutral))

            rdr = mobjImportDatahelper.GetDataReader(sb.ToString())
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
        ''' Returns every matching card keyed by its CardNo as text; card 42 is stored under "42".
        ''' Hashtable.Add raises ArgumentException on a repeated key, so the query must not return
        ''' the same CardNo twice. An empty result gives an empty table.
        ''' </summary>
        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable

            Dim rdr As OleDbDataReader
            Dim colObjects As Hashtable
            Dim obj As iclsCardFile

            rdr = GetDataReader(sWhere, sOrderBy)
            colObjects = New Hashtable
            Do While rdr.Read
                obj = MapToObject(rdr)
                ' The key is read again from column 0 without a NULL check, so CardNo must be
                ' non-null in every returned row or GetInt32 throws.
                colObjects.Add(rdr.GetInt32(0).ToString, obj)
            Loop
            rdr.Close()

            Return colObjects

        End Function

        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function

        ''' <summary>
        ''' Keeps rows in the order the reader returns them, so sOrderBy is what decides the list
        ''' order; with no ORDER BY the order is whatever the provider yields.
        ''' </summary>
        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList

            Dim rdr As OleDbDataReader
            Dim colObjects As ArrayList
            Dim obj As iclsCardFile

            rdr = GetDataReader(sWhere, sOrderBy)
            colObjects = New ArrayList
            Do While rdr.Read
                obj = MapToObject(rdr)
                colObjects.Add(obj)
            Loop
            rdr.Close()

            Return colObjects

        End Function

        ''' <summary>
        ''' Maps ordinals 0 through 19 to card properties in the order listed by GetSelectString and
        ''' GetFirstContact. NULL columns are left at the object's defaults.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsCardFile

            Dim obj As New iclsCardFile

            If Not rdr.IsDBNull(0) Then obj.CardNo = rdr.GetInt32(0)
            If Not rdr.IsDBNull(1) Then obj.Type = rdr.GetString(1)
            If Not rdr.IsDBNull(2) Then obj.Company = rdr.GetString(2)
            If Not rdr.IsDBNull(3) Then obj.LastName = rdr.GetString(3)
            If Not rdr.IsDBNull(4) Then obj.FirstName = rdr.GetString(4)
            If Not rdr.IsDBNull(5) Then obj.Address1 = rdr.GetString(5)
            If Not rdr.IsDBNull(6) Then obj.Address2 = rdr.GetString(6)
            If Not rdr.IsDBNull(7) Then obj.Town = rdr.GetString(7)
            If Not rdr.IsDBNull(8) Then obj.Province = rdr.GetString(8)
            If Not rdr.IsDBNull(9) Then obj.PostalCode = rdr.GetString(9)
            If Not rdr.IsDBNull(10) Then obj.Phone = rdr.GetString(10)
            If Not rdr.IsDBNull(11) Then obj.Fax = rdr.GetString(11)
            If Not rdr.IsDBNull(12) Then obj.EMail = rdr.GetString(12)
            If Not rdr.IsDBNull(13) Then obj.Contact = rdr.GetString(13)
            If Not rdr.IsDBNull(14) Then obj.CreditLimit = rdr.GetDecimal(14)
            If Not rdr.IsDBNull(15) Then obj.LastPaymentDate = rdr.GetDateTime(15)
            If Not rdr.IsDBNull(16) Then obj.LastStatementDate = rdr.GetDateTime(16)
            If Not rdr.IsDBNull(17) Then obj.Notes = rdr.GetString(17)
            If Not rdr.IsDBNull(18) Then obj.RowID = rdr.GetString(18)
            If Not rdr.IsDBNull(19) Then obj.Cell = rdr.GetString(19)

            Return obj

        End Function

        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function

        ''' <summary>
        ''' Same composition as the other GetSelectString methods. For example, sWhere "Type = 'C'"
        ''' with an empty sOrderBy gives "SELECT CardNo, ... Cell FROM Card_File WHERE Type = 'C'".
        ''' </summary>
        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String

            Dim sb As StringBuilder = New StringBuilder(500)

            sb.Append("SELECT ")
            sb.Append("CardNo, Type, Company, LastName, FirstName, Address1, Address2, Town, Province, PostalCode, Phone, Fax, EMail, Contact, CreditLimit, LastPaymentDate, LastStatementDate, Notes, RowID, Cell ")
            sb.Append("FROM Card_File")
            If Len(sWhere) > 0 Then
                sb.Append(" WHERE " & sWhere)
            End If
            If Len(sOrderBy) > 0 Then
                sb.Append(" ORDER BY " & sOrderBy)
            End If

            Return sb.ToString()

        End Function

        ''' <summary>
        ''' Returns the first card that matches sWhere under sOrderBy. It repeats the column list
        ''' from GetSelectString but prefixes TOP 1 so the provider returns at most one row.
        ''' </summary>
        Public Shared Function GetFirstContact(ByVal sWhere As String, ByVal sOrderBy As String) As iclsCardFile

            Dim rdr As OleDbDataReader
            Dim obj As iclsCardFile
            Dim sb As StringBuilder = New StringBuilder(500)

            ' Starts from an empty object rather than Nothing, so when no row matches the caller
            ' gets a blank iclsCardFile, not a null reference. This differs from GetByKey.
            obj = New iclsCardFile

            ' TOP 1 picks the first row under the ORDER BY; without an sOrderBy, which row comes
            ' first is left to the provider.
            sb.Append("SELECT TOP 1 ")
            sb.Append("CardNo, Type, Company, LastName, FirstName, Address1, Address2, Town, Province, PostalCode, Phone, Fax, EMail, Contact, CreditLimit, LastPaymentDate, LastStatementDate, Notes, RowID, Cell ")
            sb.Append("FROM Card_File")
            If Len(sWhere) > 0 Then
                sb.Append(" WHERE " & sWhere)
            End If
            If Len(sOrderBy) > 0 Then
                sb.Append(" ORDER BY " & sOrderBy)
            End If

            rdr = mobjImportDatahelper.GetDataReader(sb.ToString())
            If rdr.Read Then
                obj = MapToObject(rdr)
            End If
            rdr.Close()

            Return obj

        End Function

        ''' <summary>
        ''' Adds up the Balance of every entry GetBalances returns for the current fiscal year. For
        ''' example, entries of 100 and -40 give 60, and an empty list gives 0.
        ''' </summary>
        Public Shared Function GetBalance(ByVal sType As String) As Decimal

            Dim currBalance As Decimal
            Dim colObjects As SortedList
            Dim objEnumerator As IDictionaryEnumerator
            Dim objBalance As iclsCardFileBalance

            currBalance = 0
            colObjects = GetBalances(sType)
            objEnumerator = colObjects.GetEnumerator()
            Do While objEnumerator.MoveNext()
                ' Each value in the SortedList has to be an iclsCardFileBalance, otherwise this
                ' CType throws InvalidCastException.
                objBalance = CType(objEnumerator.Value, iclsCardFileBalance)
                currBalance += objBalance.Balance
            Loop

            Return currBalance

        End Function

        ''' <summary>
        ''' Takes the fiscal year start and end from the business info record and uses them as the
        ''' date range for the overload below.
        ''' </summary>
        Public Shared Function GetBalances(ByVal sType As String) As SortedList

            Dim objBusInfo As iclsBusinessInfo
            Dim dtBegDate As Date
            Dim dtEndDate As Date

            objBusInfo = iprvBusinessInfo.GetRecord
            dtBegDate = objBusInfo.FiscalYearBeg
            dtEndDate = objBusInfo.FiscalYearEnd

            Return GetBalances(sType, dtBegDate, dtEndDate)

        End Function

        ''' <summary>
        ''' Passes type and date range straight to iprvCardFileBalance; this class does no filtering
        ''' of its own.
        ''' </summary>
        Public Shared Function GetBalances(ByVal sType As String, ByVal dtMinDate As Date, ByVal dtMaxDate As Date) As SortedList
            Return iprvCardFileBalance.GetSortedListByTypeAndDate(sType, dtMinDate, dtMaxDate)
        End Function

    End Class

    ''' <summary>
    ''' Reads Cash_Flow rows, which are identified by four values together: Mode, Year, Section and
    ''' AcctNo.
    ''' </summary>
    Private Class iprvCashFlow

        ''' <summary>
        ''' Looks up one row by its four-part key and returns Nothing when none matches.
        ''' </summary>
        Public Shared Function GetByKey(ByVal sMode As String, _
                                        ByVal iYear As Integer, _
                                        ByVal sSection As String, _
                                        ByVal iAcctNo As Integer) As iclsCashFlow

            Dim rdr As OleDbDataReader
            Dim obj As iclsCashFlow
            Dim sb As StringBuilder = New StringBuilder(500)

            obj = Nothing

            sb.Append("SELECT * FROM Cash_Flow")
            sb.Append(" WHERE ")
            ' Single quotes in the text values are doubled so the value stays inside its quoted
            ' literal. For example, a mode of O'X is written as 'O''X'.
            sb.Append("Mode = '" & Replace(sMode, "'", "''") & "' AND ")
            ' Year and Section are bracketed so they are read as column names rather than SQL
            ' words.
            sb.Append("[Year] = " & iYear.ToString(glbCulture.AppNeutral) & " AND ")
            sb.Append("[Section] = '" & Replace(sSection, "'", "''") & "' AND ")
            sb.Append("AcctNo = " & iAcctNo.ToString(glbCulture.AppNeutral))

            rdr = mobjImportDatahelper.GetDataReader(sb.ToString())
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
        ''' Keys each row by its four key columns joined with commas. Mode "B", Year 5, Section "S"
        ''' and AcctNo 1200 give "B,5,S,1200". All four columns must be non-null, and a repeated key
        ''' makes Hashtable.Add throw.
        ''' </summary>
        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable

            Dim rdr As OleDbDataReader
            Dim colObjects As Hashtable
            Dim obj As iclsCashFlow

            rdr = GetDataReader(sWhere, sOrderBy)
            colObjects = New Hashtable
            Do While rdr.Read
                obj = MapToObject(rdr)
                ' Year is read with GetInt16, matching MapToObject, so the column must be a 16-bit
                ' integer for this key read to succeed.
                colObjects.Add(rdr.GetString(0) & "," & rdr.GetInt16(1).ToString & "," & rdr.GetString(2) & "," & rdr.GetInt32(3).ToString, obj)
            Loop
            rdr.Close()

            Return colObjects

        End Function

        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function

        ''' <summary>
        ''' sOrderBy is optional here, so callers may pass only a filter; an omitted order becomes
        ''' "" and no ORDER BY is added.
        ''' </summary>
        Public Shared Function GetArrayList(ByVal sWhere As String, Optional ByVal sOrderBy As String = "") As ArrayList

            Dim rdr As OleDbDataReader
            Dim colObjects As ArrayList
            Dim obj As iclsCashFlow

            rdr = GetDataReader(sWhere, sOrderBy)
            colObjects = New ArrayList
            Do While rdr.Read
                obj = MapToObject(rdr)
                colObjects.Add(obj)
            Loop
            rdr.Close()

            Return colObjects

        End Function

        ''' <summary>
        ''' Maps 21 columns by ordinal. The twelve period amounts P1 to P12 sit at ordinals 7 to 18,
        ''' followed by Total at 19 and LastYear at 20, matching GetSelectString's list.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsCashFlow

            Dim obj As New iclsCashFlow

            If Not rdr.IsDBNull(0) Then obj.Mode = rdr.GetString(0)
            ' GetInt16 here means Year is stored as a 16-bit value, while GetByKey accepts it as
            ' an Integer and only formats it into the SQL.
            If Not rdr.IsDBNull(1) Then obj.Year = rdr.GetInt16(1)
            If Not rdr.IsDBNull(2) Then obj.Section = rdr.GetString(2)
            If Not rdr.IsDBNull(3) Then obj.AcctNo = rdr.GetInt32(3)
            If Not rdr.IsDBNull(4) Then obj.Description = rdr.GetString(4)
            If Not rdr.IsDBNull(5) Then obj.ClassCode = rdr.GetString(5)
            If Not rdr.IsDBNull(6) Then obj.Lock = rdr.GetString(6)
            If Not rdr.IsDBNull(7) Then obj.P1 = rdr.GetDecimal(7)
            If Not rdr.IsDBNull(8) Then obj.P2 = rdr.GetDecimal(8)
            If Not rdr.IsDBNull(9) Then obj.P3 = rdr.GetDecimal(9)
            If Not rdr.IsDBNull(10) Then obj.P4 = rdr.GetDecimal(10)
            If Not rdr.IsDBNull(11) Then obj.P5 = rdr.GetDecimal(11)
            If Not rdr.IsDBNull(12) Then obj.P6 = rdr.GetDecimal(12)
            If Not rdr.IsDBNull(13) Then obj.P7 = rdr.GetDecimal(13)
            If Not rdr.IsDBNull(14) Then obj.P8 = rdr.GetDecimal(14)
            If Not rdr.IsDBNull(15) Then obj.P9 = rdr.GetDecimal(15)
            If Not rdr.IsDBNull(16) Then obj.P10 = rdr.GetDecimal(16)
            If Not rdr.IsDBNull(17) Then obj.P11 = rdr.GetDecimal(17)
            If Not rdr.IsDBNull(18) Then obj.P12 = rdr.GetDecimal(18)
            If Not rdr.IsDBNull(19) Then obj.Total = rdr.GetDecimal(19)
            If Not rdr.IsDBNull(20) Then obj.LastYear = rdr.GetDecimal(20)

            Return obj

        End Function

        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function

        ''' <summary>
        ''' Same pattern as the other select builders, with Year and Section bracketed as in
        ''' GetByKey.
        ''' </summary>
        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String

            Dim sb As StringBuilder = New StringBuilder(500)

            sb.Append("SELECT ")
            sb.Append("Mode, [Year], [Section], AcctNo, Description, ClassCode, Lock, P1, P2, P3, P4, P5, P6, P7, P8, P9, P10, P11, P12, Total, LastYear ")
            sb.Append("FROM Cash_Flow")
            If Len(sWhere) > 0 Then
                sb.Append(" WHERE " & sWhere)
            End If
            If Len(sOrderBy) > 0 Then
                sb.Append(" ORDER BY " & sOrderBy)
            End If

            Return sb.ToString()

        End Function

    End Class

    ''' <summary>
    ''' Reads CCA_Schedule rows, keyed by CCANo together with the text ClassNo.
    ''' </summary>
    Private Class iprvCCASchedule

        ''' <summary>
        ''' Returns the row matching both key parts, or Nothing when there is none.
        ''' </summary>
        Public Shared Function GetByKey(ByVal iCCANo As Integer, ByVal sClassNo As String) As iclsCCASchedule

            Dim rdr As OleDbDataReader
            Dim obj As iclsCCASchedule
            Dim sb As StringBuilder = New StringBuilder(500)

            obj = Nothing

            sb.Append("SELECT * FROM CCA_Schedule")
            sb.Append(" WHERE ")
            sb.Append("CCANo = " & iCCANo.ToString(glbCulture.AppNeutral) & " AND ")
            ' ClassNo is text, so it is quoted with embedded single quotes doubled, while CCANo is
            ' written as a bare number.
            sb.Append("ClassNo = '" & Replace(sClassNo, "'", "''") & "'")

            rdr = mobjImportDatahelper.GetDataReader(sb.ToString())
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

            Dim rdr As OleDbDataReader
            Dim colObjects As Hashtable
            Dim obj As iclsCCASchedule

            rdr = GetDataReader(sWhere, sOrderBy)
            colObjects = New Hashtable
            Do While rdr.Read
                obj = MapToObject(rdr)
                ' Builds the key as CCANo, a comma, then ClassNo. CCANo 3 with ClassNo "10" is
                ' stored under "3,10". Both columns must be non-null, and a repeated pair makes
                ' Add throw.
                colObjects.Add(rdr.GetInt32(0).ToString & "," & rdr.GetString(1), obj)
            Loop
            rdr.Close()

            Return colObjects

        End Function

        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function

        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList

            Dim rdr As OleDbDataReader
            Dim colObjects As ArrayList
            Dim obj As iclsCCASchedule

            rdr = GetDataReader(sWhere, sOrderBy)
            colObjects = New ArrayList
            Do While rdr.Read
                obj = MapToObject(rdr)
                colObjects.Add(obj)
            Loop
            rdr.Close()

            Return colObjects

        End Function

        ''' <summary>
        ''' Maps 11 columns by ordinal. The two rate columns are floating point and are converted to
        ''' Decimal, while the account numbers are 32-bit integers.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsCCASchedule

            Dim obj As New iclsCCASchedule

            If Not rdr.IsDBNull(0) Then obj.CCANo = rdr.GetInt32(0)
            If Not rdr.IsDBNull(1) Then obj.ClassNo = rdr.GetString(1)
            If Not rdr.IsDBNull(2) Then obj.AssetNo = rdr.GetInt32(2)
            If Not rdr.IsDBNull(3) Then obj.BegBal = rdr.GetDecimal(3)
            If Not rdr.IsDBNull(4) Then obj.Purchases = rdr.GetDecimal(4)
            If Not rdr.IsDBNull(5) Then obj.Disposals = rdr.GetDecimal(5)
            If Not rdr.IsDBNull(6) Then obj.MaxCCARate = CType(rdr.GetDouble(6), Decimal)
            If Not rdr.IsDBNull(7) Then obj.UserCCARate = CType(rdr.GetDouble(7), Decimal)
            If Not rdr.IsDBNull(8) Then obj.BookValAcctNo = rdr.GetInt32(8)
            If Not rdr.IsDBNull(9) Then obj.AccDepAcctNo = rdr.GetInt32(9)
            If Not rdr.IsDBNull(10) Then obj.RowID = rdr.GetString(10)

            Return obj

        End Function

        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function

        ''' <summary>
        ''' Column order here fixes the ordinals used by MapToObject; the list is identical to the
        ''' one for CCA_Terminal_Loss.
        ''' </summary>
        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String

            Dim sb As StringBuilder = New StringBuilder(500)

            sb.Append("SELECT ")
            sb.Append("CCANo, ClassNo, AssetNo, BegBal, Purchases, Disposals, MaxCCARate, UserCCARate, BookValAcctNo, AccDepAcctNo, RowID ")
            sb.Append("FROM CCA_Schedule")
            If Len(sWhere) > 0 Then
                sb.Append(" WHERE " & sWhere)
            End If
            If Len(sOrderBy) > 0 Then
                sb.Append(" ORDER BY " & sOrderBy)
            End If

            Return sb.ToString()

        End Function

    End Class

    ''' <summary>
    ''' Same shape and column list as iprvCCASchedule, but reads CCA_Terminal_Loss, so both tables
    ''' must keep the same column layout for these ordinals to hold.
    ''' </summary>
    Private Class iprvCCATerminalLoss

        ''' <summary>
        ''' Looks up one row by CCANo and ClassNo and returns Nothing when no row matches.
        ''' </summary>
        Public Shared Function GetByKey(ByVal iCCANo As Integer, ByVal sClassNo As String) As iclsCCATerminalLoss

            Dim rdr As OleDbDataReader
            Dim obj As iclsCCATerminalLoss
            Dim sb As StringBuilder = New StringBuilder(500)

            obj = Nothing

            sb.Append("SELECT * FROM CCA_Terminal_Loss")
            sb.Append(" WHERE ")
            sb.Append("CCANo = " & iCCANo.ToString(glbCulture.AppNeutral) & " AND ")
            sb.Append("ClassNo = '" & Replace(sClassNo, "'", "''") & "'")

            rdr = mobjImportDatahelper.GetDataReader(sb.ToString())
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

            Dim rdr As OleDbDataReader
            Dim colObjects As Hashtable
            Dim obj As iclsCCATerminalLoss

            rdr = GetDataReader(sWhere, sOrderBy)
            colObjects = New Hashtable
            Do While rdr.Read
                obj = MapToObject(rdr)
                ' Key format is the same as the schedule's, for example "3,10", and duplicate
                ' pairs make Add throw.
                colObjects.Add(rdr.GetInt32(0).ToString & "," & rdr.GetString(1), obj)
            Loop
            rdr.Close()

            Return colObjects

        End Function

        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function

        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList

            Dim rdr As OleDbDataReader
            Dim colObjects As ArrayList
            Dim obj As iclsCCATerminalLoss

            rdr = GetDataReader(sWhere, sOrderBy)
            colObjects = New ArrayList
            Do While rdr.Read
                obj = MapToObject(rdr)
                colObjects.Add(obj)
            Loop
            rdr.Close()

            Return colObjects

        End Function

        ''' <summary>
        ''' Ordinals 0 through 10 match GetSelectString below. The rates are converted from Double
        ''' to Decimal.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsCCATerminalLoss

            Dim obj As New iclsCCATerminalLoss

            If Not rdr.IsDBNull(0) Then obj.CCANo = rdr.GetInt32(0)
            If Not rdr.IsDBNull(1) Then obj.ClassNo = rdr.GetString(1)
            If Not rdr.IsDBNull(2) Then obj.AssetNo = rdr.GetInt32(2)
            If Not rdr.IsDBNull(3) Then obj.BegBal = rdr.GetDecimal(3)
            If Not rdr.IsDBNull(4) Then obj.Purchases = rdr.GetDecimal(4)
            If Not rdr.IsDBNull(5) Then obj.Disposals = rdr.GetDecimal(5)
            If Not rdr.IsDBNull(6) Then obj.MaxCCARate = CType(rdr.GetDouble(6), Decimal)
            If Not rdr.IsDBNull(7) Then obj.UserCCARate = CType(rdr.GetDouble(7), Decimal)
            If Not rdr.IsDBNull(8) Then obj.BookValAcctNo = rdr.GetInt32(8)
            If Not rdr.IsDBNull(9) Then obj.AccDepAcctNo = rdr.GetInt32(9)
            If Not rdr.IsDBNull(10) Then obj.RowID = rdr.GetString(10)

            Return obj

        End Function

        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function

        ''' <summary>
        ''' Same column list as the CCA schedule query, differing only in the table named after
        ''' FROM.
        ''' </summary>
        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String

            Dim sb As StringBuilder = New StringBuilder(500)

            sb.Append("SELECT ")
            sb.Append("CCANo, ClassNo, AssetNo, BegBal, Purchases, Disposals, MaxCCARate, UserCCARate, BookValAcctNo, AccDepAcctNo, RowID ")
            sb.Append("FROM CCA_Terminal_Loss")
            If Len(sWhere) > 0 Then
                sb.Append(" WHERE " & sWhere)
            End If
            If Len(sOrderBy) > 0 Then
                sb.Append(" ORDER BY " & sOrderBy)
            End If

            Return sb.ToString()

        End Function

    End Class

    Partial Private Class iprvChequeDetail

        ''' <summary>
        ''' Returns the detail line for one cheque and line number, or Nothing when no row exists.
        ''' Both values are formatted neutrally into the SQL.
        ''' </summary>
        Public Shared Function GetByKey(ByVal iChequeNo As Integer, ByVal iLineNo As Integer) As iclsChequeDetail

            Dim rdr As OleDbDataReader
            Dim obj As iclsChequeDetail
            Dim sb As StringBuilder = New StringBuilder(500)

            obj = Nothing

            ' SELECT * ties the result to the table's physical column order, which must match the
            ' ordinals read in MapToObject.
            sb.Append("SELECT * FROM Cheque_Detail")
            sb.Append(" WHERE ")
            sb.Append("ChequeNo = " & iChequeNo.ToString(glbCulture.AppNeutral) & " AND ")
            sb.Append("LineNo = " & iLineNo.ToString(glbCulture.AppNeutral))

            rdr = mobjImportDatahelper.GetDataReader(sb.ToString())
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

            Dim rdr As OleDbDataReader
            Dim colObjects As Hashtable
            Dim obj As iclsChequeDetail

            rdr = GetDataReader(sWhere, sOrderBy)
            colObjects = New Hashtable
            Do While rdr.Read
                obj = MapToObject(rdr)
                colObjects.Add(rdr.GetInt32(0).ToString & "," & rdr.GetInt32(1).ToString, obj)
            Loop
            rdr.Close()

            Return colObjects

        End Function

        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function

        ''' <summary>
        ''' Returns the detail lines in reader order, so pass an sOrderBy such as "ChequeNo, LineNo"
        ''' when the order matters.
        ''' </summary>
        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList

            Dim rdr As OleDbDataReader
            Dim colObjects As ArrayList
            Dim obj As iclsChequeDetail

            rdr = GetDataReader(sWhere, sOrderBy)
            colObjects = New ArrayList
            Do While rdr.Read
                obj = MapToObject(rdr)
                colObjects.Add(obj)
            Loop
            rdr.Close()

            Return colObjects

        End Function

        ''' <summary>
        ''' After the seven fixed columns, the row holds three repeating groups of description,
        ''' quantity, amount and year-to-date. They sit at ordinals 7 to 10, 11 to 14 and 15 to 18.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsChequeDetail

            Dim obj As New iclsChequeDetail

            If Not rdr.IsDBNull(0) Then obj.ChequeNo = rdr.GetInt32(0)
            If Not rdr.IsDBNull(1) Then obj.LineNo = rdr.GetInt32(1)
            If Not rdr.IsDBNull(2) Then obj.Description = rdr.GetString(2)
            If Not rdr.IsDBNull(3) Then obj.InvoiceNo = rdr.GetString(3)
            If Not rdr.IsDBNull(4) Then obj.Amount = rdr.GetDecimal(4)
            If Not rdr.IsDBNull(5) Then obj.GST = rdr.GetDecimal(5)
            If Not rdr.IsDBNull(6) Then obj.PST = rdr.GetDecimal(6)
            If Not rdr.IsDBNull(7) Then obj.Desc1 = rdr.GetString(7)
            ' Quantities are floating point in the table and are converted to Decimal, as are Qty2
            ' and Qty3 below.
            If Not rdr.IsDBNull(8) Then obj.Qty1 = CType(rdr.GetDouble(8), Decimal)
            If Not rdr.IsDBNull(9) Then obj.Amt1 = rdr.GetDecimal(9)
            If Not rdr.IsDBNull(10) Then obj.YTD1 = rdr.GetDecimal(10)
            If Not rdr.IsDBNull(11) Then obj.Desc2 = rdr.GetString(11)
            If Not rdr.IsDBNull(12) Then obj.Qty2 = CType(rdr.GetDouble(12), Decimal)
            If Not rdr.IsDBNull(13) Then obj.Amt2 = rdr.GetDecimal(13)
            If Not rdr.IsDBNull(14) Then obj.YTD2 = rdr.GetDecimal(14)
            If Not rdr.IsDBNull(15) Then obj.Desc3 = rdr.GetString(15)
            If Not rdr.IsDBNull(16) Then obj.Qty3 = CType(rdr.GetDouble(16), Decimal)
            If Not rdr.IsDBNull(17) Then obj.Amt3 = rdr.GetDecimal(17)
            If Not rdr.IsDBNull(18) Then obj.YTD3 = rdr.GetDecimal(18)

            Return obj

        End Function

    End Class

End Class

End Namespace

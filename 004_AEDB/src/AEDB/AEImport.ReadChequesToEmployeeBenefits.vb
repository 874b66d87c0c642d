' Reads rows from the import database's cheque detail, cheque settings, cheque queue, cheque
' template, commodity, database info and deduction tables into typed objects. A nested class
' builds a SELECT in GetSelectString, adding the caller's raw WHERE and ORDER BY fragments, and
' passes it to the shared mobjImportDatahelper. Each row of the OleDbDataReader that comes back
' goes through MapToObject, which copies columns by position and skips NULLs. Results are returned
' as one object, a Hashtable keyed by text, an ArrayList in reader order, or a DataSet. Readers
' are closed once their rows have been mapped.
#Region "Option Statements"

Option Explicit On
Option Strict On

#End Region

Imports System.Data.OleDb
Imports System.Text
Imports System.Data.SqlServerCe

Namespace AEDB
Partial Public Class AEImport

    Partial Private Class iprvChequeDetail

        ''' <summary>
        ''' Returns an open reader over Cheque_Detail for the given filter and order; the caller
        ''' owns it and has to Close it, as the list builders in the other classes do after their
        ''' loops.
        ''' </summary>
        Private Shared Function GetDataReader( _
        ByVal sWhere As String, _
        ByVal sOrderBy As String _
        ) As OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function

        ''' <summary>
        ''' Runs the same SELECT as GetDataReader, but the helper fills a DataSet instead, so no
        ''' open reader is handed back to the caller.
        ''' </summary>
        Private Shared Function GetDataSet( _
        ByVal sWhere As String, _
        ByVal sOrderBy As String _
        ) As DataSet
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function

        ''' <summary>
        ''' The explicit column list fixes the ordinal of each field for any reader-based mapping.
        ''' Example: sWhere "ChequeNo = 7" and sOrderBy "LineNo" give "SELECT ChequeNo, LineNo, ...
        ''' YTD3 FROM Cheque_Detail WHERE ChequeNo = 7 ORDER BY LineNo".
        ''' </summary>
        Private Shared Function GetSelectString( _
        ByVal sWhere As String, _
        ByVal sOrderBy As String _
        ) As String

            Dim sbSQL As New Text.StringBuilder(500)

            sbSQL.Append("SELECT ")
            sbSQL.Append("ChequeNo, LineNo, Description, InvoiceNo, Amount, GST, PST, Desc1, Qty1, Amt1, YTD1, Desc2, Qty2, Amt2, YTD2, Desc3, Qty3, Amt3, YTD3 ")
            sbSQL.Append("FROM Cheque_Detail")

            ' Len returns 0 for both Nothing and "", so either one leaves out the clause. A
            ' non-empty fragment is appended verbatim, so it must already be valid SQL for the
            ' provider, with any literals quoted.
            If (Len(sWhere) > 0) Then
                sbSQL.Append(" WHERE " & sWhere)
            End If

            ' ORDER BY is added after WHERE, which is the order SQL requires; passing only
            ' sOrderBy gives an unfiltered but sorted query.
            If (Len(sOrderBy) > 0) Then
                sbSQL.Append(" ORDER BY " & sOrderBy)
            End If

            Return sbSQL.ToString()

        End Function

    End Class

    ''' <summary>
    ''' Treats Cheque_Info as a one-row settings table: GetByKey takes no key, and the Hashtable
    ''' builder stores every row under the same key.
    ''' </summary>
    Private Class iprvChequeInfo

        ''' <summary>
        ''' Uses SELECT * rather than GetSelectString, so it relies on the table's physical column
        ''' order matching MapToObject's ordinals. An empty table returns Nothing, and any rows
        ''' after the first are ignored.
        ''' </summary>
        Public Shared Function GetByKey() As iclsChequeInfo

            Dim sbSQL As New Text.StringBuilder(500)
            Dim rdr As OleDbDataReader
            Dim obj As iclsChequeInfo = Nothing

            sbSQL.Append("SELECT * FROM Cheque_Info")

            rdr = mobjImportDatahelper.GetDataReader(sbSQL.ToString())

            If rdr.Read Then
                obj = MapToObject(rdr)
            End If
            rdr.Close()

            Return obj

        End Function

        ''' <summary>
        ''' Empty strings for both arguments give an unfiltered, unordered query over the whole
        ''' table.
        ''' </summary>
        Public Shared Function GetHashTableAll() As Collections.Hashtable
            Return GetHashTable("", "")
        End Function

        Public Shared Function GetHashTable( _
        ByVal sWhere As String, _
        ByVal sOrderBy As String _
        ) As Collections.Hashtable

            Dim rdr As OleDbDataReader = GetDataReader(sWhere, sOrderBy)
            Dim obj As iclsChequeInfo
            Dim ht As New Collections.Hashtable

            ' Every row is added under the key "0". One row gives a single entry; a second row
            ' makes Hashtable.Add throw ArgumentException for the duplicate key.
            Do While rdr.Read
                obj = MapToObject(rdr)
                ht.Add("0", obj)
            Loop
            rdr.Close()

            Return ht

        End Function

        Public Shared Function GetArrayListAll() As Collections.ArrayList
            Return GetArrayList("", "")
        End Function

        ''' <summary>
        ''' Objects are added in the order the reader yields them, so the ORDER BY fragment sets the
        ''' list order. No matching rows gives an empty list, not Nothing.
        ''' </summary>
        Public Shared Function GetArrayList( _
        ByVal sWhere As String, _
        ByVal sOrderBy As String _
        ) As Collections.ArrayList

            Dim rdr As OleDbDataReader = GetDataReader(sWhere, sOrderBy)
            Dim obj As iclsChequeInfo
            Dim arr As New Collections.ArrayList

            Do While rdr.Read
                obj = MapToObject(rdr)
                arr.Add(obj)
            Loop
            rdr.Close()

            Return arr

        End Function

        ''' <summary>
        ''' Reads only the reader's current row, by ordinal, following the column order in
        ''' GetSelectString. A NULL column leaves that property at whatever a new iclsChequeInfo
        ''' already holds.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsChequeInfo
            Dim obj As New iclsChequeInfo
            If (rdr.IsDBNull(0) = False) Then obj.ComputerCheques = rdr.GetString(0)
            ' GetInt16 does not widen or narrow. The provider must report this column as a 16-bit
            ' integer, or the call throws InvalidCastException.
            If (rdr.IsDBNull(1) = False) Then obj.ChequeNumToPrint = rdr.GetInt16(1)
            If (rdr.IsDBNull(2) = False) Then obj.ChequePrinterName = rdr.GetString(2)
            If (rdr.IsDBNull(3) = False) Then obj.ChequeDeleteAfterPrint = rdr.GetString(3)
            If (rdr.IsDBNull(4) = False) Then obj.ChequesQueued = rdr.GetString(4)
            If (rdr.IsDBNull(5) = False) Then obj.ChequeTemplateId = rdr.GetInt32(5)

            Return obj
        End Function

        ''' <summary>
        ''' Combines GetSelectString with the helper. GetHashTable and GetArrayList both start here
        ''' and close the reader they receive.
        ''' </summary>
        Private Shared Function GetDataReader( _
        ByVal sWhere As String, _
        ByVal sOrderBy As String _
        ) As OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function

        ''' <summary>
        ''' Returns the same query as a DataSet filled by the helper, with no reader left open.
        ''' </summary>
        Private Shared Function GetDataSet( _
        ByVal sWhere As String, _
        ByVal sOrderBy As String _
        ) As DataSet
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetSelectString( _
        ByVal sWhere As String, _
        ByVal sOrderBy As String _
        ) As String

            Dim sbSQL As New Text.StringBuilder(500)

            sbSQL.Append("SELECT ")
            ' Positions in this list are the indexes MapToObject uses (ComputerCheques 0 through
            ' ChequeTemplateId 5). Inserting a column shifts every later GetXxx call.
            sbSQL.Append("ComputerCheques, ChequeNumToPrint, ChequePrinterName, ChequeDeleteAfterPrint, ChequesQueued, ChequeTemplateId ")
            sbSQL.Append("FROM Cheque_Info")

            If (Len(sWhere) > 0) Then
                sbSQL.Append(" WHERE " & sWhere)
            End If

            If (Len(sOrderBy) > 0) Then
                sbSQL.Append(" ORDER BY " & sOrderBy)
            End If

            Return sbSQL.ToString()

        End Function

    End Class

    ''' <summary>
    ''' Queue rows carry ChequeNo at ordinal 0 as an Int32. GetByKey filters on it, and GetHashTable
    ''' and GetPrintedDictionary key on it.
    ''' </summary>
    Private Class iprvChequeQueue

        ''' <summary>
        ''' Example: iChequeNo 1042 gives "SELECT * FROM Cheque_Queue WHERE ChequeNo = 1042". Only
        ''' the first row read is mapped, and Nothing is returned when no row matches.
        ''' </summary>
        Public Shared Function GetByKey( _
        ByVal iChequeNo As Int32 _
        ) As iclsChequeQueue

            Dim sbSQL As New Text.StringBuilder(500)
            Dim rdr As OleDbDataReader
            Dim obj As iclsChequeQueue = Nothing

            sbSQL.Append("SELECT * FROM Cheque_Queue")
            sbSQL.Append(" WHERE ")
            ' The number is formatted with glbCulture.AppNeutral rather than the thread's current
            ' culture before it is written into the SQL text.
            sbSQL.Append("ChequeNo = " & iChequeNo.ToString(glbCulture.AppNeutral))

            rdr = mobjImportDatahelper.GetDataReader(sbSQL.ToString())

            If rdr.Read Then
                obj = MapToObject(rdr)
            End If

            rdr.Close()

            Return obj

        End Function

        Public Shared Function GetHashTableAll() As Collections.Hashtable
            Return GetHashTable("", "")
        End Function

        Public Shared Function GetHashTable( _
        ByVal sWhere As String, _
        ByVal sOrderBy As String _
        ) As Collections.Hashtable

            Dim rdr As OleDbDataReader = GetDataReader(sWhere, sOrderBy)
            Dim obj As iclsChequeQueue
            Dim ht As New Collections.Hashtable

            Do While rdr.Read
                obj = MapToObject(rdr)
                ' The key is ChequeNo as a string, so 1042 is stored under "1042" and lookups must
                ' use the string form. A ChequeNo that repeats makes Hashtable.Add throw
                ' ArgumentException.
                ht.Add(rdr.GetInt32(0).ToString(), obj)
            Loop
            rdr.Close()

            Return ht

        End Function

        ''' <summary>
        ''' Maps ChequeNo (ordinal 0) to RefTransNo (ordinal 9) for the filtered rows. Example: a
        ''' row with ChequeNo 12 and RefTransNo 340 gives dic(12) = 340. Neither GetInt32 checks for
        ''' NULL, so a NULL in either column throws, and a repeated ChequeNo makes Dictionary.Add
        ''' throw ArgumentException.
        ''' </summary>
        Public Shared Function GetPrintedDictionary(ByVal sWhere As String, ByVal sOrderBy As String) _
        As Dictionary(Of Integer, Integer)

            Dim rdr As OleDbDataReader = GetDataReader(sWhere, sOrderBy)
            Dim obj As iclsChequeQueue
            Dim dic As New Dictionary(Of Integer, Integer)

            ' The Finally closes the reader whether the loop ends normally or throws on a NULL
            ' value or a duplicate key.
            Try
                Do While rdr.Read
                    obj = MapToObject(rdr)
                    dic.Add(rdr.GetInt32(0), rdr.GetInt32(9))
                Loop
            Finally
                rdr.Close()
            End Try

            Return dic

        End Function

        Public Shared Function GetArrayListAll() As Collections.ArrayList
            Return GetArrayList("", "")
        End Function

        ''' <summary>
        ''' Same reader-to-list pattern as the other classes: one iclsChequeQueue per row, in the
        ''' order set by the ORDER BY.
        ''' </summary>
        Public Shared Function GetArrayList( _
        ByVal sWhere As String, _
        ByVal sOrderBy As String _
        ) As Collections.ArrayList

            Dim rdr As OleDbDataReader = GetDataReader(sWhere, sOrderBy)
            Dim obj As iclsChequeQueue
            Dim arr As New Collections.ArrayList

            Do While rdr.Read
                obj = MapToObject(rdr)
                arr.Add(obj)
            Loop
            rdr.Close()

            Return arr

        End Function

        ''' <summary>
        ''' Maps the 14 columns at ordinals 0 to 13, in GetSelectString's order. Printed and Deleted
        ''' are kept as strings, not booleans, so whatever marker values the table holds pass
        ''' through unchanged.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsChequeQueue
            Dim obj As New iclsChequeQueue
            If (rdr.IsDBNull(0) = False) Then obj.ChequeNo = rdr.GetInt32(0)
            ' GetDateTime requires a date column from the provider; a text date would throw
            ' InvalidCastException rather than be parsed.
            If (rdr.IsDBNull(1) = False) Then obj.ChequeDate = rdr.GetDateTime(1)
            If (rdr.IsDBNull(2) = False) Then obj.ChequeNumber = rdr.GetString(2)
            If (rdr.IsDBNull(3) = False) Then obj.DocumentNumber = rdr.GetString(3)
            If (rdr.IsDBNull(4) = False) Then obj.CompanyInfo = rdr.GetString(4)
            If (rdr.IsDBNull(5) = False) Then obj.PayeeInfo = rdr.GetString(5)
            ' AmountVal is read with GetDecimal, so the provider must return a decimal or currency
            ' type. The template and deduction mappers instead read doubles and convert them.
            If (rdr.IsDBNull(6) = False) Then obj.AmountVal = rdr.GetDecimal(6)
            If (rdr.IsDBNull(7) = False) Then obj.AmountText = rdr.GetString(7)
            If (rdr.IsDBNull(8) = False) Then obj.Printed = rdr.GetString(8)
            ' RefTransNo is the same column GetPrintedDictionary uses as its dictionary value.
            If (rdr.IsDBNull(9) = False) Then obj.RefTransNo = rdr.GetInt32(9)
            If (rdr.IsDBNull(10) = False) Then obj.ChequeType = rdr.GetString(10)
            If (rdr.IsDBNull(11) = False) Then obj.PayPeriod = rdr.GetString(11)
            If (rdr.IsDBNull(12) = False) Then obj.EmployeeNumber = rdr.GetString(12)
            If (rdr.IsDBNull(13) = False) Then obj.Deleted = rdr.GetString(13)

            Return obj
        End Function

        Private Shared Function GetDataReader( _
        ByVal sWhere As String, _
        ByVal sOrderBy As String _
        ) As OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetDataSet( _
        ByVal sWhere As String, _
        ByVal sOrderBy As String _
        ) As DataSet
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetSelectString( _
        ByVal sWhere As String, _
        ByVal sOrderBy As String _
        ) As String

            Dim sbSQL As New Text.StringBuilder(500)

            sbSQL.Append("SELECT ")
            ' Changing this list moves the ordinals that MapToObject and GetPrintedDictionary (0
            ' and 9) depend on.
            sbSQL.Append("ChequeNo, ChequeDate, ChequeNumber, DocumentNumber, CompanyInfo, PayeeInfo, AmountVal, AmountText, Printed, RefTransNo, ChequeType, PayPeriod, EmployeeNumber, Deleted ")
            sbSQL.Append("FROM Cheque_Queue")

            If (Len(sWhere) > 0) Then
                sbSQL.Append(" WHERE " & sWhere)
            End If

            If (Len(sOrderBy) > 0) Then
                sbSQL.Append(" ORDER BY " & sOrderBy)
            End If

            Return sbSQL.ToString()

        End Function

    End Class

    ''' <summary>
    ''' One row per cheque layout, keyed by ChequeTemplateId. A row holds show flags kept as
    ''' strings, X/Y positions, and the company logo bytes.
    ''' </summary>
    Private Class iprvChequeTemplate

        Public Shared Function GetByKey( _
        ByVal iChequeTemplateId As Int32 _
        ) As iclsChequeTemplate

            Dim sbSQL As New Text.StringBuilder(500)
            Dim rdr As OleDbDataReader
            Dim obj As iclsChequeTemplate = Nothing

            sbSQL.Append("SELECT * FROM Cheque_Template")
            sbSQL.Append(" WHERE ")
            ' Example: id 5 gives "SELECT * FROM Cheque_Template WHERE ChequeTemplateId = 5"; the
            ' result depends on the table's physical column order matching MapToObject.
            sbSQL.Append("ChequeTemplateId = " & iChequeTemplateId.ToString(glbCulture.AppNeutral))

            rdr = mobjImportDatahelper.GetDataReader(sbSQL.ToString())

            If rdr.Read Then
                obj = MapToObject(rdr)
            End If

            rdr.Close()

            Return obj

        End Function

        Public Shared Function GetHashTableAll() As Collections.Hashtable
            Return GetHashTable("", "")
        End Function

        Public Shared Function GetHashTable( _
        ByVal sWhere As String, _
        ByVal sOrderBy As String _
        ) As Collections.Hashtable

            Dim rdr As OleDbDataReader = GetDataReader(sWhere, sOrderBy)
            Dim obj As iclsChequeTemplate
            Dim ht As New Collections.Hashtable

            Do While rdr.Read
                obj = MapToObject(rdr)
                ' The key is the template id as text (5 → "5"); a repeated id throws
                ' ArgumentException.
                ht.Add(rdr.GetInt32(0).ToString(), obj)
            Loop
            rdr.Close()

            Return ht

        End Function

        Public Shared Function GetArrayListAll() As Collections.ArrayList
            Return GetArrayList("", "")
        End Function

        Public Shared Function GetArrayList( _
        ByVal sWhere As String, _
        ByVal sOrderBy As String _
        ) As Collections.ArrayList

            Dim rdr As OleDbDataReader = GetDataReader(sWhere, sOrderBy)
            Dim obj As iclsChequeTemplate
            Dim arr As New Collections.ArrayList

            Do While rdr.Read
                obj = MapToObject(rdr)
                arr.Add(obj)
            Loop
            rdr.Close()

            Return arr

        End Function

        ''' <summary>
        ''' Positions at ordinals 10 to 37, 40 and 41 are read as Double and turned into Decimal
        ''' properties with CDec. CDec throws OverflowException for NaN, infinity, or magnitudes
        ''' beyond Decimal's range.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsChequeTemplate
            Dim obj As New iclsChequeTemplate
            If (rdr.IsDBNull(0) = False) Then obj.ChequeTemplateId = rdr.GetInt32(0)
            If (rdr.IsDBNull(1) = False) Then obj.ChequeTemplateName = rdr.GetString(1)
            If (rdr.IsDBNull(2) = False) Then obj.ChequePaperType = rdr.GetString(2)
            If (rdr.IsDBNull(3) = False) Then obj.ChequeDateFormat = rdr.GetString(3)
            If (rdr.IsDBNull(4) = False) Then obj.ChequeStubFormat = rdr.GetString(4)
            If (rdr.IsDBNull(5) = False) Then obj.CompanyLogoShow = rdr.GetString(5)
            If (rdr.IsDBNull(6) = False) Then obj.BusinessInformationShow = rdr.GetString(6)
            If (rdr.IsDBNull(7) = False) Then obj.ChequeNumberShow = rdr.GetString(7)
            If (rdr.IsDBNull(8) = False) Then obj.DateFormatShow = rdr.GetString(8)
            If (rdr.IsDBNull(9) = False) Then obj.DollarSignShow = rdr.GetString(9)
            ' The Double-to-Decimal conversion keeps at most 15 significant digits. A stored 0.1
            ' therefore becomes exactly 0.1D rather than the binary value's longer expansion.
            If (rdr.IsDBNull(10) = False) Then obj.CompanyLogoX = CDec(rdr.GetDouble(10))
            If (rdr.IsDBNull(11) = False) Then obj.CompanyLogoY = CDec(rdr.GetDouble(11))
            If (rdr.IsDBNull(12) = False) Then obj.BusinessInformationX = CDec(rdr.GetDouble(12))
            If (rdr.IsDBNull(13) = False) Then obj.BusinessInformationY = CDec(rdr.GetDouble(13))
            If (rdr.IsDBNull(14) = False) Then obj.ChequeNumberX = CDec(rdr.GetDouble(14))
            If (rdr.IsDBNull(15) = False) Then obj.ChequeNumberY = CDec(rdr.GetDouble(15))
            If (rdr.IsDBNull(16) = False) Then obj.Date1X = CDec(rdr.GetDouble(16))
            If (rdr.IsDBNull(17) = False) Then obj.Date1Y = CDec(rdr.GetDouble(17))
            If (rdr.IsDBNull(18) = False) Then obj.Date2X = CDec(rdr.GetDouble(18))
            If (rdr.IsDBNull(19) = False) Then obj.Date2Y = CDec(rdr.GetDouble(19))
            If (rdr.IsDBNull(20) = False) Then obj.Date3X = CDec(rdr.GetDouble(20))
            If (rdr.IsDBNull(21) = False) Then obj.Date3Y = CDec(rdr.GetDouble(21))
            If (rdr.IsDBNull(22) = False) Then obj.Date4X = CDec(rdr.GetDouble(22))
            If (rdr.IsDBNull(23) = False) Then obj.Date4Y = CDec(rdr.GetDouble(23))
            If (rdr.IsDBNull(24) = False) Then obj.Date5X = CDec(rdr.GetDouble(24))
            If (rdr.IsDBNull(25) = False) Then obj.Date5Y = CDec(rdr.GetDouble(25))
            If (rdr.IsDBNull(26) = False) Then obj.Date6X = CDec(rdr.GetDouble(26))
            If (rdr.IsDBNull(27) = False) Then obj.Date6Y = CDec(rdr.GetDouble(27))
            If (rdr.IsDBNull(28) = False) Then obj.Date7X = CDec(rdr.GetDouble(28))
            If (rdr.IsDBNull(29) = False) Then obj.Date7Y = CDec(rdr.GetDouble(29))
            If (rdr.IsDBNull(30) = False) Then obj.Date8X = CDec(rdr.GetDouble(30))
            If (rdr.IsDBNull(31) = False) Then obj.Date8Y = CDec(rdr.GetDouble(31))
            If (rdr.IsDBNull(32) = False) Then obj.AmountWordsX = CDec(rdr.GetDouble(32))
            If (rdr.IsDBNull(33) = False) Then obj.AmountWordsY = CDec(rdr.GetDouble(33))
            If (rdr.IsDBNull(34) = False) Then obj.AmountX = CDec(rdr.GetDouble(34))
            If (rdr.IsDBNull(35) = False) Then obj.AmountY = CDec(rdr.GetDouble(35))
            If (rdr.IsDBNull(36) = False) Then obj.PayeeInformationX = CDec(rdr.GetDouble(36))
            If (rdr.IsDBNull(37) = False) Then obj.PayeeInformationY = CDec(rdr.GetDouble(37))
            ' Item returns the raw value as Object, and CType to Byte() works only when the
            ' provider returns a binary value; any other type throws InvalidCastException.
            If (rdr.IsDBNull(38) = False) Then obj.CompanyLogo = CType(rdr.Item(38), Byte())
            If (rdr.IsDBNull(39) = False) Then obj.SinglePayeeLineShow = rdr.GetString(39)
            If (rdr.IsDBNull(40) = False) Then obj.SinglePayeeLineX = CDec(rdr.GetDouble(40))
            If (rdr.IsDBNull(41) = False) Then obj.SinglePayeeLineY = CDec(rdr.GetDouble(41))

            Return obj
        End Function

        Private Shared Function GetDataReader( _
        ByVal sWhere As String, _
        ByVal sOrderBy As String _
        ) As OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetDataSet( _
        ByVal sWhere As String, _
        ByVal sOrderBy As String _
        ) As DataSet
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetSelectString( _
        ByVal sWhere As String, _
        ByVal sOrderBy As String _
        ) As String

            ' 500 is only the builder's starting capacity. This column list is longer, so the
            ' builder grows as text is appended.
            Dim sbSQL As New Text.StringBuilder(500)

            sbSQL.Append("SELECT ")
            ' 42 columns, ordinals 0 to 41. Each MapToObject index equals the column's position
            ' here, including CompanyLogo at 38 and the SinglePayeeLine fields at 39 to 41.
            sbSQL.Append("ChequeTemplateId, ChequeTemplateName, ChequePaperType, ChequeDateFormat, ChequeStubFormat, CompanyLogoShow, BusinessInformationShow, ChequeNumberShow, DateFormatShow, DollarSignShow, CompanyLogoX, CompanyLogoY, BusinessInformationX, BusinessInformationY, ChequeNumberX, ChequeNumberY, Date1X, Date1Y, Date2X, Date2Y, Date3X, Date3Y, Date4X, Date4Y, Date5X, Date5Y, Date6X, Date6Y, Date7X, Date7Y, Date8X, Date8Y, AmountWordsX, AmountWordsY, AmountX, AmountY, PayeeInformationX, PayeeInformationY, CompanyLogo, SinglePayeeLineShow, SinglePayeeLineX, SinglePayeeLineY ")
            sbSQL.Append("FROM Cheque_Template")

            If (Len(sWhere) > 0) Then
                sbSQL.Append(" WHERE " & sWhere)
            End If

            If (Len(sOrderBy) > 0) Then
                sbSQL.Append(" ORDER BY " & sOrderBy)
            End If

            Return sbSQL.ToString()

        End Function

    End Class

    ''' <summary>
    ''' Reads Commodities rows keyed by CommodityId at ordinal 0, using the same single-object,
    ''' Hashtable and ArrayList shapes as the other classes.
    ''' </summary>
    Private Class iprvCommodities

        Public Shared Function GetByKey( _
        ByVal iCommodityId As Int32 _
        ) As iclsCommodities

            Dim sbSQL As New Text.StringBuilder(500)
            Dim rdr As OleDbDataReader
            Dim obj As iclsCommodities = Nothing

            sbSQL.Append("SELECT * FROM Commodities")
            sbSQL.Append(" WHERE ")
            ' Example: iCommodityId 3 gives "SELECT * FROM Commodities WHERE CommodityId = 3"; no
            ' match returns Nothing.
            sbSQL.Append("CommodityId = " & iCommodityId.ToString(glbCulture.AppNeutral))

            rdr = mobjImportDatahelper.GetDataReader(sbSQL.ToString())

            If rdr.Read Then
                obj = MapToObject(rdr)
            End If

            rdr.Close()

            Return obj

        End Function

        Public Shared Function GetHashTableAll() As Collections.Hashtable
            Return GetHashTable("", "")
        End Function

        Public Shared Function GetHashTable( _
        ByVal sWhere As String, _
        ByVal sOrderBy As String _
        ) As Collections.Hashtable

            Dim rdr As OleDbDataReader = GetDataReader(sWhere, sOrderBy)
            Dim obj As iclsCommodities
            Dim ht As New Collections.Hashtable

            Do While rdr.Read
                obj = MapToObject(rdr)
                ht.Add(rdr.GetInt32(0).ToString(), obj)
            Loop
            rdr.Close()

            Return ht

        End Function

        Public Shared Function GetArrayListAll() As Collections.ArrayList
            Return GetArrayList("", "")
        End Function

        Public Shared Function GetArrayList( _
        ByVal sWhere As String, _
        ByVal sOrderBy As String _
        ) As Collections.ArrayList

            Dim rdr As OleDbDataReader = GetDataReader(sWhere, sOrderBy)
            Dim obj As iclsCommodities
            Dim arr As New Collections.ArrayList

            Do While rdr.Read
                obj = MapToObject(rdr)
                arr.Add(obj)
            Loop
            rdr.Close()

            Return arr

        End Function

        ''' <summary>
        ''' Maps four columns. Enabled uses GetBoolean, so the provider must report a boolean
        ''' column; an integer flag throws InvalidCastException instead of converting.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsCommodities
            Dim obj As New iclsCommodities
            If (rdr.IsDBNull(0) = False) Then obj.CommodityId = rdr.GetInt32(0)
            If (rdr.IsDBNull(1) = False) Then obj.Description = rdr.GetString(1)
            If (rdr.IsDBNull(2) = False) Then obj.QuantityLabel = rdr.GetString(2)
            If (rdr.IsDBNull(3) = False) Then obj.Enabled = rdr.GetBoolean(3)
            Return obj
        End Function

        Private Shared Function GetDataReader( _
        ByVal sWhere As String, _
        ByVal sOrderBy As String _
        ) As OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetDataSet( _
        ByVal sWhere As String, _
        ByVal sOrderBy As String _
        ) As DataSet
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetSelectString( _
        ByVal sWhere As String, _
        ByVal sOrderBy As String _
    ) As String

            Dim sbSQL As New Text.StringBuilder(500)

            sbSQL.Append("SELECT ")
            ' Ordinals 0 to 3 here match the MapToObject indexes and the Hashtable key taken from
            ' ordinal 0.
            sbSQL.Append("CommodityId, Description, QuantityLabel, Enabled ")
            sbSQL.Append("FROM Commodities")

            If (Len(sWhere) > 0) Then
                sbSQL.Append(" WHERE " & sWhere)
            End If

            If (Len(sOrderBy) > 0) Then
                sbSQL.Append(" ORDER BY " & sOrderBy)
            End If

            Return sbSQL.ToString()

        End Function

    End Class

    ''' <summary>
    ''' Database_Info is read as one row, like Cheque_Info: GetByKey takes no key and returns the
    ''' first row, or Nothing when the table is empty.
    ''' </summary>
    Private Class iprvDatabaseInfo

        Public Shared Function GetByKey() As iclsDatabaseInfo

            Dim sbSQL As New Text.StringBuilder(500)
            Dim rdr As OleDbDataReader
            Dim obj As iclsDatabaseInfo = Nothing

            sbSQL.Append("SELECT * FROM Database_Info")

            rdr = mobjImportDatahelper.GetDataReader(sbSQL.ToString())

            If rdr.Read Then
                obj = MapToObject(rdr)
            End If
            rdr.Close()

            Return obj

        End Function

        Public Shared Function GetHashTableAll() As Collections.Hashtable
            Return GetHashTable("", "")
        End Function

        Public Shared Function GetHashTable( _
        ByVal sWhere As String, _
        ByVal sOrderBy As String _
        ) As Collections.Hashtable

            Dim rdr As OleDbDataReader = GetDataReader(sWhere, sOrderBy)
            Dim obj As iclsDatabaseInfo
            Dim ht As New Collections.Hashtable

            Do While rdr.Read
                obj = MapToObject(rdr)
                ' Every row is stored under "0", so more than one row makes Hashtable.Add throw
                ' ArgumentException.
                ht.Add("0", obj)
            Loop
            rdr.Close()

            Return ht

        End Function

        Public Shared Function GetArrayListAll() As Collections.ArrayList
            Return GetArrayList("", "")
        End Function

        Public Shared Function GetArrayList( _
        ByVal sWhere As String, _
        ByVal sOrderBy As String _
        ) As Collections.ArrayList

            Dim rdr As OleDbDataReader = GetDataReader(sWhere, sOrderBy)
            Dim obj As iclsDatabaseInfo
            Dim arr As New Collections.ArrayList

            Do While rdr.Read
                obj = MapToObject(rdr)
                arr.Add(obj)
            Loop
            rdr.Close()

            Return arr

        End Function

        ''' <summary>
        ''' Version is read with GetInt16 and LastBackedUpTime with GetDateTime, so both need
        ''' exactly those provider types. NULL columns leave the new object's values as they are.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsDatabaseInfo
            Dim obj As New iclsDatabaseInfo
            If (rdr.IsDBNull(0) = False) Then obj.Version = rdr.GetInt16(0)
            If (rdr.IsDBNull(1) = False) Then obj.Password = rdr.GetString(1)
            If (rdr.IsDBNull(2) = False) Then obj.StarterFile = rdr.GetString(2)
            If (rdr.IsDBNull(3) = False) Then obj.LastBackedUpTime = rdr.GetDateTime(3)
            If (rdr.IsDBNull(4) = False) Then obj.LastBackedUpLocation = rdr.GetString(4)

            Return obj
        End Function

        Private Shared Function GetDataReader( _
        ByVal sWhere As String, _
        ByVal sOrderBy As String _
        ) As OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetDataSet( _
        ByVal sWhere As String, _
        ByVal sOrderBy As String _
        ) As DataSet
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetSelectString( _
        ByVal sWhere As String, _
        ByVal sOrderBy As String _
        ) As String

            Dim sbSQL As New Text.StringBuilder(500)

            sbSQL.Append("SELECT ")
            ' The square brackets quote Password so the provider reads it as a column name and not
            ' as an SQL keyword.
            sbSQL.Append("Version, [Password], StarterFile, LastBackedUpTime, LastBackedUpLocation ")
            sbSQL.Append("FROM Database_Info")

            If (Len(sWhere) > 0) Then
                sbSQL.Append(" WHERE " & sWhere)
            End If

            If (Len(sOrderBy) > 0) Then
                sbSQL.Append(" ORDER BY " & sOrderBy)
            End If

            Return sbSQL.ToString()

        End Function

    End Class

    ''' <summary>
    ''' Deductions rows are keyed by DeductionNo at ordinal 0 and hold rates, account numbers and
    ''' box codes. This class also offers a tag list drawn from the same table.
    ''' </summary>
    Private Class iprvDeductions

        Public Shared Function GetByKey( _
        ByVal iDeductionNo As Int32 _
        ) As iclsDeductions

            Dim sbSQL As New Text.StringBuilder(500)
            Dim rdr As OleDbDataReader
            Dim obj As iclsDeductions = Nothing

            sbSQL.Append("SELECT * FROM Deductions")
            sbSQL.Append(" WHERE ")
            ' Example: iDeductionNo 8 gives "SELECT * FROM Deductions WHERE DeductionNo = 8"; only
            ' the first row read is mapped.
            sbSQL.Append("DeductionNo = " & iDeductionNo.ToString(glbCulture.AppNeutral))

            rdr = mobjImportDatahelper.GetDataReader(sbSQL.ToString())

            If rdr.Read Then
                obj = MapToObject(rdr)
            End If

            rdr.Close()

            Return obj

        End Function

        Public Shared Function GetHashTableAll() As Collections.Hashtable
            Return GetHashTable("", "")
        End Function

        Public Shared Function GetHashTable( _
        ByVal sWhere As String, _
        ByVal sOrderBy As String _
        ) As Collections.Hashtable

            Dim rdr As OleDbDataReader = GetDataReader(sWhere, sOrderBy)
            Dim obj As iclsDeductions
            Dim ht As New Collections.Hashtable

            Do While rdr.Read
                obj = MapToObject(rdr)
                ' The key is DeductionNo as text (8 → "8"); duplicates throw ArgumentException
                ' from Hashtable.Add.
                ht.Add(rdr.GetInt32(0).ToString(), obj)
            Loop
            rdr.Close()

            Return ht

        End Function

        Public Shared Function GetArrayListAll() As Collections.ArrayList
            Return GetArrayList("", "")
        End Function

        Public Shared Function GetArrayList( _
        ByVal sWhere As String, _
        ByVal sOrderBy As String _
        ) As Collections.ArrayList

            Dim rdr As OleDbDataReader = GetDataReader(sWhere, sOrderBy)
            Dim obj As iclsDeductions
            Dim arr As New Collections.ArrayList

            Do While rdr.Read
                obj = MapToObject(rdr)
                arr.Add(obj)
            Loop
            rdr.Close()

            Return arr

        End Function

        ''' <summary>
        ''' Maps twelve columns by position. MaxAnnualContribution comes through GetDecimal, while
        ''' EmpShareRate is read as a Double and converted. Account numbers are Int32, and RL1BoxNo
        ''' and T4BoxNo stay as strings.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsDeductions
            Dim obj As New iclsDeductions
            If (rdr.IsDBNull(0) = False) Then obj.DeductionNo = rdr.GetInt32(0)
            If (rdr.IsDBNull(1) = False) Then obj.Name = rdr.GetString(1)
            If (rdr.IsDBNull(2) = False) Then obj.SourceDeduction = rdr.GetString(2)
            If (rdr.IsDBNull(3) = False) Then obj.Tag = rdr.GetString(3)
            If (rdr.IsDBNull(4) = False) Then obj.MaxAnnualContribution = rdr.GetDecimal(4)
            If (rdr.IsDBNull(5) = False) Then obj.LiabilityAcctNo = rdr.GetInt32(5)
            ' CDec rounds the Double to 15 significant digits. A stored 0.0495 reads back as
            ' 0.0495D, and NaN or infinity throws OverflowException.
            If (rdr.IsDBNull(6) = False) Then obj.EmpShareRate = CDec(rdr.GetDouble(6))
            If (rdr.IsDBNull(7) = False) Then obj.EmpExpAcctNo = rdr.GetInt32(7)
            If (rdr.IsDBNull(8) = False) Then obj.ExpenseAcctNo = rdr.GetInt32(8)
            If (rdr.IsDBNull(9) = False) Then obj.IncomeAcctNo = rdr.GetInt32(9)
            If (rdr.IsDBNull(10) = False) Then obj.RL1BoxNo = rdr.GetString(10)
            If (rdr.IsDBNull(11) = False) Then obj.T4BoxNo = rdr.GetString(11)
            Return obj
        End Function

        Private Shared Function GetDataReader( _
        ByVal sWhere As String, _
        ByVal sOrderBy As String _
        ) As OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetDataSet( _
        ByVal sWhere As String, _
        ByVal sOrderBy As String _
        ) As DataSet
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetSelectString( _
        ByVal sWhere As String, _
        ByVal sOrderBy As String _
        ) As String

            Dim sbSQL As New Text.StringBuilder(500)

            sbSQL.Append("SELECT ")
            ' Order matters: EmpShareRate must stay at ordinal 6 for GetDouble, and RL1BoxNo and
            ' T4BoxNo at 10 and 11.
            sbSQL.Append("DeductionNo, Name, SourceDeduction, Tag, MaxAnnualContribution, LiabilityAcctNo, EmpShareRate, EmpExpAcctNo, ExpenseAcctNo, IncomeAcctNo, RL1BoxNo, T4BoxNo ")
            sbSQL.Append("FROM Deductions")

            If (Len(sWhere) > 0) Then
                sbSQL.Append(" WHERE " & sWhere)
            End If

            If (Len(sOrderBy) > 0) Then
                sbSQL.Append(" ORDER BY " & sOrderBy)
            End If

            Return sbSQL.ToString()

        End Function

        ''' <summary>
        ''' Gets list items for the Tag column of Deductions from the helper and returns only their
        ''' Text strings, not the items. Empty text and "REV" are dropped. Example: "", "RRSP",
        ''' "REV", "UNION" gives {"RRSP", "UNION"}, in the helper's order.
        ''' </summary>
        Public Shared Function GetUniqueTagsAsListItems() As ArrayList
            Dim arrUniqueTags As ArrayList = mobjImportDatahelper.GetUniqueAsListItems("[Deductions]", "[Tag]")
            Dim arrTags As New ArrayList

            ' For Each casts each element to agxListItemString, so an element of any other type
            ' throws InvalidCastException.
            For Each item As agxListItemString In arrUniqueTags
                ' VB string comparison treats Nothing as equal to String.Empty, so an item whose
                ' Text is Nothing is dropped as well.
                If item.Text <> String.Empty And item.Text <> "REV" Then
                    arrTags.Add(item.Text)
                End If
            Next

            Return arrTags
        End Function

    End Class

    Partial Private Class iprvEmployeeBenefits

    End Class

End Class
End Namespace

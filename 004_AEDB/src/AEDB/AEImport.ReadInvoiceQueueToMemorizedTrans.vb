' Reads invoice settings, queued invoices, invoice templates, mandatory account settings and
' memorized transaction details from an OLE DB source into typed objects. Each nested provider
' class builds a SELECT over a fixed column list and passes it to mobjImportDatahelper for a data
' reader. MapToObject then turns each row into an object by reading columns by ordinal position,
' so each column list and its mapping must stay in the same order. Callers pass raw WHERE and
' ORDER BY text and get back one of three results: an ArrayList of rows, a Hashtable keyed by the
' row's key columns, or, from a key lookup, the first matching object or Nothing. The
' mandatory-info provider also checks its configured accounts through iprvAccounts and turns a
' setting name into its account number.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports System.Data.SqlServerCe

Namespace AEDB
Partial Public Class AEImport

    Partial Private Class iprvInvoiceInfo
        ''' <summary>
        ''' Returns the Invoice_Info rows that match sWhere, in sOrderBy order, as a Hashtable. With
        ''' no rows the table is empty.
        ''' </summary>
        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable
            Dim objReader As OleDbDataReader
            Dim htResult As New Hashtable
            Dim obj As iclsInvoiceInfo

            ' GetDataReader puts sWhere and sOrderBy around the fixed column list, which is what
            ' lets MapToObject read by position.
            objReader = GetDataReader(sWhere, sOrderBy)

            Do While objReader.Read
                obj = MapToObject(objReader)

                ' Every row goes under the fixed key "0", so the result can hold at most one
                ' entry. A second row from the query makes Hashtable.Add throw ArgumentException
                ' for the repeated key.
                htResult.Add("0", obj)
            Loop

            objReader.Close()

            Return htResult

        End Function

        ''' <summary>
        ''' Empty strings make GetSelectString add neither WHERE nor ORDER BY, so every Invoice_Info
        ''' row comes back in whatever order the database yields.
        ''' </summary>
        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function
        ''' <summary>
        ''' Reads rows one at a time, maps each one through MapToObject and keeps them in reader
        ''' order. An empty result gives an empty ArrayList, not Nothing.
        ''' </summary>
        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList
            Dim objReader As OleDbDataReader
            Dim arrResults As ArrayList
            Dim objInvoiceInfo As iclsInvoiceInfo

            objReader = GetDataReader(sWhere, sOrderBy)
            arrResults = New ArrayList

            Do While objReader.Read
                objInvoiceInfo = MapToObject(objReader)
                arrResults.Add(objInvoiceInfo)
            Loop

            ' The reader is closed once Read returns False, after the last row has been mapped.
            objReader.Close()

            Return arrResults


        End Function
        ''' <summary>
        ''' Copies one Invoice_Info row into a new iclsInvoiceInfo by ordinals 0 to 6, which must
        ''' match the column order in GetSelectString. A null column is skipped and leaves that
        ''' property at the new object's initial value. Each typed getter needs the provider to
        ''' deliver that exact type. For example, InvoiceNumToPrint uses GetInt16, so a column
        ''' delivered as a 32-bit integer raises InvalidCastException.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsInvoiceInfo
            Dim objTmp As New iclsInvoiceInfo

            If Not rdr.IsDBNull(0) Then objTmp.ComputerInvoices = rdr.GetString(0)
            If Not rdr.IsDBNull(1) Then objTmp.InvoiceNumToPrint = rdr.GetInt16(1)
            If Not rdr.IsDBNull(2) Then objTmp.InvoiceNextNumber = rdr.GetInt32(2)
            If Not rdr.IsDBNull(3) Then objTmp.InvoicePrinterName = rdr.GetString(3)
            If Not rdr.IsDBNull(4) Then objTmp.InvoiceDeleteAfterPrint = rdr.GetString(4)
            If Not rdr.IsDBNull(5) Then objTmp.InvoicesQueued = rdr.GetString(5)
            If Not rdr.IsDBNull(6) Then objTmp.InvoiceTemplateId = rdr.GetInt32(6)

            Return objTmp

        End Function
        ''' <summary>
        ''' Runs the text from GetSelectString through mobjImportDatahelper. The calling method
        ''' iterates the returned reader and then closes it.
        ''' </summary>
        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function

        ''' <summary>
        ''' Uses the same SELECT as GetDataReader but fills a DataSet through
        ''' mobjImportDatahelper.GetDataset instead of streaming rows.
        ''' </summary>
        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function
        ''' <summary>
        ''' Builds the SELECT text. sWhere and sOrderBy are appended verbatim after the keywords, so
        ''' they must be SQL fragments without the words WHERE or ORDER BY. Len returns 0 for
        ''' Nothing, so Nothing acts like an empty string. For example, sWhere "InvoiceTemplateId =
        ''' 2" with an empty sOrderBy gives "SELECT ComputerInvoices, ... FROM Invoice_Info WHERE
        ''' InvoiceTemplateId = 2".
        ''' </summary>
        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
            Dim sSql As New Text.StringBuilder(500)

            sSql.Append("SELECT ")
            ' The trailing space keeps the last column apart from FROM. This order fixes ordinals
            ' 0 to 6 as read in MapToObject.
            sSql.Append("ComputerInvoices, InvoiceNumToPrint, InvoiceNextNumber, InvoicePrinterName, InvoiceDeleteAfterPrint, InvoicesQueued, InvoiceTemplateId ")
            sSql.Append("FROM Invoice_Info")

            If Len(sWhere) > 0 Then sSql.Append(" WHERE " & sWhere)
            If Len(sOrderBy) > 0 Then sSql.Append(" ORDER BY " & sOrderBy)
            Return sSql.ToString

        End Function
    End Class

    ''' <summary>
    ''' Loads Invoice_Queue rows, whose key is the integer InvoiceNo at ordinal 0. It returns them
    ''' as a list, a Hashtable, a single-row lookup, or a dictionary from InvoiceNo to RefTransNo.
    ''' </summary>
    Private Class iprvInvoiceQueue
        ''' <summary>
        ''' Looks up one queued invoice by InvoiceNo and returns Nothing when no row matches. For 42
        ''' the text becomes "SELECT * FROM Invoice_Queue WHERE InvoiceNo = 42". The number is
        ''' formatted with glbCulture.AppNeutral rather than the thread culture. Only the first row
        ''' read is mapped.
        ''' </summary>
        Public Shared Function GetByKey(ByVal iInvoiceNo As Integer) As iclsInvoiceQueue
            Dim sSql As New System.Text.StringBuilder(500)
            Dim objClass As iclsInvoiceQueue = Nothing
            Dim objReader As OleDbDataReader

            '******************************************
            'This function would not be generate
            'if your table does not have a primary key
            '******************************************

            sSql.Append("SELECT * FROM Invoice_Queue")
            sSql.Append(" WHERE ")
            sSql.Append("InvoiceNo = " & iInvoiceNo.ToString(glbCulture.AppNeutral))
            ' This query uses SELECT * instead of GetSelectString, so the ordinals MapToObject
            ' reads here depend on the table's own column order matching the list in
            ' GetSelectString.
            objReader = mobjImportDatahelper.GetDataReader(sSql.ToString)
            If objReader.Read Then
                objClass = MapToObject(objReader)
            End If
            objReader.Close()
            Return objClass

        End Function


        ''' <summary>
        ''' Returns every Invoice_Queue row, unfiltered and unordered, keyed by InvoiceNo.
        ''' </summary>
        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable("", "")
        End Function

        ''' <summary>
        ''' Each entry is keyed by the string form of InvoiceNo at ordinal 0. For example, invoice
        ''' 42 is stored under "42", not the integer 42, so lookups must use the string. A repeated
        ''' InvoiceNo in the result makes Hashtable.Add throw ArgumentException.
        ''' </summary>
        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable
            Dim objReader As OleDbDataReader
            Dim htResult As New Hashtable
            Dim obj As iclsInvoiceQueue

            objReader = GetDataReader(sWhere, sOrderBy)

            Do While objReader.Read
                obj = MapToObject(objReader)

                '******************************************
                'Specify the correct fields to added as
                'primary key to collection. These fields
                'should belong to the primary key
                '******************************************
                htResult.Add(objReader.GetInt32(0).ToString, obj)
            Loop

            objReader.Close()

            Return htResult

        End Function

        ''' <summary>
        ''' Builds a Dictionary from InvoiceNo (ordinal 0) to RefTransNo (ordinal 11) for the rows
        ''' that match sWhere. Rows (InvoiceNo 42, RefTransNo 310) and (43, 311), for example, give
        ''' {42:310, 43:311}. Both columns are read directly with GetInt32, so a row with a null
        ''' RefTransNo throws. A repeated InvoiceNo throws ArgumentException from Dictionary.Add.
        ''' </summary>
        Public Shared Function GetPrintedDictionary(ByVal sWhere As String, ByVal sOrderBy As String) As Dictionary(Of Integer, Integer)
            Dim objReader As OleDbDataReader
            Dim htResult As New Dictionary(Of Integer, Integer)
            Dim obj As iclsInvoiceQueue

            objReader = GetDataReader(sWhere, sOrderBy)

            ' The Try/Finally closes the reader even when a GetInt32 call or Add throws partway
            ' through the rows.
            Try
            Do While objReader.Read
                obj = MapToObject(objReader)

                '******************************************
                'Specify the correct fields to added as
                'primary key to collection. These fields
                'should belong to the primary key
                '******************************************
                htResult.Add(objReader.GetInt32(0), objReader.GetInt32(11))
            Loop

            Finally
                objReader.Close()
            End Try

            Return htResult

        End Function

        ''' <summary>
        ''' Returns all Invoice_Queue rows as iclsInvoiceQueue objects, with no filter and no ORDER
        ''' BY.
        ''' </summary>
        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function
        ''' <summary>
        ''' Same pattern as the other list loaders: one object per row, in the order the query
        ''' returns them, and an empty ArrayList when nothing matches.
        ''' </summary>
        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList
            Dim objReader As OleDbDataReader
            Dim arrResults As ArrayList
            Dim objInvoiceQueue As iclsInvoiceQueue

            objReader = GetDataReader(sWhere, sOrderBy)
            arrResults = New ArrayList

            Do While objReader.Read
                objInvoiceQueue = MapToObject(objReader)
                arrResults.Add(objInvoiceQueue)
            Loop

            objReader.Close()

            Return arrResults


        End Function
        ''' <summary>
        ''' Maps ordinals 0 to 14 of Invoice_Queue into a new iclsInvoiceQueue. InvoiceDate uses
        ''' GetDateTime. SubTotal, TotalGST, TotalPST and InvoiceTotal use GetDecimal. Printed and
        ''' Deleted are read as strings. Null columns are skipped and keep the object's initial
        ''' values.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsInvoiceQueue
            Dim objTmp As New iclsInvoiceQueue

            If Not rdr.IsDBNull(0) Then objTmp.InvoiceNo = rdr.GetInt32(0)
            If Not rdr.IsDBNull(1) Then objTmp.InvoiceDate = rdr.GetDateTime(1)
            If Not rdr.IsDBNull(2) Then objTmp.InvoiceNumber = rdr.GetString(2)
            If Not rdr.IsDBNull(3) Then objTmp.CompanyInfo = rdr.GetString(3)
            If Not rdr.IsDBNull(4) Then objTmp.CustomerInfo = rdr.GetString(4)
            If Not rdr.IsDBNull(5) Then objTmp.SubTotal = rdr.GetDecimal(5)
            If Not rdr.IsDBNull(6) Then objTmp.TotalGST = rdr.GetDecimal(6)
            If Not rdr.IsDBNull(7) Then objTmp.TotalPST = rdr.GetDecimal(7)
            If Not rdr.IsDBNull(8) Then objTmp.InvoiceTotal = rdr.GetDecimal(8)
            If Not rdr.IsDBNull(9) Then objTmp.Message = rdr.GetString(9)
            If Not rdr.IsDBNull(10) Then objTmp.Printed = rdr.GetString(10)
            ' RefTransNo sits at ordinal 11, the same position GetPrintedDictionary reads for its
            ' dictionary values.
            If Not rdr.IsDBNull(11) Then objTmp.RefTransNo = rdr.GetInt32(11)
            If Not rdr.IsDBNull(12) Then objTmp.PaymentMethod = rdr.GetString(12)
            If Not rdr.IsDBNull(13) Then objTmp.Comments = rdr.GetString(13)
            If Not rdr.IsDBNull(14) Then objTmp.Deleted = rdr.GetString(14)

            Return objTmp

        End Function
        ''' <summary>
        ''' Opens a reader over the filtered and ordered Invoice_Queue SELECT. The caller must close
        ''' it.
        ''' </summary>
        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function
        ''' <summary>
        ''' This column list must stay in step with MapToObject's ordinals 0 to 14 and with ordinal
        ''' 11 in GetPrintedDictionary. Moving a column would shift values into the wrong properties
        ''' or raise cast errors.
        ''' </summary>
        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
            Dim sSql As New Text.StringBuilder(500)

            sSql.Append("SELECT ")
            sSql.Append("InvoiceNo, InvoiceDate, InvoiceNumber, CompanyInfo, CustomerInfo, SubTotal, TotalGST, TotalPST, InvoiceTotal, Message, Printed, RefTransNo, PaymentMethod, Comments, Deleted ")
            sSql.Append("FROM Invoice_Queue")

            If Len(sWhere) > 0 Then sSql.Append(" WHERE " & sWhere)
            If Len(sOrderBy) > 0 Then sSql.Append(" ORDER BY " & sOrderBy)
            Return sSql.ToString

        End Function
    End Class

    ''' <summary>
    ''' Loads Invoice_Template rows keyed by InvoiceTemplateId. Each row holds show flags, X and Y
    ''' positions, three message lines, a logo scale and the logo bytes.
    ''' </summary>
    Private Class iprvInvoiceTemplate
        ''' <summary>
        ''' Returns the template whose InvoiceTemplateId matches, or Nothing. For 3 the query is
        ''' "SELECT * FROM Invoice_Template WHERE InvoiceTemplateId = 3". Only the first row read is
        ''' mapped.
        ''' </summary>
        Public Shared Function GetByKey(ByVal iInvoiceTemplateId As Integer) As iclsInvoiceTemplate
            Dim sSql As New System.Text.StringBuilder(500)
            Dim objClass As iclsInvoiceTemplate = Nothing
            Dim objReader As OleDbDataReader

            '******************************************
            'This function would not be generate
            'if your table does not have a primary key
            '******************************************

            sSql.Append("SELECT * FROM Invoice_Template")
            sSql.Append(" WHERE ")
            sSql.Append("InvoiceTemplateId = " & iInvoiceTemplateId.ToString(glbCulture.AppNeutral))
            ' Like the other key lookups, SELECT * relies on the table's physical column order
            ' matching MapToObject's ordinals.
            objReader = mobjImportDatahelper.GetDataReader(sSql.ToString)
            If objReader.Read Then
                objClass = MapToObject(objReader)
            End If
            objReader.Close()
            Return objClass

        End Function


        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable("", "")
        End Function

        ''' <summary>
        ''' Keys each template by the string form of InvoiceTemplateId, so template 3 is found under
        ''' "3". A repeated id in the result throws ArgumentException.
        ''' </summary>
        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable
            Dim objReader As OleDbDataReader
            Dim htResult As New Hashtable
            Dim obj As iclsInvoiceTemplate

            objReader = GetDataReader(sWhere, sOrderBy)

            Do While objReader.Read
                obj = MapToObject(objReader)

                '******************************************
                'Specify the correct fields to added as
                'primary key to collection. These fields
                'should belong to the primary key
                '******************************************
                htResult.Add(objReader.GetInt32(0).ToString, obj)
            Loop

            objReader.Close()

            Return htResult

        End Function

        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function
        ''' <summary>
        ''' Returns matching templates in query order. Pass sOrderBy, for example
        ''' "InvoiceTemplateName", to sort them.
        ''' </summary>
        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList
            Dim objReader As OleDbDataReader
            Dim arrResults As ArrayList
            Dim objInvoiceTemplate As iclsInvoiceTemplate

            objReader = GetDataReader(sWhere, sOrderBy)
            arrResults = New ArrayList

            Do While objReader.Read
                objInvoiceTemplate = MapToObject(objReader)
                arrResults.Add(objInvoiceTemplate)
            Loop

            objReader.Close()

            Return arrResults


        End Function
        ''' <summary>
        ''' Maps ordinals 0 to 29 into a new iclsInvoiceTemplate. The show flags at 4 to 10 are
        ''' strings. Positions at 11 to 24 and the scale at 28 use GetDouble. Messages at 25 to 27
        ''' are strings, and the logo is at 29.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsInvoiceTemplate
            Dim objTmp As New iclsInvoiceTemplate

            If Not rdr.IsDBNull(0) Then objTmp.InvoiceTemplateId = rdr.GetInt32(0)
            If Not rdr.IsDBNull(1) Then objTmp.InvoiceTemplateName = rdr.GetString(1)
            If Not rdr.IsDBNull(2) Then objTmp.InvoicePaperType = rdr.GetString(2)
            If Not rdr.IsDBNull(3) Then objTmp.InvoiceDateFormat = rdr.GetString(3)
            If Not rdr.IsDBNull(4) Then objTmp.CompanyLogoShow = rdr.GetString(4)
            If Not rdr.IsDBNull(5) Then objTmp.BusinessInformationShow = rdr.GetString(5)
            If Not rdr.IsDBNull(6) Then objTmp.GSTNumberShow = rdr.GetString(6)
            If Not rdr.IsDBNull(7) Then objTmp.InvoiceNumberShow = rdr.GetString(7)
            If Not rdr.IsDBNull(8) Then objTmp.BorderShow = rdr.GetString(8)
            If Not rdr.IsDBNull(9) Then objTmp.UnitPriceShow = rdr.GetString(9)
            If Not rdr.IsDBNull(10) Then objTmp.MessageShow = rdr.GetString(10)
            If Not rdr.IsDBNull(11) Then objTmp.CompanyLogoX = rdr.GetDouble(11)
            If Not rdr.IsDBNull(12) Then objTmp.CompanyLogoY = rdr.GetDouble(12)
            If Not rdr.IsDBNull(13) Then objTmp.BusinessInformationX = rdr.GetDouble(13)
            If Not rdr.IsDBNull(14) Then objTmp.BusinessInformationY = rdr.GetDouble(14)
            If Not rdr.IsDBNull(15) Then objTmp.GSTNumberX = rdr.GetDouble(15)
            If Not rdr.IsDBNull(16) Then objTmp.GSTNumberY = rdr.GetDouble(16)
            If Not rdr.IsDBNull(17) Then objTmp.InvoiceNumberX = rdr.GetDouble(17)
            If Not rdr.IsDBNull(18) Then objTmp.InvoiceNumberY = rdr.GetDouble(18)
            If Not rdr.IsDBNull(19) Then objTmp.InvoiceLabelX = rdr.GetDouble(19)
            If Not rdr.IsDBNull(20) Then objTmp.InvoiceLabelY = rdr.GetDouble(20)
            If Not rdr.IsDBNull(21) Then objTmp.DateX = rdr.GetDouble(21)
            If Not rdr.IsDBNull(22) Then objTmp.DateY = rdr.GetDouble(22)
            If Not rdr.IsDBNull(23) Then objTmp.CustomerInformationX = rdr.GetDouble(23)
            If Not rdr.IsDBNull(24) Then objTmp.CustomerInformationY = rdr.GetDouble(24)
            If Not rdr.IsDBNull(25) Then objTmp.InvoiceMessage1 = rdr.GetString(25)
            If Not rdr.IsDBNull(26) Then objTmp.InvoiceMessage2 = rdr.GetString(26)
            If Not rdr.IsDBNull(27) Then objTmp.InvoiceMessage3 = rdr.GetString(27)
            If Not rdr.IsDBNull(28) Then objTmp.CompanyLogoScale = rdr.GetDouble(28)
            ' The logo is read through Item and DirectCast to Byte(), so the provider must return
            ' a byte array for this column. Any other type throws InvalidCastException, while a
            ' null is skipped by the IsDBNull test.
            If Not rdr.IsDBNull(29) Then objTmp.CompanyLogo = DirectCast(rdr.Item(29), Byte())


            Return objTmp

        End Function
        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function
        ''' <summary>
        ''' Lists all 30 template columns in the order MapToObject reads them. CompanyLogo must
        ''' remain last at ordinal 29.
        ''' </summary>
        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
            Dim sSql As New Text.StringBuilder(500)

            sSql.Append("SELECT ")
            sSql.Append("InvoiceTemplateId, InvoiceTemplateName, InvoicePaperType, InvoiceDateFormat, CompanyLogoShow, BusinessInformationShow, GSTNumberShow, InvoiceNumberShow, BorderShow, UnitPriceShow, MessageShow, CompanyLogoX, CompanyLogoY, BusinessInformationX, BusinessInformationY, GSTNumberX, GSTNumberY, InvoiceNumberX, InvoiceNumberY, InvoiceLabelX, InvoiceLabelY, DateX, DateY, CustomerInformationX, CustomerInformationY, InvoiceMessage1, InvoiceMessage2, InvoiceMessage3, CompanyLogoScale, CompanyLogo ")
            sSql.Append("FROM Invoice_Template")

            If Len(sWhere) > 0 Then sSql.Append(" WHERE " & sWhere)
            If Len(sOrderBy) > 0 Then sSql.Append(" ORDER BY " & sOrderBy)
            Return sSql.ToString

        End Function
    End Class

    ''' <summary>
    ''' Reads Mandatory_Info, a row of account numbers for the fixed accounts. It checks those
    ''' accounts and returns one of them by setting name.
    ''' </summary>
    Private Class iprvMandatoryInfo
        ''' <summary>
        ''' Takes no key and adds no WHERE clause, so it maps whichever row the reader returns
        ''' first. When the table is empty it returns Nothing. Check and GetMandAcctNo both call it
        ''' on every use.
        ''' </summary>
        Public Shared Function GetByKey() As iclsMandatoryInfo
            Dim sSql As New System.Text.StringBuilder(500)
            Dim objClass As iclsMandatoryInfo = Nothing
            Dim objReader As OleDbDataReader

            '******************************************
            'This function would not be generate
            'if your table does not have a primary key
            '******************************************

            sSql.Append("SELECT * FROM Mandatory_Info")
            ' SELECT * means MapToObject's ordinals 0 to 10 rely on the table's column order.
            objReader = mobjImportDatahelper.GetDataReader(sSql.ToString)
            If objReader.Read Then
                objClass = MapToObject(objReader)
            End If
            objReader.Close()
            Return objClass

        End Function

        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable("", "")
        End Function

        ''' <summary>
        ''' Every row shares the key "0", so a second row makes Hashtable.Add throw
        ''' ArgumentException. One row gives a single entry.
        ''' </summary>
        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable
            Dim objReader As OleDbDataReader
            Dim htResult As New Hashtable
            Dim obj As iclsMandatoryInfo

            objReader = GetDataReader(sWhere, sOrderBy)

            Do While objReader.Read
                obj = MapToObject(objReader)

                '******************************************
                'Specify the correct fields to added as
                'primary key to collection. These fields
                'should belong to the primary key
                '******************************************
                htResult.Add("0", obj)
            Loop

            objReader.Close()

            Return htResult

        End Function

        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function
        ''' <summary>
        ''' Returns every matching Mandatory_Info row. This is the only loader here that keeps more
        ''' than one row of this table.
        ''' </summary>
        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList
            Dim objReader As OleDbDataReader
            Dim arrResults As ArrayList
            Dim objMandatoryInfo As iclsMandatoryInfo

            objReader = GetDataReader(sWhere, sOrderBy)
            arrResults = New ArrayList

            Do While objReader.Read
                objMandatoryInfo = MapToObject(objReader)
                arrResults.Add(objMandatoryInfo)
            Loop

            objReader.Close()

            Return arrResults


        End Function
        ''' <summary>
        ''' Reads ordinals 0 to 10, all with GetInt32. PSTPaidAcct comes last at 10, after
        ''' DepreciationExpenseAcct, to match the order in GetSelectString.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsMandatoryInfo
            Dim objTmp As New iclsMandatoryInfo

            If Not rdr.IsDBNull(0) Then objTmp.RetainedEarningsAcct = rdr.GetInt32(0)
            If Not rdr.IsDBNull(1) Then objTmp.CurrentEarningsAcct = rdr.GetInt32(1)
            If Not rdr.IsDBNull(2) Then objTmp.CapitalGainsAcct = rdr.GetInt32(2)
            If Not rdr.IsDBNull(3) Then objTmp.CapitalLossAcct = rdr.GetInt32(3)
            If Not rdr.IsDBNull(4) Then objTmp.GstReceivedAcct = rdr.GetInt32(4)
            If Not rdr.IsDBNull(5) Then objTmp.GstPaidAcct = rdr.GetInt32(5)
            If Not rdr.IsDBNull(6) Then objTmp.PSTReceivedAcct = rdr.GetInt32(6)
            If Not rdr.IsDBNull(7) Then objTmp.AccountsReceivableAcct = rdr.GetInt32(7)
            If Not rdr.IsDBNull(8) Then objTmp.AccountsPayableAcct = rdr.GetInt32(8)
            If Not rdr.IsDBNull(9) Then objTmp.DepreciationExpenseAcct = rdr.GetInt32(9)
            If Not rdr.IsDBNull(10) Then objTmp.PSTPaidAcct = rdr.GetInt32(10)

            Return objTmp

        End Function
        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function
        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
            Dim sSql As New Text.StringBuilder(500)

            sSql.Append("SELECT ")
            sSql.Append("RetainedEarningsAcct, CurrentEarningsAcct, CapitalGainsAcct, CapitalLossAcct, GstReceivedAcct, GstPaidAcct, PSTReceivedAcct, AccountsReceivableAcct, AccountsPayableAcct, DepreciationExpenseAcct, PSTPaidAcct ")
            sSql.Append("FROM Mandatory_Info")

            If Len(sWhere) > 0 Then sSql.Append(" WHERE " & sWhere)
            If Len(sOrderBy) > 0 Then sSql.Append(" ORDER BY " & sOrderBy)
            Return sSql.ToString

        End Function
        ''' <summary>
        ''' Looks up each of the eleven mandatory accounts with iprvAccounts.GetByKey and tests it
        ''' with iprvAccounts.IsPostable. At the first failure it writes that account number into
        ''' the ByRef iAcctNo and returns False. It returns True only when all eleven pass.
        ''' </summary>
        Public Shared Function Check(ByRef iAcctNo As Integer) As Boolean
            Dim objMandatoryInfo As New iclsMandatoryInfo

            Try
                objMandatoryInfo = GetByKey()
                With objMandatoryInfo
                    ' The checks run in a fixed order: payable, receivable, capital gains, capital
                    ' loss, current earnings, depreciation, GST received, PST received, retained
                    ' earnings, GST paid, PST paid. When several accounts fail, only the earliest
                    ' one in this order is reported.
                    If Not iprvAccounts.IsPostable(iprvAccounts.GetByKey(.AccountsPayableAcct)) Then
                        iAcctNo = .AccountsPayableAcct
                        Return False
                    End If
                    If Not iprvAccounts.IsPostable(iprvAccounts.GetByKey(.AccountsReceivableAcct)) Then
                        iAcctNo = .AccountsReceivableAcct
                        Return False
                    End If
                    If Not iprvAccounts.IsPostable(iprvAccounts.GetByKey(.CapitalGainsAcct)) Then
                        iAcctNo = .CapitalGainsAcct
                        Return False
                    End If
                    If Not iprvAccounts.IsPostable(iprvAccounts.GetByKey(.CapitalLossAcct)) Then
                        iAcctNo = .CapitalLossAcct
                        Return False
                    End If
                    If Not iprvAccounts.IsPostable(iprvAccounts.GetByKey(.CurrentEarningsAcct)) Then
                        iAcctNo = .CurrentEarningsAcct
                        Return False
                    End If
                    If Not iprvAccounts.IsPostable(iprvAccounts.GetByKey(.DepreciationExpenseAcct)) Then
                        iAcctNo = .DepreciationExpenseAcct
                        Return False
                    End If
                    If Not iprvAccounts.IsPostable(iprvAccounts.GetByKey(.GstReceivedAcct)) Then
                        iAcctNo = .GstReceivedAcct
                        Return False
                    End If
                    If Not iprvAccounts.IsPostable(iprvAccounts.GetByKey(.PSTReceivedAcct)) Then
                        iAcctNo = .PSTReceivedAcct
                        Return False
                    End If
                    If Not iprvAccounts.IsPostable(iprvAccounts.GetByKey(.RetainedEarningsAcct)) Then
                        iAcctNo = .RetainedEarningsAcct
                        Return False
                    End If
                    If Not iprvAccounts.IsPostable(iprvAccounts.GetByKey(.GstPaidAcct)) Then
                        iAcctNo = .GstPaidAcct
                        Return False
                    End If
                    If Not iprvAccounts.IsPostable(iprvAccounts.GetByKey(.PSTPaidAcct)) Then
                        iAcctNo = .PSTPaidAcct
                        Return False
                    End If

                End With
            Catch ex As Exception
                ' Any exception also returns False, for example the NullReferenceException when
                ' Mandatory_Info has no row. In that case iAcctNo is left as the caller passed it,
                ' since no failure branch ran.
                Return False
            End Try

            Return True
        End Function

        ''' <summary>
        ''' Maps a setting name such as "GstPaidAcct" to that account number from a fresh GetByKey
        ''' read. A name matching no Case falls past End Select and returns 0, the Integer default.
        ''' When the table is empty and the name matches, a NullReferenceException reaches the
        ''' caller.
        ''' </summary>
        Public Shared Function GetMandAcctNo(ByVal sMandatoryAccount As String) As Integer
            Dim objMandInfo As iclsMandatoryInfo

            objMandInfo = GetByKey()

            Select Case sMandatoryAccount
                Case "RetainedEarningsAcct"
                    Return objMandInfo.RetainedEarningsAcct
                Case "CurrentEarningsAcct"
                    Return objMandInfo.CurrentEarningsAcct
                Case "CapitalGainsAcct"
                    Return objMandInfo.CapitalGainsAcct
                Case "CapitalLossAcct"
                    Return objMandInfo.CapitalLossAcct
                Case "GstReceivedAcct"
                    Return objMandInfo.GstReceivedAcct
                Case "GstPaidAcct"
                    Return objMandInfo.GstPaidAcct
                Case "AccountsReceivableAcct"
                    Return objMandInfo.AccountsReceivableAcct
                Case "AccountsPayableAcct"
                    Return objMandInfo.AccountsPayableAcct
                Case "DepreciationExpenseAcct"
                    Return objMandInfo.DepreciationExpenseAcct
                Case "PSTReceivedAcct"
                    Return objMandInfo.PSTReceivedAcct
                Case "PSTPaidAcct"
                    Return objMandInfo.PSTPaidAcct
            End Select
        End Function

    End Class

    ''' <summary>
    ''' Reads Memorized_Details, whose rows are identified by the pair MemNo (Integer) and DetailNo
    ''' (Int16).
    ''' </summary>
    Private Class iprvMemorizedDetails
        ''' <summary>
        ''' Looks up one detail by both key parts and returns Nothing if absent. MemNo 7 with
        ''' DetailNo 3 gives "SELECT * FROM Memorized_Details WHERE MemNo = 7 AND DetailNo = 3".
        ''' </summary>
        Public Shared Function GetByKey(ByVal iMemNo As Integer, ByVal iDetailNo As Integer) As iclsMemorizedDetails
            Dim sSql As New System.Text.StringBuilder(500)
            Dim objClass As iclsMemorizedDetails = Nothing
            Dim objReader As OleDbDataReader

            '******************************************
            'This function would not be generate
            'if your table does not have a primary key
            '******************************************

            sSql.Append("SELECT * FROM Memorized_Details")
            sSql.Append(" WHERE ")
            sSql.Append("MemNo = " & iMemNo.ToString(glbCulture.AppNeutral) & " AND ")
            sSql.Append("DetailNo = " & iDetailNo.ToString(glbCulture.AppNeutral))
            ' As with the other SELECT * lookups, the column order of the table must match
            ' MapToObject's ordinals 0 to 15.
            objReader = mobjImportDatahelper.GetDataReader(sSql.ToString)
            If objReader.Read Then
                objClass = MapToObject(objReader)
            End If
            objReader.Close()
            Return objClass

        End Function


        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable("", "")
        End Function

        ''' <summary>
        ''' Keys each detail by MemNo and DetailNo joined with a comma, so MemNo 7, DetailNo 3 is
        ''' stored under "7,3". The comma keeps "1,23" and "12,3" apart. DetailNo is read with
        ''' GetInt16 to match its type in MapToObject.
        ''' </summary>
        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable
            Dim objReader As OleDbDataReader
            Dim htResult As New Hashtable
            Dim obj As iclsMemorizedDetails

            objReader = GetDataReader(sWhere, sOrderBy)

            Do While objReader.Read
                obj = MapToObject(objReader)

                '******************************************
                'Specify the correct fields to added as
                'primary key to collection. These fields
                'should belong to the primary key
                '******************************************
                htResult.Add(objReader.GetInt32(0).ToString & "," & objReader.GetInt16(1).ToString, obj)
            Loop

            objReader.Close()

            Return htResult

        End Function

        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function
        ''' <summary>
        ''' Returns details in query order. An sOrderBy of "MemNo, DetailNo", for example, groups
        ''' the lines of each memorized transaction in detail order.
        ''' </summary>
        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList
            Dim objReader As OleDbDataReader
            Dim arrResults As ArrayList
            Dim objMemorizedDetails As iclsMemorizedDetails

            objReader = GetDataReader(sWhere, sOrderBy)
            arrResults = New ArrayList

            Do While objReader.Read
                objMemorizedDetails = MapToObject(objReader)
                arrResults.Add(objMemorizedDetails)
            Loop

            objReader.Close()

            Return arrResults


        End Function
        ''' <summary>
        ''' Maps ordinals 0 to 15 into a new iclsMemorizedDetails. DetailNo is Int16 and Quantity is
        ''' Double. Amount, Total, GST and PST are Decimal, and the codes and flags are strings.
        ''' Nulls are skipped.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsMemorizedDetails
            Dim objTmp As New iclsMemorizedDetails

            If Not rdr.IsDBNull(0) Then objTmp.MemNo = rdr.GetInt32(0)
            If Not rdr.IsDBNull(1) Then objTmp.DetailNo = rdr.GetInt16(1)
            If Not rdr.IsDBNull(2) Then objTmp.TransDetailType = rdr.GetString(2)
            If Not rdr.IsDBNull(3) Then objTmp.AcctNo = rdr.GetInt32(3)
            If Not rdr.IsDBNull(4) Then objTmp.Description = rdr.GetString(4)
            If Not rdr.IsDBNull(5) Then objTmp.Quantity = rdr.GetDouble(5)
            If Not rdr.IsDBNull(6) Then objTmp.Amount = rdr.GetDecimal(6)
            If Not rdr.IsDBNull(7) Then objTmp.AddPST = rdr.GetString(7)
            If Not rdr.IsDBNull(8) Then objTmp.Total = rdr.GetDecimal(8)
            If Not rdr.IsDBNull(9) Then objTmp.GSTCode = rdr.GetString(9)
            If Not rdr.IsDBNull(10) Then objTmp.GST = rdr.GetDecimal(10)
            If Not rdr.IsDBNull(11) Then objTmp.GSTUsed = rdr.GetString(11)
            If Not rdr.IsDBNull(12) Then objTmp.AssetNo = rdr.GetInt32(12)
            If Not rdr.IsDBNull(13) Then objTmp.TaxCode = rdr.GetString(13)
            If Not rdr.IsDBNull(14) Then objTmp.PST = rdr.GetDecimal(14)
            If Not rdr.IsDBNull(15) Then objTmp.PSTUsed = rdr.GetString(15)

            Return objTmp

        End Function
        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function
        ''' <summary>
        ''' The column order here defines MapToObject's ordinals, and it also makes MemNo and
        ''' DetailNo ordinals 0 and 1 for the composite Hashtable key.
        ''' </summary>
        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
            Dim sSql As New Text.StringBuilder(500)

            sSql.Append("SELECT ")
            sSql.Append("MemNo, DetailNo, TransDetailType, AcctNo, Description, Quantity, Amount, AddPST, Total, GSTCode, GST, GSTUsed, AssetNo, TaxCode, PST, PSTUsed ")
            sSql.Append("FROM Memorized_Details")

            If Len(sWhere) > 0 Then sSql.Append(" WHERE " & sWhere)
            If Len(sOrderBy) > 0 Then sSql.Append(" ORDER BY " & sOrderBy)
            Return sSql.ToString

        End Function
    End Class

    Partial Private Class iprvMemorizedTrans

    End Class
End Class
End Namespace

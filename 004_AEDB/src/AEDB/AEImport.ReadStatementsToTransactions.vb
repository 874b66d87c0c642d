' Reads rows from the import tables RL1_Info, Statement_Detail, Statement_Info, Statement_Queue,
' T4_Info and Transactions into typed objects, all through the shared mobjImportDatahelper. In the
' classes with Get routines, GetHashTable and GetArrayList ask GetDataReader for a reader,
' GetSelectString builds the SELECT from a fixed column list plus optional WHERE and ORDER BY
' text, and MapToObject copies each row by column position into a new icls object before the
' reader is closed. GetByKey builds its own SELECT *, adding a key filter where it takes a key,
' and maps at most the first row. Because mapping is by position, each MapToObject and its class's
' column list must change together. iprvTransactions also offers single-value lookups for dates,
' tax reference numbers and the next transaction number.
Namespace AEDB
Partial Public Class AEImport
    Partial Private Class iprvRL1Info

#Region " Map to object "

        ''' <summary>
        ''' Copies one RL1_Info row into a new iclsRL1Info by column position, so ordinals 0 to 12
        ''' must follow the column list in GetSelectString. A NULL column leaves that property as
        ''' the new object holds it. The typed getters such as GetInt32 do not convert, so a column
        ''' whose provider type differs throws InvalidCastException. rdr is never reassigned, so
        ''' passing it ByRef changes nothing for the caller.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDb.OleDbDataReader) As iclsRL1Info
            Dim obj As New iclsRL1Info
            If Not rdr.IsDBNull(0) Then obj.RL1InfoID = rdr.GetInt32(0)
            If Not rdr.IsDBNull(1) Then obj.TransmitterNumber = rdr.GetString(1)
            If Not rdr.IsDBNull(2) Then obj.LanguageOfCommunication = rdr.GetString(2)
            If Not rdr.IsDBNull(3) Then obj.ContactName = rdr.GetString(3)
            If Not rdr.IsDBNull(4) Then obj.ContactAreaCode = rdr.GetString(4)
            If Not rdr.IsDBNull(5) Then obj.ContactTelephoneNumber = rdr.GetString(5)
            If Not rdr.IsDBNull(6) Then obj.ContactExtensionNumber = rdr.GetString(6)
            If Not rdr.IsDBNull(7) Then obj.ContactEmailAddress = rdr.GetString(7)
            If Not rdr.IsDBNull(8) Then obj.CurrentRL1Number = rdr.GetString(8)
            ' The two current-number columns differ in type: position 8 is read as text and
            ' position 9 as a 32-bit integer.
            If Not rdr.IsDBNull(9) Then obj.CurrentRL1NumberXML = rdr.GetInt32(9)
            If Not rdr.IsDBNull(10) Then obj.CurrentFileNumber = rdr.GetInt32(10)
            If Not rdr.IsDBNull(11) Then obj.TypeOfTransmitter = rdr.GetString(11)
            If Not rdr.IsDBNull(12) Then obj.AccountNumber = rdr.GetString(12)
            Return obj
        End Function

#End Region

#Region " Get data reader & Get dataset "

        ''' <summary>
        ''' Returns the open reader from the helper; the caller owns it and must Close it, as the
        ''' Get routines do after their loops.
        ''' </summary>
        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDb.OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function 'GetDataReader

        ''' <summary>
        ''' Runs the same query text as GetDataReader, but the helper returns the rows as a DataSet
        ''' and nothing is mapped into objects.
        ''' </summary>
        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
            'Get the data set
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function 'GetDataSet

        ''' <summary>
        ''' Builds the SELECT for RL1_Info. WHERE and ORDER BY are added only when their text is
        ''' non-empty, and Len returns 0 for Nothing, so Nothing also skips a clause. Example:
        ''' sWhere "RL1InfoID = 3" with sOrderBy "" gives "SELECT RL1InfoID, ... AccountNumber FROM
        ''' RL1_Info WHERE RL1InfoID = 3". The clause text is inserted exactly as given, so callers
        ''' pass complete SQL fragments.
        ''' </summary>
        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
            Dim sb As New System.Text.StringBuilder(500)

            'Build SQL statement
            sb.Append("SELECT ")
            ' The trailing space separates the last column from FROM; this column order fixes the
            ' ordinals MapToObject reads.
            sb.Append("RL1InfoID, TransmitterNumber, LanguageOfCommunication, ContactName, ContactAreaCode, ContactTelephoneNumber, ContactExtensionNumber, ContactEmailAddress, CurrentRL1Number, CurrentRL1NumberXML, CurrentFileNumber, TypeOfTransmitter, AccountNumber ")
            sb.Append("FROM RL1_Info")
            'Add WHERE
            If Len(sWhere) > 0 Then
                ' Each clause starts with a space because the FROM text ends without one.
                sb.Append(" WHERE " & sWhere)
            End If
            'Add ORDER BY
            If Len(sOrderBy) > 0 Then
                sb.Append(" ORDER BY " & sOrderBy)
            End If

            Return sb.ToString
        End Function 'GetSelectString

#End Region

    End Class 'iprvRL1Info

    ''' <summary>
    ''' Reads Statement_Detail rows, identified by the pair StatementNo and LineNo, into
    ''' iclsStatementDetail objects.
    ''' </summary>
    Private Class iprvStatementDetail

#Region " Get routines "

        ''' <summary>
        ''' Finds one detail line by statement and line number. Both numbers are formatted with
        ''' glbCulture.AppNeutral so no culture-specific characters enter the SQL. Returns Nothing
        ''' when no row matches and maps only the first row when several do.
        ''' </summary>
        Public Shared Function GetByKey(ByVal iStatementNo As Int32, ByVal iLineNo As Int32) As iclsStatementDetail
            Dim drTemp As OleDb.OleDbDataReader
            Dim sbSQL As New System.Text.StringBuilder(500)
            Dim objTemp As iclsStatementDetail = Nothing

            'Build SQL statement
            sbSQL.Append("SELECT * FROM Statement_Detail")
            sbSQL.Append(" WHERE ")
            sbSQL.Append("StatementNo = " & iStatementNo.ToString(glbCulture.AppNeutral) & " AND ")
            sbSQL.Append("LineNo = " & iLineNo.ToString(glbCulture.AppNeutral))

            'Execute and create object
            drTemp = mobjImportDatahelper.GetDataReader(sbSQL.ToString)
            ' SELECT * feeds MapToObject, which reads by position, so this path relies on the
            ' table's own column order matching StatementNo, LineNo, Date, Description,
            ' InvoiceNumber, Charges, Payments, Balance.
            If drTemp.Read Then
                objTemp = MapToObject(drTemp)
            End If
            ' Closing here releases the reader whether or not a row was found.
            drTemp.Close()
            Return objTemp
        End Function 'GetByKey


        ''' <summary>
        ''' Empty WHERE and ORDER BY strings make GetSelectString omit both clauses, so every row in
        ''' the table is loaded.
        ''' </summary>
        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable("", "")
        End Function
        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable
            Dim dr As OleDb.OleDbDataReader = GetDataReader(sWhere, sOrderBy)
            Dim objTemp As iclsStatementDetail
            Dim cHashTable As New Hashtable

            Do While dr.Read
                'Map 2 object
                objTemp = MapToObject(dr)
                'Add to hashtable
                cHashTable.Add(dr.GetInt32(0).ToString + "," + dr.GetInt32(1).ToString, objTemp)
            Loop
            dr.Close()

            'Return the object
            Return cHashTable
        End Function 'GetHashtable

        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function
        ''' <summary>
        ''' Keeps rows in reader order, so sOrderBy alone decides the list order. Unlike
        ''' GetHashTable, it accepts rows with repeated or NULL key columns.
        ''' </summary>
        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList
            Dim dr As OleDb.OleDbDataReader = GetDataReader(sWhere, sOrderBy)
            Dim objTemp As iclsStatementDetail
            Dim cArrayList As New ArrayList

            Do While dr.Read
                'Map 2 object
                objTemp = MapToObject(dr)
                'Add to array list
                cArrayList.Add(objTemp)
            Loop
            dr.Close()

            'Return the object
            Return cArrayList
        End Function 'GetArrayList

#End Region

#Region " Map to object "

        ''' <summary>
        ''' Position 2 is the bracketed [Date] column, read as text into DateFld, while Charges,
        ''' Payments and Balance at positions 5 to 7 are read as Decimal.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDb.OleDbDataReader) As iclsStatementDetail
            Dim obj As New iclsStatementDetail
            If Not rdr.IsDBNull(0) Then obj.StatementNo = rdr.GetInt32(0)
            If Not rdr.IsDBNull(1) Then obj.LineNo = rdr.GetInt32(1)
            If Not rdr.IsDBNull(2) Then obj.DateFld = rdr.GetString(2)
            If Not rdr.IsDBNull(3) Then obj.Description = rdr.GetString(3)
            If Not rdr.IsDBNull(4) Then obj.InvoiceNumber = rdr.GetString(4)
            If Not rdr.IsDBNull(5) Then obj.Charges = rdr.GetDecimal(5)
            If Not rdr.IsDBNull(6) Then obj.Payments = rdr.GetDecimal(6)
            If Not rdr.IsDBNull(7) Then obj.Balance = rdr.GetDecimal(7)

            Return obj
        End Function 'MapToObject

#End Region

#Region " Get data reader & Get dataset "

        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDb.OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function 'GetDataReader

        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
            'Get the data set
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function 'GetDataSet

        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
            Dim sb As New System.Text.StringBuilder(500)

            'Build SQL statement
            sb.Append("SELECT ")
            ' Date is bracketed so it is read as a column name rather than a keyword.
            sb.Append("StatementNo, LineNo, [Date], Description, InvoiceNumber, Charges, Payments, Balance ")
            sb.Append("FROM Statement_Detail")
            'Add WHERE
            If Len(sWhere) > 0 Then
                sb.Append(" WHERE " & sWhere)
            End If
            'Add ORDER BY
            If Len(sOrderBy) > 0 Then
                sb.Append(" ORDER BY " & sOrderBy)
            End If

            Return sb.ToString
        End Function 'GetSelectString

#End Region

    End Class 'iprvStatementDetail

    ''' <summary>
    ''' Reads Statement_Info, which this code treats as a single row of statement settings: GetByKey
    ''' takes no key, and the hashtable uses one fixed key.
    ''' </summary>
    Private Class iprvStatementInfo

#Region " Get routines "

        ''' <summary>
        ''' Has no WHERE clause: it maps the first row the query returns, or returns Nothing when
        ''' the table is empty.
        ''' </summary>
        Public Shared Function GetByKey() As iclsStatementInfo
            Dim drTemp As OleDb.OleDbDataReader
            Dim sbSQL As New System.Text.StringBuilder(500)
            Dim objTemp As iclsStatementInfo = Nothing

            'Build SQL statement
            sbSQL.Append("SELECT * FROM Statement_Info")

            'Execute and create object
            drTemp = mobjImportDatahelper.GetDataReader(sbSQL.ToString)
            If drTemp.Read Then
                objTemp = MapToObject(drTemp)
            End If
            drTemp.Close()

            Return objTemp
        End Function 'GetByKey


        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable("", "")
        End Function
        ''' <summary>
        ''' Every row is added under the same key "0", so at most one row can be loaded; a second
        ''' row makes Hashtable.Add throw ArgumentException.
        ''' </summary>
        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable
            Dim dr As OleDb.OleDbDataReader = GetDataReader(sWhere, sOrderBy)
            Dim objTemp As iclsStatementInfo
            Dim cHashTable As New Hashtable

            Do While dr.Read
                'Map 2 object
                objTemp = MapToObject(dr)
                'Add to hashtable
                cHashTable.Add("0", objTemp)
            Loop
            dr.Close()

            'Return the object
            Return cHashTable
        End Function 'GetHashtable

        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function
        ''' <summary>
        ''' The list has no key, so unlike GetHashTable it returns every row of the table.
        ''' </summary>
        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList
            Dim dr As OleDb.OleDbDataReader = GetDataReader(sWhere, sOrderBy)
            Dim objTemp As iclsStatementInfo
            Dim cArrayList As New ArrayList

            Do While dr.Read
                'Map 2 object
                objTemp = MapToObject(dr)
                'Add to array list
                cArrayList.Add(objTemp)
            Loop
            dr.Close()

            'Return the object
            Return cArrayList
        End Function 'GetArrayList

#End Region

#Region " Map to object "

        ''' <summary>
        ''' StatementNumToPrint at position 2 is read as a 16-bit integer; every other column here
        ''' is read as text.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDb.OleDbDataReader) As iclsStatementInfo
            Dim obj As New iclsStatementInfo
            If Not rdr.IsDBNull(0) Then obj.ComputerStatements = rdr.GetString(0)
            If Not rdr.IsDBNull(1) Then obj.StatementFormUsed = rdr.GetString(1)
            If Not rdr.IsDBNull(2) Then obj.StatementNumToPrint = rdr.GetInt16(2)
            If Not rdr.IsDBNull(3) Then obj.StatementPrintCoName = rdr.GetString(3)
            If Not rdr.IsDBNull(4) Then obj.StatementPrintMessage = rdr.GetString(4)
            If Not rdr.IsDBNull(5) Then obj.StatementMessage = rdr.GetString(5)
            If Not rdr.IsDBNull(6) Then obj.StatementPrinterName = rdr.GetString(6)
            If Not rdr.IsDBNull(7) Then obj.StatementDeleteAfterPrint = rdr.GetString(7)
            If Not rdr.IsDBNull(8) Then obj.StatementsQueued = rdr.GetString(8)

            Return obj
        End Function 'MapToObject

#End Region

#Region " Get data reader & Get dataset "

        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDb.OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function 'GetDataReader

        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
            'Get the data set
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function 'GetDataSet

        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
            Dim sb As New System.Text.StringBuilder(500)

            'Build SQL statement
            sb.Append("SELECT ")
            sb.Append("ComputerStatements, StatementFormUsed, StatementNumToPrint, StatementPrintCoName, StatementPrintMessage, StatementMessage, StatementPrinterName, StatementDeleteAfterPrint, StatementsQueued ")
            sb.Append("FROM Statement_Info")
            'Add WHERE
            If Len(sWhere) > 0 Then
                sb.Append(" WHERE " & sWhere)
            End If
            'Add ORDER BY
            If Len(sOrderBy) > 0 Then
                sb.Append(" ORDER BY " & sOrderBy)
            End If

            Return sb.ToString
        End Function 'GetSelectString

#End Region

    End Class 'iprvStatementInfo

    ''' <summary>
    ''' Reads Statement_Queue rows keyed by StatementNo into iclsStatementQueue objects.
    ''' </summary>
    Private Class iprvStatementQueue

#Region " Get routines "

        ''' <summary>
        ''' Returns the queued statement with this number, or Nothing when none matches; only the
        ''' first row read is mapped.
        ''' </summary>
        Public Shared Function GetByKey(ByVal iStatementNo As Int32) As iclsStatementQueue
            Dim drTemp As OleDb.OleDbDataReader
            Dim sbSQL As New System.Text.StringBuilder(500)
            Dim objTemp As iclsStatementQueue = Nothing

            'Build SQL statement
            sbSQL.Append("SELECT * FROM Statement_Queue")
            sbSQL.Append(" WHERE ")
            sbSQL.Append("StatementNo = " & iStatementNo.ToString(glbCulture.AppNeutral))

            'Execute and create object
            drTemp = mobjImportDatahelper.GetDataReader(sbSQL.ToString)
            If drTemp.Read Then
                objTemp = MapToObject(drTemp)
            End If
            drTemp.Close()
            Return objTemp
        End Function 'GetByKey


        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable("", "")
        End Function
        ''' <summary>
        ''' The key is StatementNo as text, so 45 gives "45". A NULL StatementNo makes GetInt32
        ''' throw, and a repeated one makes Add throw.
        ''' </summary>
        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable
            Dim dr As OleDb.OleDbDataReader = GetDataReader(sWhere, sOrderBy)
            Dim objTemp As iclsStatementQueue
            Dim cHashTable As New Hashtable

            Do While dr.Read
                'Map 2 object
                objTemp = MapToObject(dr)
                'Add to hashtable
                cHashTable.Add(dr.GetInt32(0).ToString, objTemp)
            Loop
            dr.Close()

            'Return the object
            Return cHashTable
        End Function 'GetHashtable

        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function
        ''' <summary>
        ''' List counterpart of GetHashTable; rows are kept in query order, with no uniqueness
        ''' needed on StatementNo.
        ''' </summary>
        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList
            Dim dr As OleDb.OleDbDataReader = GetDataReader(sWhere, sOrderBy)
            Dim objTemp As iclsStatementQueue
            Dim cArrayList As New ArrayList

            Do While dr.Read
                'Map 2 object
                objTemp = MapToObject(dr)
                'Add to array list
                cArrayList.Add(objTemp)
            Loop
            dr.Close()

            'Return the object
            Return cArrayList
        End Function 'GetArrayList

#End Region

#Region " Map to object "

        ''' <summary>
        ''' StatementDate is read as DateTime, PrevBal and CurBal as Decimal, and RefTransNo at
        ''' position 8 as a 32-bit integer; the remaining columns are text.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDb.OleDbDataReader) As iclsStatementQueue
            Dim obj As New iclsStatementQueue
            If Not rdr.IsDBNull(0) Then obj.StatementNo = rdr.GetInt32(0)
            If Not rdr.IsDBNull(1) Then obj.StatementDate = rdr.GetDateTime(1)
            If Not rdr.IsDBNull(2) Then obj.CompanyInfo = rdr.GetString(2)
            If Not rdr.IsDBNull(3) Then obj.CustomerInfo = rdr.GetString(3)
            If Not rdr.IsDBNull(4) Then obj.PrevBal = rdr.GetDecimal(4)
            If Not rdr.IsDBNull(5) Then obj.CurBal = rdr.GetDecimal(5)
            If Not rdr.IsDBNull(6) Then obj.Message = rdr.GetString(6)
            If Not rdr.IsDBNull(7) Then obj.Printed = rdr.GetString(7)
            If Not rdr.IsDBNull(8) Then obj.RefTransNo = rdr.GetInt32(8)
            If Not rdr.IsDBNull(9) Then obj.Deleted = rdr.GetString(9)

            Return obj
        End Function 'MapToObject

#End Region

#Region " Get data reader & Get dataset "

        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDb.OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function 'GetDataReader

        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
            'Get the data set
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function 'GetDataSet

        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
            Dim sb As New System.Text.StringBuilder(500)

            'Build SQL statement
            sb.Append("SELECT ")
            sb.Append("StatementNo, StatementDate, CompanyInfo, CustomerInfo, PrevBal, CurBal, Message, Printed, RefTransNo, Deleted ")
            sb.Append("FROM Statement_Queue")
            'Add WHERE
            If Len(sWhere) > 0 Then
                sb.Append(" WHERE " & sWhere)
            End If
            'Add ORDER BY
            If Len(sOrderBy) > 0 Then
                sb.Append(" ORDER BY " & sOrderBy)
            End If

            Return sb.ToString
        End Function 'GetSelectString

#End Region

    End Class 'iprvStatementQueue

    ''' <summary>
    ''' Reads T4_Info rows keyed by T4InfoID, with the same query, mapping and loading pattern as
    ''' the other classes.
    ''' </summary>
    Private Class iprvT4Info

#Region " Get routines "

        ''' <summary>
        ''' Returns the T4_Info row with this ID, or Nothing when none matches.
        ''' </summary>
        Public Shared Function GetByKey(ByVal iT4InfoID As Int32) As iclsT4Info
            Dim drTemp As OleDb.OleDbDataReader
            Dim sbSQL As New System.Text.StringBuilder(500)
            Dim objTemp As iclsT4Info = Nothing

            'Build SQL statement
            sbSQL.Append("SELECT * FROM T4_Info")
            sbSQL.Append(" WHERE ")
            sbSQL.Append("T4InfoID = " & iT4InfoID.ToString(glbCulture.AppNeutral))

            'Execute and create object
            drTemp = mobjImportDatahelper.GetDataReader(sbSQL.ToString)
            If drTemp.Read Then
                objTemp = MapToObject(drTemp)
            End If
            drTemp.Close()
            Return objTemp
        End Function 'GetByKey


        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable("", "")
        End Function
        ''' <summary>
        ''' The key is T4InfoID as text, so a repeated or NULL ID throws during the load.
        ''' </summary>
        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable
            Dim dr As OleDb.OleDbDataReader = GetDataReader(sWhere, sOrderBy)
            Dim objTemp As iclsT4Info
            Dim cHashTable As New Hashtable

            Do While dr.Read
                'Map 2 object
                objTemp = MapToObject(dr)
                'Add to hashtable
                cHashTable.Add(dr.GetInt32(0).ToString, objTemp)
            Loop
            dr.Close()

            'Return the object
            Return cHashTable
        End Function 'GetHashtable

        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function
        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList
            Dim dr As OleDb.OleDbDataReader = GetDataReader(sWhere, sOrderBy)
            Dim objTemp As iclsT4Info
            Dim cArrayList As New ArrayList

            Do While dr.Read
                'Map 2 object
                objTemp = MapToObject(dr)
                'Add to array list
                cArrayList.Add(objTemp)
            Loop
            dr.Close()

            'Return the object
            Return cArrayList
        End Function 'GetArrayList

#End Region

#Region " Map to object "

        ''' <summary>
        ''' Shares its contact fields with RL1_Info, but SubmissionReferenceID at position 1 shifts
        ''' them one place later. For example, TransmitterNumber is ordinal 2 here and 1 in the RL1
        ''' mapping.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDb.OleDbDataReader) As iclsT4Info
            Dim obj As New iclsT4Info
            If Not rdr.IsDBNull(0) Then obj.T4InfoID = rdr.GetInt32(0)
            If Not rdr.IsDBNull(1) Then obj.SubmissionReferenceID = rdr.GetString(1)
            If Not rdr.IsDBNull(2) Then obj.TransmitterNumber = rdr.GetString(2)
            If Not rdr.IsDBNull(3) Then obj.LanguageOfCommunication = rdr.GetString(3)
            If Not rdr.IsDBNull(4) Then obj.ContactName = rdr.GetString(4)
            If Not rdr.IsDBNull(5) Then obj.ContactAreaCode = rdr.GetString(5)
            If Not rdr.IsDBNull(6) Then obj.ContactTelephoneNumber = rdr.GetString(6)
            If Not rdr.IsDBNull(7) Then obj.ContactExtensionNumber = rdr.GetString(7)
            If Not rdr.IsDBNull(8) Then obj.ContactEmailAddress = rdr.GetString(8)
            If Not rdr.IsDBNull(9) Then obj.Proprietor1SIN = rdr.GetString(9)
            If Not rdr.IsDBNull(10) Then obj.Proprietor2SIN = rdr.GetString(10)
            If Not rdr.IsDBNull(11) Then obj.AccountNumber = rdr.GetString(11)

            Return obj
        End Function 'MapToObject

#End Region

#Region " Get data reader & Get dataset "

        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDb.OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function 'GetDataReader

        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
            'Get the data set
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function 'GetDataSet

        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
            Dim sb As New System.Text.StringBuilder(500)

            'Build SQL statement
            sb.Append("SELECT ")
            ' This column order fixes ordinals 0 to 11 in MapToObject.
            sb.Append("T4InfoID, SubmissionReferenceID, TransmitterNumber, LanguageOfCommunication, ContactName, ContactAreaCode, ContactTelephoneNumber, ContactExtensionNumber, ContactEmailAddress, Proprietor1SIN, Proprietor2SIN, AccountNumber ")
            sb.Append("FROM T4_Info")
            'Add WHERE
            If Len(sWhere) > 0 Then
                sb.Append(" WHERE " & sWhere)
            End If
            'Add ORDER BY
            If Len(sOrderBy) > 0 Then
                sb.Append(" ORDER BY " & sOrderBy)
            End If

            Return sb.ToString
        End Function 'GetSelectString

#End Region

    End Class 'iprvT4Info

    ''' <summary>
    ''' Reads Transactions rows and adds single-value lookups: a document date, the earliest and
    ''' latest transaction dates for a tax return, a transaction number by tax reference, and the
    ''' next transaction number.
    ''' </summary>
    Private Class iprvTransactions

#Region " Get routines "

        ''' <summary>
        ''' Returns the transaction with this number, or Nothing when none matches.
        ''' </summary>
        Public Shared Function GetByKey(ByVal iTransactionNo As Int32) As iclsTransactions
            Dim drTemp As OleDb.OleDbDataReader
            Dim sbSQL As New System.Text.StringBuilder(500)
            Dim objTemp As iclsTransactions = Nothing

            'Build SQL statement
            sbSQL.Append("SELECT * FROM Transactions")
            sbSQL.Append(" WHERE ")
            sbSQL.Append("TransactionNo = " & iTransactionNo.ToString(glbCulture.AppNeutral))

            'Execute and create object
            drTemp = mobjImportDatahelper.GetDataReader(sbSQL.ToString)
            If drTemp.Read Then
                objTemp = MapToObject(drTemp)
            End If
            drTemp.Close()
            Return objTemp
        End Function 'GetByKey


        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable("", "")
        End Function
        ''' <summary>
        ''' The key is TransactionNo as text, so a repeated or NULL TransactionNo throws during the
        ''' load.
        ''' </summary>
        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable
            Dim dr As OleDb.OleDbDataReader = GetDataReader(sWhere, sOrderBy)
            Dim objTemp As iclsTransactions
            Dim cHashTable As New Hashtable

            Do While dr.Read
                'Map 2 object
                objTemp = MapToObject(dr)
                'Add to hashtable
                cHashTable.Add(dr.GetInt32(0).ToString, objTemp)
            Loop
            dr.Close()

            'Return the object
            Return cHashTable
        End Function 'GetHashtable

        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function
        ''' <summary>
        ''' List counterpart of GetHashTable; rows follow sOrderBy, for example "TransactionNo" for
        ''' ascending numbers.
        ''' </summary>
        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList
            Dim dr As OleDb.OleDbDataReader = GetDataReader(sWhere, sOrderBy)
            Dim objTemp As iclsTransactions
            Dim cArrayList As New ArrayList

            Do While dr.Read
                'Map 2 object
                objTemp = MapToObject(dr)
                'Add to array list
                cArrayList.Add(objTemp)
            Loop
            dr.Close()

            'Return the object
            Return cArrayList
        End Function 'GetArrayList

#End Region

#Region " Map to object "

        ''' <summary>
        ''' Reads 28 columns by position, 0 to 27, with types that vary per column. The dates are at
        ''' 1 and 27, the Decimal Amount at 6, the 16-bit integers at 7, 9, 10 and 26, and the
        ''' Double rates at 22 and 23. The rest are Int32 or text. Changing the column list in
        ''' GetSelectString means renumbering these reads.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDb.OleDbDataReader) As iclsTransactions
            Dim obj As New iclsTransactions
            If Not rdr.IsDBNull(0) Then obj.TransactionNo = rdr.GetInt32(0)
            If Not rdr.IsDBNull(1) Then obj.DateFld = rdr.GetDateTime(1)
            If Not rdr.IsDBNull(2) Then obj.Type = rdr.GetString(2)
            If Not rdr.IsDBNull(3) Then obj.OpenBal = rdr.GetString(3)
            If Not rdr.IsDBNull(4) Then obj.Number = rdr.GetString(4)
            If Not rdr.IsDBNull(5) Then obj.Description = rdr.GetString(5)
            If Not rdr.IsDBNull(6) Then obj.Amount = rdr.GetDecimal(6)
            If Not rdr.IsDBNull(7) Then obj.PeriodNo = rdr.GetInt16(7)
            If Not rdr.IsDBNull(8) Then obj.RevTransNo = rdr.GetInt32(8)
            If Not rdr.IsDBNull(9) Then obj.GSTRefNo = rdr.GetInt16(9)
            If Not rdr.IsDBNull(10) Then obj.PSTRefNo = rdr.GetInt16(10)
            If Not rdr.IsDBNull(11) Then obj.Source = rdr.GetString(11)
            If Not rdr.IsDBNull(12) Then obj.PaymentMethod = rdr.GetString(12)
            If Not rdr.IsDBNull(13) Then obj.NonReversable = rdr.GetString(13)
            If Not rdr.IsDBNull(14) Then obj.HistoricalTransNo = rdr.GetInt32(14)
            If Not rdr.IsDBNull(15) Then obj.RowID = rdr.GetString(15)
            If Not rdr.IsDBNull(16) Then obj.OriginalNo = rdr.GetInt32(16)
            If Not rdr.IsDBNull(17) Then obj.NameAddress = rdr.GetString(17)
            If Not rdr.IsDBNull(18) Then obj.CardNo = rdr.GetInt32(18)
            If Not rdr.IsDBNull(19) Then obj.PrintInvoice = rdr.GetString(19)
            If Not rdr.IsDBNull(20) Then obj.QueueInvoice = rdr.GetString(20)
            If Not rdr.IsDBNull(21) Then obj.PSACardNo = rdr.GetInt32(21)
            If Not rdr.IsDBNull(22) Then obj.GSTRate = rdr.GetDouble(22)
            If Not rdr.IsDBNull(23) Then obj.PSTRate = rdr.GetDouble(23)
            If Not rdr.IsDBNull(24) Then obj.PSTBasis = rdr.GetString(24)
            If Not rdr.IsDBNull(25) Then obj.PSTDetail = rdr.GetString(25)
            If Not rdr.IsDBNull(26) Then obj.Version = rdr.GetInt16(26)
            If Not rdr.IsDBNull(27) Then obj.OriginalDate = rdr.GetDateTime(27)

            Return obj
        End Function 'MapToObject

#End Region

#Region " Get data reader & Get dataset "

        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDb.OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function 'GetDataReader

        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
            'Get the data set
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function 'GetDataSet

        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
            Dim sb As New System.Text.StringBuilder(500)

            'Build SQL statement
            sb.Append("SELECT ")
            ' [Date] and [Number] are bracketed so they are taken as column names.
            sb.Append("TransactionNo, [Date], Type, OpenBal, [Number], Description, Amount, PeriodNo, RevTransNo, GSTRefNo, PSTRefNo, Source, PaymentMethod, NonReversable, HistoricalTransNo, RowID, OriginalNo, NameAddress, CardNo, PrintInvoice, QueueInvoice, PSACardNo, GSTRate, PSTRate, PSTBasis, PSTDetail, Version, OriginalDate ")
            sb.Append("FROM Transactions")
            'Add WHERE
            If Len(sWhere) > 0 Then
                sb.Append(" WHERE " & sWhere)
            End If
            'Add ORDER BY
            If Len(sOrderBy) > 0 Then
                sb.Append(" ORDER BY " & sOrderBy)
            End If

            Return sb.ToString
        End Function 'GetSelectString

#End Region

        ''' <summary>
        ''' Returns the Date of transaction iDocumentNo. A zero number, no matching row and any
        ''' exception all yield Nothing, which for a Date is its default value, DateTime.MinValue.
        ''' Callers therefore cannot tell these cases apart by the result. On an exception the
        ''' message is also shown through utlMsg.
        ''' </summary>
        Public Shared Function gdtDC_DocDate(ByVal iDocumentNo As Integer) As Date
            Dim dsSelect As DataSet
            Dim strSQL As String

            Try
                If iDocumentNo = 0 Then
                    gdtDC_DocDate = Nothing
                    Exit Function
                End If

                'Get data set
                strSQL = "SELECT [Date]"
                strSQL = strSQL & " FROM Transactions"
                ' The Integer is concatenated as plain digits, so 1024 gives "WHERE (TransactionNo
                ' = 1024);".
                strSQL = strSQL & " WHERE (TransactionNo = " & iDocumentNo & ");"

                dsSelect = mobjImportDatahelper.GetDataset(strSQL)

                ' Expects the helper's DataSet to name its result table "Table". If no such table
                ' exists, the lookup yields Nothing, the Rows access throws, and the Catch returns
                ' Nothing.
                If dsSelect.Tables("Table").Rows.Count = 0 Then
                    gdtDC_DocDate = Nothing
                    Exit Function
                End If

                ' Item returns an Object that is converted to Date on assignment. A NULL Date
                ' arrives as DBNull, the conversion throws, and the Catch turns that into Nothing.
                gdtDC_DocDate = dsSelect.Tables("Table").Rows(0).Item("Date")

            Catch excError As Exception

                utlMsg.ShowMessage(excError.Message, "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None, "", "")
                gdtDC_DocDate = Nothing

            End Try

        End Function
        ''' <summary>
        ''' Returns the latest Transactions.Date among transactions that have a detail row assigned
        ''' to tax return iTaxReturnNo. A zero return number returns Nothing without querying, and
        ''' any exception is shown and also gives Nothing.
        ''' </summary>
        Public Shared Function MaximumTaxRemittanceDate(ByVal iTaxReturnNo As Integer, ByVal intTaxType As Integer) As Date
            Dim dateRemitDate As Date
            Dim strSQL As String
            Dim strField As String
            Dim intRows As Integer

            ' intTaxType picks the detail column: 1 for GST, 2 for PST, and any other value falls
            ' back to GST. For example, (iTaxReturnNo 7, intTaxType 2) gives WHERE
            ' (([Transactions_Details].[PSTReturnNo] = 7)).
            Select Case intTaxType
                Case 1
                    strField = "GSTReturnNo"
                Case 2
                    strField = "PSTReturnNo"
                Case Else
                    strField = "GSTReturnNo"
            End Select

            Try
                If iTaxReturnNo = 0 Then
                    MaximumTaxRemittanceDate = Nothing
                    Exit Function
                End If

                strSQL = "SELECT MAX([Transactions].[Date]) AS MAX_DATE"
                strSQL = strSQL & " FROM [Transactions]"
                ' The join repeats a transaction once per matching detail row, which does not
                ' change MAX.
                strSQL = strSQL & " INNER JOIN [Transactions_Details] ON [Transactions].[TransactionNo] = [Transactions_Details].[TransactionNo]"

                strSQL = strSQL & " WHERE (([Transactions_Details].[" & strField & "] = " & iTaxReturnNo & "));"

                ' The single MAX_DATE value comes through the helper's GetItemDateTime, which
                ' decides what is returned when no transaction matches and MAX yields NULL.
                dateRemitDate = mobjImportDatahelper.GetItemDateTime(strSQL)

                MaximumTaxRemittanceDate = dateRemitDate

            Catch excError As Exception

                utlMsg.ShowMessage(excError.Message, "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None, "", "")
                MaximumTaxRemittanceDate = Nothing

            End Try

        End Function
        ''' <summary>
        ''' Mirror of MaximumTaxRemittanceDate using MIN: returns the earliest transaction date for
        ''' the return, with the same column choice, zero check and error handling.
        ''' </summary>
        Public Shared Function MinimumTaxRemittanceDate(ByVal iTaxReturnNo As Integer, ByVal intTaxType As Integer) As Date
            Dim dateRemitDate As Date
            Dim strSQL As String
            Dim strField As String
            Dim intRows As Integer

            Select Case intTaxType
                Case 1
                    strField = "GSTReturnNo"
                Case 2
                    strField = "PSTReturnNo"
                Case Else
                    strField = "GSTReturnNo"
            End Select

            Try
                If iTaxReturnNo = 0 Then
                    MinimumTaxRemittanceDate = Nothing
                    Exit Function
                End If

                ' Only the aggregate changes from the maximum query; the join and filter are built
                ' the same way.
                strSQL = "SELECT MIN([Transactions].[Date]) AS MIN_DATE"
                strSQL = strSQL & " FROM [Transactions]"
                strSQL = strSQL & " INNER JOIN [Transactions_Details] ON [Transactions].[TransactionNo] = [Transactions_Details].[TransactionNo]"

                strSQL = strSQL & " WHERE (([Transactions_Details].[" & strField & "] = " & iTaxReturnNo & "));"

                dateRemitDate = mobjImportDatahelper.GetItemDateTime(strSQL)

                MinimumTaxRemittanceDate = dateRemitDate

            Catch excError As Exception

                utlMsg.ShowMessage(excError.Message, "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None, "", "")
                MinimumTaxRemittanceDate = Nothing

            End Try

        End Function

        ''' <summary>
        ''' sTaxType is prefixed to "RefNo" to form the column name, so "GST" queries GSTRefNo and
        ''' "PST" queries PSTRefNo, the two such columns in Transactions. For example, ("PST", 15)
        ''' gives WHERE (PSTRefNo = 15);. Unlike the date lookups, there is no Try here, so errors
        ''' reach the caller.
        ''' </summary>
        Public Shared Function GetTransNoByTaxRefNo(ByVal sTaxType As String, ByVal iRefNo As Integer) As Integer
            Dim sbSQL As String

            'Get transaction number
            sbSQL = "SELECT TransactionNo"
            sbSQL = sbSQL & " FROM Transactions"
            sbSQL = sbSQL & " WHERE (" & sTaxType & "RefNo = " & iRefNo & ");"

            GetTransNoByTaxRefNo = mobjImportDatahelper.GetItemInteger(sbSQL)

        End Function
        ''' <summary>
        ''' Asks the helper for the next TransactionNo value in Transactions, then raises any result
        ''' below 1 to 1. For example, 0 or -1 becomes 1, so the number handed out is always at
        ''' least 1.
        ''' </summary>
        Public Shared Function GetNextTransactionsNo() As Integer
            Dim intRtn As Integer

            'Get next number
            intRtn = mobjImportDatahelper.GetSequence("Transactions", "TransactionNo")
            If intRtn < 1 Then intRtn = 1

            GetNextTransactionsNo = intRtn

        End Function
    End Class 'iprvTransactions

End Class
End Namespace

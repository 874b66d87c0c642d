' Builds Access-style SQL filter text (hash-delimited dates, -1 for true) that picks out payroll
' detail lines due for remittance, and reads Records, Repair_Log, Report_Column_Settings and
' RL1_Info rows into typed objects. Remittance callers pass a type plus either a date range or a
' year, month and period length. The period overloads turn that into a first-of-month to
' end-of-month range and call the date overloads, which assemble the WHERE text that GetArrayList
' or a direct query then runs. The single-table classes share one pattern: GetSelectString fixes
' the column order, MapToObject reads by that position, and each reader is closed once read.
Imports System.Data.OleDb
Imports System.Text

Namespace AEDB
Partial Public Class AEImport

    Partial Private Class iprvRecordDetails

        ''' <summary>
        ''' Returns a WHERE fragment over [Record_Details] without the WHERE keyword. For the
        ''' deduction types it keeps only Type 'D' lines whose Remitted flag equals blnRemitted and
        ''' whose parent record is posted with a ChequeDate inside the range. The line's deduction
        ''' must also have a liability account and a SourceDeduction code in the set for
        ''' intRemitType. With the default blnRemitted=False only lines not yet remitted match.
        ''' </summary>
        Private Function GetRemitWhere(intRemitType As genmPayrollRemittanceType, dtmFrom As Date, dtmTo As Date, Optional strTag As String = "", Optional blnRemitted As Boolean = False) As String
            Dim strReturn As String
            ' A record counts as posted only when Posted is exactly "Y"; GetWCBRemitWhere and
            ' GetRemitHSFPay test the same literal.
            Dim strTagged As String = "Y"

            strReturn = "[Record_Details].[Type] = " & DbString("D") & " AND "
            strReturn = strReturn & "[Record_Details].[Remitted] = " & DbString(blnRemitted) & " AND "
            strReturn = strReturn & "[Record_Details].[RecordNo] IN "
            ' The parent-record test is written as RecordNo IN (subquery), so the fragment needs
            ' no join to Records.
            strReturn = strReturn & "    (SELECT [RecordNo] FROM [Records] WHERE [Posted] = " & DbString(strTagged) & " AND "
            strReturn = strReturn & "        [ChequeDate] BETWEEN "
            ' The backslashes make the slashes literal, so the date is written as yyyy/MM/dd
            ' inside # delimiters whatever the culture's date separator is. BETWEEN includes both
            ' end dates.
            strReturn = strReturn & "             #" & Format(dtmFrom, "yyyy\/MM\/dd") & "# AND "
            strReturn = strReturn & "             #" & Format(dtmTo, "yyyy\/MM\/dd") & "#) AND "
            strReturn = strReturn & "[Record_Details].[DeductionNo] IN "
            ' Only deductions with a nonzero LiabilityAcctNo can match.
            strReturn = strReturn & "    (SELECT [DeductionNo] FROM [Deductions] WHERE [LiabilityAcctNo] <> 0 AND "
            strReturn = strReturn & "        [SourceDeduction] IN ("

            Select Case intRemitType
                Case genmPayrollRemittanceType.CRA
                    ' Each deduction branch supplies the SourceDeduction codes for its remittance
                    ' type and then the closing brackets. Here "))" ends both the IN list and the
                    ' Deductions subquery.
                    strReturn = strReturn & DbString("C") & ", "
                    strReturn = strReturn & DbString("E") & ", "
                    strReturn = strReturn & DbString("F") & ", "
                    strReturn = strReturn & DbString("P") & ", "
                    strReturn = strReturn & DbString("A")
                    strReturn = strReturn & "))"
                ' The deduction text built above is replaced here, not extended. blnRemitted then
                ' tests Records.WCBRemitted rather than Record_Details.Remitted, and no Type 'D'
                ' condition applies.
                Case genmPayrollRemittanceType.WCB
                    ' A WCB remittance holds WCB pay types and benefits, not deductions, so it
                    ' takes the WCB filter, with strTag holding the province.
                    strReturn = GetWCBRemitWhere(strTag, dtmFrom, dtmTo, blnRemitted)
                ' Quebec uses the codes D, G, Q and B instead of the CRA set; "))" again closes
                ' the IN list and the Deductions subquery.
                Case genmPayrollRemittanceType.Quebec
                    strReturn = strReturn & DbString("D") & ", "
                    strReturn = strReturn & DbString("G") & ", "
                    strReturn = strReturn & DbString("Q") & ", "
                    strReturn = strReturn & DbString("B")
                    strReturn = strReturn & "))"
                ' A custom remittance matches only SourceDeduction 'N' plus a Tag equal to strTag.
                ' The single ")" closes the Deductions subquery, so the Tag test sits inside it.
                Case genmPayrollRemittanceType.Custom
                    strReturn = strReturn & DbString("N") & ") AND "
                    strReturn = strReturn & "[Tag] = " & DbString(strTag)
                    strReturn = strReturn & ")"
            End Select

            Return strReturn
        End Function

        ''' <summary>
        ''' Turns a period ending in intMonth into a date range. Example: intMonth 6 with
        ''' intPeriodLength 3 runs from DateSerial(intYear, 4, 1) to day 30 of month 6. When the
        ''' start month falls below 1, DateSerial rolls into the previous year: intMonth 2 with
        ''' length 3 starts on day 1 of month 12 of intYear-1. intMonth must be 1 to 12, since
        ''' Date.DaysInMonth throws otherwise.
        ''' </summary>
        Private Function GetRemitWhere(intRemitType As genmPayrollRemittanceType, intYear As Integer, intMonth As Integer, intPeriodLength As Integer, Optional strTag As String = "", Optional blnRemitted As Boolean = False) As String
            Dim dtmFrom As Date = DateSerial(intYear, intMonth - (intPeriodLength - 1), 1)
            Dim dtmTo As Date = DateSerial(intYear, intMonth, Date.DaysInMonth(intYear, intMonth))

            Return GetRemitWhere(intRemitType, dtmFrom, dtmTo, strTag, blnRemitted)
        End Function

        ''' <summary>
        ''' Runs the deduction or WCB filter through GetArrayList with an empty ORDER BY, so the
        ''' detail objects come back in whatever order the database yields.
        ''' </summary>
        Public Function GetRemitArrayList(intType As genmPayrollRemittanceType, dtmFrom As Date, dtmTo As Date, Optional strTag As String = "", Optional blnRemitted As Boolean = False) As ArrayList
            Return GetArrayList(GetRemitWhere(intType, dtmFrom, dtmTo, strTag, blnRemitted), "")
        End Function

        ''' <summary>
        ''' Runs the WCB filter for one province directly, bypassing the remittance type switch in
        ''' GetRemitWhere.
        ''' </summary>
        Public Function GetWCBRemitArrayList(strProvince As String, dtmFrom As Date, dtmTo As Date, Optional strTag As String = "", Optional blnRemitted As Boolean = False) As ArrayList
            Return GetArrayList(GetWCBRemitWhere(strProvince, dtmFrom, dtmTo, blnRemitted), "")
        End Function

        ''' <summary>
        ''' Period form of the WCB list; the year, month and period length become a date range in
        ''' the overload below.
        ''' </summary>
        Public Function GetWCBRemitArrayList(strProvince As String, intYear As Integer, intMonth As Integer, intPeriod As Integer, Optional blnRemitted As Boolean = False) As ArrayList
            Return GetArrayList(GetWCBRemitWhere(strProvince, intYear, intMonth, intPeriod, blnRemitted), "")
        End Function

        ''' <summary>
        ''' Same month arithmetic as the period GetRemitWhere: months intMonth-intPeriodLength+1
        ''' through intMonth, from day 1 to that month's last day.
        ''' </summary>
        Private Function GetWCBRemitWhere(strProvince As String, intYear As Integer, intMonth As Integer, intPeriodLength As Integer, Optional blnRemitted As Boolean = False) As String
            Dim dtmFrom As Date = DateSerial(intYear, intMonth - (intPeriodLength - 1), 1)
            Dim dtmTo As Date = DateSerial(intYear, intMonth, Date.DaysInMonth(intYear, intMonth))

            Return GetWCBRemitWhere(strProvince, dtmFrom, dtmTo, blnRemitted)
        End Function

        ''' <summary>
        ''' Selects detail lines that count toward WCB: a pay type or benefit flagged WCB, or any
        ''' Type 'V' line. The outer brackets keep those three ORs together ahead of the ANDs. The
        ''' parent record must be posted, cheque-dated in range and have WCBRemitted equal to
        ''' blnRemitted. Its employee must have a positive WCBRate and a TaxTable equal to
        ''' strProvince. Remitted status is tracked per record here, not per detail line as with
        ''' deductions.
        ''' </summary>
        Private Function GetWCBRemitWhere(strProvince As String, dtmFrom As Date, dtmTo As Date, Optional blnRemitted As Boolean = False) As String
            Dim strReturn As String
            Dim strTagged As String = "Y"

            strReturn = "([Record_Details].[PayTypeNo] IN "
            strReturn = strReturn & "    (SELECT [PayTypeNo] FROM [PayTypes] WHERE [WCB] = " & DbString(True) & ") OR "
            strReturn = strReturn & "[Record_Details].[BenefitNo] IN "
            strReturn = strReturn & "    (SELECT [BenefitNo] FROM [Benefits] WHERE [WCB] = " & DbString(True) & ") OR "
            strReturn = strReturn & "[Record_Details].[Type] = " & DbString("V") & ") AND "
            strReturn = strReturn & "[Record_Details].[RecordNo] IN "
            strReturn = strReturn & "    (SELECT [RecordNo] FROM [Records] WHERE [Posted] = " & DbString(strTagged) & " AND "
            strReturn = strReturn & "        [ChequeDate] BETWEEN "
            strReturn = strReturn & "             #" & Format(dtmFrom, "yyyy\/MM\/dd") & "# AND "
            strReturn = strReturn & "             #" & Format(dtmTo, "yyyy\/MM\/dd") & "# AND "
            strReturn = strReturn & "        [WCBRemitted] = " & DbString(blnRemitted) & " AND "
            strReturn = strReturn & "        [EmployeeNo] IN (SELECT [EmployeeNo] FROM [Employees] "
            strReturn = strReturn & "               WHERE [WCBRate] > " & DbString(0D) & " AND "
            ' The final "))" closes both the Employees subquery and the Records subquery.
            strReturn = strReturn & "                     [TaxTable] = " & DbString(strProvince) & "))"

            Return strReturn

        End Function

        ''' <summary>
        ''' Finds the cheque dates holding WCB work, grouped by the employee's TaxTable, across all
        ''' provinces. A posted, in-range record with the requested WCBRemitted value qualifies if
        ''' any of its detail lines is a WCB pay type, a WCB benefit or Type 'V'. The result maps
        ''' each TaxTable string to an ArrayList of Date values. Rows arrive sorted by TaxTable then
        ''' ChequeDate, so each list is ascending; the Hashtable keys themselves have no order. No
        ''' matching rows gives an empty Hashtable.
        ''' </summary>
        Public Function GetWCBDates(dtmFrom As Date, dtmTo As Date, Optional blnRemitted As Boolean = False) As Hashtable
            Dim objDates As New Hashtable
            Dim datTemp As DataSet
            Dim strSQL As String
            Dim arrValue As ArrayList

            strSQL = "SELECT [Employees].[TaxTable], [Records].[ChequeDate] "
            strSQL = strSQL & "FROM [Records] INNER JOIN [Employees] ON [Records].[EmployeeNo] = [Employees].[EmployeeNo] "
            strSQL = strSQL & "WHERE "
            strSQL = strSQL & "[Employees].[WCBRate] > " & DbString(0D) & " AND "
            strSQL = strSQL & "[Posted] = " & DbString("Y") & " AND "
            strSQL = strSQL & "[ChequeDate] BETWEEN "
            strSQL = strSQL & "     #" & Format(dtmFrom, "yyyy\/MM\/dd") & "# AND "
            strSQL = strSQL & "     #" & Format(dtmTo, "yyyy\/MM\/dd") & "# AND "
            ' "AND (" opens a bracket that the "))" after the Type 'V' test closes together with
            ' the Record_Details subquery, so the three OR tests stay inside the subquery.
            strSQL = strSQL & "[WCBRemitted] = " & DbString(blnRemitted) & " AND ("
            strSQL = strSQL & "[RecordNo] IN (SELECT [RecordNo] FROM [Record_Details] WHERE "
            strSQL = strSQL & "     [PayTypeNo] IN (SELECT [PayTypeNo] FROM [PayTypes] WHERE [WCB] = " & DbString(True) & ") OR "
            strSQL = strSQL & "     [BenefitNo] IN (SELECT [BenefitNo] FROM [Benefits] WHERE [WCB] = " & DbString(True) & ") OR "
            strSQL = strSQL & "     [Type] = " & DbString("V") & ")) "
            ' GROUP BY returns each TaxTable and ChequeDate pair once.
            strSQL = strSQL & "GROUP BY [Employees].[TaxTable], [Records].[ChequeDate] "
            strSQL = strSQL & "ORDER BY [Employees].[TaxTable], [Records].[ChequeDate] "

            datTemp = mobjImportDatahelper.GetDataset(strSQL)

            For Each drwrow As DataRow In datTemp.Tables(0).Rows
                ' The province's list is created on first sight, so the lookup below always finds
                ' one.
                If Not objDates.ContainsKey(CStr(drwrow(0))) Then
                    objDates.Add(CStr(drwrow(0)), New ArrayList)
                End If

                ' Hashtable values are Object, so the list is cast back before dates are added to
                ' it.
                arrValue = CType(objDates(CStr(drwrow(0))), ArrayList)
                If Not arrValue.Contains(CDate(drwrow(1))) Then
                    arrValue.Add(CDate(drwrow(1)))
                End If
            Next

            Return objDates
        End Function


        ''' <summary>
        ''' Quotes a string for SQL by doubling embedded single quotes, e.g. a'b becomes 'a''b'.
        ''' </summary>
        Private Function DbString(s As String) As String
            Return "'" & Replace(s, "'", "''") & "'"
        End Function

        ''' <summary>
        ''' Access stores True as -1, so booleans are written as the numeric literals -1 and 0.
        ''' </summary>
        Private Function DbString(blnValue As Boolean) As String
            If blnValue Then
                Return "-1"
            Else
                Return "0"
            End If
        End Function

        ''' <summary>
        ''' Integers and decimals are formatted with glbCulture.AppNeutral rather than the thread's
        ''' default formatting.
        ''' </summary>
        Private Function DbString(intValue As Integer) As String
            Return intValue.ToString(glbCulture.AppNeutral)
        End Function

        Private Function DbString(d As Decimal) As String
            Return d.ToString(glbCulture.AppNeutral)
        End Function


        ''' <summary>
        ''' Sums Amount over one record's detail lines that are either HSF-flagged pay type or
        ''' benefit lines or Type 'V' lines. The inner brackets pair the HSF = 'Y' test with the pay
        ''' type/benefit test, so Type 'V' lines count whatever their HSF value. The RecordNo
        ''' condition applies to both branches. The value comes straight from GetItemDecimal.
        ''' </summary>
        Public Function GetRemitHSFPay(intRecordNo As Integer) As Decimal
            Dim decAmount As Decimal
            Dim strSQL As String
            Dim strTagged As String = "Y"

            strSQL = "SELECT Sum([Amount]) AS SumOfAmount "
            strSQL = strSQL & "FROM [Record_Details] "
            strSQL = strSQL & "WHERE "
            strSQL = strSQL & "((([PayTypeNo] > 0 OR [BenefitNo] > 0) AND [HSF] = " & DbString(strTagged) & ") OR "
            strSQL = strSQL & "[Type] = " & DbString("V") & ") AND "
            strSQL = strSQL & "[RecordNo] = " & DbString(intRecordNo)
            decAmount = mobjImportDatahelper.GetItemDecimal(strSQL)

            Return decAmount

        End Function

        ''' <summary>
        ''' Period counterpart of GetRemitArrayList; the range comes from the period GetRemitWhere
        ''' overload.
        ''' </summary>
        Public Function GetRemitArrayList(intRemitType As genmPayrollRemittanceType, intYear As Integer, intMonth As Integer, intPeriod As Integer, Optional strTag As String = "", Optional blnRemitted As Boolean = False) As ArrayList
            Return GetArrayList(GetRemitWhere(intRemitType, intYear, intMonth, intPeriod, strTag, blnRemitted), "")
        End Function

        ''' <summary>
        ''' HSF import list: the period is converted by the overload below, and the resulting filter
        ''' runs through GetArrayList.
        ''' </summary>
        Public Function GetRemitArrayListHSFImport(intYear As Integer, intMonth As Integer, intPeriod As Integer, Optional blnRemitted As Boolean = False) As ArrayList
            Return GetArrayList(GetRemitWhereHSFImport(intYear, intMonth, intPeriod, blnRemitted), "")
        End Function

        ''' <summary>
        ''' Same period-to-range rule as the other period overloads, feeding the date form of
        ''' GetRemitWhereHSFImport.
        ''' </summary>
        Private Function GetRemitWhereHSFImport(intYear As Integer, intMonth As Integer, intPeriodLength As Integer, Optional blnRemitted As Boolean = False) As String
            Dim dtmFrom As Date = DateSerial(intYear, intMonth - (intPeriodLength - 1), 1)
            Dim dtmTo As Date = DateSerial(intYear, intMonth, Date.DaysInMonth(intYear, intMonth))

            Return GetRemitWhereHSFImport(dtmFrom, dtmTo, blnRemitted)
        End Function


        ''' <summary>
        ''' Lists every year from the earliest to the latest cheque year in Records, including years
        ''' between them that have no cheques. Example: cheques only in years Y and Y+2 give Y, Y+1,
        ''' Y+2. When both bounds come back as 0, the loop runs once for 0 and the Nothing test (0
        ''' for Integer) skips it, giving an empty list.
        ''' </summary>
        Public Function GetPayrollRemittanceYears() As List(Of Integer)
            Dim intMinYear As Integer
            Dim intMaxYear As Integer

            ' GetMinYear and GetMaxYear are instance methods, so an iprvRecords object is created
            ' to call them.
            Dim objRecords As New iprvRecords
            Dim lstReturn As List(Of Integer)
            Dim intYear As Integer

            lstReturn = New List(Of Integer)

            intMinYear = objRecords.GetMinYear
            intMaxYear = objRecords.GetMaxYear

            For intYear = intMinYear To intMaxYear
                If Not intYear = Nothing Then
                    lstReturn.Add(intYear)
                End If
            Next

            Return lstReturn

        End Function

    End Class

    ''' <summary>
    ''' Data access for the Records table. Shared readers map rows to iclsRecords, and instance
    ''' methods give the cheque-year bounds and the cheque dates for a remittance. Its GetRemitWhere
    ''' and GetWCBRemitWhere build the same filters as those in iprvRecordDetails, keyed by
    ''' cneRemitType.
    ''' </summary>
    Private Class iprvRecords
#Region "Single-table data access module"

        ''' <summary>
        ''' Returns the iclsRecords for one RecordNo, or Nothing when no row matches. SELECT * is
        ''' read by position in MapToObject, so the table's column order must match the list in
        ''' GetSelectString.
        ''' </summary>
        Public Shared Function GetByKey(iRecordNo As Integer) As iclsRecords
            Dim dtrData As OleDbDataReader
            Dim objData As iclsRecords

            Dim sbSQL As New StringBuilder(500)
            objData = Nothing

            sbSQL.Append("SELECT * FROM Records")
            sbSQL.Append(" WHERE ")
            'recordNo is integer, and nodelimiters are required
            sbSQL.Append("RecordNo = " & iRecordNo.ToString(glbCulture.AppNeutral))
            dtrData = mobjImportDatahelper.GetDataReader(sbSQL.ToString)
            If dtrData.Read Then
                objData = MapToObject(dtrData)
            End If
            ' An open OleDbDataReader keeps its connection busy, so it is closed before the object
            ' is returned.
            dtrData.Close()

            Return objData
        End Function

        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable("", "")
        End Function

        ''' <summary>
        ''' Keys each object by its RecordNo as text, so record 42 is found under "42", not the
        ''' integer 42. Hashtable.Add throws on a repeated key, so the WHERE text must not yield the
        ''' same RecordNo twice.
        ''' </summary>
        Public Shared Function GetHashTable(sWhere As String, sOrderBy As String) As Hashtable
            Dim oReader As OleDbDataReader
            Dim objReturn As Hashtable
            Dim objData As iclsRecords

            oReader = GetDataReader(sWhere, sOrderBy)
            objReturn = New Hashtable
            While oReader.Read
                objData = MapToObject(oReader)
                'recordNo is integer, and nodelimiters are required
                objReturn.Add(oReader.GetInt32(0).ToString, objData)
            End While
            oReader.Close()

            Return objReturn
        End Function

        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function

        ''' <summary>
        ''' sWhere and sOrderBy go in without their keywords; empty strings leave the clauses out.
        ''' </summary>
        Public Shared Function GetArrayList(sWhere As String, sOrderBy As String) As ArrayList
            Dim oReader As OleDbDataReader
            Dim arlReturn As ArrayList
            Dim objData As iclsRecords

            oReader = GetDataReader(sWhere, sOrderBy)
            arlReturn = New ArrayList
            While oReader.Read
                objData = MapToObject(oReader)
                arlReturn.Add(objData)
            End While
            oReader.Close()

            Return arlReturn
        End Function

        ''' <summary>
        ''' Reads columns by ordinal in the order GetSelectString lists them; a DBNull column leaves
        ''' the property at its default. WCBRate is read as a Double and converted to Decimal, while
        ''' the other amounts are read as Decimal. The database column types must therefore match
        ''' these getters, or the reader throws InvalidCastException.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsRecords
            Dim objData As New iclsRecords

            If Not rdr.IsDBNull(0) Then
                objData.RecordNo = rdr.GetInt32(0)
            End If
            If Not rdr.IsDBNull(1) Then
                objData.PayPeriodEndDate = rdr.GetDateTime(1)
            End If
            If Not rdr.IsDBNull(2) Then
                objData.ChequeType = rdr.GetString(2)
            End If
            If Not rdr.IsDBNull(3) Then
                objData.EmployeeNo = rdr.GetInt32(3)
            End If
            If Not rdr.IsDBNull(4) Then
                objData.ChequeDate = rdr.GetDateTime(4)
            End If
            If Not rdr.IsDBNull(5) Then
                objData.ChequeNumber = rdr.GetString(5)
            End If
            If Not rdr.IsDBNull(6) Then
                objData.NetAmt = rdr.GetDecimal(6)
            End If
            If Not rdr.IsDBNull(7) Then
                objData.GrossAmt = rdr.GetDecimal(7)
            End If
            If Not rdr.IsDBNull(8) Then
                objData.Posted = rdr.GetString(8)
            End If
            If Not rdr.IsDBNull(9) Then
                objData.RefTransNo = rdr.GetInt32(9)
            End If
            If Not rdr.IsDBNull(10) Then
                objData.RevRecNo = rdr.GetInt32(10)
            End If
            If Not rdr.IsDBNull(11) Then
                objData.WCBRemitted = rdr.GetBoolean(11)
            End If
            If Not rdr.IsDBNull(12) Then
                objData.WCBTaxTable = rdr.GetString(12)
            End If
            If Not rdr.IsDBNull(13) Then
                objData.WCBEligibleWages = rdr.GetDecimal(13)
            End If
            If Not rdr.IsDBNull(14) Then
                objData.WCBRate = CDec(rdr.GetDouble(14))
            End If
            If Not rdr.IsDBNull(15) Then
                objData.WCBAmount = rdr.GetDecimal(15)
            End If

            Return objData
        End Function

        'build select string for the datareader
        Private Shared Function GetDataReader(sWhere As String, sOrderBy As String) As OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function

        'build select string for the dataset
        Private Shared Function GetDataSet(sWhere As String, sOrderBy As String) As DataSet
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function

        ''' <summary>
        ''' Fixes the column order MapToObject depends on; changing this list means changing the
        ''' ordinals there.
        ''' </summary>
        Private Shared Function GetSelectString(sWhere As String, sOrderBy As String) As String
            Dim sbSQL As New StringBuilder(500)

            sbSQL.Append("SELECT ")
            sbSQL.Append("RecordNo, PayPeriodEndDate, ChequeType, EmployeeNo, ChequeDate, ChequeNumber, NetAmt, GrossAmt, Posted, RefTransNo, RevRecNo, WCBRemitted, WCBTaxTable, WCBEligibleWages, WCBRate, WCBAmount ")
            sbSQL.Append("FROM Records")
            If Len(sWhere) > 0 Then
                sbSQL.Append(" WHERE " & sWhere)
            End If
            If Len(sOrderBy) > 0 Then
                sbSQL.Append(" ORDER BY " & sOrderBy)
            End If

            Return sbSQL.ToString
        End Function

        ''' <summary>
        ''' Returns the year of the earliest ChequeDate, or 0 when the helper hands back
        ''' cndtEmptyDate.
        ''' </summary>
        Public Function GetMinYear() As Integer
            Dim datMin As Date
            Dim strSQL As String

            strSQL = "SELECT MIN([ChequeDate]) FROM [Records]"
            datMin = mobjImportDatahelper.GetItemDateTime(strSQL)

            If datMin = cndtEmptyDate Then
                Return 0
            Else
                Return datMin.Year
            End If
        End Function

        ''' <summary>
        ''' Returns the year of the latest ChequeDate, or 0 on cndtEmptyDate, as GetMinYear does.
        ''' </summary>
        Public Function GetMaxYear() As Integer
            Dim datMax As Date
            Dim strSQL As String

            strSQL = "SELECT MAX([ChequeDate]) FROM [Records]"
            datMax = mobjImportDatahelper.GetItemDateTime(strSQL)

            If datMax = cndtEmptyDate Then
                Return 0
            Else
                Return datMax.Year
            End If
        End Function

        ''' <summary>
        ''' Lists in ascending order each distinct ChequeDate that has at least one detail line
        ''' matching the remittance filter. The join lets the fragment's [Record_Details] references
        ''' resolve. A record with several matching lines still gives one date because of DISTINCT.
        ''' </summary>
        Public Function GetRemitDates(intRemitType As cneRemitType, dtmFrom As Date, dtmTo As Date, Optional strTag As String = "", Optional blnRemitted As Boolean = False) As ArrayList
            Dim arlReturn As ArrayList
            Dim strSQL As String

            strSQL = "SELECT DISTINCT [ChequeDate] FROM [Records] INNER JOIN "
            strSQL = strSQL & "[Record_Details] ON [Records].[RecordNo] = [Record_Details].[RecordNo] WHERE "
            strSQL = strSQL & GetRemitWhere(intRemitType, dtmFrom, dtmTo, strTag, blnRemitted)
            strSQL = strSQL & " ORDER BY [ChequeDate]"

            arlReturn = mobjImportDatahelper.GetArrayListDateTime(strSQL)

            Return arlReturn
        End Function

        ''' <summary>
        ''' Keyed by cneRemitType: iCRA takes codes C, E, F, P, A; iQuebec takes D, G, Q, B; iTag
        ''' takes N with a Tag match; iWCB replaces the text with the WCB filter below.
        ''' </summary>
        Private Function GetRemitWhere(intRemitType As cneRemitType, dtmFrom As Date, dtmTo As Date, Optional strTag As String = "", Optional blnRemitted As Boolean = False) As String
            Dim strReturn As String
            Dim strTagged As String = "Y"

            strReturn = "[Record_Details].[Type] = " & DbString("D") & " AND "
            strReturn = strReturn & "[Record_Details].[Remitted] = " & DbString(blnRemitted) & " AND "
            strReturn = strReturn & "[Record_Details].[RecordNo] IN "
            strReturn = strReturn & "    (SELECT [RecordNo] FROM [Records] WHERE [Posted] = " & DbString(strTagged) & " AND "
            strReturn = strReturn & "        [ChequeDate] BETWEEN "
            strReturn = strReturn & "             #" & Format(dtmFrom, "yyyy\/MM\/dd") & "# AND "
            strReturn = strReturn & "             #" & Format(dtmTo, "yyyy\/MM\/dd") & "#) AND "
            strReturn = strReturn & "[Record_Details].[DeductionNo] IN "
            strReturn = strReturn & "    (SELECT [DeductionNo] FROM [Deductions] WHERE [LiabilityAcctNo] <> 0 AND "
            strReturn = strReturn & "        [SourceDeduction] IN ("

            Select Case intRemitType
                Case cneRemitType.iCRA
                    strReturn = strReturn & DbString("C") & ", "
                    strReturn = strReturn & DbString("E") & ", "
                    strReturn = strReturn & DbString("F") & ", "
                    strReturn = strReturn & DbString("P") & ", "
                    strReturn = strReturn & DbString("A")
                    strReturn = strReturn & "))"
                Case cneRemitType.iWCB
                    strReturn = GetWCBRemitWhere(strTag, dtmFrom, dtmTo, blnRemitted)
                Case cneRemitType.iQuebec
                    strReturn = strReturn & DbString("D") & ", "
                    strReturn = strReturn & DbString("G") & ", "
                    strReturn = strReturn & DbString("Q") & ", "
                    strReturn = strReturn & DbString("B")
                    strReturn = strReturn & "))"
                Case cneRemitType.iTag
                    strReturn = strReturn & DbString("N") & ") AND "
                    strReturn = strReturn & "[Tag] = " & DbString(strTag)
                    strReturn = strReturn & ")"
            End Select

            Return strReturn
        End Function

        ''' <summary>
        ''' Takes the default blnRemitted, so only records whose WCBRemitted is False match.
        ''' </summary>
        Public Function GetWCBRemitReportArrayList(strProvince As String, intYear As Integer, intMonth As Integer, intPeriodLength As Integer) As ArrayList
            Return GetArrayList(GetWCBRemitWhere(strProvince, intYear, intMonth, intPeriodLength), "")
        End Function

        Private Function GetWCBRemitWhere(strProvince As String, intYear As Integer, intMonth As Integer, intPeriodLength As Integer, Optional blnRemitted As Boolean = False) As String
            Dim dtmFrom As Date = DateSerial(intYear, intMonth - (intPeriodLength - 1), 1)
            Dim dtmTo As Date = DateSerial(intYear, intMonth, Date.DaysInMonth(intYear, intMonth))

            Return GetWCBRemitWhere(strProvince, dtmFrom, dtmTo, blnRemitted)
        End Function

        ''' <summary>
        ''' Same WCB filter as in iprvRecordDetails: a WCB pay type, WCB benefit or Type 'V' line,
        ''' on a posted, in-range record for a positive-rate employee in strProvince.
        ''' </summary>
        Private Function GetWCBRemitWhere(strProvince As String, dtmFrom As Date, dtmTo As Date, Optional blnRemitted As Boolean = False) As String
            Dim strReturn As String
            Dim strTagged As String = "Y"

            strReturn = "([Record_Details].[PayTypeNo] IN "
            strReturn = strReturn & "    (SELECT [PayTypeNo] FROM [PayTypes] WHERE [WCB] = " & DbString(True) & ") OR "
            strReturn = strReturn & "[Record_Details].[BenefitNo] IN "
            strReturn = strReturn & "    (SELECT [BenefitNo] FROM [Benefits] WHERE [WCB] = " & DbString(True) & ") OR "
            strReturn = strReturn & "[Record_Details].[Type] = " & DbString("V") & ") AND "
            strReturn = strReturn & "[Record_Details].[RecordNo] IN "
            strReturn = strReturn & "    (SELECT [RecordNo] FROM [Records] WHERE [Posted] = " & DbString(strTagged) & " AND "
            strReturn = strReturn & "        [ChequeDate] BETWEEN "
            strReturn = strReturn & "             #" & Format(dtmFrom, "yyyy\/MM\/dd") & "# AND "
            strReturn = strReturn & "             #" & Format(dtmTo, "yyyy\/MM\/dd") & "# AND "
            strReturn = strReturn & "        [WCBRemitted] = " & DbString(blnRemitted) & " AND "
            strReturn = strReturn & "        [EmployeeNo] IN (SELECT [EmployeeNo] FROM [Employees] "
            strReturn = strReturn & "               WHERE [WCBRate] > " & DbString(0D) & " AND "
            strReturn = strReturn & "                     [TaxTable] = " & DbString(strProvince) & "))"

            Return strReturn
        End Function

        Private Function DbString(s As String) As String
            Return "'" & Replace(s, "'", "''") & "'"
        End Function

        Private Function DbString(blnValue As Boolean) As String
            If blnValue Then
                Return "-1"
            Else
                Return "0"
            End If
        End Function

        ''' <summary>
        ''' Formats the decimal with a CultureInfo created here rather than glbCulture.AppNeutral;
        ''' the WCBRate test passes 0D, which becomes 0.
        ''' </summary>
        Private Function DbString(d As Decimal) As String
            Dim cul As New Globalization.CultureInfo("")

            Return d.ToString(cul)
        End Function

#End Region
    End Class

    ''' <summary>
    ''' Data access for Repair_Log rows, keyed by the string TrackingNumber.
    ''' </summary>
    Private Class iprvRepairLog
#Region "Single-table data access module"

        ''' <summary>
        ''' Quotes the tracking number inline by doubling single quotes, the same rule as DbString,
        ''' and returns Nothing when no row matches.
        ''' </summary>
        Public Shared Function GetByKey(sTrackingNumber As String) As iclsRepairLog
            Dim dtrData As OleDbDataReader
            Dim objData As iclsRepairLog

            Dim sbSQL As New StringBuilder(500)
            objData = Nothing

            sbSQL.Append("SELECT * FROM Repair_Log")
            sbSQL.Append(" WHERE ")
            sbSQL.Append("TrackingNumber = '" & Replace(sTrackingNumber, "'", "''") & "'")
            dtrData = mobjImportDatahelper.GetDataReader(sbSQL.ToString)
            If dtrData.Read Then
                objData = MapToObject(dtrData)
            End If
            dtrData.Close()

            Return objData
        End Function

        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable("", "")
        End Function

        ''' <summary>
        ''' Keys each log entry by its TrackingNumber text; a repeated number makes Hashtable.Add
        ''' throw.
        ''' </summary>
        Public Shared Function GetHashTable(sWhere As String, sOrderBy As String) As Hashtable
            Dim oReader As OleDbDataReader
            Dim objReturn As Hashtable
            Dim objData As iclsRepairLog

            oReader = GetDataReader(sWhere, sOrderBy)
            objReturn = New Hashtable
            While oReader.Read
                objData = MapToObject(oReader)
                objReturn.Add(oReader.GetString(0), objData)
            End While
            oReader.Close()

            Return objReturn
        End Function

        ''' <summary>
        ''' The full list comes back ordered by RepairedDate, oldest first.
        ''' </summary>
        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "[RepairedDate]")
        End Function

        Public Shared Function GetArrayList(sWhere As String, sOrderBy As String) As ArrayList
            Dim oReader As OleDbDataReader
            Dim arlReturn As ArrayList
            Dim objData As iclsRepairLog

            oReader = GetDataReader(sWhere, sOrderBy)
            arlReturn = New ArrayList
            While oReader.Read
                objData = MapToObject(oReader)
                arlReturn.Add(objData)
            End While
            oReader.Close()

            Return arlReturn
        End Function

        ''' <summary>
        ''' Reads the four columns by position as GetSelectString lists them; NULL columns keep
        ''' their defaults.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsRepairLog
            Dim objData As New iclsRepairLog

            If Not rdr.IsDBNull(0) Then
                objData.TrackingNumber = rdr.GetString(0)
            End If
            If Not rdr.IsDBNull(1) Then
                objData.RepairedBy = rdr.GetString(1)
            End If
            If Not rdr.IsDBNull(2) Then
                objData.RepairedDate = rdr.GetDateTime(2)
            End If
            If Not rdr.IsDBNull(3) Then
                objData.Notes = rdr.GetString(3)
            End If

            Return objData
        End Function

        'build select string for the datareader
        Private Shared Function GetDataReader(sWhere As String, sOrderBy As String) As OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function

        'build select string for the dataset
        Private Shared Function GetDataSet(sWhere As String, sOrderBy As String) As DataSet
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetSelectString(sWhere As String, sOrderBy As String) As String
            Dim sbSQL As New StringBuilder(500)

            sbSQL.Append("SELECT ")
            sbSQL.Append("TrackingNumber, RepairedBy, RepairedDate, Notes ")
            sbSQL.Append("FROM Repair_Log")
            If Len(sWhere) > 0 Then
                sbSQL.Append(" WHERE " & sWhere)
            End If
            If Len(sOrderBy) > 0 Then
                sbSQL.Append(" ORDER BY " & sOrderBy)
            End If

            Return sbSQL.ToString
        End Function
#End Region
    End Class

    ''' <summary>
    ''' Data access for Report_Column_Settings rows, keyed by the integer ReportColumnSettingID.
    ''' </summary>
    Private Class iprvReportColumnSettings
#Region "Single-table data access module"

        Public Shared Function GetByKey(iReportColumnSettingID As Integer) As iclsReportColumnSettings
            Dim dtrData As OleDbDataReader
            Dim objData As iclsReportColumnSettings

            Dim sbSQL As New StringBuilder(500)
            objData = Nothing

            sbSQL.Append("SELECT * FROM Report_Column_Settings")
            sbSQL.Append(" WHERE ")
            'reportColumnSettingID is integer, and nodelimiters are required
            sbSQL.Append("ReportColumnSettingID = " & iReportColumnSettingID.ToString(glbCulture.AppNeutral))
            dtrData = mobjImportDatahelper.GetDataReader(sbSQL.ToString)
            If dtrData.Read Then
                objData = MapToObject(dtrData)
            End If
            dtrData.Close()

            Return objData
        End Function

        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable("", "")
        End Function

        ''' <summary>
        ''' The key is the ID converted to text, so callers look up "7", not the integer 7.
        ''' </summary>
        Public Shared Function GetHashTable(sWhere As String, sOrderBy As String) As Hashtable
            Dim oReader As OleDbDataReader
            Dim objReturn As Hashtable
            Dim objData As iclsReportColumnSettings

            oReader = GetDataReader(sWhere, sOrderBy)
            objReturn = New Hashtable
            While oReader.Read
                objData = MapToObject(oReader)
                'reportColumnSettingID is integer, and nodelimiters are required
                objReturn.Add(oReader.GetInt32(0).ToString, objData)
            End While
            oReader.Close()

            Return objReturn
        End Function

        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function

        Public Shared Function GetArrayList(sWhere As String, sOrderBy As String) As ArrayList
            Dim oReader As OleDbDataReader
            Dim arlReturn As ArrayList
            Dim objData As iclsReportColumnSettings

            oReader = GetDataReader(sWhere, sOrderBy)
            arlReturn = New ArrayList
            While oReader.Read
                objData = MapToObject(oReader)
                arlReturn.Add(objData)
            End While
            oReader.Close()

            Return arlReturn
        End Function

        ''' <summary>
        ''' ReportType is read as Int32 and IsVisible as Boolean, so those columns must hold those
        ''' types.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsReportColumnSettings
            Dim objData As New iclsReportColumnSettings

            If Not rdr.IsDBNull(0) Then
                objData.ReportColumnSettingID = rdr.GetInt32(0)
            End If
            If Not rdr.IsDBNull(1) Then
                objData.ReportType = rdr.GetInt32(1)
            End If
            If Not rdr.IsDBNull(2) Then
                objData.ColumnName = rdr.GetString(2)
            End If
            If Not rdr.IsDBNull(3) Then
                objData.IsVisible = rdr.GetBoolean(3)
            End If

            Return objData
        End Function

        'build select string for the datareader
        Private Shared Function GetDataReader(sWhere As String, sOrderBy As String) As OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function

        'build select string for the dataset
        Private Shared Function GetDataSet(sWhere As String, sOrderBy As String) As DataSet
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetSelectString(sWhere As String, sOrderBy As String) As String
            Dim sbSQL As New StringBuilder(500)

            sbSQL.Append("SELECT ")
            sbSQL.Append("ReportColumnSettingID, ReportType, ColumnName, IsVisible ")
            sbSQL.Append("FROM Report_Column_Settings")
            If Len(sWhere) > 0 Then
                sbSQL.Append(" WHERE " & sWhere)
            End If
            If Len(sOrderBy) > 0 Then
                sbSQL.Append(" ORDER BY " & sOrderBy)
            End If

            Return sbSQL.ToString
        End Function
#End Region
    End Class

    Partial Private Class iprvRL1Info
#Region "Single-table data access module"

        ''' <summary>
        ''' Returns the RL1_Info row for one RL1InfoID, mapped by MapToObject, or Nothing when none
        ''' matches.
        ''' </summary>
        Public Shared Function GetByKey(iRL1InfoID As Integer) As iclsRL1Info
            Dim dtrData As OleDbDataReader
            Dim objData As iclsRL1Info

            Dim sbSQL As New StringBuilder(500)
            objData = Nothing

            sbSQL.Append("SELECT * FROM RL1_Info")
            sbSQL.Append(" WHERE ")
            'rL1InfoID is integer, and nodelimiters are required
            sbSQL.Append("RL1InfoID = " & iRL1InfoID.ToString(glbCulture.AppNeutral))
            dtrData = mobjImportDatahelper.GetDataReader(sbSQL.ToString)
            If dtrData.Read Then
                objData = MapToObject(dtrData)
            End If
            dtrData.Close()

            Return objData
        End Function

        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable("", "")
        End Function

        ''' <summary>
        ''' Keys each object by the RL1InfoID in column 0, as text; a repeated ID makes
        ''' Hashtable.Add throw.
        ''' </summary>
        Public Shared Function GetHashTable(sWhere As String, sOrderBy As String) As Hashtable
            Dim oReader As OleDbDataReader
            Dim objReturn As Hashtable
            Dim objData As iclsRL1Info

            oReader = GetDataReader(sWhere, sOrderBy)
            objReturn = New Hashtable
            While oReader.Read
                objData = MapToObject(oReader)
                'rL1InfoID is integer, and nodelimiters are required
                objReturn.Add(oReader.GetInt32(0).ToString, objData)
            End While
            oReader.Close()

            Return objReturn
        End Function

        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function

        ''' <summary>
        ''' Maps every row the optional WHERE and ORDER BY text selects, in reader order.
        ''' </summary>
        Public Shared Function GetArrayList(sWhere As String, sOrderBy As String) As ArrayList
            Dim oReader As OleDbDataReader
            Dim arlReturn As ArrayList
            Dim objData As iclsRL1Info

            oReader = GetDataReader(sWhere, sOrderBy)
            arlReturn = New ArrayList
            While oReader.Read
                objData = MapToObject(oReader)
                arlReturn.Add(objData)
            End While
            oReader.Close()

            Return arlReturn
        End Function

#End Region
    End Class

End Class
End Namespace

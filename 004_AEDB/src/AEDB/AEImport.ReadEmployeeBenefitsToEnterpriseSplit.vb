' Loads rows from the import tables Employee_Benefits, Employee_Deductions, Employee_PayTypes,
' Employees, Enterprise_List_Items, Enterprise_List_Items_Efficiency, Enterprises and
' Enterprise_Split into typed record objects, with one nested helper class per table. A caller can
' fetch one row by its key values through GetByKey. It can also fetch many rows, filtered and
' sorted by caller-supplied SQL fragments, either as an ArrayList in reader order or as a
' Hashtable keyed by the key columns joined with a comma. Every query goes through the shared
' mobjImportDatahelper, which turns SQL text into a data reader or a DataSet. Rows are converted
' by column position, so the column order of each query and of its mapper must stay in step.
Option Strict Off
Option Explicit On

Imports System.Data
Imports System.Data.OleDb
Imports System.Text
Imports System


Imports System.Collections
Imports System.Math
Imports AEDBGeneric

Namespace AEDB
Partial Public Class AEImport

    Partial Private Class iprvEmployeeBenefits
        ''' <summary>
        ''' Returns the Employee_Benefits row whose EmployeeNo and BenefitNo both match, or Nothing
        ''' when none matches. If several rows matched, only the first one the reader yields is
        ''' mapped.
        ''' </summary>
        Public Shared Function GetByKey(ByVal iEmployeeNo As Int32, ByVal iBenefitNo As Int32) As AEImport.iclsEmployeeBenefits
            Dim rdr As OleDbDataReader
            Dim sSQL As StringBuilder = New StringBuilder(500)
            ' Set before the query so the no-row path returns Nothing, since the If below is the
            ' only place that assigns a record.
            GetByKey = Nothing
            ' SELECT * is used here instead of GetSelectString, so MapToObject maps correctly only
            ' while the table's own columns start EmployeeNo, BenefitNo, Amount, as in the
            ' explicit column list.
            sSQL.Append("SELECT * FROM Employee_Benefits")
            sSQL.Append(" WHERE ")
            ' Keys are formatted with glbCulture.AppNeutral and inlined as numbers. For example,
            ' employee 12 and benefit 3 give "SELECT * FROM Employee_Benefits WHERE EmployeeNo =
            ' 12 AND BenefitNo = 3".
            sSQL.Append("EmployeeNo = " + iEmployeeNo.ToString(glbCulture.AppNeutral) + " AND ")
            sSQL.Append("BenefitNo = " + iBenefitNo.ToString(glbCulture.AppNeutral))
            rdr = mobjImportDatahelper.GetDataReader(sSQL.ToString())
            ' Read moves to the first row and returns False when the query produced none, which
            ' leaves the result as Nothing.
            If rdr.Read = True Then
                GetByKey = AEImport.iprvEmployeeBenefits.MapToObject(rdr)
            End If
            ' Closed on both the found and not-found paths before returning; the mapped record
            ' holds plain values and stays usable after the reader is gone.
            rdr.Close()
        End Function
        ''' <summary>
        ''' Shortcut for GetHashTable with no filter and no ordering, so every row of the table is
        ''' loaded.
        ''' </summary>
        Public Shared Function GetHashTableAll() As Hashtable
            GetHashTableAll = AEImport.iprvEmployeeBenefits.GetHashTable("", "")
        End Function
        ''' <summary>
        ''' Runs the filtered query and indexes each mapped record by the text of its first two
        ''' result columns. sWhere and sOrderBy are inserted verbatim after WHERE and ORDER BY, so
        ''' they must already be valid SQL for this table, with literals formatted by the caller.
        ''' </summary>
        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable
            Dim rdr As OleDbDataReader = AEImport.iprvEmployeeBenefits.GetDataReader(sWhere, sOrderBy)
            Dim hlst As Hashtable = New Hashtable()
            Dim objEmployeeBenefits As AEImport.iclsEmployeeBenefits
            Do While rdr.Read() = True
                objEmployeeBenefits = AEImport.iprvEmployeeBenefits.MapToObject(rdr)
                ' Hashtable.Add throws ArgumentException if two rows give the same key, and
                ' GetInt32 throws if a key column is NULL, so the query must return unique,
                ' non-null key pairs. The comma keeps employee 1 with benefit 23 ("1,23") apart
                ' from employee 12 with benefit 3 ("12,3").
                hlst.Add(rdr.GetInt32(0).ToString() + "," + rdr.GetInt32(1).ToString(), objEmployeeBenefits)
            Loop
            rdr.Close()
            GetHashTable = hlst
        End Function
        Public Shared Function GetArrayListAll() As ArrayList
            GetArrayListAll = AEImport.iprvEmployeeBenefits.GetArrayList("", "")
        End Function
        ''' <summary>
        ''' Same query as GetHashTable, but keeps every mapped record in reader order. Duplicate
        ''' keys are kept, and sOrderBy alone decides the order; without it the order is whatever
        ''' the database returns.
        ''' </summary>
        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList
            Dim rdr As OleDbDataReader = AEImport.iprvEmployeeBenefits.GetDataReader(sWhere, sOrderBy)
            Dim lst As ArrayList = New ArrayList()
            Dim objEmployeeBenefits As AEImport.iclsEmployeeBenefits
            ' An empty result leaves the list empty rather than returning Nothing.
            Do While rdr.Read()
                objEmployeeBenefits = AEImport.iprvEmployeeBenefits.MapToObject(rdr)
                lst.Add(objEmployeeBenefits)
            Loop
            rdr.Close()
            GetArrayList = lst
        End Function
        ''' <summary>
        ''' Builds a record from the reader's current row by position: 0 EmployeeNo, 1 BenefitNo, 2
        ''' Amount. The reader must already sit on a row from Read. A NULL column is skipped, so
        ''' that property keeps whatever value the new object starts with.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As AEImport.iclsEmployeeBenefits
            Dim bFound As Boolean
            MapToObject = New AEImport.iclsEmployeeBenefits()
            ' IsDBNull is checked before each typed read because GetInt32 and GetDecimal throw on
            ' a NULL value instead of returning a default.
            bFound = Not rdr.IsDBNull(0)
            If bFound = True Then
                MapToObject.EmployeeNo = rdr.GetInt32(0)
            End If
            bFound = Not rdr.IsDBNull(1)
            If bFound = True Then
                MapToObject.BenefitNo = rdr.GetInt32(1)
            End If
            bFound = Not rdr.IsDBNull(2)
            If bFound = True Then
                ' GetDecimal does no conversion, so Amount must come back as a decimal or currency
                ' type; any other numeric type makes it throw.
                MapToObject.Amount = rdr.GetDecimal(2)
            End If
        End Function
        ''' <summary>
        ''' Returns an open reader over the query from GetSelectString; GetHashTable and
        ''' GetArrayList close it once they have consumed every row.
        ''' </summary>
        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader
            GetDataReader = mobjImportDatahelper.GetDataReader(AEImport.iprvEmployeeBenefits.GetSelectString(sWhere, sOrderBy))
        End Function
        ''' <summary>
        ''' Hands the same SELECT as GetDataReader to the helper's GetDataset, giving a DataSet
        ''' instead of a forward-only reader.
        ''' </summary>
        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
            GetDataSet = mobjImportDatahelper.GetDataset(AEImport.iprvEmployeeBenefits.GetSelectString(sWhere, sOrderBy))
        End Function
        ''' <summary>
        ''' Builds the explicit-column SELECT used by the list and hashtable paths; MapToObject's
        ''' positions and the hashtable key positions depend on this column order. An empty sWhere
        ''' or sOrderBy omits its clause, since Len is 0 for both "" and Nothing. For example,
        ''' ("Amount &gt; 0", "EmployeeNo") gives "SELECT EmployeeNo, BenefitNo, Amount FROM
        ''' Employee_Benefits WHERE Amount &gt; 0 ORDER BY EmployeeNo".
        ''' </summary>
        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
            Dim sSQL As StringBuilder = New StringBuilder(500)
            sSQL.Append("SELECT ")
            ' The trailing space separates the column list from the FROM appended next.
            sSQL.Append("EmployeeNo, BenefitNo, Amount ")
            sSQL.Append("FROM Employee_Benefits")
            If Len(sWhere) > 0 Then
                ' The leading space is needed because the table name is appended without a
                ' trailing one.
                sSQL.Append(" WHERE " + sWhere)
            End If
            If Len(sOrderBy) > 0 Then
                sSQL.Append(" ORDER BY " + sOrderBy)
            End If
            GetSelectString = sSQL.ToString()
        End Function
    End Class


    ''' <summary>
    ''' Same read pattern as the benefits helper, against Employee_Deductions keyed by EmployeeNo
    ''' and DeductionNo, with a decimal Amount as the third column.
    ''' </summary>
    Private Class iprvEmployeeDeductions
        Public Shared Function GetByKey(ByVal iEmployeeNo As Int32, ByVal iDeductionNo As Int32) As AEImport.iclsEmployeeDeductions
            Dim rdr As OleDbDataReader
            Dim sSQL As StringBuilder = New StringBuilder(500)
            GetByKey = Nothing
            ' SELECT * relies on the table's own column order being EmployeeNo, DeductionNo,
            ' Amount, because MapToObject reads by position.
            sSQL.Append("SELECT * FROM Employee_Deductions")
            sSQL.Append(" WHERE ")
            sSQL.Append("EmployeeNo = " + iEmployeeNo.ToString(glbCulture.AppNeutral) + " AND ")
            sSQL.Append("DeductionNo = " + iDeductionNo.ToString(glbCulture.AppNeutral))
            rdr = mobjImportDatahelper.GetDataReader(sSQL.ToString())
            If rdr.Read = True Then
                GetByKey = AEImport.iprvEmployeeDeductions.MapToObject(rdr)
            End If
            rdr.Close()
        End Function
        Public Shared Function GetHashTableAll() As Hashtable
            GetHashTableAll = AEImport.iprvEmployeeDeductions.GetHashTable("", "")
        End Function
        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable
            Dim rdr As OleDbDataReader = AEImport.iprvEmployeeDeductions.GetDataReader(sWhere, sOrderBy)
            Dim hlst As Hashtable = New Hashtable()
            Dim objEmployeeDeductions As AEImport.iclsEmployeeDeductions
            Do While rdr.Read() = True
                objEmployeeDeductions = AEImport.iprvEmployeeDeductions.MapToObject(rdr)
                ' The key is "EmployeeNo,DeductionNo"; for example, employee 7 with deduction 15
                ' becomes "7,15", and a second row with that pair makes Add throw.
                hlst.Add(rdr.GetInt32(0).ToString() + "," + rdr.GetInt32(1).ToString(), objEmployeeDeductions)
            Loop
            rdr.Close()
            GetHashTable = hlst
        End Function
        Public Shared Function GetArrayListAll() As ArrayList
            GetArrayListAll = AEImport.iprvEmployeeDeductions.GetArrayList("", "")
        End Function
        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList
            Dim rdr As OleDbDataReader = AEImport.iprvEmployeeDeductions.GetDataReader(sWhere, sOrderBy)
            Dim lst As ArrayList = New ArrayList()
            Dim objEmployeeDeductions As AEImport.iclsEmployeeDeductions
            Do While rdr.Read()
                objEmployeeDeductions = AEImport.iprvEmployeeDeductions.MapToObject(rdr)
                lst.Add(objEmployeeDeductions)
            Loop
            rdr.Close()
            GetArrayList = lst
        End Function
        ''' <summary>
        ''' Maps positions 0 to 2 as EmployeeNo, DeductionNo and Amount, leaving a property
        ''' untouched when its column is NULL.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As AEImport.iclsEmployeeDeductions
            Dim bFound As Boolean
            MapToObject = New AEImport.iclsEmployeeDeductions()
            bFound = Not rdr.IsDBNull(0)
            If bFound = True Then
                MapToObject.EmployeeNo = rdr.GetInt32(0)
            End If
            bFound = Not rdr.IsDBNull(1)
            If bFound = True Then
                MapToObject.DeductionNo = rdr.GetInt32(1)
            End If
            bFound = Not rdr.IsDBNull(2)
            If bFound = True Then
                MapToObject.Amount = rdr.GetDecimal(2)
            End If
        End Function
        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader
            GetDataReader = mobjImportDatahelper.GetDataReader(AEImport.iprvEmployeeDeductions.GetSelectString(sWhere, sOrderBy))
        End Function
        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
            GetDataSet = mobjImportDatahelper.GetDataset(AEImport.iprvEmployeeDeductions.GetSelectString(sWhere, sOrderBy))
        End Function
        ''' <summary>
        ''' This column order must match the positions read in MapToObject and in the hashtable key.
        ''' </summary>
        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
            Dim sSQL As StringBuilder = New StringBuilder(500)
            sSQL.Append("SELECT ")
            sSQL.Append("EmployeeNo, DeductionNo, Amount ")
            sSQL.Append("FROM Employee_Deductions")
            If Len(sWhere) > 0 Then
                sSQL.Append(" WHERE " + sWhere)
            End If
            If Len(sOrderBy) > 0 Then
                sSQL.Append(" ORDER BY " + sOrderBy)
            End If
            GetSelectString = sSQL.ToString()
        End Function
    End Class


    ''' <summary>
    ''' Reads Employee_PayTypes rows keyed by EmployeeNo and PayTypeNo. Unlike benefits and
    ''' deductions, these rows also carry Hours and Rate, which come back from the reader as
    ''' floating-point values.
    ''' </summary>
    Private Class iprvEmployeePayTypes
        Public Shared Function GetByKey(ByVal iEmployeeNo As Int32, ByVal iPayTypeNo As Int32) As AEImport.iclsEmployeePayTypes
            Dim rdr As OleDbDataReader
            Dim sSQL As StringBuilder = New StringBuilder(500)
            GetByKey = Nothing
            ' SELECT * needs the table's five columns in the order EmployeeNo, PayTypeNo, Hours,
            ' Rate, Amount, because MapToObject reads them by position with type-specific getters.
            sSQL.Append("SELECT * FROM Employee_PayTypes")
            sSQL.Append(" WHERE ")
            sSQL.Append("EmployeeNo = " + iEmployeeNo.ToString(glbCulture.AppNeutral) + " AND ")
            sSQL.Append("PayTypeNo = " + iPayTypeNo.ToString(glbCulture.AppNeutral))
            rdr = mobjImportDatahelper.GetDataReader(sSQL.ToString())
            If rdr.Read = True Then
                GetByKey = AEImport.iprvEmployeePayTypes.MapToObject(rdr)
            End If
            rdr.Close()
        End Function
        Public Shared Function GetHashTableAll() As Hashtable
            GetHashTableAll = AEImport.iprvEmployeePayTypes.GetHashTable("", "")
        End Function
        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable
            Dim rdr As OleDbDataReader = AEImport.iprvEmployeePayTypes.GetDataReader(sWhere, sOrderBy)
            Dim hlst As Hashtable = New Hashtable()
            Dim objEmployeePayTypes As AEImport.iclsEmployeePayTypes
            Do While rdr.Read() = True
                objEmployeePayTypes = AEImport.iprvEmployeePayTypes.MapToObject(rdr)
                ' The key is "EmployeeNo,PayTypeNo"; for example, employee 5 with pay type 2
                ' becomes "5,2".
                hlst.Add(rdr.GetInt32(0).ToString() + "," + rdr.GetInt32(1).ToString(), objEmployeePayTypes)
            Loop
            rdr.Close()
            GetHashTable = hlst
        End Function
        Public Shared Function GetArrayListAll() As ArrayList
            GetArrayListAll = AEImport.iprvEmployeePayTypes.GetArrayList("", "")
        End Function
        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList
            Dim rdr As OleDbDataReader = AEImport.iprvEmployeePayTypes.GetDataReader(sWhere, sOrderBy)
            Dim lst As ArrayList = New ArrayList()
            Dim objEmployeePayTypes As AEImport.iclsEmployeePayTypes
            Do While rdr.Read()
                objEmployeePayTypes = AEImport.iprvEmployeePayTypes.MapToObject(rdr)
                lst.Add(objEmployeePayTypes)
            Loop
            rdr.Close()
            GetArrayList = lst
        End Function
        ''' <summary>
        ''' Maps five positions: 0 EmployeeNo, 1 PayTypeNo, 2 Hours, 3 Rate and 4 Amount. A NULL
        ''' column leaves its property as the new record has it.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As AEImport.iclsEmployeePayTypes
            Dim bFound As Boolean
            MapToObject = New AEImport.iclsEmployeePayTypes()
            bFound = Not rdr.IsDBNull(0)
            If bFound = True Then
                MapToObject.EmployeeNo = rdr.GetInt32(0)
            End If
            bFound = Not rdr.IsDBNull(1)
            If bFound = True Then
                MapToObject.PayTypeNo = rdr.GetInt32(1)
            End If
            bFound = Not rdr.IsDBNull(2)
            If bFound = True Then
                ' Hours is read with GetDouble, so the column must be floating-point, and CDec
                ' turns it into a Decimal for the record; for example, 7.5 becomes 7.5D. CDec
                ' throws OverflowException for a value outside Decimal's range.
                MapToObject.Hours = CDec(rdr.GetDouble(2))
            End If
            bFound = Not rdr.IsDBNull(3)
            If bFound = True Then
                ' Rate gets the same Double-to-Decimal conversion as Hours, whereas Amount below
                ' is read directly with GetDecimal.
                MapToObject.Rate = CDec(rdr.GetDouble(3))
            End If
            bFound = Not rdr.IsDBNull(4)
            If bFound = True Then
                MapToObject.Amount = rdr.GetDecimal(4)
            End If
        End Function
        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader
            GetDataReader = mobjImportDatahelper.GetDataReader(AEImport.iprvEmployeePayTypes.GetSelectString(sWhere, sOrderBy))
        End Function
        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
            GetDataSet = mobjImportDatahelper.GetDataset(AEImport.iprvEmployeePayTypes.GetSelectString(sWhere, sOrderBy))
        End Function
        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
            Dim sSQL As StringBuilder = New StringBuilder(500)
            sSQL.Append("SELECT ")
            ' Keep Hours, Rate, Amount in this order: MapToObject reads positions 2 and 3 with
            ' GetDouble and position 4 with GetDecimal, so swapping them makes the typed reads
            ' throw.
            sSQL.Append("EmployeeNo, PayTypeNo, Hours, Rate, Amount ")
            sSQL.Append("FROM Employee_PayTypes")
            If Len(sWhere) > 0 Then
                sSQL.Append(" WHERE " + sWhere)
            End If
            If Len(sOrderBy) > 0 Then
                sSQL.Append(" ORDER BY " + sOrderBy)
            End If
            GetSelectString = sSQL.ToString()
        End Function
    End Class


    ''' <summary>
    ''' Reads the Employees table, whose key is the single column EmployeeNo, and maps its 34
    ''' selected columns into the employee record.
    ''' </summary>
    Private Class iprvEmployees
        Public Shared Function GetByKey(ByVal iEmployeeNo As Int32) As AEImport.iclsEmployees
            Dim rdr As OleDbDataReader
            Dim sSQL As StringBuilder = New StringBuilder(500)
            GetByKey = Nothing
            ' This filters on one key column, unlike the two-key helpers. SELECT * still needs the
            ' table's columns in the same 34-column order that MapToObject reads.
            sSQL.Append("SELECT * FROM Employees")
            sSQL.Append(" WHERE ")
            sSQL.Append("EmployeeNo = " + iEmployeeNo.ToString(glbCulture.AppNeutral))
            rdr = mobjImportDatahelper.GetDataReader(sSQL.ToString())
            If rdr.Read = True Then
                GetByKey = AEImport.iprvEmployees.MapToObject(rdr)
            End If
            rdr.Close()
        End Function
        Public Shared Function GetHashTableAll() As Hashtable
            GetHashTableAll = AEImport.iprvEmployees.GetHashTable("", "")
        End Function
        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable
            Dim rdr As OleDbDataReader = AEImport.iprvEmployees.GetDataReader(sWhere, sOrderBy)
            Dim hlst As Hashtable = New Hashtable()
            Dim objEmployees As AEImport.iclsEmployees
            Do While rdr.Read() = True
                objEmployees = AEImport.iprvEmployees.MapToObject(rdr)
                ' The key is EmployeeNo alone as text, with no comma; for example, employee 42
                ' becomes "42". A NULL EmployeeNo makes GetInt32 throw.
                hlst.Add(rdr.GetInt32(0).ToString(), objEmployees)
            Loop
            rdr.Close()
            GetHashTable = hlst
        End Function
        Public Shared Function GetArrayListAll() As ArrayList
            GetArrayListAll = AEImport.iprvEmployees.GetArrayList("", "")
        End Function
        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList
            Dim rdr As OleDbDataReader = AEImport.iprvEmployees.GetDataReader(sWhere, sOrderBy)
            Dim lst As ArrayList = New ArrayList()
            Dim objEmployees As AEImport.iclsEmployees
            Do While rdr.Read()
                objEmployees = AEImport.iprvEmployees.MapToObject(rdr)
                lst.Add(objEmployees)
            Loop
            rdr.Close()
            GetArrayList = lst
        End Function
        ''' <summary>
        ''' Maps positions 0 to 33 in the order of GetSelectString's column list, using the getter
        ''' for each stored type: GetString for text, GetDateTime for dates, GetInt32, GetDecimal,
        ''' and GetDouble for WCBRate. Each NULL column is skipped and its property is left as the
        ''' new record has it.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As AEImport.iclsEmployees
            Dim bFound As Boolean
            MapToObject = New AEImport.iclsEmployees()
            bFound = Not rdr.IsDBNull(0)
            If bFound = True Then
                MapToObject.EmployeeNo = rdr.GetInt32(0)
            End If
            bFound = Not rdr.IsDBNull(1)
            If bFound = True Then
                ' EmployeeNumber at position 1 is text and is separate from the integer EmployeeNo
                ' at position 0, which is the key used by GetByKey and the hashtable.
                MapToObject.EmployeeNumber = rdr.GetString(1)
            End If
            bFound = Not rdr.IsDBNull(2)
            If bFound = True Then
                MapToObject.LastName = rdr.GetString(2)
            End If
            bFound = Not rdr.IsDBNull(3)
            If bFound = True Then
                MapToObject.FirstName = rdr.GetString(3)
            End If
            bFound = Not rdr.IsDBNull(4)
            If bFound = True Then
                MapToObject.Address1 = rdr.GetString(4)
            End If
            bFound = Not rdr.IsDBNull(5)
            If bFound = True Then
                MapToObject.Address2 = rdr.GetString(5)
            End If
            bFound = Not rdr.IsDBNull(6)
            If bFound = True Then
                MapToObject.Town = rdr.GetString(6)
            End If
            bFound = Not rdr.IsDBNull(7)
            If bFound = True Then
                MapToObject.Province = rdr.GetString(7)
            End If
            bFound = Not rdr.IsDBNull(8)
            If bFound = True Then
                MapToObject.PostalCode = rdr.GetString(8)
            End If
            bFound = Not rdr.IsDBNull(9)
            If bFound = True Then
                MapToObject.Phone = rdr.GetString(9)
            End If
            bFound = Not rdr.IsDBNull(10)
            If bFound = True Then
                MapToObject.Fax = rdr.GetString(10)
            End If
            bFound = Not rdr.IsDBNull(11)
            If bFound = True Then
                MapToObject.SIN = rdr.GetString(11)
            End If
            bFound = Not rdr.IsDBNull(12)
            If bFound = True Then
                ' GetDateTime needs a date column; a NULL DateOfBirth is skipped rather than read,
                ' and the same holds for DateHired, DateTerminated and SINExpiryDate below.
                MapToObject.DateOfBirth = rdr.GetDateTime(12)
            End If
            bFound = Not rdr.IsDBNull(13)
            If bFound = True Then
                MapToObject.TaxTable = rdr.GetString(13)
            End If
            bFound = Not rdr.IsDBNull(14)
            If bFound = True Then
                MapToObject.PayCycle = rdr.GetInt32(14)
            End If
            bFound = Not rdr.IsDBNull(15)
            If bFound = True Then
                MapToObject.Status = rdr.GetString(15)
            End If
            bFound = Not rdr.IsDBNull(16)
            If bFound = True Then
                MapToObject.DateHired = rdr.GetDateTime(16)
            End If
            bFound = Not rdr.IsDBNull(17)
            If bFound = True Then
                MapToObject.DateTerminated = rdr.GetDateTime(17)
            End If
            bFound = Not rdr.IsDBNull(18)
            If bFound = True Then
                ' RetainVacationPay is read as text, so the record receives the stored string as
                ' is, with no conversion to a flag.
                MapToObject.RetainVacationPay = rdr.GetString(18)
            End If
            bFound = Not rdr.IsDBNull(19)
            If bFound = True Then
                MapToObject.AccruedVacationPay = rdr.GetDecimal(19)
            End If
            bFound = Not rdr.IsDBNull(20)
            If bFound = True Then
                ' VacationExpAcctNo is an integer at position 20 between decimal columns;
                ' inserting a column anywhere before it would shift this and every later position.
                MapToObject.VacationExpAcctNo = rdr.GetInt32(20)
            End If
            bFound = Not rdr.IsDBNull(21)
            If bFound = True Then
                MapToObject.LastAdvance = rdr.GetDecimal(21)
            End If
            bFound = Not rdr.IsDBNull(22)
            If bFound = True Then
                MapToObject.AccruedAdvances = rdr.GetDecimal(22)
            End If
            bFound = Not rdr.IsDBNull(23)
            If bFound = True Then
                MapToObject.Tag = rdr.GetString(23)
            End If
            bFound = Not rdr.IsDBNull(24)
            If bFound = True Then
                MapToObject.TD1ClaimF = rdr.GetDecimal(24)
            End If
            bFound = Not rdr.IsDBNull(25)
            If bFound = True Then
                MapToObject.TD1ClaimP = rdr.GetDecimal(25)
            End If
            bFound = Not rdr.IsDBNull(26)
            If bFound = True Then
                MapToObject.UseDefDedAmts = rdr.GetString(26)
            End If
            bFound = Not rdr.IsDBNull(27)
            If bFound = True Then
                MapToObject.RL1Number = rdr.GetString(27)
            End If
            bFound = Not rdr.IsDBNull(28)
            If bFound = True Then
                MapToObject.SINExpiryDate = rdr.GetDateTime(28)
            End If
            bFound = Not rdr.IsDBNull(29)
            If bFound = True Then
                MapToObject.VacationOnVacationPay = rdr.GetString(29)
            End If
            bFound = Not rdr.IsDBNull(30)
            If bFound = True Then
                MapToObject.RPPRegistrationNumber = rdr.GetString(30)
            End If
            bFound = Not rdr.IsDBNull(31)
            If bFound = True Then
                MapToObject.MiddleInitial = rdr.GetString(31)
            End If
            bFound = Not rdr.IsDBNull(32)
            If bFound = True Then
                MapToObject.RL1BoxOSource = rdr.GetString(32)
            End If
            bFound = Not rdr.IsDBNull(33)
            If bFound = True Then
                ' WCBRate, the last position, is the only column here read as Double and converted
                ' with CDec, so it must be a floating-point column.
                MapToObject.WCBRate = CDec(rdr.GetDouble(33))
            End If
        End Function
        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader
            GetDataReader = mobjImportDatahelper.GetDataReader(AEImport.iprvEmployees.GetSelectString(sWhere, sOrderBy))
        End Function
        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
            GetDataSet = mobjImportDatahelper.GetDataset(AEImport.iprvEmployees.GetSelectString(sWhere, sOrderBy))
        End Function
        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
            Dim sSQL As StringBuilder = New StringBuilder(500)
            sSQL.Append("SELECT ")
            ' This list fixes positions 0 to 33 for MapToObject; a column added, removed or
            ' reordered here must be changed there in the same place.
            sSQL.Append("EmployeeNo, EmployeeNumber, LastName, FirstName, Address1, Address2, Town, Province, PostalCode, Phone, Fax, SIN, DateOfBirth, TaxTable, PayCycle, Status, DateHired, DateTerminated, RetainVacationPay, AccruedVacationPay, VacationExpAcctNo, LastAdvance, AccruedAdvances, Tag, TD1ClaimF, TD1ClaimP, UseDefDedAmts, RL1Number, SINExpiryDate, VacationOnVacationPay, RPPRegistrationNumber, MiddleInitial, RL1BoxOSource, WCBRate ")
            sSQL.Append("FROM Employees")
            If Len(sWhere) > 0 Then
                sSQL.Append(" WHERE " + sWhere)
            End If
            If Len(sOrderBy) > 0 Then
                sSQL.Append(" ORDER BY " + sOrderBy)
            End If
            GetSelectString = sSQL.ToString()
        End Function
    End Class


    ''' <summary>
    ''' Reads Enterprise_List_Items, whose rows are just pairs of ListId and EnterpriseNo. Both
    ''' columns form the key, so a record holds nothing beyond them.
    ''' </summary>
    Private Class iprvEnterpriseListItems
        Public Shared Function GetByKey(ByVal iListId As Int32, ByVal iEnterpriseNo As Int32) As AEImport.iclsEnterpriseListItems
            Dim rdr As OleDbDataReader
            Dim sSQL As StringBuilder = New StringBuilder(500)
            GetByKey = Nothing
            sSQL.Append("SELECT * FROM Enterprise_List_Items")
            sSQL.Append(" WHERE ")
            ' ListId comes first here, in the select list and in the hashtable key, matching
            ' column position 0.
            sSQL.Append("ListId = " + iListId.ToString(glbCulture.AppNeutral) + " AND ")
            sSQL.Append("EnterpriseNo = " + iEnterpriseNo.ToString(glbCulture.AppNeutral))
            rdr = mobjImportDatahelper.GetDataReader(sSQL.ToString())
            If rdr.Read = True Then
                GetByKey = AEImport.iprvEnterpriseListItems.MapToObject(rdr)
            End If
            rdr.Close()
        End Function
        Public Shared Function GetHashTableAll() As Hashtable
            GetHashTableAll = AEImport.iprvEnterpriseListItems.GetHashTable("", "")
        End Function
        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable
            Dim rdr As OleDbDataReader = AEImport.iprvEnterpriseListItems.GetDataReader(sWhere, sOrderBy)
            Dim hlst As Hashtable = New Hashtable()
            Dim objEnterpriseListItems As AEImport.iclsEnterpriseListItems
            Do While rdr.Read() = True
                objEnterpriseListItems = AEImport.iprvEnterpriseListItems.MapToObject(rdr)
                ' The key is "ListId,EnterpriseNo"; for example, list 2 with enterprise 10 gives
                ' "2,10", and a repeated pair makes Add throw.
                hlst.Add(rdr.GetInt32(0).ToString() + "," + rdr.GetInt32(1).ToString(), objEnterpriseListItems)
            Loop
            rdr.Close()
            GetHashTable = hlst
        End Function
        Public Shared Function GetArrayListAll() As ArrayList
            GetArrayListAll = AEImport.iprvEnterpriseListItems.GetArrayList("", "")
        End Function
        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList
            Dim rdr As OleDbDataReader = AEImport.iprvEnterpriseListItems.GetDataReader(sWhere, sOrderBy)
            Dim lst As ArrayList = New ArrayList()
            Dim objEnterpriseListItems As AEImport.iclsEnterpriseListItems
            Do While rdr.Read()
                objEnterpriseListItems = AEImport.iprvEnterpriseListItems.MapToObject(rdr)
                lst.Add(objEnterpriseListItems)
            Loop
            rdr.Close()
            GetArrayList = lst
        End Function
        ''' <summary>
        ''' Maps position 0 to ListId and position 1 to EnterpriseNo, skipping either when NULL.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As AEImport.iclsEnterpriseListItems
            Dim bFound As Boolean
            MapToObject = New AEImport.iclsEnterpriseListItems()
            bFound = Not rdr.IsDBNull(0)
            If bFound = True Then
                MapToObject.ListId = rdr.GetInt32(0)
            End If
            bFound = Not rdr.IsDBNull(1)
            If bFound = True Then
                MapToObject.EnterpriseNo = rdr.GetInt32(1)
            End If
        End Function
        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader
            GetDataReader = mobjImportDatahelper.GetDataReader(AEImport.iprvEnterpriseListItems.GetSelectString(sWhere, sOrderBy))
        End Function
        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
            GetDataSet = mobjImportDatahelper.GetDataset(AEImport.iprvEnterpriseListItems.GetSelectString(sWhere, sOrderBy))
        End Function
        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
            Dim sSQL As StringBuilder = New StringBuilder(500)
            sSQL.Append("SELECT ")
            sSQL.Append("ListId, EnterpriseNo ")
            sSQL.Append("FROM Enterprise_List_Items")
            If Len(sWhere) > 0 Then
                sSQL.Append(" WHERE " + sWhere)
            End If
            If Len(sOrderBy) > 0 Then
                sSQL.Append(" ORDER BY " + sOrderBy)
            End If
            GetSelectString = sSQL.ToString()
        End Function
    End Class

    ''' <summary>
    ''' Same shape as the list-items helper, but reads Enterprise_List_Items_Efficiency, whose first
    ''' key column is CategoryId instead of ListId.
    ''' </summary>
    Private Class iprvEnterpriseListItemsEfficiency
        Public Shared Function GetByKey(ByVal iCategoryId As Int32, ByVal iEnterpriseNo As Int32) As AEImport.iclsEnterpriseListItemsEfficiency
            Dim rdr As OleDbDataReader
            Dim sSQL As StringBuilder = New StringBuilder(500)
            GetByKey = Nothing
            sSQL.Append("SELECT * FROM Enterprise_List_Items_Efficiency")
            sSQL.Append(" WHERE ")
            sSQL.Append("CategoryId = " + iCategoryId.ToString(glbCulture.AppNeutral) + " AND ")
            sSQL.Append("EnterpriseNo = " + iEnterpriseNo.ToString(glbCulture.AppNeutral))
            rdr = mobjImportDatahelper.GetDataReader(sSQL.ToString())
            If rdr.Read = True Then
                GetByKey = AEImport.iprvEnterpriseListItemsEfficiency.MapToObject(rdr)
            End If
            rdr.Close()
        End Function
        Public Shared Function GetHashTableAll() As Hashtable
            GetHashTableAll = AEImport.iprvEnterpriseListItemsEfficiency.GetHashTable("", "")
        End Function
        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable
            Dim rdr As OleDbDataReader = AEImport.iprvEnterpriseListItemsEfficiency.GetDataReader(sWhere, sOrderBy)
            Dim hlst As Hashtable = New Hashtable()
            Dim objEnterpriseListItemsEfficiency As AEImport.iclsEnterpriseListItemsEfficiency
            Do While rdr.Read() = True
                objEnterpriseListItemsEfficiency = AEImport.iprvEnterpriseListItemsEfficiency.MapToObject(rdr)
                ' The key is "CategoryId,EnterpriseNo"; for example, category 3 with enterprise 10
                ' gives "3,10".
                hlst.Add(rdr.GetInt32(0).ToString() + "," + rdr.GetInt32(1).ToString(), objEnterpriseListItemsEfficiency)
            Loop
            rdr.Close()
            GetHashTable = hlst
        End Function
        Public Shared Function GetArrayListAll() As ArrayList
            GetArrayListAll = AEImport.iprvEnterpriseListItemsEfficiency.GetArrayList("", "")
        End Function
        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList
            Dim rdr As OleDbDataReader = AEImport.iprvEnterpriseListItemsEfficiency.GetDataReader(sWhere, sOrderBy)
            Dim lst As ArrayList = New ArrayList()
            Dim objEnterpriseListItemsEfficiency As AEImport.iclsEnterpriseListItemsEfficiency
            Do While rdr.Read()
                objEnterpriseListItemsEfficiency = AEImport.iprvEnterpriseListItemsEfficiency.MapToObject(rdr)
                lst.Add(objEnterpriseListItemsEfficiency)
            Loop
            rdr.Close()
            GetArrayList = lst
        End Function
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As AEImport.iclsEnterpriseListItemsEfficiency
            Dim bFound As Boolean
            MapToObject = New AEImport.iclsEnterpriseListItemsEfficiency()
            bFound = Not rdr.IsDBNull(0)
            If bFound = True Then
                MapToObject.CategoryId = rdr.GetInt32(0)
            End If
            bFound = Not rdr.IsDBNull(1)
            If bFound = True Then
                MapToObject.EnterpriseNo = rdr.GetInt32(1)
            End If
        End Function
        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader
            GetDataReader = mobjImportDatahelper.GetDataReader(AEImport.iprvEnterpriseListItemsEfficiency.GetSelectString(sWhere, sOrderBy))
        End Function
        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
            GetDataSet = mobjImportDatahelper.GetDataset(AEImport.iprvEnterpriseListItemsEfficiency.GetSelectString(sWhere, sOrderBy))
        End Function
        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
            Dim sSQL As StringBuilder = New StringBuilder(500)
            sSQL.Append("SELECT ")
            ' CategoryId must stay first and EnterpriseNo second, since MapToObject and the
            ' hashtable key read positions 0 and 1.
            sSQL.Append("CategoryId, EnterpriseNo ")
            sSQL.Append("FROM Enterprise_List_Items_Efficiency")
            If Len(sWhere) > 0 Then
                sSQL.Append(" WHERE " + sWhere)
            End If
            If Len(sOrderBy) > 0 Then
                sSQL.Append(" ORDER BY " + sOrderBy)
            End If
            GetSelectString = sSQL.ToString()
        End Function
    End Class


    ''' <summary>
    ''' Reads Enterprises rows keyed by the single column EnterpriseNo, mapping each row's Name and
    ''' Comments text as well.
    ''' </summary>
    Private Class iprvEnterprises
        Public Shared Function GetByKey(ByVal iEnterpriseNo As Int32) As AEImport.iclsEnterprises
            Dim rdr As OleDbDataReader
            Dim sSQL As StringBuilder = New StringBuilder(500)
            GetByKey = Nothing
            sSQL.Append("SELECT * FROM Enterprises")
            sSQL.Append(" WHERE ")
            sSQL.Append("EnterpriseNo = " + iEnterpriseNo.ToString(glbCulture.AppNeutral))
            rdr = mobjImportDatahelper.GetDataReader(sSQL.ToString())
            If rdr.Read = True Then
                GetByKey = AEImport.iprvEnterprises.MapToObject(rdr)
            End If
            rdr.Close()
        End Function
        Public Shared Function GetHashTableAll() As Hashtable
            GetHashTableAll = AEImport.iprvEnterprises.GetHashTable("", "")
        End Function
        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable
            Dim rdr As OleDbDataReader = AEImport.iprvEnterprises.GetDataReader(sWhere, sOrderBy)
            Dim hlst As Hashtable = New Hashtable()
            Dim objEnterprises As AEImport.iclsEnterprises
            Do While rdr.Read() = True
                objEnterprises = AEImport.iprvEnterprises.MapToObject(rdr)
                ' The key is EnterpriseNo alone as text; for example, enterprise 10 gives "10".
                hlst.Add(rdr.GetInt32(0).ToString(), objEnterprises)
            Loop
            rdr.Close()
            GetHashTable = hlst
        End Function
        Public Shared Function GetArrayListAll() As ArrayList
            GetArrayListAll = AEImport.iprvEnterprises.GetArrayList("", "")
        End Function
        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList
            Dim rdr As OleDbDataReader = AEImport.iprvEnterprises.GetDataReader(sWhere, sOrderBy)
            Dim lst As ArrayList = New ArrayList()
            Dim objEnterprises As AEImport.iclsEnterprises
            Do While rdr.Read()
                objEnterprises = AEImport.iprvEnterprises.MapToObject(rdr)
                lst.Add(objEnterprises)
            Loop
            rdr.Close()
            GetArrayList = lst
        End Function
        ''' <summary>
        ''' Maps 0 EnterpriseNo, 1 Name and 2 Comments; GetString requires text columns, and a NULL
        ''' Name or Comments is skipped.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As AEImport.iclsEnterprises
            Dim bFound As Boolean
            MapToObject = New AEImport.iclsEnterprises()
            bFound = Not rdr.IsDBNull(0)
            If bFound = True Then
                MapToObject.EnterpriseNo = rdr.GetInt32(0)
            End If
            bFound = Not rdr.IsDBNull(1)
            If bFound = True Then
                MapToObject.Name = rdr.GetString(1)
            End If
            bFound = Not rdr.IsDBNull(2)
            If bFound = True Then
                MapToObject.Comments = rdr.GetString(2)
            End If
        End Function
        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader
            GetDataReader = mobjImportDatahelper.GetDataReader(AEImport.iprvEnterprises.GetSelectString(sWhere, sOrderBy))
        End Function
        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
            GetDataSet = mobjImportDatahelper.GetDataset(AEImport.iprvEnterprises.GetSelectString(sWhere, sOrderBy))
        End Function
        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
            Dim sSQL As StringBuilder = New StringBuilder(500)
            sSQL.Append("SELECT ")
            sSQL.Append("EnterpriseNo, Name, Comments ")
            sSQL.Append("FROM Enterprises")
            If Len(sWhere) > 0 Then
                sSQL.Append(" WHERE " + sWhere)
            End If
            If Len(sOrderBy) > 0 Then
                sSQL.Append(" ORDER BY " + sOrderBy)
            End If
            GetSelectString = sSQL.ToString()
        End Function
    End Class


    Partial Private Class iprvEnterpriseSplit
        ''' <summary>
        ''' Reads Enterprise_Split rows keyed by AcctNo and EnterpriseNo, using this class's
        ''' MapToObject and GetDataReader for the row mapping and the filtered query.
        ''' </summary>
        Public Shared Function GetByKey(ByVal iAcctNo As Int32, ByVal iEnterpriseNo As Int32) As AEImport.iclsEnterpriseSplit
            Dim rdr As OleDbDataReader
            Dim sSQL As StringBuilder = New StringBuilder(500)
            GetByKey = Nothing
            ' SELECT * with position-based mapping means the table's column order must be what
            ' MapToObject expects, starting with AcctNo and EnterpriseNo.
            sSQL.Append("SELECT * FROM Enterprise_Split")
            sSQL.Append(" WHERE ")
            sSQL.Append("AcctNo = " + iAcctNo.ToString(glbCulture.AppNeutral) + " AND ")
            sSQL.Append("EnterpriseNo = " + iEnterpriseNo.ToString(glbCulture.AppNeutral))
            rdr = mobjImportDatahelper.GetDataReader(sSQL.ToString())
            If rdr.Read = True Then
                GetByKey = AEImport.iprvEnterpriseSplit.MapToObject(rdr)
            End If
            rdr.Close()
        End Function
        Public Shared Function GetHashTableAll() As Hashtable
            GetHashTableAll = AEImport.iprvEnterpriseSplit.GetHashTable("", "")
        End Function
        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable
            Dim rdr As OleDbDataReader = AEImport.iprvEnterpriseSplit.GetDataReader(sWhere, sOrderBy)
            Dim hlst As Hashtable = New Hashtable()
            Dim objEnterpriseSplit As AEImport.iclsEnterpriseSplit
            Do While rdr.Read() = True
                objEnterpriseSplit = AEImport.iprvEnterpriseSplit.MapToObject(rdr)
                ' The key is "AcctNo,EnterpriseNo" taken from result positions 0 and 1, so the
                ' query behind GetDataReader must return AcctNo first and EnterpriseNo second; for
                ' example, account 4000 with enterprise 2 gives "4000,2".
                hlst.Add(rdr.GetInt32(0).ToString() + "," + rdr.GetInt32(1).ToString(), objEnterpriseSplit)
            Loop
            rdr.Close()
            GetHashTable = hlst
        End Function
        Public Shared Function GetArrayListAll() As ArrayList
            GetArrayListAll = AEImport.iprvEnterpriseSplit.GetArrayList("", "")
        End Function
        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList
            Dim rdr As OleDbDataReader = AEImport.iprvEnterpriseSplit.GetDataReader(sWhere, sOrderBy)
            Dim lst As ArrayList = New ArrayList()
            Dim objEnterpriseSplit As AEImport.iclsEnterpriseSplit
            ' Each row becomes one list entry in reader order, and an empty result gives an empty
            ' list.
            Do While rdr.Read()
                objEnterpriseSplit = AEImport.iprvEnterpriseSplit.MapToObject(rdr)
                lst.Add(objEnterpriseSplit)
            Loop
            rdr.Close()
            GetArrayList = lst
        End Function
    End Class

End Class
End Namespace

' Wraps one SQL Server Compact connection for the program, plus at most one live transaction at a
' time. Each query method builds a command from SQL text and binds it to the current transaction
' while one is live, otherwise to the plain connection, so all work through this helper joins that
' transaction. The small command class turns named byte-array parameters into positional ? markers
' and hands results back as clsDbReader objects. The scalar GetItem methods go through
' GetDataReader and read column 0 of the first row only, returning a default when no row comes
' back. A connection must be opened with OpenConnection before any query, since every command is
' built on mobjConnection.
Option Strict Off
Option Explicit On

Imports System.Data.SqlServerCe
Imports GARDENIA
Imports System.ComponentModel
Imports System.IO
Imports System.Text.RegularExpressions

''' <summary>
''' Thin owner of one text SqlCeCommand, used where SQL needs binary parameters or a clsDbReader
''' result; the caller must call Dispose when done.
''' </summary>
Friend Class clsDbCommand
	
	Private mobjCommand As SqlCeCommand
	
	Public Sub New(ByVal sSql As String, ByVal cn As SqlCeConnection)
		mobjCommand = New SqlCeCommand(sSql, cn)
		mobjCommand.CommandType = CommandType.Text
	End Sub
	
	Public Sub New(ByVal sSql As String, ByVal cn As SqlCeConnection, ByVal tr As SqlCeTransaction)
		mobjCommand = New SqlCeCommand(sSql, cn, tr)
		mobjCommand.CommandType = CommandType.Text
	End Sub
	
	''' <summary>
	''' Parameters are typed as Image so any byte array, including a large one, is sent as binary
	''' data.
	''' </summary>
	Public Sub AddParameter(ByVal sParameterName As String, ByVal byValue() As Byte)
		
		' Every whole occurrence of the name becomes a ? marker; longer names are left alone. For
		' example, "@p1" turns "@p1, @p10" into "?, @p10".
		mobjCommand.CommandText = Regex.Replace(mobjCommand.CommandText, Regex.Escape(sParameterName) & "(?!\w)", "?")
		
		' SqlCe binds ? markers by position, so calls must add parameters in the same order their
		' markers appear in the SQL text.
		Dim obj As SqlCeParameter = mobjCommand.Parameters.Add(sParameterName, SqlDbType.Image)
		
		' A Nothing array is stored as DBNull, so the column is written as NULL rather than as an
		' empty binary value.
		If byValue Is Nothing Then
			obj.Value = DBNull.Value
		Else
			obj.Value = byValue
		End If
		
	End Sub
	
	Public Function ExecuteNonQuery() As Integer
		Return mobjCommand.ExecuteNonQuery
	End Function
	
	''' <summary>
	''' The returned reader wraps the live SqlCeDataReader; GetDataReader disposes this wrapper
	''' straight after this call while the caller keeps reading.
	''' </summary>
	Public Function ExecuteReader() As clsDbReader
		Return New clsDbReader(mobjCommand.ExecuteReader)
	End Function
	
	''' <summary>
	''' The field is cleared, so any later call on this wrapper fails with a null reference.
	''' </summary>
	Public Sub Dispose()
		mobjCommand.Dispose()
		mobjCommand = Nothing
	End Sub
	
End Class
''' <summary>
''' Holds the connection, the file it points at and the current transaction; every command built
''' here picks the transaction up through IsInTransaction.
''' </summary>
Friend Class clsDbHelper

    Private mobjConnection As SqlCeConnection
    ''' <summary>
    ''' Set by CreateTransaction and never cleared here; IsInTransaction checks IsDisposed to tell a
    ''' finished transaction from a live one.
    ''' </summary>
    Private mobjTransaction As clsDbTransaction
    ''' <summary>
    ''' Set only by OpenConnection(sFileName); the parameterless OpenConnection and ReopenConnection
    ''' reuse it.
    ''' </summary>
    Private mstrFileName As String
    Private mblnDBOpen As Boolean

    ''' <summary>
    ''' SqlCe connection settings: flush to disk every second and allow a database of up to 512 MB.
    ''' The file path is appended straight after Data Source=, so that key must stay last.
    ''' </summary>
    Private Const mcstrConnectString As String = "Flush Interval=1;Max Database Size=512;Data Source="
    Private Const mcstrDatabaseDateFormat As String = "yyyy/MM/dd"
    Private Const mcstrDatabaseDateTimeFormat As String = "yyyy/MM/dd HH:mm:ss"

    Private mblnLog As Boolean = False

    Public ReadOnly Property FileName() As String
        Get
            FileName = mstrFileName
        End Get
    End Property

    Public ReadOnly Property FileNameShort() As String
        Get
            FileNameShort = System.IO.Path.GetFileName(mstrFileName)
        End Get
    End Property

    Public ReadOnly Property IsDBOpen() As Boolean
        Get
            IsDBOpen = mblnDBOpen
        End Get
    End Property

    ''' <summary>
    ''' Unlike IsInTransaction this does not check IsDisposed, so a finished transaction still held
    ''' in the field reports its ID.
    ''' </summary>
    Public ReadOnly Property GetTransactionID() As String
        Get
            If mobjTransaction Is Nothing Then
                GetTransactionID = String.Empty
            Else
                GetTransactionID = mobjTransaction.TransactionID
            End If
        End Get
    End Property

    ''' <summary>
    ''' Creates an empty database file with the same settings used to open it; it neither opens the
    ''' file nor changes mstrFileName.
    ''' </summary>
    Public Sub CreateDatabase(ByVal sFileName As String)
        Dim obj As New SqlCeEngine(mcstrConnectString & sFileName)
        obj.CreateDatabase()
        obj.Dispose()
    End Sub

    ''' <summary>
    ''' Reuses mstrFileName, so an earlier OpenConnection(sFileName) call must have set it.
    ''' </summary>
    Public Function OpenConnection() As Boolean

        mobjConnection = New SqlCeConnection(mcstrConnectString & mstrFileName)

        ' A failed Open rethrows, so mblnDBOpen stays unchanged and the function returns only on
        ' success; it never returns False.
        Try
            mobjConnection.Open()
        Catch ex As Exception
            Throw ex
        End Try

        mblnDBOpen = True

        Return True

    End Function

    ''' <summary>
    ''' Builds a brand-new connection to the last file opened.
    ''' </summary>
    Public Function ReopenConnection() As Boolean
        Return OpenConnection(mstrFileName)
    End Function

    ''' <summary>
    ''' Records the file name before opening, so it is kept even when Open throws.
    ''' </summary>
    Public Function OpenConnection(ByVal sFileName As String) As Boolean

        mstrFileName = sFileName

        mobjConnection = New SqlCeConnection(mcstrConnectString & sFileName)

        Try
            mobjConnection.Open()
        Catch ex As Exception
            Throw ex
        End Try

        mblnDBOpen = True

        Return True

    End Function

    ''' <summary>
    ''' Calling this with no connection only clears the open flag.
    ''' </summary>
    Public Function CloseConnection() As Boolean

        If Not mobjConnection Is Nothing Then
            mobjConnection.Close()
            mobjConnection.Dispose()
            mobjConnection = Nothing
        End If

        mblnDBOpen = False

        Return True

    End Function
    ''' <summary>
    ''' Commands built directly on this connection are not bound to the current transaction by this
    ''' class.
    ''' </summary>
    Public Function GetInnerConnection() As SqlCeConnection
        Return mobjConnection
    End Function
    Public Function SetPassword() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' The caller owns the returned reader and must close and dispose it.
    ''' </summary>
    Public Function GetDataReader(ByVal strSql As String) As clsDbReader

        Dim cmd As clsDbCommand

        If Not IsInTransaction() Then
            cmd = New clsDbCommand(strSql, mobjConnection)
        Else
            cmd = New clsDbCommand(strSql, mobjConnection, mobjTransaction.Transaction)
        End If

        Dim rdr As clsDbReader = cmd.ExecuteReader
        cmd.Dispose()
        cmd = Nothing

        Return rdr

    End Function

    ''' <summary>
    ''' Fill reads every row into memory, so the adapter and command can be disposed before the
    ''' DataSet is returned.
    ''' </summary>
    Public Function GetDataset(ByVal strSql As String) As DataSet

        Dim cmd As SqlCeCommand

        If Not IsInTransaction() Then
            cmd = New SqlCeCommand(strSql, mobjConnection)
        Else
            cmd = New SqlCeCommand(strSql, mobjConnection, mobjTransaction.Transaction)
        End If

        Dim obj As SqlCeDataAdapter
        obj = New SqlCeDataAdapter(cmd)

        Dim ds As DataSet = New DataSet
        obj.Fill(ds)
        obj.Dispose()

        cmd.Dispose()
        cmd = Nothing

        Return ds

    End Function

    ''' <summary>
    ''' The caller owns the command and must dispose it; the transaction is bound when the command
    ''' is created, so one begun later does not apply to it.
    ''' </summary>
    Public Function GetCommand(ByVal strSql As String) As clsDbCommand

        Dim obj As clsDbCommand

        If Not IsInTransaction() Then
            obj = New clsDbCommand(strSql, mobjConnection)
        Else
            obj = New clsDbCommand(strSql, mobjConnection, mobjTransaction.Transaction)
        End If

        GetCommand = obj

    End Function

    ''' <summary>
    ''' Returns the number of rows affected, as reported by ExecuteNonQuery.
    ''' </summary>
    Public Function Execute(ByVal strSql As String) As Integer

        Dim obj As SqlCeCommand

        If Not IsInTransaction() Then
            obj = New SqlCeCommand(strSql, mobjConnection)
        Else
            obj = New SqlCeCommand(strSql, mobjConnection, mobjTransaction.Transaction)
        End If

        Execute = obj.ExecuteNonQuery()

        obj.Dispose()

    End Function

    ''' <summary>
    ''' Only one live transaction is allowed; a second call while one is live records an error
    ''' through glbError and returns Nothing. Once the previous one is disposed, a new transaction
    ''' replaces it.
    ''' </summary>
    Public Function CreateTransaction() As clsDbTransaction

        If IsInTransaction() Then
            glbError.SetError(-873273854, "", "", "")
            CreateTransaction = Nothing
            Exit Function
        End If

        mobjTransaction = New clsDbTransaction(mobjConnection)
        CreateTransaction = mobjTransaction

    End Function

    ''' <summary>
    ''' The data context gets only the connection, not the current transaction.
    ''' </summary>
    Public Function CreateDataContext() As clsDbDataContext
        Return New clsDbDataContext(mobjConnection)
    End Function

    ''' <summary>
    ''' Next number for a field: the current maximum plus one. For example, a maximum of 41 gives
    ''' 42, and an empty table gives 1. Table and field names go into the SQL unquoted, and the
    ''' field must hold Int32 values for GetInt32.
    ''' </summary>
    Public Function GetSequence(ByVal sTable As String, ByVal sField As String) As Integer

        Dim cmd As SqlCeCommand
        Dim strSql As String = "SELECT Max(" & sField & ") AS NewSequence FROM " & sTable

        If Not IsInTransaction() Then
            cmd = New SqlCeCommand(strSql, mobjConnection)
        Else
            cmd = New SqlCeCommand(strSql, mobjConnection, mobjTransaction.Transaction)
        End If

        Dim rdr As SqlCeDataReader = cmd.ExecuteReader()
        ' An aggregate with no GROUP BY always returns exactly one row, so Read is not checked; on
        ' an empty table that row holds NULL.
        rdr.Read()

        If rdr.IsDBNull(0) Then
            GetSequence = 1
        Else
            GetSequence = rdr.GetInt32(0) + 1
        End If

        rdr.Close()
        rdr.Dispose()
        rdr = Nothing

        cmd.Dispose()
        cmd = Nothing

    End Function

    ''' <summary>
    ''' Sorted distinct non-empty text values of one column; each item gets the same text for both
    ''' constructor arguments. The &lt;&gt; '' test also drops NULLs, since a comparison with NULL
    ''' is never true.
    ''' </summary>
    Public Function GetUniqueAsListItems(ByVal strTableName As String, _
                                         ByVal strFieldName As String) As List(Of AEListItemString)

        Dim cmd As SqlCeCommand
        Dim strSql As String
        Dim list As New List(Of AEListItemString)

        strSql = "SELECT DISTINCT " & strFieldName & " "
        strSql = strSql & "FROM " & strTableName & " "
        strSql = strSql & "WHERE " & strFieldName & " <> '' "
        strSql = strSql & "ORDER BY " & strFieldName

        If Not IsInTransaction() Then
            cmd = New SqlCeCommand(strSql, mobjConnection)
        Else
            cmd = New SqlCeCommand(strSql, mobjConnection, mobjTransaction.Transaction)
        End If

        Dim rdr As SqlCeDataReader = cmd.ExecuteReader
        Dim obj As AEListItemString

        Do While rdr.Read()
            If Not IsDBNull(rdr(0)) Then
                obj = New AEListItemString(rdr.GetString(0), rdr.GetString(0))
                list.Add(obj)
            End If
        Loop

        rdr.Close()
        cmd.Dispose()

        Return list

    End Function

    ''' <summary>
    ''' Same as the two-argument overload, with the caller's extra condition appended to the WHERE
    ''' clause after AND.
    ''' </summary>
    Public Function GetUniqueAsListItems(ByVal strTableName As String, _
                            ByVal strFieldName As String, _
                            ByVal strWhere As String) As List(Of AEListItemString)

        Dim cmd As SqlCeCommand
        Dim strSql As String
        Dim list As New List(Of AEListItemString)

        strSql = "SELECT DISTINCT " & strFieldName & " "
        strSql = strSql & "FROM " & strTableName & " "
        strSql = strSql & "WHERE " & strFieldName & " <> '' "

        ' In VB a Nothing string equals "", so Nothing also adds no extra condition.
        If strWhere <> "" Then
            strSql = strSql & " AND " & strWhere & " "
        End If

        strSql = strSql & "ORDER BY " & strFieldName

        If Not IsInTransaction() Then
            cmd = New SqlCeCommand(strSql, mobjConnection)
        Else
            cmd = New SqlCeCommand(strSql, mobjConnection, mobjTransaction.Transaction)
        End If

        Dim rdr As SqlCeDataReader = cmd.ExecuteReader
        Dim obj As AEListItemString

        Do While rdr.Read()
            If Not IsDBNull(rdr(0)) Then
                obj = New AEListItemString(rdr.GetString(0), rdr.GetString(0))
                list.Add(obj)
            End If
        Loop

        rdr.Close()
        cmd.Dispose()

        Return list

    End Function

    ''' <summary>
    ''' Integer version of the distinct list: NULLs are filtered in SQL, and each item carries the
    ''' number plus its text form from CStr. The column must hold Int32 values.
    ''' </summary>
    Public Function GetUniqueAsListItemsInteger(ByVal strTableName As String, _
                                                ByVal strFieldName As String) As List(Of AEListItemInteger)

        Dim cmd As SqlCeCommand
        Dim strSql As String
        Dim list As New List(Of AEListItemInteger)

        strSql = "SELECT DISTINCT " & strFieldName & " "
        strSql = strSql & "FROM " & strTableName & " "
        strSql = strSql & "WHERE " & strFieldName & " IS NOT NULL "
        strSql = strSql & "ORDER BY " & strFieldName

        If Not IsInTransaction() Then
            cmd = New SqlCeCommand(strSql, mobjConnection)
        Else
            cmd = New SqlCeCommand(strSql, mobjConnection, mobjTransaction.Transaction)
        End If

        Dim rdr As SqlCeDataReader = cmd.ExecuteReader
        Dim obj As AEListItemInteger

        Do While rdr.Read()
            If Not IsDBNull(rdr(0)) Then
                obj = New AEListItemInteger(rdr.GetInt32(0), CStr(rdr.GetInt32(0)))
                list.Add(obj)
            End If
        Loop

        rdr.Close()
        cmd.Dispose()

        Return list

    End Function

    ''' <summary>
    ''' Returns column 0 of every row as text, skipping NULLs. Guid values are turned into text with
    ''' ToString; any other type must already be a string, or GetString throws.
    ''' </summary>
    Public Function GetStringList(ByVal strSql As String) As List(Of String)

        Dim cmd As SqlCeCommand
        Dim list As New List(Of String)

        If Not IsInTransaction() Then
            cmd = New SqlCeCommand(strSql, mobjConnection)
        Else
            cmd = New SqlCeCommand(strSql, mobjConnection, mobjTransaction.Transaction)
        End If

        Dim rdr As SqlCeDataReader = cmd.ExecuteReader

        Do While rdr.Read()
            If Not IsDBNull(rdr(0)) Then

                If TypeOf rdr(0) Is Guid Then
                    list.Add(rdr.GetGuid(0).ToString)
                Else
                    list.Add(rdr.GetString(0))
                End If
                
            End If
        Loop

        rdr.Close()
        cmd.Dispose()

        Return list

    End Function

    ''' <summary>
    ''' Column 0 becomes the key and column 1, which must be decimal, the value; rows with a NULL in
    ''' either column are skipped. Dictionary.Add throws on a repeated key, so the SQL must return
    ''' each key once.
    ''' </summary>
    Public Function GetStringDecimalDictionary(ByVal strSql As String) As Dictionary(Of String, Decimal)

        Dim cmd As SqlCeCommand
        Dim list As New Dictionary(Of String, Decimal)

        If Not IsInTransaction() Then
            cmd = New SqlCeCommand(strSql, mobjConnection)
        Else
            cmd = New SqlCeCommand(strSql, mobjConnection, mobjTransaction.Transaction)
        End If

        Dim rdr As SqlCeDataReader = cmd.ExecuteReader

        Do While rdr.Read()
            If Not IsDBNull(rdr(0)) And Not IsDBNull(rdr(1)) Then

                If TypeOf rdr(0) Is Guid Then
                    list.Add(rdr.GetGuid(0).ToString, rdr.GetDecimal(1))
                Else
                    list.Add(rdr.GetString(0), rdr.GetDecimal(1))
                End If

            End If
        Loop

        rdr.Close()
        cmd.Dispose()

        Return list

    End Function

    ''' <summary>
    ''' Same query and filtering as the three-argument GetUniqueAsListItems, but the
    ''' AEListItemString items come back in an untyped ArrayList.
    ''' </summary>
    Public Function GetUniqueAsArrayList(ByVal strTableName As String, _
                            ByVal strFieldName As String, _
                            ByVal strWhere As String) As ArrayList

        Dim cmd As SqlCeCommand
        Dim strSql As String
        Dim list As New ArrayList

        strSql = "SELECT DISTINCT " & strFieldName & " "
        strSql = strSql & "FROM " & strTableName & " "
        strSql = strSql & "WHERE " & strFieldName & " <> '' "

        If strWhere <> "" Then
            strSql = strSql & " AND " & strWhere & " "
        End If

        strSql = strSql & "ORDER BY " & strFieldName

        If Not IsInTransaction() Then
            cmd = New SqlCeCommand(strSql, mobjConnection)
        Else
            cmd = New SqlCeCommand(strSql, mobjConnection, mobjTransaction.Transaction)
        End If

        Dim rdr As SqlCeDataReader = cmd.ExecuteReader
        Dim obj As AEListItemString

        Do While rdr.Read()
            If Not IsDBNull(rdr(0)) Then
                obj = New AEListItemString(rdr.GetString(0), rdr.GetString(0))
                list.Add(obj)
            End If
        Loop

        rdr.Close()
        cmd.Dispose()

        Return list

    End Function

    ''' <summary>
    ''' Counts rows matching sWhere; an empty or Nothing condition counts the whole table, since
    ''' Len(Nothing) is 0.
    ''' </summary>
    Public Function Count(ByVal sTableName As String, ByVal sWhere As String) As Integer

        Dim cmd As SqlCeCommand
        Dim strSql As String = "SELECT Count(*) FROM " & sTableName & IIf(Len(sWhere) > 0, " WHERE " & sWhere, "")

        If Not IsInTransaction() Then
            cmd = New SqlCeCommand(strSql, mobjConnection)
        Else
            cmd = New SqlCeCommand(strSql, mobjConnection, mobjTransaction.Transaction)
        End If

        Dim rdr As SqlCeDataReader = cmd.ExecuteReader()
        rdr.Read()

        If rdr.IsDBNull(0) Then
            Count = 0
        Else
            Count = rdr.GetInt32(0)
        End If

        rdr.Close()
        rdr.Dispose()
        rdr = Nothing

        cmd.Dispose()
        cmd = Nothing

    End Function

    ''' <summary>
    ''' First row, column 0, converted by MapValue; no rows gives an empty string. Any further rows
    ''' are ignored.
    ''' </summary>
    Public Function GetItemString(ByVal strSql As String) As String

        Dim rdr As clsDbReader
        rdr = GetDataReader(strSql)

        GetItemString = String.Empty

        If Not rdr.Read() Then
            GetItemString = String.Empty
        Else
            rdr.MapValue(GetItemString, 0)
        End If

        rdr.Close()
        rdr.Dispose()
        rdr = Nothing

    End Function

    ''' <summary>
    ''' No rows gives 0; otherwise column 0 of the first row goes through MapValue.
    ''' </summary>
    Public Function GetItemInteger(ByVal strSql As String) As Integer

        Dim rdr As clsDbReader
        rdr = GetDataReader(strSql)

        If Not rdr.Read() Then
            GetItemInteger = 0
        Else
            rdr.MapValue(GetItemInteger, 0)
        End If

        rdr.Close()
        rdr.Dispose()
        rdr = Nothing

    End Function

    ''' <summary>
    ''' No rows gives 0; otherwise column 0 of the first row goes through MapValue.
    ''' </summary>
    Public Function GetItemShort(ByVal strSql As String) As Short

        Dim rdr As clsDbReader
        rdr = GetDataReader(strSql)

        If Not rdr.Read() Then
            GetItemShort = 0
        Else
            rdr.MapValue(GetItemShort, 0)
        End If

        rdr.Close()
        rdr.Dispose()
        rdr = Nothing

    End Function

    ''' <summary>
    ''' No rows gives glbConstants.cndtEmptyDate instead of a zero date.
    ''' </summary>
    Public Function GetItemDateTime(ByVal strSql As String) As DateTime

        Dim rdr As clsDbReader
        rdr = GetDataReader(strSql)

        If Not rdr.Read() Then
            GetItemDateTime = glbConstants.cndtEmptyDate
        Else
            rdr.MapValue(GetItemDateTime, 0)
        End If

        rdr.Close()
        rdr.Dispose()
        rdr = Nothing

    End Function

    ''' <summary>
    ''' No rows gives 0; otherwise column 0 of the first row goes through MapValue.
    ''' </summary>
    Public Function GetItemDecimal(ByVal strSql As String) As Decimal

        Dim rdr As clsDbReader
        rdr = GetDataReader(strSql)

        If Not rdr.Read() Then
            GetItemDecimal = 0
        Else
            rdr.MapValue(GetItemDecimal, 0)
        End If

        rdr.Close()
        rdr.Dispose()
        rdr = Nothing

    End Function

    ''' <summary>
    ''' No rows gives False; otherwise column 0 of the first row goes through MapValue.
    ''' </summary>
    Public Function GetItemBoolean(ByVal strSql As String) As Boolean

        Dim rdr As clsDbReader
        rdr = GetDataReader(strSql)

        If Not rdr.Read() Then
            GetItemBoolean = False
        Else
            rdr.MapValue(GetItemBoolean, 0)
        End If

        rdr.Close()
        rdr.Dispose()
        rdr = Nothing

    End Function

    ''' <summary>
    ''' A new random GUID made locally; the database is not consulted.
    ''' </summary>
    Public Function GetGuid() As String
        Return Guid.NewGuid.ToString
    End Function

    ''' <summary>
    ''' Local machine clock; no query is run.
    ''' </summary>
    Public Function GetServerDateTime() As Date
        Return Now
    End Function

    ''' <summary>
    ''' A transaction counts only while its object exists and is not disposed, so a finished one
    ''' left in the field is treated as none.
    ''' </summary>
    Private Function IsInTransaction() As Boolean
        Return (Not mobjTransaction Is Nothing) AndAlso (Not mobjTransaction.IsDisposed)
    End Function

    ''' <summary>
    ''' Reads one column, chosen by intColIndex, into a typed list and skips NULLs. A Guid is turned
    ''' into text first, so a Guid column can be read into List(Of String).
    ''' </summary>
    Public Function GetList(Of ThisType)(ByVal strSql As String, Optional ByVal intColIndex As Integer = 0) As List(Of ThisType)

        Dim list As New List(Of ThisType)

        Dim cmd As SqlCeCommand

        If Not IsInTransaction() Then
            cmd = New SqlCeCommand(strSql, mobjConnection)
        Else
            cmd = New SqlCeCommand(strSql, mobjConnection, mobjTransaction.Transaction)
        End If

        Dim rdr As SqlCeDataReader = cmd.ExecuteReader

        Dim objTemp As Object

        Do While rdr.Read()
            If Not IsDBNull(rdr(intColIndex)) Then
                objTemp = rdr.GetValue(intColIndex)

                If objTemp.GetType Is GetType(System.Guid) Then
                    objTemp = CType(objTemp, Guid).ToString
                End If

                list.Add(CType(objTemp, ThisType))
            End If
        Loop

        rdr.Close()
        cmd.Dispose()

        Return list

    End Function

    ''' <summary>
    ''' Same as GetList, but repeated values collapse into one entry without error.
    ''' </summary>
    Public Function GetHashSet(Of ThisType)(ByVal strSQL As String, Optional ByVal intColIndex As Integer = 0) As HashSet(Of ThisType)

        Dim lst As New HashSet(Of ThisType)

        Dim cmd As SqlCeCommand

        If Not IsInTransaction() Then
            cmd = New SqlCeCommand(strSQL, mobjConnection)
        Else
            cmd = New SqlCeCommand(strSQL, mobjConnection, mobjTransaction.Transaction)
        End If

        Dim rdr As SqlCeDataReader = cmd.ExecuteReader

        Dim objTemp As Object

        Do While rdr.Read()
            If Not IsDBNull(rdr(intColIndex)) Then
                objTemp = rdr.GetValue(intColIndex)

                If objTemp.GetType Is GetType(System.Guid) Then
                    objTemp = CType(objTemp, Guid).ToString
                End If

                lst.Add(CType(objTemp, ThisType))
            End If
        Loop

        rdr.Close()
        cmd.Dispose()

        Return lst

    End Function

    ''' <summary>
    ''' Builds a dictionary from two columns and skips rows with a NULL in either. It assigns
    ''' through the indexer, so a later row with the same key overwrites an earlier one. For
    ''' example, rows (A,1) and (A,2) leave A = 2.
    ''' </summary>
    Public Function GetDictionary(Of ThisKey, ThisValue)(ByVal strSQL As String, Optional ByVal intKeyIndex As Integer = 0, Optional ByVal intValueIndex As Integer = 1) As Dictionary(Of ThisKey, ThisValue)

        Dim d As New Dictionary(Of ThisKey, ThisValue)

        Dim cmd As SqlCeCommand

        If Not IsInTransaction() Then
            cmd = New SqlCeCommand(strSQL, mobjConnection)
        Else
            cmd = New SqlCeCommand(strSQL, mobjConnection, mobjTransaction.Transaction)
        End If

        Dim rdr As SqlCeDataReader = cmd.ExecuteReader

        Dim objKey As Object
        Dim objValue As Object

        Do While rdr.Read()
            If Not IsDBNull(rdr(intKeyIndex)) And Not IsDBNull(rdr(intValueIndex)) Then
                objKey = rdr.GetValue(intKeyIndex)
                objValue = rdr.GetValue(intValueIndex)

                If objKey.GetType Is GetType(System.Guid) Then
                    objKey = CType(objKey, Guid).ToString
                End If

                If objValue.GetType Is GetType(System.Guid) Then
                    objValue = CType(objValue, Guid).ToString
                End If

                d(CType(objKey, ThisKey)) = CType(objValue, ThisValue)

            End If
        Loop

        rdr.Close()
        cmd.Dispose()

        Return d

    End Function

End Class

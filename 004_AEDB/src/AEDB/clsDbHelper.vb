' Wraps one SQL Server Compact connection and an optional current transaction, so callers can run
' SQL text and get back readers, datasets, single values, lists, sets and dictionaries.
' clsDbHelper holds the connection and file name. Every query method builds a command on that
' connection and enlists it in the stored clsDbTransaction while IsInTransaction reports one live.
' A connection must be opened with OpenConnection or attached with SetConnection before any query
' or CreateTransaction call. clsDbReader maps reader columns to typed values with defaults for
' nulls. clsDbTransaction owns the SqlCeTransaction and rolls it back on Dispose unless Commit
' already released it.
Option Strict On

Imports System.Data.SqlServerCe

Namespace AEDB
Friend Class clsDbHelper

#Region "Class Level Declarations"
    ''' <summary>
    ''' Shared by every query method and by CreateTransaction. It is Nothing before a connection is
    ''' opened or attached, and again after CloseConnection or UnSetConnection.
    ''' </summary>
    Private mobjConnection As SqlCeConnection
    ''' <summary>
    ''' Set by CreateTransaction and not cleared here after commit or dispose. IsInTransaction
    ''' checks IsDisposed, so a disposed transaction counts as none.
    ''' </summary>
    Private mobjTransaction As clsDbTransaction
    Private mstrFileName As String
    ''' <summary>
    ''' Set to True by the open and attach methods without checking the connection's actual state,
    ''' so IsDBOpen reflects only the last call made on this helper.
    ''' </summary>
    Private mblnDBOpen As Boolean
    Private mblnLog As Boolean = False

    ''' <summary>
    ''' The database file path is appended directly after this prefix to form the full connection
    ''' string, both for creating and for opening a file.
    ''' </summary>
    Private Const mcstrConnectString As String = "Flush Interval=1;Data Source="
    Private Const mcstrDatabaseDateFormat As String = "yyyy/MM/dd"
    Private Const mcstrDatabaseDateTimeFormat As String = "yyyy/MM/dd HH:mm:ss"

#End Region

#Region "Properties"
    Public ReadOnly Property FileName() As String
        Get
            Return mstrFileName
        End Get
    End Property

    ''' <summary>
    ''' Strips the directory, so a stored path of C:\data\x.sdf yields x.sdf.
    ''' </summary>
    Public ReadOnly Property FileNameShort() As String
        Get
            Return IO.Path.GetFileName(mstrFileName)
        End Get
    End Property

    Public ReadOnly Property IsDBOpen() As Boolean
        Get
            Return mblnDBOpen
        End Get
    End Property

    ''' <summary>
    ''' Returns the empty string when no transaction was ever created. Otherwise it returns the ID
    ''' of the most recent one, even after that transaction has been committed or disposed.
    ''' </summary>
    Public ReadOnly Property GetTransactionID() As String
        Get
            If mobjTransaction Is Nothing Then Return String.Empty
            Return mobjTransaction.TransactionID
        End Get
    End Property
#End Region

#Region " Connection Methods "
    ''' <summary>
    ''' Creates a new empty database file at the given path but neither opens it nor changes the
    ''' stored file name, so callers follow it with OpenConnection(sFileName).
    ''' </summary>
    Public Sub CreateDatabase(ByVal sFileName As String)
        Dim objEngine As New SqlCeEngine(mcstrConnectString & sFileName)

        objEngine.CreateDatabase()
        objEngine.Dispose()
    End Sub

    ''' <summary>
    ''' Uses the file name already stored by OpenConnection(sFileName) or SetConnection. If Open
    ''' throws, the exception reaches the caller, mblnDBOpen keeps its previous value, and the field
    ''' still holds the unopened connection.
    ''' </summary>
    Public Function OpenConnection() As Boolean
        mobjConnection = New SqlCeConnection(mcstrConnectString & mstrFileName)
        Try
            mobjConnection.Open()
        Catch ex As Exception
            Throw (ex)
        End Try
        mblnDBOpen = True
        Return True
    End Function

    ''' <summary>
    ''' Attaches a connection created elsewhere without opening or testing it. Queries then run on
    ''' that connection, and CloseConnection on this helper would close and dispose it too.
    ''' </summary>
    Public Sub SetConnection(ByVal strFileName As String, ByVal obj As SqlCeConnection)
        mstrFileName = strFileName
        mobjConnection = obj
        mblnDBOpen = True
    End Sub

    ''' <summary>
    ''' Detaches without closing, leaving the connection open for whoever supplied it through
    ''' SetConnection.
    ''' </summary>
    Public Sub UnSetConnection()
        mstrFileName = String.Empty
        mobjConnection = Nothing
        mblnDBOpen = False
    End Sub

    ''' <summary>
    ''' Builds a brand new connection to the stored file. The previous connection object is simply
    ''' replaced, so it should be closed with CloseConnection first if it is still open.
    ''' </summary>
    Public Function ReopenConnection() As Boolean
        Return OpenConnection(mstrFileName)
    End Function

    ''' <summary>
    ''' The file name is recorded before Open is tried, so after a failure FileName reports the new
    ''' path and ReopenConnection retries it.
    ''' </summary>
    Public Function OpenConnection(ByVal sFileName As String) As Boolean
        mstrFileName = sFileName
        mobjConnection = New SqlCeConnection(mcstrConnectString & sFileName)
        Try
            mobjConnection.Open()
        Catch ex As Exception
            Throw (ex)
        End Try
        mblnDBOpen = True
        Return True
    End Function

    ''' <summary>
    ''' Can be called when no connection exists, in which case it only clears the open flag. It
    ''' returns True in every case.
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
    ''' Returns Nothing when no connection is held. It lets other code share the live connection,
    ''' for example by passing it to SetConnection on another helper.
    ''' </summary>
    Public Function GetInnerConnection() As SqlCeConnection
        Return mobjConnection
    End Function

    Public Function SetPassword() As Boolean
        Return True

    End Function
#End Region

#Region " Sql Query Methods "
    ''' <summary>
    ''' The command is built with the current transaction when one is live. The command wrapper is
    ''' disposed before returning, but the reader is handed out, so the caller must call Read, Close
    ''' and Dispose on it, as the GetItem methods do.
    ''' </summary>
    Public Function GetDataReader(ByVal strSql As String) As clsDbReader
        Dim objCommand As clsDbCommand

        If Not IsInTransaction() Then
            objCommand = New clsDbCommand(strSql, mobjConnection)
        Else
            objCommand = New clsDbCommand(strSql, mobjConnection, mobjTransaction.Transaction)
        End If

        GetDataReader = objCommand.ExecuteReader()
        objCommand.Dispose()
        objCommand = Nothing
    End Function

    ''' <summary>
    ''' Loads every row into a new disconnected DataSet through an adapter. The adapter and command
    ''' are disposed before returning, so the result does not depend on them.
    ''' </summary>
    Public Function GetDataset(ByVal strSql As String) As DataSet
        Dim objAdapter As SqlCeDataAdapter
        Dim objCommand As SqlCeCommand

        If Not IsInTransaction() Then
            objCommand = New SqlCeCommand(strSql, mobjConnection)
        Else
            objCommand = New SqlCeCommand(strSql, mobjConnection, mobjTransaction.Transaction)
        End If

        objAdapter = New SqlCeDataAdapter(objCommand)
        GetDataset = New DataSet
        objAdapter.Fill(GetDataset)
        objAdapter.Dispose()
        objAdapter = Nothing
        objCommand.Dispose()
        objCommand = Nothing
    End Function

    ''' <summary>
    ''' Returns an unexecuted command bound to the connection and to whatever transaction is live at
    ''' this moment. A command created before CreateTransaction is not enlisted afterwards, and the
    ''' caller is responsible for disposing it.
    ''' </summary>
    Public Function GetCommand(ByVal strSql As String) As clsDbCommand
        If Not IsInTransaction() Then
            Return New clsDbCommand(strSql, mobjConnection)
        Else
            Return New clsDbCommand(strSql, mobjConnection, mobjTransaction.Transaction)
        End If
    End Function

    ''' <summary>
    ''' Runs a statement that returns no rows and passes back the affected-row count reported by
    ''' ExecuteNonQuery.
    ''' </summary>
    Public Function Execute(ByVal strSql As String) As Integer
        Dim objCommand As SqlCeCommand
        If Not IsInTransaction() Then
            objCommand = New SqlCeCommand(strSql, mobjConnection)
        Else
            objCommand = New SqlCeCommand(strSql, mobjConnection, mobjTransaction.Transaction)
        End If

        Execute = objCommand.ExecuteNonQuery()
        objCommand.Dispose()
    End Function

    ''' <summary>
    ''' Only one transaction may be live per helper. A second request reports error 4733 through
    ''' glbError and returns Nothing, so callers must check the result. A new transaction becomes
    ''' possible once the previous one is disposed.
    ''' </summary>
    Public Function CreateTransaction() As clsDbTransaction
        If IsInTransaction() Then
            glbError.SetError(4733, "", "", "")
            Return Nothing
        Else
            mobjTransaction = New clsDbTransaction(mobjConnection)
            Return mobjTransaction
        End If
    End Function

    ''' <summary>
    ''' Computes the next key as MAX(field) + 1, so a maximum of 41 gives 42, and an empty table or
    ''' an all-null column gives 1. The field must be a 32-bit integer column, and both names are
    ''' pasted into the SQL text as identifiers.
    ''' </summary>
    Public Function GetSequence(ByVal sTable As String, ByVal sField As String) As Integer
        Dim sSql As String, objDr As SqlCeDataReader
        Dim cn As SqlCeCommand

        sSql = "SELECT Max(" & sField & ") AS NewSequence FROM " & sTable
        If Not IsInTransaction() Then
            cn = New SqlCeCommand(sSql, mobjConnection)
        Else
            cn = New SqlCeCommand(sSql, mobjConnection, mobjTransaction.Transaction)
        End If
        objDr = cn.ExecuteReader

        ' An aggregate query without GROUP BY always yields one row, so the result of Read is not
        ' checked.
        objDr.Read()
        If objDr.IsDBNull(0) Then
            GetSequence = 1
        Else
            GetSequence = objDr.GetInt32(0) + 1
        End If
        objDr.Close()
        objDr.Dispose()
        objDr = Nothing
        cn.Dispose()
        cn = Nothing
    End Function

    ''' <summary>
    ''' Returns distinct, sorted, non-empty text values, each one used as both value and display
    ''' text. NULLs are dropped by the &lt;&gt; '' filter, and the IsDBNull check guards the loop as
    ''' well.
    ''' </summary>
    Public Function GetUniqueAsListItems(ByVal strTableName As String, ByVal strFieldName As String) As List(Of agxListItemString)
        Dim strSql As String
        Dim objCommand As SqlCeCommand
        Dim objDataReader As SqlCeDataReader
        Dim Items As New List(Of agxListItemString)

        strSql = "SELECT DISTINCT " & strFieldName & " "
        strSql = strSql & "FROM " & strTableName & " "
        strSql = strSql & "WHERE " & strFieldName & " <> '' "
        strSql = strSql & "ORDER BY " & strFieldName

        If Not IsInTransaction() Then
            objCommand = New SqlCeCommand(strSql, mobjConnection)
        Else
            objCommand = New SqlCeCommand(strSql, mobjConnection, mobjTransaction.Transaction)
        End If

        objDataReader = objCommand.ExecuteReader

        Do While objDataReader.Read()
            If Not IsDBNull(objDataReader.Item(0)) Then
                Items.Add(New agxListItemString(objDataReader.GetString(0), objDataReader.GetString(0)))
            End If
        Loop

        objDataReader.Close()
        objDataReader.Dispose()
        objCommand.Dispose()

        Return Items
    End Function

    ''' <summary>
    ''' Integer counterpart of the method above. It filters NULLs with IS NOT NULL, and each value
    ''' also becomes its display text, so 7 becomes (7, "7").
    ''' </summary>
    Public Function GetUniqueAsListItemsInteger(ByVal strTableName As String, ByVal strFieldName As String) As List(Of agxListItemInteger)
        Dim strSql As String
        Dim objCommand As SqlCeCommand
        Dim objDataReader As SqlCeDataReader
        Dim Integers As List(Of agxListItemInteger) = New List(Of agxListItemInteger)

        strSql = "SELECT DISTINCT " & strFieldName & " "
        strSql = strSql & "FROM " & strTableName & " "
        strSql = strSql & "WHERE " & strFieldName & " IS NOT NULL "
        strSql = strSql & "ORDER BY " & strFieldName

        If Not IsInTransaction() Then
            objCommand = New SqlCeCommand(strSql, mobjConnection)
        Else
            objCommand = New SqlCeCommand(strSql, mobjConnection, mobjTransaction.Transaction)
        End If

        objDataReader = objCommand.ExecuteReader

        Do While objDataReader.Read()
            If Not IsDBNull(objDataReader.Item(0)) Then
                Integers.Add(New agxListItemInteger(objDataReader.GetInt32(0), CStr(objDataReader.GetInt32(0))))
            End If
        Loop

        objDataReader.Close()
        objCommand.Dispose()

        Return Integers
    End Function

    ''' <summary>
    ''' Reads only the first column. Guid values are turned into their text form, while other values
    ''' are read with GetString, so the column must hold text. Rows with NULL are skipped.
    ''' </summary>
    Public Function GetStringList(ByVal strSql As String) As List(Of String)
        Dim objCommand As SqlCeCommand
        Dim objDataReader As SqlCeDataReader
        Dim Items As New List(Of String)

        If Not IsInTransaction() Then
            objCommand = New SqlCeCommand(strSql, mobjConnection)
        Else
            objCommand = New SqlCeCommand(strSql, mobjConnection, mobjTransaction.Transaction)
        End If

        objDataReader = objCommand.ExecuteReader

        Do While objDataReader.Read()
            If Not IsDBNull(objDataReader.Item(0)) Then
                If TypeOf objDataReader.Item(0) Is Guid Then
                    Items.Add(objDataReader.GetGuid(0).ToString())
                Else
                    Items.Add(objDataReader.GetString(0))
                End If
            End If
        Loop

        objDataReader.Close()
        objCommand.Dispose()

        Return Items
    End Function

    ''' <summary>
    ''' Column 0 gives the key (Guid as text) and column 1 a Decimal value. Rows with NULL in either
    ''' column are skipped. Dictionary.Add throws on a repeated key, so the query must return unique
    ''' keys, unlike GetDictionary, which overwrites.
    ''' </summary>
    Public Function GetStringDecimalDictionary(ByVal strSql As String) As Dictionary(Of String, Decimal)
        Dim objCommand As SqlCeCommand
        Dim objDataReader As SqlCeDataReader
        Dim Items As New Dictionary(Of String, Decimal)

        If Not IsInTransaction() Then
            objCommand = New SqlCeCommand(strSql, mobjConnection)
        Else
            objCommand = New SqlCeCommand(strSql, mobjConnection, mobjTransaction.Transaction)
        End If

        objDataReader = objCommand.ExecuteReader

        Do While objDataReader.Read()
            If Not IsDBNull(objDataReader.Item(0)) And Not IsDBNull(objDataReader.Item(1)) Then
                If TypeOf objDataReader.Item(0) Is Guid Then
                    Items.Add(objDataReader.GetGuid(0).ToString(), objDataReader.GetDecimal(1))
                Else
                    Items.Add(objDataReader.GetString(0), objDataReader.GetDecimal(1))
                End If
            End If
        Loop

        objDataReader.Close()
        objCommand.Dispose()

        Return Items
    End Function

    ''' <summary>
    ''' Variant that returns an ArrayList and can narrow the rows. A strWhere of Active = 1 produces
    ''' a filter of the form WHERE F &lt;&gt; '' AND Active = 1 ORDER BY F.
    ''' </summary>
    Public Function GetUniqueAsListItems(ByVal strTableName As String, ByVal strFieldName As String, ByVal strWhere As String) As ArrayList
        Dim strSql As String
        Dim objCommand As SqlCeCommand
        Dim objDataReader As SqlCeDataReader
        Dim Al As New ArrayList

        strSql = "SELECT DISTINCT " & strFieldName & " "
        strSql = strSql & "FROM " & strTableName & " "
        strSql = strSql & "WHERE " & strFieldName & " <> '' "
        If strWhere <> String.Empty Then
            strSql = strSql & " AND " & strWhere & " "
        End If
        strSql = strSql & "ORDER BY " & strFieldName

        If Not IsInTransaction() Then
            objCommand = New SqlCeCommand(strSql, mobjConnection)
        Else
            objCommand = New SqlCeCommand(strSql, mobjConnection, mobjTransaction.Transaction)
        End If
        objDataReader = objCommand.ExecuteReader

        Do While objDataReader.Read()
            If Not IsDBNull(objDataReader.Item(0)) Then
                Al.Add(New agxListItemString(objDataReader.GetString(0), objDataReader.GetString(0)))
            End If
        Loop

        objDataReader.Close()
        objCommand.Dispose()

        Return Al
    End Function

    ''' <summary>
    ''' sWhere is optional. An empty string or Nothing gives Len 0 and no WHERE clause, while
    ''' ("Orders", "Qty &gt; 5") runs SELECT Count(*) FROM Orders WHERE Qty &gt; 5.
    ''' </summary>
    Public Function Count(ByVal sTableName As String, ByVal sWhere As String) As Integer
        Dim sSql As String, objDr As SqlCeDataReader
        Dim cn As SqlCeCommand

        sSql = "SELECT Count(*) FROM " & sTableName & CStr(IIf(Len(sWhere) > 0, " WHERE " & sWhere, ""))

        If Not IsInTransaction() Then
            cn = New SqlCeCommand(sSql, mobjConnection)
        Else
            cn = New SqlCeCommand(sSql, mobjConnection, mobjTransaction.Transaction)
        End If
        objDr = cn.ExecuteReader
        objDr.Read()
        If objDr.IsDBNull(0) Then
            Count = 0
        Else
            Count = objDr.GetInt32(0)
        End If
        objDr.Close()
        objDr.Dispose()
        objDr = Nothing
        cn.Dispose()
        cn = Nothing
    End Function

    ''' <summary>
    ''' Returns the first column of the first row and ignores any later rows. Both "no row" and a
    ''' NULL value give the empty string, and a Guid comes back as text.
    ''' </summary>
    Public Function GetItemString(ByVal strSql As String) As String
        Dim objDataReader As clsDbReader
        Dim strItem As String = String.Empty

        objDataReader = GetDataReader(strSql)
        If Not objDataReader.Read() Then
            strItem = String.Empty
        Else
            objDataReader.MapValue(strItem, 0)
        End If
        objDataReader.Close()
        objDataReader.Dispose()
        objDataReader = Nothing
        Return strItem
    End Function

    ''' <summary>
    ''' Returns 0 both for no row and for a NULL, so callers cannot tell those apart from a stored
    ''' 0. The column must be a 32-bit integer.
    ''' </summary>
    Public Function GetItemInteger(ByVal strSql As String) As Integer
        Dim objDataReader As clsDbReader
        Dim intItem As Integer

        objDataReader = GetDataReader(strSql)
        If Not objDataReader.Read() Then
            intItem = 0
        Else
            objDataReader.MapValue(intItem, 0)
        End If
        objDataReader.Close()
        objDataReader.Dispose()
        objDataReader = Nothing
        Return intItem
    End Function

    ''' <summary>
    ''' The column must be a 16-bit integer, because MapValue reads it with GetInt16.
    ''' </summary>
    Public Function GetItemShort(ByVal strSql As String) As Short
        Dim objDataReader As clsDbReader
        Dim shtItem As Short

        objDataReader = GetDataReader(strSql)
        If Not objDataReader.Read() Then
            shtItem = 0
        Else
            objDataReader.MapValue(shtItem, 0)
        End If
        objDataReader.Close()
        objDataReader.Dispose()
        objDataReader = Nothing
        Return shtItem
    End Function

    ''' <summary>
    ''' Both "no row" and a NULL give cndtEmptyDate, matching the reader's null mapping.
    ''' </summary>
    Public Function GetItemDateTime(ByVal strSql As String) As DateTime
        Dim objDataReader As clsDbReader
        Dim dtmItem As DateTime

        objDataReader = GetDataReader(strSql)
        If Not objDataReader.Read() Then
            dtmItem = cndtEmptyDate
        Else
            objDataReader.MapValue(dtmItem, 0)
        End If
        objDataReader.Close()
        objDataReader.Dispose()
        objDataReader = Nothing
        Return dtmItem
    End Function

    ''' <summary>
    ''' Returns 0 for no row or NULL. The column must be read as Decimal by GetDecimal.
    ''' </summary>
    Public Function GetItemDecimal(ByVal strSql As String) As Decimal
        Dim objDataReader As clsDbReader
        Dim decItem As Decimal

        objDataReader = GetDataReader(strSql)
        If Not objDataReader.Read() Then
            decItem = 0
        Else
            objDataReader.MapValue(decItem, 0)
        End If
        objDataReader.Close()
        objDataReader.Dispose()
        objDataReader = Nothing
        Return decItem
    End Function

    ''' <summary>
    ''' Returns False for no row or NULL, so a stored False looks the same as a missing value.
    ''' </summary>
    Public Function GetItemBoolean(ByVal strSql As String) As Boolean
        Dim objDataReader As clsDbReader
        Dim blnItem As Boolean

        objDataReader = GetDataReader(strSql)
        If Not objDataReader.Read() Then
            blnItem = False
        Else
            objDataReader.MapValue(blnItem, 0)
        End If
        objDataReader.Close()
        objDataReader.Dispose()
        objDataReader = Nothing
        Return blnItem
    End Function

    ''' <summary>
    ''' Returns a new random Guid in its default text form: 32 hex digits grouped by hyphens.
    ''' </summary>
    Public Function GetGuid() As String
        Return System.Guid.NewGuid.ToString
    End Function

    ''' <summary>
    ''' Returns the local machine's clock, not a value read from the database.
    ''' </summary>
    Public Function GetServerDateTime() As DateTime
        Return Now
    End Function

    ''' <summary>
    ''' Every query method calls this to decide whether to enlist its command. It is true only when
    ''' a transaction object exists and has not been disposed.
    ''' </summary>
    Private Function IsInTransaction() As Boolean
        Return (Not mobjTransaction Is Nothing AndAlso Not mobjTransaction.IsDisposed)
    End Function
#End Region

#Region "Generic Types"
    ''' <summary>
    ''' Reads one column (0 by default) into a list, skipping NULLs. Guids are converted to text
    ''' first, so ThisType can be String for uniqueidentifier columns. Any other value must be
    ''' castable to ThisType or the cast throws, and the Finally block still closes the reader.
    ''' </summary>
    Public Function GetList(Of ThisType)(ByVal strSql As String, Optional ByVal intColIndex As Integer = 0) As List(Of ThisType)
        Dim objCommand As SqlCeCommand
        Dim objDataReader As SqlCeDataReader
        Dim Items As New List(Of ThisType)

        If Not IsInTransaction() Then
            objCommand = New SqlCeCommand(strSql, mobjConnection)
        Else
            objCommand = New SqlCeCommand(strSql, mobjConnection, mobjTransaction.Transaction)
        End If
        objDataReader = objCommand.ExecuteReader

        Try
            Do While objDataReader.Read()
                If Not IsDBNull(objDataReader.Item(intColIndex)) Then
                    Dim value As Object = objDataReader.GetValue(intColIndex)
                    If value.GetType() Is GetType(Guid) Then
                        value = CType(value, Guid).ToString()
                    End If
                    Items.Add(CType(value, ThisType))
                End If
            Loop
        Finally
            objDataReader.Close()
            objCommand.Dispose()
        End Try

        Return Items
    End Function

    ''' <summary>
    ''' Same column handling as GetList, but repeated values collapse because HashSet.Add ignores
    ''' duplicates.
    ''' </summary>
    Public Function GetHashSet(Of ThisType)(ByVal strSQL As String, Optional ByVal intColIndex As Integer = 0) As HashSet(Of ThisType)
        Dim objCommand As SqlCeCommand
        Dim objDataReader As SqlCeDataReader
        Dim objHashSet As New HashSet(Of ThisType)

        If Not IsInTransaction() Then
            objCommand = New SqlCeCommand(strSQL, mobjConnection)
        Else
            objCommand = New SqlCeCommand(strSQL, mobjConnection, mobjTransaction.Transaction)
        End If
        objDataReader = objCommand.ExecuteReader

        Try
            Do While objDataReader.Read()
                If Not IsDBNull(objDataReader.Item(intColIndex)) Then
                    Dim value As Object = objDataReader.GetValue(intColIndex)
                    If value.GetType() Is GetType(Guid) Then
                        value = CType(value, Guid).ToString()
                    End If
                    objHashSet.Add(CType(value, ThisType))
                End If
            Loop
        Finally
            objDataReader.Close()
            objCommand.Dispose()
        End Try

        Return objHashSet
    End Function

    ''' <summary>
    ''' Key and value columns default to 0 and 1, and rows with NULL in either are skipped.
    ''' Assigning through the indexer lets a later row replace an earlier one with the same key, so
    ''' rows (A,1) and (A,2) leave A = 2.
    ''' </summary>
    Public Function GetDictionary(Of ThisKey, ThisValue)(ByVal strSQL As String, _
                                                         Optional ByVal intKeyIndex As Integer = 0, _
                                                         Optional ByVal intValueIndex As Integer = 1) As Dictionary(Of ThisKey, ThisValue)

        Dim objCommand As SqlCeCommand
        Dim objDataReader As SqlCeDataReader
        Dim objDictionary As New Dictionary(Of ThisKey, ThisValue)

        If Not IsInTransaction() Then
            objCommand = New SqlCeCommand(strSQL, mobjConnection)
        Else
            objCommand = New SqlCeCommand(strSQL, mobjConnection, mobjTransaction.Transaction)
        End If
        objDataReader = objCommand.ExecuteReader

        Try
            Do While objDataReader.Read()
                If Not IsDBNull(objDataReader.Item(intKeyIndex)) And Not IsDBNull(objDataReader.Item(intValueIndex)) Then
                    Dim key As Object = objDataReader.GetValue(intKeyIndex)
                    Dim value As Object = objDataReader.GetValue(intValueIndex)
                    If key.GetType() Is GetType(Guid) Then
                        key = CType(key, Guid).ToString()
                    End If
                    If value.GetType() Is GetType(Guid) Then
                        value = CType(value, Guid).ToString()
                    End If
                    objDictionary(CType(key, ThisKey)) = CType(value, ThisValue)
                End If
            Loop
        Finally
            objDataReader.Close()
            objCommand.Dispose()
        End Try

        Return objDictionary
    End Function
#End Region

End Class

''' <summary>
''' Wraps a live data reader for callers of GetDataReader. The MapValue overloads are chosen by the
''' type of the ByRef target variable and write a default for NULL, while the GetValue functions
''' return that default instead.
''' </summary>
Friend Class clsDbReader
    Private mobjDataReader As SqlCeDataReader

    ''' <summary>
    ''' Keeps a reference to the reader it is given, so Read, Close and Dispose act on that same
    ''' reader.
    ''' </summary>
    Sub New(ByRef objDataReader As SqlCeDataReader)
        mobjDataReader = objDataReader
    End Sub

    ''' <summary>
    ''' Guid columns come back as text; any other non-null column is read with GetString, so it must
    ''' hold text.
    ''' </summary>
    Public Sub MapValue(ByRef strValue As String, ByVal intIndex As Integer)
        If Not mobjDataReader.IsDBNull(intIndex) Then
            If TypeOf mobjDataReader(intIndex) Is Guid Then
                strValue = mobjDataReader.GetGuid(intIndex).ToString()
            Else
                strValue = mobjDataReader.GetString(intIndex)
            End If
        Else
            strValue = String.Empty
        End If
    End Sub

    Public Sub MapValue(ByRef intValue As Integer, ByVal intIndex As Integer)
        If Not mobjDataReader.IsDBNull(intIndex) Then
            intValue = mobjDataReader.GetInt32(intIndex)
        Else
            intValue = 0
        End If
    End Sub

    ''' <summary>
    ''' A nullable target still receives 0, not Nothing, when the column is NULL.
    ''' </summary>
    Public Sub MapValue(ByRef intValue As Integer?, ByVal intIndex As Integer)
        If Not mobjDataReader.IsDBNull(intIndex) Then
            intValue = mobjDataReader.GetInt32(intIndex)
        Else
            intValue = 0
        End If
    End Sub

    Public Sub MapValue(ByRef intValue As Short, ByVal intIndex As Integer)
        If Not mobjDataReader.IsDBNull(intIndex) Then
            intValue = mobjDataReader.GetInt16(intIndex)
        Else
            intValue = 0
        End If
    End Sub

    Public Sub MapValue(ByRef decValue As Decimal, ByVal intIndex As Integer)
        If Not mobjDataReader.IsDBNull(intIndex) Then
            decValue = mobjDataReader.GetDecimal(intIndex)
        Else
            decValue = 0
        End If
    End Sub

    Public Sub MapValue(ByRef blnValue As Boolean, ByVal intIndex As Integer)
        If Not mobjDataReader.IsDBNull(intIndex) Then
            blnValue = mobjDataReader.GetBoolean(intIndex)
        Else
            blnValue = False
        End If
    End Sub

    ''' <summary>
    ''' A NULL maps to cndtEmptyDate, the same default GetItemDateTime uses when there is no row.
    ''' </summary>
    Public Sub MapValue(ByRef dtmValue As DateTime, ByVal intIndex As Integer)
        If Not mobjDataReader.IsDBNull(intIndex) Then
            dtmValue = mobjDataReader.GetDateTime(intIndex)
        Else
            dtmValue = cndtEmptyDate
        End If
    End Sub

    ''' <summary>
    ''' The column value is cast directly to a byte array, and a NULL gives Nothing.
    ''' </summary>
    Public Sub MapValue(ByRef bytValue As Byte(), ByVal intIndex As Integer)
        If Not mobjDataReader.IsDBNull(intIndex) Then
            bytValue = CType(mobjDataReader.GetValue(intIndex), Byte())
        Else
            bytValue = Nothing
        End If
    End Sub

    Public Function Read() As Boolean
        Return mobjDataReader.Read()
    End Function

    Public Sub Close()
        mobjDataReader.Close()
    End Sub

    ''' <summary>
    ''' Clears the reader field, so this must be the last call on the wrapper; any later call finds
    ''' no reader.
    ''' </summary>
    Public Sub Dispose()
        mobjDataReader.Dispose()
        mobjDataReader = Nothing
    End Sub

    ''' <summary>
    ''' Converts the value with CType, so non-text columns are turned into text rather than
    ''' rejected; NULL gives the empty string.
    ''' </summary>
    Public Function GetValueString(ByVal intIndex As Integer) As String
        If Not mobjDataReader.IsDBNull(intIndex) Then
            Return CType(mobjDataReader.Item(intIndex), String)
        Else
            Return String.Empty
        End If
    End Function

    Public Function GetValueInteger(ByVal intIndex As Integer) As Integer
        If Not mobjDataReader.IsDBNull(intIndex) Then
            Return mobjDataReader.GetInt32(intIndex)
        Else
            Return 0
        End If
    End Function

    Public Function GetValueDecimal(ByVal intIndex As Integer) As Decimal
        If Not mobjDataReader.IsDBNull(intIndex) Then
            Return mobjDataReader.GetDecimal(intIndex)
        Else
            Return 0
        End If
    End Function

    Public Function GetValueBoolean(ByVal intIndex As Integer) As Boolean
        If Not mobjDataReader.IsDBNull(intIndex) Then
            Return mobjDataReader.GetBoolean(intIndex)
        Else
            Return False
        End If
    End Function

    Public Function GetValueDateTime(ByVal intIndex As Integer) As DateTime
        If Not mobjDataReader.IsDBNull(intIndex) Then
            Return mobjDataReader.GetDateTime(intIndex)
        Else
            Return cndtEmptyDate
        End If
    End Function

    Public Function GetValueByte(ByVal intIndex As Integer) As Byte()
        If Not mobjDataReader.IsDBNull(intIndex) Then
            Return CType(mobjDataReader.Item(intIndex), Byte())
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' A NULL gives Guid.Empty, so an all-zero Guid and a NULL look the same to the caller.
    ''' </summary>
    Public Function GetValueGuid(ByVal intIndex As Integer) As Guid
        If Not mobjDataReader.IsDBNull(intIndex) Then
            Return CType(mobjDataReader.Item(intIndex), Guid)
        Else
            Return Guid.Empty
        End If
    End Function

    Public Function GetValueDouble(ByVal intIndex As Integer) As Double
        If Not mobjDataReader.IsDBNull(intIndex) Then
            Return mobjDataReader.GetDouble(intIndex)
        Else
            Return 0
        End If
    End Function
End Class

''' <summary>
''' Begins a transaction as soon as it is constructed and assigns it an ID. Commit commits and
''' releases it, while Dispose rolls back anything still pending and marks the object disposed so
''' clsDbHelper stops enlisting commands in it.
''' </summary>
Friend Class clsDbTransaction
    Implements IDisposable

#Region "Class Level Declarations"
    Private mobjTransaction As SqlCeTransaction
    Private mstrTransactionID As String
    ''' <summary>
    ''' Read by clsDbHelper.IsInTransaction. Once this is True, that helper allows CreateTransaction
    ''' to start a new transaction.
    ''' </summary>
    Private mblnIsDisposed As Boolean = False
#End Region

#Region "Properties"
    Public ReadOnly Property IsDisposed() As Boolean
        Get
            Return mblnIsDisposed
        End Get
    End Property

    Public ReadOnly Property Transaction() As SqlCeTransaction
        Get
            Return mobjTransaction
        End Get
    End Property

    Public ReadOnly Property TransactionID() As String
        Get
            Return mstrTransactionID
        End Get

    End Property
#End Region

#Region "Constructors"
    ''' <summary>
    ''' BeginTransaction requires an open connection, so a helper creates this only after opening or
    ''' attaching one. The ID comes from Connection.GetGuid.
    ''' </summary>
    Sub New(ByVal objConnection As SqlCeConnection)
        mobjTransaction = objConnection.BeginTransaction()
        mstrTransactionID = Connection.GetGuid
    End Sub
#End Region

#Region "Commit"
    ''' <summary>
    ''' After Commit the inner transaction is Nothing, so the Transaction property returns Nothing
    ''' and Dispose skips its rollback. Commit and Rollback must not be called again afterwards.
    ''' </summary>
    Public Function Commit() As Boolean
        mobjTransaction.Commit()
        mobjTransaction.Dispose()
        mobjTransaction = Nothing
        Return True
    End Function
#End Region

#Region "Rollback"
    ''' <summary>
    ''' Keeps the inner transaction object. A later Dispose tries a second rollback and swallows the
    ''' InvalidOperationException that may result.
    ''' </summary>
    Public Sub Rollback()
        mobjTransaction.Rollback()
    End Sub
#End Region

#Region "IDisposable Support"
    ''' <summary>
    ''' Rolls back only if Commit has not released the transaction. It ignores
    ''' InvalidOperationException from that rollback and always sets the disposed flag, even on
    ''' repeated calls.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If Not (mblnIsDisposed) Then
            If Not mobjTransaction Is Nothing Then
                Try
                    mobjTransaction.Rollback()
                Catch ex As InvalidOperationException
                End Try
                mobjTransaction.Dispose()
                mobjTransaction = Nothing
            End If
        End If
        mblnIsDisposed = True
    End Sub
#End Region
End Class
End Namespace

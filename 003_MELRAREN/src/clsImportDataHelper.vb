' Wraps one OLE DB connection for importing data: OpenConnection must be called first, after which
' the helpers run SQL against that connection until CloseConnection releases it. Scalar helpers
' read the first column of the first row and map NULL or no row to an empty string, 0 or Nothing.
' The MapValue family copies one column of an already positioned reader into a ByRef variable.
' GetSequence and GetArrayListDateTime attach the transaction in mtr when it is set; the other
' commands run on the connection alone.
Option Explicit On
Option Strict On

Imports System.Data.OleDb
Imports System.Text

Friend Class clsImportDataHelper
    ' Database stuff
    Private mstrConnectString As String
    ''' <summary>
    ''' Replaced by each OpenConnection and set to Nothing by CloseConnection, so every query helper
    ''' needs an open call before it.
    ''' </summary>
    Private mobjConnection As OleDbConnection
    ''' <summary>
    ''' Only GetSequence and GetArrayListDateTime pass this to their commands.
    ''' </summary>
    Private mtr As OleDbTransaction ' Transaction object

    ' Flag for DBOpen for the class instance
    Private mblnDBOpen As Boolean

    Public ReadOnly Property IsDBOpen() As Boolean
        Get
            Return mblnDBOpen
        End Get
    End Property

    ''' <summary>
    ''' Retries Open in a loop with no delay after each OleDbException; once the Seconds part of the
    ''' time elapsed since the first attempt exceeds 5, the failure is handled by error code. For
    ''' the one listed code a message is shown and False returned; any other code is rethrown. A
    ''' successful open sets mblnDBOpen and returns True.
    ''' </summary>
    Public Function OpenConnection(ByVal sConnectString As String) As Boolean
        mstrConnectString = sConnectString
        mobjConnection = New OleDbConnection(sConnectString)
        Dim dtStart As DateTime = Now

        Do
            Try
                mobjConnection.Open() 'ConnectionOpen not netessary here.
            Catch ole As OleDbException
                If Now.Subtract(dtStart).Seconds > 5 Then
                    mblnDBOpen = False

                    Select Case ole.ErrorCode
                        Case &H80004005
                            ' An error has occured so display the message from the Database
                            ' and let the user close the system down.
                            utlMsg.ShowErrorMessage(&H574293F3)
                        Case Else
                            Throw
                    End Select
                    Return False
                End If
                ' Restarts the attempt; the Exit Do below is reached only after Open succeeds.
                Continue Do
            End Try

            Exit Do
        Loop

        mblnDBOpen = True
        Return True

    End Function

    ''' <summary>
    ''' Also works when nothing is open: the Nothing check skips closing, and the flag is still
    ''' reset before a garbage collection is forced.
    ''' </summary>
    Public Sub CloseConnection()
        If mobjConnection IsNot Nothing Then
            mobjConnection.Close()
            mobjConnection.Dispose()
            mobjConnection = Nothing
        End If
        mblnDBOpen = False
        System.GC.Collect()
    End Sub

    ''' <summary>
    ''' The adapter fills a new DataSet with one table per result set; an OleDbException goes back
    ''' to the caller.
    ''' </summary>
    Public Function GetDataset(sSql As String) As DataSet
        Dim objComm As New OleDbCommand(sSql, mobjConnection)
        Dim objDataAdapter As New OleDbDataAdapter(objComm)
        Dim objDataSet As New DataSet()
        Try
            objDataAdapter.Fill(objDataSet)
        Catch oe As OleDbException
            Throw oe
        End Try
        Return objDataSet
    End Function

    ''' <summary>
    ''' The caller owns the returned reader and must close it; the scalar helpers below do so after
    ''' reading.
    ''' </summary>
    Public Function GetDataReader(sSql As String) As OleDbDataReader
        Dim cmd As New OleDbCommand(sSql, mobjConnection)
        Try
            Return (cmd.ExecuteReader())
        Catch oe As OleDbException
            Throw oe
        End Try
    End Function
    ''' <summary>
    ''' Returns the affected row count reported by ExecuteNonQuery.
    ''' </summary>
    Public Function Execute(sSql As String) As Integer
        Dim cmd As New OleDbCommand(sSql, mobjConnection)
        Try
            Return (cmd.ExecuteNonQuery())
        Catch oe As OleDbException
            Throw oe
        End Try
    End Function
    ''' <summary>
    ''' Next number after the current maximum of sField in sTable: a maximum of 41 gives 42, and an
    ''' empty table, where Max yields NULL, gives 1. GetInt32 expects the column to read as a 32-bit
    ''' integer, and the reader is closed in Finally even if reading fails.
    ''' </summary>
    Public Function GetSequence(sTable As String, sField As String) As Integer
        Dim objCommand As OleDbCommand
        Dim strSQL As String
        Dim objDR As OleDbDataReader

        strSQL = "SELECT Max(" & sField & ") AS NewSequence " & "FROM " & sTable

        If mtr Is Nothing Then
            objCommand = New OleDbCommand(strSQL, mobjConnection)
        Else
            objCommand = New OleDbCommand(strSQL, mobjConnection, mtr)
        End If

        Try
            objDR = objCommand.ExecuteReader()
        Catch ole As OleDbException
            Throw ole
        End Try

        Try
            objDR.Read()
            If IsDBNull(objDR.Item(0)) Then
                GetSequence = 1
            Else
                GetSequence = objDR.GetInt32(0) + 1
            End If
        Finally
            objDR.Close()
        End Try


    End Function
    ''' <summary>
    ''' Reads only the first column of the first row; NULL or no rows both give an empty string.
    ''' </summary>
    Public Function GetItemString(sSql As String) As String
        Dim objDr As System.Data.OleDb.OleDbDataReader
        objDr = GetDataReader(sSql)
        If objDr.Read Then
            If IsDBNull(objDr.Item(0)) Then
                GetItemString = String.Empty
            Else
                GetItemString = objDr.GetString(0)
            End If
        Else
            GetItemString = String.Empty
        End If
        objDr.Close()
    End Function

    Public Function GetItemInteger(sSql As String) As Integer
        Dim objDr As System.Data.OleDb.OleDbDataReader
        objDr = GetDataReader(sSql)
        Try
            If objDr.Read Then
                If IsDBNull(objDr.Item(0)) Then
                    GetItemInteger = 0
                Else
                    ' Tries a 32-bit read first and falls back to a 16-bit read when that throws,
                    ' so both integer widths map to Integer; NULL or no row gives 0.
                    Try
                        GetItemInteger = objDr.GetInt32(0)
                    Catch ex As Exception
                        GetItemInteger = objDr.GetInt16(0)
                    End Try
                End If
            Else
                GetItemInteger = 0
            End If
        Finally
            objDr.Close()
        End Try
    End Function

    Public Function GetItemDateTime(sSql As String) As DateTime
        Dim objDr As System.Data.OleDb.OleDbDataReader
        objDr = GetDataReader(sSql)
        If objDr.Read Then
            If IsDBNull(objDr.Item(0)) Then
                GetItemDateTime = Nothing
            Else
                GetItemDateTime = objDr.GetDateTime(0)
            End If
        Else
            GetItemDateTime = Nothing
        End If
        objDr.Close()
    End Function
    Public Function GetItemDecimal(sSql As String) As Decimal
        Dim objDr As System.Data.OleDb.OleDbDataReader
        objDr = GetDataReader(sSql)
        If objDr.Read Then
            If IsDBNull(objDr.Item(0)) Then
                GetItemDecimal = 0
            Else
                ' Reads the column as Double and converts it; if that throws, GetDecimal is tried
                ' instead. NULL or no row gives 0.
                Try
                    GetItemDecimal = CDec(objDr.GetDouble(0))
                Catch ex As Exception
                    GetItemDecimal = objDr.GetDecimal(0)
                End Try
            End If
        Else
            GetItemDecimal = 0
        End If
        objDr.Close()
    End Function

    ''' <summary>
    ''' Collects the first column of every row as DateTime, skipping NULLs, so the list can be
    ''' shorter than the row count.
    ''' </summary>
    Public Function GetArrayListDateTime(strSql As String) As ArrayList
        Dim objCommand As OleDbCommand
        Dim objDataReader As OleDbDataReader
        Dim arlResults As New ArrayList

        If mtr Is Nothing Then
            objCommand = New OleDbCommand(strSql, mobjConnection)
        Else
            objCommand = New OleDbCommand(strSql, mobjConnection, mtr)
        End If

        objDataReader = objCommand.ExecuteReader

        While objDataReader.Read()
            If Not IsDBNull(objDataReader.Item(0)) Then
                arlResults.Add(objDataReader.GetDateTime(0))
            End If
        End While

        objDataReader.Close()

        Return arlResults

    End Function
    ''' <summary>
    ''' The MapValue overloads are chosen by the type of the ByRef target; each leaves a default
    ''' (empty string, 0, False or Nothing) in the target when the column is NULL, and needs objDR
    ''' positioned on a row.
    ''' </summary>
    Public Sub MapValue(ByRef objDR As System.Data.OleDb.OleDbDataReader, ByRef strValue As String, intIndex As Integer)

        If Not objDR.IsDBNull(intIndex) Then
            strValue = CType(objDR.Item(intIndex), String)
        Else
            strValue = String.Empty
        End If
    End Sub

    Public Sub MapValue(ByRef objDR As System.Data.OleDb.OleDbDataReader, ByRef intValue As Integer, intIndex As Integer)

        If Not objDR.IsDBNull(intIndex) Then
            intValue = CType(objDR.GetValue(intIndex), Integer)
        Else
            intValue = 0
        End If
    End Sub

    ''' <summary>
    ''' This Decimal overload reads the column as Double, the same as MapValueDbl; MapValueDec reads
    ''' it with GetDecimal instead.
    ''' </summary>
    Public Sub MapValue(ByRef objDR As System.Data.OleDb.OleDbDataReader, ByRef decValue As Decimal, intIndex As Integer)

        If Not objDR.IsDBNull(intIndex) Then
            decValue = CDec(CType(objDR.GetDouble(intIndex), Double))
        Else
            decValue = 0
        End If
    End Sub
    Public Sub MapValueDec(ByRef objDR As System.Data.OleDb.OleDbDataReader, ByRef decValue As Decimal, intIndex As Integer)

        If Not objDR.IsDBNull(intIndex) Then
            decValue = objDR.GetDecimal(intIndex)
        Else
            decValue = 0
        End If
    End Sub
    Public Sub MapValueDbl(ByRef objDR As System.Data.OleDb.OleDbDataReader, ByRef decValue As Decimal, intIndex As Integer)

        If Not objDR.IsDBNull(intIndex) Then
            decValue = CDec(CType(objDR.GetDouble(intIndex), Double))
        Else
            decValue = 0
        End If
    End Sub
    Public Sub MapValue(ByRef objDR As System.Data.OleDb.OleDbDataReader, ByRef blnValue As Boolean, intIndex As Integer)

        If Not objDR.IsDBNull(intIndex) Then

            blnValue = CBool(CType(objDR.GetBoolean(intIndex), Boolean))
        Else
            blnValue = False
        End If
    End Sub
    Public Sub MapValue(ByRef objDR As System.Data.OleDb.OleDbDataReader, ByRef dtmValue As Date, intIndex As Integer)

        If Not objDR.IsDBNull(intIndex) Then

            dtmValue = objDR.GetDateTime(intIndex)
        Else
            dtmValue = Nothing
        End If
    End Sub
    ''' <summary>
    ''' NULL gives Nothing rather than an empty array.
    ''' </summary>
    Public Sub MapValue(ByRef objDR As System.Data.OleDb.OleDbDataReader, ByRef bytValue As Byte(), intIndex As Integer)

        If Not objDR.IsDBNull(intIndex) Then

            bytValue = CType(objDR.Item(intIndex), Byte())
        Else
            bytValue = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Builds SELECT DISTINCT … WHERE field &lt;&gt; '' ORDER BY field, so empty strings and NULLs
    ''' are left out and values come back sorted; each value becomes an AEListItemString with the
    ''' same text for both arguments.
    ''' </summary>
    Public Function GetUniqueAsListItems(strTableName As String, strFieldName As String) As ArrayList
        Dim strSQL As String
        Dim objCommand As OleDbCommand
        Dim objDR As OleDbDataReader
        Dim arlResults As New ArrayList

        ' Create SQL statement
        strSQL = "SELECT DISTINCT " & strFieldName & " "
        strSQL &= "FROM " & strTableName & " "
        strSQL &= "WHERE " & strFieldName & " <> '' "
        strSQL &= "ORDER BY " & strFieldName

        objCommand = New OleDbCommand(strSQL, mobjConnection)
        objDR = objCommand.ExecuteReader

        While objDR.Read()
            If Not IsDBNull(objDR.Item(0)) Then
                arlResults.Add(New GARDENIA.AEListItemString(objDR.GetString(0), objDR.GetString(0)))
            End If
        End While

        objDR.Close()

        Return arlResults
    End Function

    ''' <summary>
    ''' Counts all rows when sWhere is empty or Nothing, since Len gives 0 for both; otherwise
    ''' sWhere is appended after WHERE as raw SQL text. The result is read with GetInt32.
    ''' </summary>
    Public Function Count(sTableName As String, sWhere As String) As Integer
        Dim objCommand As OleDbCommand
        Dim objDR As OleDbDataReader
        Dim strSQL As New StringBuilder

        strSQL.Append("SELECT Count(*) FROM " & sTableName)

        If Len(sWhere) > 0 Then
            strSQL.Append(" WHERE " & sWhere)
        End If

        objCommand = New OleDbCommand(strSQL.ToString, mobjConnection)
        Try
            objDR = objCommand.ExecuteReader()
        Catch ole As OleDbException
            Throw ole
        End Try

        objDR.Read()
        If IsDBNull(objDR.Item(0)) Then
            Count = 0
        Else
            Count = objDR.GetInt32(0)
        End If

        objDR.Close()

    End Function

End Class

' Wraps one OLE DB connection for import work. OpenConnection must be called first, the query
' helpers then run raw SQL text on that connection, and CloseConnection releases it. The scalar
' helpers read the first column of the first row and turn no row or a database null into an empty
' string, zero or the default date. The MapValue family copies one column of an open reader into a
' typed variable, with the same null defaults. A transaction field, when set, is passed to the
' commands that GetSequence and GetArrayListDateTime build.
Imports System.Data.OleDb
Imports System.Text
Imports AEDB.utlCmn
Imports AEDB.utlMsg

Namespace AEDB
Friend Class clsImportDataHelper

    Private mstrConnectString As String
    Private mobjConnection As OleDbConnection
    Private mtr As OleDbTransaction
    ''' <summary>
    ''' Set only by OpenConnection and CloseConnection and exposed through IsDBOpen.
    ''' </summary>
    Private mblnDBOpen As Boolean

    ReadOnly Property IsDBOpen() As Boolean
        Get
            Return mblnDBOpen
        End Get
    End Property

    Public Function OpenConnection(ByVal sConnectString As String) As Boolean

        mstrConnectString = sConnectString
        mobjConnection = New OleDbConnection(sConnectString)

        ' Open is retried in a tight loop, with no pause between attempts, until it succeeds or
        ' the elapsed time runs out.
        Dim dtmStart As DateTime = Now
        Do
            Try
                mobjConnection.Open()
            Catch ex As OleDbException
                Dim dtmCurrent As DateTime = Now
                ' Uses the Seconds part of the elapsed span, so retrying ends once that part
                ' passes 5, about six seconds after the first attempt.
                If dtmCurrent.Subtract(dtmStart).Seconds > 5 Then
                    mblnDBOpen = False
                    ' This one error code shows the file-already-open message and returns False.
                    ' Any other OLE DB error is rethrown to the caller, with mblnDBOpen already
                    ' False.
                    Select Case ex.ErrorCode
                        Case -2147467259
                            ShowErrorMessage(utlMsgBase.Database.ErFileAlreadyOpen, "", "")
                        Case Else
                            Throw
                    End Select
                    OpenConnection = False
                    Exit Function
                End If
                Continue Do
            End Try
            ' Reached only after Open succeeds.
            Exit Do
        Loop

        mblnDBOpen = True
        Return True
    End Function

    Public Sub CloseConnection()
        ' Can be called when no connection exists; the flag is cleared either way.
        If Not mobjConnection Is Nothing Then
            mobjConnection.Close()
            mobjConnection.Dispose()
            mobjConnection = Nothing
        End If
        mblnDBOpen = False

        GC.Collect()
    End Sub

    Public Function GetDataset(ByVal sSql As String) As DataSet
		Dim objCommand As OleDbCommand = New OleDbCommand(sSql, mobjConnection)
		Dim objDA As OleDbDataAdapter = New OleDbDataAdapter(objCommand)
        Dim objDS As DataSet = New DataSet

        Try
            ' Fill opens the connection itself if it is closed and closes it again afterwards.
            objDA.Fill(objDS)

            Return objDS
        Catch ex As OleDbException
            Throw
        End Try
    End Function

    ''' <summary>
    ''' The caller owns the returned reader and must close it.
    ''' </summary>
    Public Function GetDataReader(ByVal sSql As String) As OleDbDataReader
		Dim objCommand As OleDbCommand = New OleDbCommand(sSql, mobjConnection)

        Try
            Return objCommand.ExecuteReader
        Catch ex As OleDbException
            Throw ex
        End Try
    End Function

    Public Function Execute(ByVal sSql As String) As Integer
		Dim objCommand As OleDbCommand = New OleDbCommand(sSql, mobjConnection)
        Try
            Return objCommand.ExecuteNonQuery
        Catch ex As OleDbException
            Throw ex
        End Try
    End Function

    Public Function GetSequence(ByVal sTable As String, ByVal sField As String) As Integer
        ' Table and field names are spliced into the SQL text as given.
        Dim sSelect As String = "SELECT Max(" & sField & ") AS NewSequence FROM " & sTable
        Dim objCommand As OleDbCommand
        If mtr Is Nothing Then
            objCommand = New OleDbCommand(sSelect, mobjConnection)
        Else
            objCommand = New OleDbCommand(sSelect, mobjConnection, mtr)
        End If
        Dim objDR As OleDbDataReader

        Try
            objDR = objCommand.ExecuteReader
        Catch ex As OleDbException
            Throw ex
        End Try
        objDR.Read()
        ' An empty table gives a null Max, so numbering starts at 1; otherwise a largest value of
        ' 41 returns 42. The field must read as Int32.
        If IsDBNull(objDR(0)) Then
            GetSequence = 1
        Else
            GetSequence = objDR.GetInt32(0) + 1
        End If
        objDR.Close()

    End Function

    Public Function GetItemString(ByVal sSql As String) As String
		Dim objDR As OleDbDataReader = GetDataReader(sSql)

		' No rows and a null value both give an empty string, so callers cannot tell them apart.
		If Not objDR.Read Then
            GetItemString = String.Empty
        ElseIf IsDBNull(objDR(0)) Then
            GetItemString = String.Empty
        Else
            GetItemString = objDR.GetString(0)
        End If
        objDR.Close()
    End Function

    Public Function GetItemInteger(ByVal sSql As String) As Integer
		Dim objDR As OleDbDataReader = GetDataReader(sSql)

		If Not objDR.Read Then
            GetItemInteger = 0
        ElseIf IsDBNull(objDR(0)) Then
            GetItemInteger = 0
        Else
            ' Int32 is tried first; if the column holds a 16-bit integer the cast fails and
            ' GetInt16 is used instead.
            Try
                GetItemInteger = objDR.GetInt32(0)
            Catch Ex As Exception
                GetItemInteger = objDR.GetInt16(0)
            End Try
        End If
        objDR.Close()
    End Function

    Public Function GetItemDateTime(ByVal sSql As String) As DateTime
		Dim objDR As OleDbDataReader = GetDataReader(sSql)

		If Not objDR.Read Then
            ' Nothing here is the default DateTime, the same value returned for no row and for
            ' null.
            GetItemDateTime = Nothing
        ElseIf IsDBNull(objDR(0)) Then
            GetItemDateTime = Nothing
        Else
            GetItemDateTime = objDR.GetDateTime(0)
        End If
		objDR.Close()
    End Function

    Public Function GetItemDecimal(ByVal sSql As String) As Decimal
		Dim objDR As OleDbDataReader = GetDataReader(sSql)

		If Not objDR.Read Then
            GetItemDecimal = 0
        ElseIf IsDBNull(objDR(0)) Then
            GetItemDecimal = 0
        Else
            ' Double columns are read first and converted to Decimal. A Decimal column makes
            ' GetDouble throw and falls through to GetDecimal.
            Try
                GetItemDecimal = objDR.GetDouble(0)
            Catch Ex As Exception
                GetItemDecimal = objDR.GetDecimal(0)
            End Try
        End If
        objDR.Close()
    End Function

	Public Function GetArrayListDateTime(ByVal strSql As String) As ArrayList

		Dim alReturn As New ArrayList
		Dim objcmd As OleDbCommand

		If mtr Is Nothing Then
			objcmd = New OleDbCommand(strSql, mobjConnection)
		Else
			objcmd = New OleDbCommand(strSql, mobjConnection, mtr)
		End If

		Dim dr As OleDbDataReader = objcmd.ExecuteReader
		While dr.Read()
			' Null values are skipped, so the list can hold fewer items than the rows read.
			If Not IsDBNull(dr(0)) Then alReturn.Add(dr.GetDateTime(0))
		End While
		dr.Close()

		Return alReturn

	End Function

	''' <summary>
	''' The overload is chosen by the type of the variable passed in. Each overload writes a default
	''' instead of reading when the column is null.
	''' </summary>
	Sub MapValue(ByRef objDR As OleDbDataReader, ByRef strValue As String, _
		ByVal intIndex As Integer)
		If Not objDR.IsDBNull(intIndex) Then
			strValue = objDR.Item(intIndex)
		Else
			strValue = String.Empty
		End If
	End Sub

	Sub MapValue(ByRef objDR As OleDbDataReader, ByRef intValue As Integer, _
		ByVal intIndex As Integer)
		If Not objDR.IsDBNull(intIndex) Then
			intValue = objDR.GetValue(intIndex)
		Else
			intValue = 0
		End If
	End Sub

	Sub MapValue(ByRef objDR As OleDbDataReader, ByRef decValue As Decimal, _
		ByVal intIndex As Integer)
		If Not objDR.IsDBNull(intIndex) Then
			' This Decimal overload reads the column as Double, the same as MapValueDbl; use
			' MapValueDec for columns that hold Decimal.
			decValue = objDR.GetDouble(intIndex)
		Else
			decValue = 0
		End If
	End Sub

	Sub MapValueDec(ByRef objDR As OleDbDataReader, ByRef decValue As Decimal, _
		ByVal intIndex As Integer)
		If Not objDR.IsDBNull(intIndex) Then
			decValue = objDR.GetDecimal(intIndex)
		Else
			decValue = 0
		End If
	End Sub

	Sub MapValueDbl(ByRef objDR As OleDbDataReader, ByRef decValue As Decimal, _
		ByVal intIndex As Integer)
		If Not objDR.IsDBNull(intIndex) Then
			decValue = objDR.GetDouble(intIndex)
		Else
			decValue = 0
		End If
	End Sub

	Sub MapValue(ByRef objDR As OleDbDataReader, ByRef blnValue As Boolean, _
		ByVal intIndex As Integer)
		If Not objDR.IsDBNull(intIndex) Then
			blnValue = objDR.GetBoolean(intIndex)
		Else
			blnValue = False
		End If
	End Sub

	Sub MapValue(ByRef objDR As OleDbDataReader, ByRef dtmValue As Date, _
				 ByVal intIndex As Integer)
		If Not objDR.IsDBNull(intIndex) Then
			dtmValue = objDR.GetDateTime(intIndex)
		Else
			' Assigning Nothing gives the default Date.
			dtmValue = Nothing
		End If
	End Sub

	Sub MapValue(ByRef objDR As OleDbDataReader, ByRef bytValue() As Byte, _
		ByVal intIndex As Integer)
		If Not objDR.IsDBNull(intIndex) Then
			bytValue = objDR.Item(intIndex)
		Else
			bytValue = Nothing
		End If
	End Sub

	Public Function GetUniqueAsListItems(ByVal strTableName As String, ByVal strFieldName As String) As ArrayList

		Dim alReturn As New ArrayList
		Dim objCmd As OleDbCommand
		Dim dr As OleDbDataReader

		' Returns each distinct non-empty value, sorted, as a list item whose two constructor
		' arguments are both that value.
		Dim strSQL As String = "SELECT DISTINCT " & strFieldName & " "
		strSQL &= "FROM " & strTableName & " "
		strSQL &= "WHERE " & strFieldName & " <> '' "
		strSQL &= "ORDER BY " & strFieldName

		objCmd = New OleDbCommand(strSQL, mobjConnection)
		dr = objCmd.ExecuteReader
		While dr.Read()
			If Not IsDBNull(dr(0)) Then alReturn.Add(New agxListItemString(dr.GetString(0), dr.GetString(0)))
		End While

		dr.Close()

		Return alReturn

	End Function

	Public Function Count(ByVal sTableName As String, ByVal sWhere As String) As Integer
		Dim sbSql As New StringBuilder
		sbSql.Append("SELECT Count(*) FROM " & sTableName)
        ' sWhere is added after WHERE as raw SQL; an empty or Nothing value counts every row.
        If Len(sWhere) > 0 Then sbSql.Append(" WHERE " & sWhere)

		Dim objCommand As New OleDbCommand(sbSql.ToString, mobjConnection)
		Dim objDR As OleDbDataReader

        Try
            objDR = objCommand.ExecuteReader
        Catch ex As OleDbException
            Throw ex
        End Try

        objDR.Read()
        If IsDBNull(objDR(0)) Then
            Count = 0
        Else
            Count = objDR.GetInt32(0)
        End If
        objDR.Close()

	End Function

End Class
End Namespace

' Wraps a SQL Server Compact text command: callers pass SQL with named markers, bind each one
' through AddParameter, then run it with ExecuteNonQuery or ExecuteReader, whose rows come back
' inside a clsDbReader. Binding rewrites the command text, so every marker has to be bound before
' execution.
Imports System.Data.SqlServerCe

Namespace AEDB
Class clsDbCommand

    Private mobjCommand As SqlCeCommand

    Public Sub New(ByVal sSql As String, ByVal cn As SqlCeConnection)

        mobjCommand = New SqlCeCommand(sSql, cn)
        mobjCommand.CommandType = CommandType.Text

    End Sub

    Public Sub New(ByVal sSql As String, ByVal cn As SqlCeConnection, ByVal tr As SqlCeTransaction)

        mobjCommand = New SqlCeCommand(sSql, cn, tr)
        mobjCommand.CommandType = CommandType.Text

    End Sub

    Public Sub AddParameter(ByVal sParameterName As String, ByVal byValue() As Byte)

        Dim pm As SqlCeParameter

        ' Replace swaps every occurrence of the name for a positional ?, so values are matched by
        ' the order AddParameter is called, and a name that is also part of a longer marker would
        ' cut that marker too.
        mobjCommand.CommandText = Replace(mobjCommand.CommandText, sParameterName, "?")

        pm = mobjCommand.Parameters.Add(sParameterName, SqlDbType.Image)

        If byValue Is Nothing Then
            pm.Value = DBNull.Value
        Else
            pm.Value = byValue
        End If

    End Sub

    ''' <summary>
    ''' The same for a value of another column type. Nothing is stored as a database null.
    ''' </summary>
    Public Sub AddParameter(ByVal sParameterName As String, ByVal intType As SqlDbType, ByVal objValue As Object)

        mobjCommand.CommandText = Replace(mobjCommand.CommandText, sParameterName, "?")

        mobjCommand.Parameters.Add(sParameterName, intType).Value = If(objValue, DBNull.Value)

    End Sub

    Public Function ExecuteNonQuery() As Integer

        Return mobjCommand.ExecuteNonQuery()

    End Function

    Public Function ExecuteReader() As clsDbReader

        Dim dr As SqlCeDataReader

        dr = mobjCommand.ExecuteReader()

        Return New clsDbReader(dr)

    End Function

    Public Sub Dispose()

        mobjCommand.Dispose()

        ' Clearing the field makes any later call on this wrapper throw a NullReferenceException.
        mobjCommand = Nothing

    End Sub

End Class
End Namespace

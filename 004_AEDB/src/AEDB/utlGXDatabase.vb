Namespace AEDB
''' <summary>
''' The data file AEDB writes into: a new file gets prvDbCreate's schema and becomes the current
''' connection of glbConnections, which every prv class uses. CloseDatabase releases the file, so
''' the caller can open it afterwards with its own connection.
''' </summary>
Friend Class utlGXDatabase

    Private Const mcstrConnectionName As String = "AEDB"

    ''' <summary>
    ''' Creates the file, opens it and builds the tables, foreign keys and indexes, in that order.
    ''' Returns False with the error in glbError; a partly built file stays open until
    ''' CloseDatabase.
    ''' </summary>
    Public Shared Function CreateDatabase(ByVal strFileName As String) As Boolean
        Dim objHelper As New clsDbHelper

        Try
            objHelper.CreateDatabase(strFileName)
            objHelper.OpenConnection(strFileName)
            glbConnections.AddConnection(mcstrConnectionName, objHelper)

            Return prvDbCreate.CreateTables(objHelper) AndAlso prvDbCreate.CreateForeignKeys(objHelper) AndAlso prvDbCreate.CreateIndexes(objHelper)
        Catch ex As Exception
            glbError.SetError(ex, utlMsgBase.Database.NewDatabaseCreating)
            Return False
        End Try
    End Function

    Public Shared Sub CloseDatabase()
        Dim objHelper As clsDbHelper = glbConnections.Connection(mcstrConnectionName)

        If objHelper IsNot Nothing Then
            objHelper.CloseConnection()
            glbConnections.RemoveConnection(mcstrConnectionName)
        End If
    End Sub

    Public Shared Function DeleteFile(ByVal strFileName As String) As Boolean
        Try
            System.IO.File.Delete(strFileName)
            Return True
        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try
    End Function

End Class
End Namespace

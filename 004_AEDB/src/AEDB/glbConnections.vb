' Keeps a shared registry of named clsDbHelper objects, one of which is marked current, plus a
' per-connection result cache keyed first by table id and then by a string key. AddConnection
' replaces any entry of the same name and makes the new one current. RemoveConnection drops the
' entry, clears the current name if it matched, and discards that connection's cache. Every cache
' method except the by-name ClearCache works on whichever connection is current, so
' SetCurrentConnection or AddConnection must come first for entries to land under the intended
' name. All state is Shared, and two scratch fields are overwritten by each cache call.
Imports System.Data.SqlServerCe
Namespace AEDB
    Class glbConnections

        ''' <summary>
        ''' Name used by the parameterless Connection property and by the cache methods; it is
        ''' Nothing until a connection is named and becomes empty after the current one is removed.
        ''' </summary>
        Private Shared mstrCurrentConnection As String
        ''' <summary>
        ''' Scratch references reused by the cache methods for the current connection's table map
        ''' and one table's key map; they carry no meaning between calls.
        ''' </summary>
        Private Shared mhshCacheConnenction As Hashtable
        Private Shared mhshCacheTable As Hashtable
        Private Shared mhshConnections As New Hashtable
        Private Shared mblnLog As Boolean = True

        'A mapping from connection to a collection of table id to results
        ' only the results for a Select is cached
        Private Shared mhshCache As New Hashtable

        Public Shared ReadOnly Property Connection() As clsDbHelper
            Get
                ' VB string comparison treats Nothing as empty, so this also returns Nothing
                ' before any connection has been named.
                If mstrCurrentConnection <> String.Empty Then
                    ' An unknown name yields Nothing, since the Hashtable indexer returns Nothing
                    ' for a missing key.
                    Return CType(mhshConnections(mstrCurrentConnection), clsDbHelper)
                Else
                    Return Nothing
                End If
            End Get
        End Property

        Public Shared ReadOnly Property Connection(ByVal strConnection As String) As clsDbHelper
            Get
                If strConnection <> String.Empty Then
                    Return CType(mhshConnections(strConnection), clsDbHelper)
                Else
                    Return Nothing
                End If
            End Get
        End Property

        Public Shared WriteOnly Property SetLog() As Boolean
            Set(ByVal Value As Boolean)
                mblnLog = Value
            End Set
        End Property

        Public Shared Sub SetCurrentConnection(ByVal strName As String)
            mstrCurrentConnection = strName
        End Sub

        Public Shared Sub AddConnection(ByVal strName As String, ByRef objDataHelper As clsDbHelper)
            ' Removing first lets a name be registered again without a duplicate-key error on Add,
            ' and also throws away any cache kept under that name.
            RemoveConnection(strName)
            mhshConnections.Add(strName, objDataHelper)
            ' A newly added connection always becomes the current one.
            mstrCurrentConnection = strName

        End Sub
        'Calling Routine MUST destroy the connection object by calling Commit, Rollback, or Disconnect on the object
        Public Shared Sub RemoveConnection(ByVal strName As String)
            Dim objHelper As clsDbHelper

            If mhshConnections.ContainsKey(strName) Then
                objHelper = CType(mhshConnections(strName), clsDbHelper)
                objHelper = Nothing
                mhshConnections.Remove(strName)
            End If

            ' Clearing the current name stops the parameterless Connection property and later
            ' cache calls from targeting the removed entry.
            If strName = mstrCurrentConnection Then
                mstrCurrentConnection = String.Empty
            End If
            ClearCache(strName)
        End Sub

        Public Shared Function GetCacheObject(ByVal intTableID As Integer, ByVal strKey As String) As Object
            ' An empty key is never stored, so a lookup with it always misses.
            If strKey = String.Empty Then Return Nothing

            ' The lookup walks connection name, then table id, then key; a miss at any level
            ' returns Nothing, so a cached Nothing value looks the same as a miss.
            If mhshCache.ContainsKey(mstrCurrentConnection) Then
                mhshCacheConnenction = CType(mhshCache(mstrCurrentConnection), Hashtable)
                If mhshCacheConnenction.ContainsKey(intTableID) Then
                    mhshCacheTable = CType(mhshCacheConnenction(intTableID), Hashtable)
                    If mhshCacheTable.ContainsKey(strKey) Then
                        Return mhshCacheTable(strKey)
                    Else
                        Return Nothing
                    End If

                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        End Function

        Public Shared Sub PutCacheObject(ByVal intTableID As Integer, ByVal strKey As String, ByVal obj As Object)
            If strKey = String.Empty Then Exit Sub

            If mhshCache.ContainsKey(mstrCurrentConnection) Then
                mhshCacheConnenction = CType(mhshCache(mstrCurrentConnection), Hashtable)
                If mhshCacheConnenction.ContainsKey(intTableID) Then
                    mhshCacheTable = CType(mhshCacheConnenction(intTableID), Hashtable)
                    ' Removing an existing entry first turns the final Add into an overwrite
                    ' instead of a duplicate-key exception.
                    If mhshCacheTable.ContainsKey(strKey) Then
                        mhshCacheTable.Remove(strKey)
                    End If
                Else
                    mhshCacheTable = New Hashtable
                    mhshCacheConnenction.Add(intTableID, mhshCacheTable)
                End If
            Else
                ' First entry for this connection builds both levels; for example, table 7 with
                ' key "A" creates cache(current)(7)("A").
                mhshCacheTable = New Hashtable
                mhshCacheConnenction = New Hashtable
                mhshCacheConnenction.Add(intTableID, mhshCacheTable)
                mhshCache.Add(mstrCurrentConnection, mhshCacheConnenction)
            End If
            mhshCacheTable.Add(strKey, obj)
        End Sub

        ''' <summary>
        ''' Drops the cached results of every connection at once by replacing the outer table.
        ''' </summary>
        Public Shared Sub ClearCache()
            mhshCache = New Hashtable
        End Sub

        ''' <summary>
        ''' Only the current connection's entries for this table id are dropped; other tables and
        ''' connections keep theirs.
        ''' </summary>
        Public Shared Sub ClearCache(ByVal intTableID As Integer)

            If mhshCache.ContainsKey(mstrCurrentConnection) Then
                mhshCacheConnenction = CType(mhshCache(mstrCurrentConnection), Hashtable)
                If mhshCacheConnenction.ContainsKey(intTableID) Then
                    mhshCacheTable = CType(mhshCacheConnenction(intTableID), Hashtable)
                    mhshCacheConnenction.Remove(intTableID)
                    mhshCacheTable = Nothing
                End If
            End If
        End Sub

        ''' <summary>
        ''' Discards every cached table for the named connection, whether or not it is the current
        ''' one.
        ''' </summary>
        Public Shared Sub ClearCache(ByVal strConnection As String)
            'This function is called when removing a connection from the collection
            If mhshCache.ContainsKey(strConnection) Then
                mhshCacheConnenction = CType(mhshCache(strConnection), Hashtable)
                mhshCache.Remove(strConnection)
                mhshCacheConnenction = Nothing
            End If
        End Sub
    End Class

End Namespace

''' <summary>
''' Keeps a process-wide registry of named clsDbHelper objects and the name of the current one, so
''' callers can fetch a connection without passing it around. Adding a connection replaces any entry
''' with that name and makes it current. Each change of the current name calls
''' prvGXBalances.ClearCache, so cached balances are dropped whenever the active connection
''' switches. Removing a connection also clears the current name when it matches, and drops that
''' connection's entry in the cache table.
''' </summary>
Class glbConnections
    Private Shared mhshConnections As New Hashtable
    Private Shared mstrCurrentConnection As String
    Private Shared mblnLog As Boolean = True

    Public Shared ReadOnly Property Connection() As clsDbHelper
        Get
            If mstrCurrentConnection <> String.Empty Then
                ' Hashtable.Item returns Nothing for a missing key, so a current name that is not
                ' registered also yields Nothing.
                Connection = mhshConnections.Item(mstrCurrentConnection)
            Else
                Return Nothing
            End If
        End Get
    End Property


    Public Shared ReadOnly Property Connection(ByVal strConnection As String) As clsDbHelper
        Get
            If strConnection <> String.Empty Then
                Connection = mhshConnections.Item(strConnection)
            Else
                Return Nothing
            End If
        End Get
    End Property

    Public Shared WriteOnly Property SetLog() As Boolean
        Set(ByVal blnValue As Boolean)
            mblnLog = blnValue
        End Set
    End Property

    Public Shared Sub SetCurrentConnection(ByVal strName As String)
        mstrCurrentConnection = strName
                    	
        prvGXBalances.ClearCache()
    End Sub

    Public Shared Sub SetMainConnection()
        mstrCurrentConnection = "MAIN"
                    	
        prvGXBalances.ClearCache()
    End Sub

    Public Shared Sub SetOtherConnection()
        mstrCurrentConnection = "OTHER"
                    	
        prvGXBalances.ClearCache()
    End Sub

    Public Shared Sub AddConnection(ByVal strName As String, ByRef objDataHelper As clsDbHelper)
        ' Removing first lets Add succeed for a name that is already registered, since
        ' Hashtable.Add throws on a duplicate key.
        RemoveConnection(strName)
        mhshConnections.Add(strName, objDataHelper)
        mstrCurrentConnection = strName
                    	
        prvGXBalances.ClearCache()

    End Sub

    Public Shared Function GetConnection(ByVal strName As String) As clsDbHelper
        If mhshConnections.ContainsKey(strName) Then
            GetConnection = mhshConnections.Item(strName)
        Else
            Return Nothing
        End If

    End Function

    Public Shared Sub RemoveConnection(ByVal strName As String)
        If mhshConnections.ContainsKey(strName) Then
            Dim objConnection As clsDbHelper = CType(mhshConnections.Item(strName), clsDbHelper)
            mhshConnections.Remove(strName)
        End If

        ' This runs even when the name was never registered, so removing an unknown name still
        ' resets a matching current name.
        If strName = mstrCurrentConnection Then
            mstrCurrentConnection = String.Empty
        				
            prvGXBalances.ClearCache()
        End If

        ClearCache(strName)

    End Sub

    ''' <summary>
    ''' Maps connection names to Hashtables; this class only ever removes entries from it.
    ''' </summary>
    Private Shared mhshCache As New System.Collections.Hashtable
    Private Shared mhshCacheConnenction As System.Collections.Hashtable
    ''' <summary>
    ''' Unknown names are ignored, so this can be called for any connection name.
    ''' </summary>
    Public Shared Sub ClearCache(ByVal strConnection As String)
        If mhshCache.ContainsKey(strConnection) Then
            mhshCacheConnenction = CType(mhshCache.Item(strConnection), System.Collections.Hashtable)
            mhshCache.Remove(strConnection)
            mhshCacheConnenction = Nothing
        End If
    End Sub
End Class

Imports System.Data.SqlServerCe

''' <summary>
''' Wraps one SqlCeTransaction on a connection. Use it in a Using block so that Dispose rolls back
''' any work that was never committed.
''' </summary>
Friend Class clsDbTransaction
    Implements IDisposable

    Private mobjTransaction As SqlCeTransaction  ''//global holds the transaction object
    ''' <summary>
    ''' Taken from glbConnections.Connection, not from the connection the transaction runs on.
    ''' </summary>
    Private mstrTransactionID As String  ''//global holds the current transaction of id's        
    Private mblnIsDisposed As Boolean = False
    ''//get whether the object is disposed
    Public ReadOnly Property IsDisposed() As Boolean
        Get
            Return mblnIsDisposed
        End Get
    End Property

    ''' <summary>
    ''' constructor of clstransactions
    ''' </summary>
    Public Sub New(ByVal objConnection As SqlCeConnection)

        ''//begin the transaction
        mobjTransaction = objConnection.BeginTransaction()

        ''//store the current transaction id in the mguidtransactionid objects 
        mstrTransactionID = glbConnections.Connection.GetGuid()

    End Sub

#Region "Transaction"
    ''' <summary>
    '''  get the objTransaction
    ''' </summary>
    Public ReadOnly Property Transaction() As SqlCeTransaction
        Get
            Return mobjTransaction
        End Get
    End Property
#End Region

#Region "TransactionID"
    ''' <summary>
    ''' get the property of transaction Id
    ''' </summary>
    Public ReadOnly Property TransactionID() As String
        Get
            Return mstrTransactionID
        End Get
    End Property
#End Region

#Region "Commit"
    ''' <summary>
    ''' commit the transaction 
    ''' </summary>
    Public Function Commit() As Boolean
        ''//commit the transaction 
        mobjTransaction.Commit()

        ''//dispose the transaciton 
        mobjTransaction.Dispose()
        ' With the field cleared, a later Dispose skips the rollback. Commit or Rollback after
        ' this throws NullReferenceException.
        mobjTransaction = Nothing
        Return True
    End Function
#End Region

#Region "Rollback"
    ''' <summary>
    ''' rollback the transaction 
    ''' </summary>
    Public Sub Rollback()

        ''//rollback the transaction 
        mobjTransaction.Rollback()

    End Sub
#End Region

#Region "Dispose"

    Public Sub Dispose() Implements IDisposable.Dispose
        ''//makes sure that there is an object before trying to dispose it
        If mblnIsDisposed = False AndAlso mobjTransaction IsNot Nothing Then
            Try
                ' After Rollback the field is still set, so this second rollback can throw
                ' InvalidOperationException, which is ignored.
                mobjTransaction.Rollback()
            Catch eInvalidOpx As InvalidOperationException
                '/ assume transaction allready closed during commit operation
            End Try

            mobjTransaction.Dispose()
            mobjTransaction = Nothing

        End If

        ' Set even when there was no transaction, so repeated Dispose calls do nothing.
        mblnIsDisposed = True

    End Sub
#End Region

End Class

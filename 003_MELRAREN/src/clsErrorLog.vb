''' <summary>
''' Holds one error record: an integer code and field index that start at -1 and a row ID that
''' starts empty until set, plus a list of message strings that starts empty.
''' </summary>
Friend Class clsErrorLog
    Private mintErrorCode As Integer = -1
    Private mintErrorField As Integer = -1
    Private mstrErrorRowID As String = String.Empty
    ''' <summary>
    ''' The setter swaps in a new list object, so a list a caller got earlier from the getter is no
    ''' longer the one this object returns.
    ''' </summary>
    Private mlstErrorMessages As New List(Of String)
    Public Property ErrorCode() As Integer
        Get
            Return mintErrorCode
        End Get
        Set(ByVal value As Integer)
            mintErrorCode = value
        End Set
    End Property

    Public Property ErrorField() As Integer
        Get
            Return mintErrorField
        End Get
        Set(ByVal value As Integer)
            mintErrorField = value
        End Set
    End Property

    Public Property ErrorRowID() As String
        Get
            Return mstrErrorRowID
        End Get
        Set(ByVal value As String)
            mstrErrorRowID = value
        End Set
    End Property

    Public Property ErrorMessages() As List(Of String)
        Get
            ' Returns the stored list itself, so callers add messages to it directly rather than
            ' through a setter.
            Return mlstErrorMessages
        End Get
        Set(ByVal value As List(Of String))
            mlstErrorMessages = value
        End Set
    End Property

End Class

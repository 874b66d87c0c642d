Option Explicit On
Option Strict On

Namespace AEDB
''' <summary>
''' Local error class, used for using one error object per row (in importing) and having many errors.
''' Keeps the error code and field of the first error; each further error for the row adds a message.
''' </summary>
Friend Class clsErrorLog

	''' <summary>
	''' ErrorCode and ErrorField stay -1 until set. glbErrorLog.AddError sets them only from the
	''' first error of a row.
	''' </summary>
	Private mintErrorCode As Integer = -1          'Application error code.
	Private mintErrorField As Integer = -1          'Application error field (Optional)
    Private mstrErrorRowID As String = String.Empty        'Application error row.
    ''' <summary>
    ''' Created with the object, so callers can add messages without assigning a list first.
    ''' </summary>
    Private mlstErrorMessages As New List(Of String)  'Application error messages.

	Public Property ErrorCode() As Integer
		Get
			Return mintErrorCode
		End Get
		Set(ByVal Value As Integer)
			mintErrorCode = Value
		End Set
	End Property

	Public Property ErrorField() As Integer
		Get
			Return mintErrorField
		End Get
		Set(ByVal Value As Integer)
			mintErrorField = Value
		End Set
	End Property

	Public Property ErrorRowID() As String
		Get
			Return mstrErrorRowID
		End Get
		Set(ByVal Value As String)
			mstrErrorRowID = Value
		End Set
	End Property

    Public Property ErrorMessages() As List(Of String)
        Get
            Return mlstErrorMessages
        End Get
        Set(ByVal Value As List(Of String))
            mlstErrorMessages = Value
        End Set
    End Property

End Class
End Namespace

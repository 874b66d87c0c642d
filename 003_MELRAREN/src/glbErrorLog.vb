Option Explicit On
Option Strict On

''' <summary>
''' Shared per-row error store keyed by row ID, holding at most one clsErrorLog for each row.
''' (Copied from AEDB's glbErrorLog, which is Friend there.)
''' </summary>
Friend Class glbErrorLog

    Private Shared mdicErrorList As New Dictionary(Of String, clsErrorLog)

    Public Shared ReadOnly Property ErrorList() As Dictionary(Of String, clsErrorLog)
        Get
            Return mdicErrorList
        End Get
    End Property

	Public Shared Sub ClearErrors()
		' A new dictionary replaces the old one, so a reference taken earlier from ErrorList keeps
		' the old errors.
		mdicErrorList = New Dictionary(Of String, clsErrorLog)
	End Sub

    Public Shared Sub AddError(ByVal intErrorCode As Integer, ByVal intErrorField As Integer, ByVal strErrorRowID As String, Optional ByVal strParam1 As String = "", Optional ByVal strParam2 As String = "", Optional ByVal strParam3 As String = "")
        ' A repeated row ID only adds another message. The stored code and field remain those of
        ' the first error.
        If mdicErrorList.ContainsKey(strErrorRowID) Then
            mdicErrorList(strErrorRowID).ErrorMessages.Add(utlMsg.GetString(intErrorCode, strParam1, strParam2, strParam3))
        Else
            Dim objErrorLog As New clsErrorLog
            objErrorLog.ErrorCode = intErrorCode
            objErrorLog.ErrorField = intErrorField
            objErrorLog.ErrorRowID = strErrorRowID
            objErrorLog.ErrorMessages.Add(utlMsg.GetString(intErrorCode, strParam1, strParam2, strParam3))

            mdicErrorList.Add(objErrorLog.ErrorRowID, objErrorLog)
        End If
    End Sub
End Class

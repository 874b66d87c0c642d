Option Explicit On
Option Strict On

Namespace AEDB
''' <summary>
''' Single error checking and reporting
''' </summary>
Friend Class glbError

	Private Shared mintErrorCode As Integer = -1        ' Application error code.
	Private Shared mintErrorField As Integer = -1       ' Application error field
	Private Shared mintErrorRow As Integer = -1       ' Application error row
	Private Shared mstrErrorKey As String = String.Empty            ' Application error key.
	Private Shared mstrErrorMessage As String = String.Empty            ' Application error message.
	Private Shared mexpErrorExp As Exception = Nothing          ' Application error exception.
	Private Shared mstrErrorExpMessage As String = String.Empty                           ' Application error exception message. Externally, only a description of the error is provided

	''' <summary>
	''' Help link text shown together with the error message.
	''' </summary>
	Private Shared mstrErrorHelpUrl As String = String.Empty

	''' <summary>
	''' An error counts as set when the code is not -1 or an exception is held. An exception error
	''' keeps the default code of -1 and is caught only by the second check.
	''' </summary>
	Public Shared ReadOnly Property HasError() As Boolean
        Get
            If (mintErrorCode <> -1) Then Return True
            If (mexpErrorExp IsNot Nothing) Then Return True

            Return False
        End Get
	End Property

	Public Shared ReadOnly Property ErrorCode() As Integer
		Get
			Return mintErrorCode
		End Get
	End Property

	Public Shared ReadOnly Property ErrorField() As Integer
		Get
			Return mintErrorField
		End Get
	End Property

	Public Shared Property ErrorRow() As Integer
		Get
			Return mintErrorRow
		End Get
        Set(ByVal value As Integer)
            mintErrorRow = value
        End Set
	End Property

	Public Shared ReadOnly Property ErrorKey() As String
		Get
			Return mstrErrorKey
		End Get
	End Property

	Public Shared ReadOnly Property ErrorMessage() As String
		Get
			Return mstrErrorMessage
		End Get
	End Property

	Public Shared ReadOnly Property ErrorMessageToFirstCrlf() As String
		Get
            ' InStr is 1-based, so subtracting one gives the 0-based length of the text before the
            ' first CrLf. Example: "Bad key" followed by CrLf gives InStr 8 and returns the 7
            ' characters "Bad key".
            If (InStr(mstrErrorMessage, vbCrLf) > 0) Then
                Return mstrErrorMessage.Substring(0, InStr(mstrErrorMessage, vbCrLf) - 1)
            Else
                Return mstrErrorMessage
            End If
		End Get
	End Property

	Public Shared ReadOnly Property ErrorExp() As Exception
		Get
			Return mexpErrorExp
		End Get
	End Property

	Public Shared ReadOnly Property ErrorExpMessage() As String
		Get
			Return mstrErrorExpMessage
		End Get
	End Property

	''' <summary>
	''' Help link text shown together with the error message.
	''' </summary>
	Public Shared ReadOnly Property ErrorHelpUrl() As String
		Get
			Return mstrErrorHelpUrl
		End Get
	End Property

	''' <summary>
	''' Resets every field to its empty state (-1, empty string, no exception), so HasError is False
	''' afterwards.
	''' </summary>
	Public Shared Sub ClearError()
		mintErrorCode = -1
		mintErrorField = -1
		mintErrorRow = -1
		mstrErrorKey = String.Empty
		mstrErrorMessage = String.Empty
		mexpErrorExp = Nothing
		mstrErrorExpMessage = String.Empty
		mstrErrorHelpUrl = String.Empty
	End Sub

    ''' <summary>
    ''' Use when building a longer list of errors (or verbose help) is required.
    ''' Example: looping through rows and appending other errors.
    ''' </summary>
    ''' <param name="strErrorMessage"></param>
    Public Shared Sub AppendErrorMessage(ByVal strErrorMessage As String)
        ' Text is only appended to an error already set. With no error set, the call does nothing,
        ' so a list cannot be started from here.
        If (HasError()) Then
            mstrErrorMessage &= strErrorMessage
        End If
    End Sub

	''' <summary>
	''' Specialized version for displaying an error with a "Learn more ..." link.
	''' </summary>
	''' <param name="intErrorCode"></param>
	''' <param name="intErrorHelpUrl"></param>
	''' <param name="strParam1"></param>
	''' <param name="strParam2"></param>
	''' <param name="strParam3"></param>
    Public Shared Sub SetErrorWithHelpUrl(ByVal intErrorCode As Integer, ByVal intErrorHelpUrl As Integer, Optional ByVal strParam1 As String = "", Optional ByVal strParam2 As String = "", Optional ByVal strParam3 As String = "")
        SetError(intErrorCode, -1, strParam1, strParam2, strParam3)
        ' Set after SetError, because SetError calls ClearError, which would wipe a help text
        ' stored earlier.
        mstrErrorHelpUrl = utlMsg.GetString(intErrorHelpUrl, "", "", "")
    End Sub

    ''' <summary>
    ''' Since error field and error row usually aren't being set, don't require user to set the field and row flags.
    ''' 99% of the time this is the right call.
    ''' </summary>
    ''' <param name="intErrorCode"></param>
    ''' <param name="strParam1"></param>
    ''' <param name="strParam2"></param>
    ''' <param name="strParam3"></param>
    Public Shared Sub SetError(ByVal intErrorCode As Integer, Optional ByVal strParam1 As String = "", Optional ByVal strParam2 As String = "", Optional ByVal strParam3 As String = "")
        SetError(intErrorCode, -1, strParam1, strParam2, strParam3)
    End Sub
    ''' <summary>
    ''' Use when you know which field is missing, invalid, etc.
    ''' </summary>
    ''' <param name="intErrorCode"></param>
    ''' <param name="intErrorField">Enumeration for the field.</param>
    ''' <param name="strParam1"></param>
    ''' <param name="strParam2"></param>
    ''' <param name="strParam3"></param>
    Public Shared Sub SetError(ByVal intErrorCode As Integer, ByVal intErrorField As Integer, Optional ByVal strParam1 As String = "", Optional ByVal strParam2 As String = "", Optional ByVal strParam3 As String = "")
        ' Each SetError replaces the whole previous error rather than adding to it.
        ClearError()
        mintErrorCode = intErrorCode
        mintErrorField = intErrorField
        mstrErrorMessage = utlMsg.GetString(intErrorCode, strParam1, strParam2, strParam3)
    End Sub

    Public Shared Sub SetError(ByVal intErrorCode As Integer, ByVal intErrorField As Integer, ByVal intErrorRow As Integer, Optional ByVal strParam1 As String = "", Optional ByVal strParam2 As String = "", Optional ByVal strParam3 As String = "")
        ClearError()
        mintErrorCode = intErrorCode
        mintErrorField = intErrorField
        mintErrorRow = intErrorRow
        mstrErrorMessage = utlMsg.GetString(intErrorCode, strParam1, strParam2, strParam3)
    End Sub


    ''' <summary>
    ''' The exception text is kept apart in ErrorExpMessage. ErrorMessage holds only the looked-up
    ''' descriptive strings.
    ''' </summary>
    Public Shared Sub SetError(ByVal expErrorException As Exception, Optional ByVal intErrorCode As Integer = -1, Optional ByVal strParam1 As String = "", Optional ByVal strParam2 As String = "", Optional ByVal strParam3 As String = "")
        ClearError()
        mintErrorCode = intErrorCode

        mstrErrorMessage = utlMsg.GetString(2373, "", "", "")
        If (intErrorCode <> -1) Then
            mstrErrorMessage &= vbCrLf & utlMsg.GetString(intErrorCode, strParam1, strParam2, strParam3)
        End If
        mstrErrorMessage &= utlMsg.GetString(2380, "", "", "")

        mexpErrorExp = expErrorException

        ' Must run after the message and exception are stored, since the report header and the
        ' exception chain are read from them.
        BuildExceptionString()
    End Sub

    Public Shared Sub ShowError()
		If (HasError()) Then
			' Errors carrying an exception are not displayed here. Only coded errors reach the
			' message box.
			If (mexpErrorExp Is Nothing) Then
				If (mstrErrorHelpUrl <> String.Empty) Then
					utlMsg.ShowErrorMessageWithHelp(mstrErrorMessage, mstrErrorHelpUrl)
				Else
					utlMsg.ShowErrorMessage(mstrErrorMessage)
				End If
			End If
		End If
	End Sub

	Private Shared Sub LogError()
		Dim intFile As Integer = 1
		Dim strFile As String
		Dim strLogFile As String
		Dim sw As System.IO.StreamWriter

		Do
			' The name is "Error", the date as year and two-digit month and day, a dash and a
			' two-digit counter starting at 01. The first name not yet present ends the loop.
			strFile = "Error" & Year(Now) & Format(Month(Now), "00") & Format(DateAndTime.Day(Now), "00") & "-" & Format(intFile, "00") & ".txt"
			If Not System.IO.File.Exists(strFile) Then Exit Do
			If intFile = 99 Then System.IO.File.Delete(strFile)
			intFile += 1
		Loop

		strLogFile = utlLocal.GetLocalLogPath(strFile)
		sw = New System.IO.StreamWriter(strLogFile)
		sw.WriteLine(mstrErrorExpMessage)
		sw.Close()
		sw = Nothing
	End Sub

	Private Shared Sub BuildExceptionString()
		' The header is written only into an empty report. ClearError empties it before every
		' exception error. Month and day are not zero-padded here.
		If (mstrErrorExpMessage = String.Empty) Then
            mstrErrorExpMessage = Year(Now) & "-" & Month(Now) & "-" & DateAndTime.Day(Now) & vbCrLf & vbCrLf
            ' The code prefix is left out when no code was given (-1).
            If (mintErrorCode <> -1) Then
                mstrErrorExpMessage &= CStr(mintErrorCode) & " - "
            End If
            mstrErrorExpMessage &= mstrErrorMessage
		End If

        BuildExceptionString(mexpErrorExp)
        mstrErrorExpMessage &= "------------------------------------------------------------------------------------"
        mstrErrorExpMessage &= vbCrLf & vbCrLf
        mstrErrorExpMessage &= "Application version: " & CInt(201304).ToString("####-##") & vbCrLf
        mstrErrorExpMessage &= "Build version: " & Application.ProductVersion & vbCrLf
        mstrErrorExpMessage &= "Executable path: " & utlCmn.GetExecutablePath() & vbCrLf
	End Sub

	''' <summary>
	''' Appends one block per exception and then recurses into InnerException, so the whole chain is
	''' reported outermost first.
	''' </summary>
	Private Shared Sub BuildExceptionString(ByRef exp As Exception)
		If (exp IsNot Nothing) Then
			mstrErrorExpMessage &= vbCrLf & vbCrLf
			mstrErrorExpMessage &= "------------------------------------------------------------------------------------" & vbCrLf & vbCrLf
			mstrErrorExpMessage &= exp.Message & vbCrLf & vbCrLf
			mstrErrorExpMessage &= exp.Source & vbCrLf & vbCrLf
			' Runs of three spaces are removed to strip the indentation of the stack trace lines.
			mstrErrorExpMessage &= Replace(exp.StackTrace, "   ", "") & vbCrLf & vbCrLf
			If (exp.Data IsNot Nothing AndAlso exp.Data.Count > 0) Then
				mstrErrorExpMessage &= "Data:" & vbCrLf & vbCrLf
                For Each kvp As DictionaryEntry In exp.Data
					mstrErrorExpMessage &= "Key: " & kvp.Key.ToString() & " Value: " & kvp.Value.ToString() & vbCrLf
				Next
				mstrErrorExpMessage &= vbCrLf
			End If
			If (exp.InnerException IsNot Nothing) Then
				BuildExceptionString(exp.InnerException)
			End If
		End If
	End Sub

End Class
End Namespace

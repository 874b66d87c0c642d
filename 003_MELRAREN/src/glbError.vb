''' <summary>
''' Keeps one process-wide error record in shared fields: a code, field and row, a looked-up
''' message, an optional exception with a built-up report, a help link and special flags. Every
''' SetError overload first calls ClearError, so each call replaces the whole record instead of
''' merging into it. The value -1 and empty strings mean unset. Callers set an error and then call
''' ShowError, which shows a message box (with help if a link is set) for coded errors, or writes a
''' log file and opens the fatal-error form for an exception. The record stays set after ShowError
''' until ClearError runs.
''' </summary>
Friend Class glbError

#Region "Declarations"

    ''' <summary>
    ''' -1 marks an unset code, field or row, and HasError and BuildExceptionString both test for
    ''' it.
    ''' </summary>
    Private Shared mintErrorCode As Integer = -1
    Private Shared mintErrorField As Integer = -1
    Private Shared mintErrorRow As Integer = -1
    Private Shared mstrErrorKey As String = String.Empty
    Private Shared mstrErrorMessage As String = String.Empty
    Private Shared mexpErrorExp As System.Exception = Nothing
    Private Shared mstrErrorExpMessage As String = String.Empty
    Private Shared mintCeresLink As mgrGXStatic.genmCeresLinks = mgrGXStatic.genmCeresLinks.None
    Private Shared mintSpecialError As mgrGXStatic.genmSpecialErrorFlags

#End Region

#Region "Properties"

    ''' <summary>
    ''' An error counts when either a code or an exception is held, so SetError with an exception
    ''' and the default code -1 still reports True.
    ''' </summary>
    Public Shared ReadOnly Property HasError() As Boolean
        Get
            If mintErrorCode <> -1 Then
                Return True
            ElseIf mexpErrorExp IsNot Nothing Then
                Return True
            Else
                Return False
            End If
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
        Set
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

    ''' <summary>
    ''' Gives only the stored exception's own message, while ErrorExpMessage holds the full report
    ''' with inner exceptions and system details.
    ''' </summary>
    Public Shared ReadOnly Property ExceptionMessage() As String
        Get
            If mexpErrorExp IsNot Nothing Then
                Return mexpErrorExp.Message
            Else
                Return String.Empty
            End If
        End Get
    End Property

    ''' <summary>
    ''' InStr is one-based, so one is subtracted to get the length before the break. For example,
    ''' "Bad value" &amp; vbCrLf &amp; "more" gives InStr 10 and Substring(0, 9), which is "Bad
    ''' value".
    ''' </summary>
    Public Shared ReadOnly Property ErrorMessageToFirstCrlf() As String
        Get
            If InStr(mstrErrorMessage, vbCrLf) > 0 Then
                Return mstrErrorMessage.Substring(0, InStr(mstrErrorMessage, vbCrLf) - 1)
            Else
                Return mstrErrorMessage
            End If
        End Get
    End Property

    Public Shared ReadOnly Property ErrorExp() As System.Exception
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
    ''' Returns the stored link enum value set by SetErrorWithHelpUrl, or None.
    ''' </summary>
    Public Shared ReadOnly Property ErrorHelpUrl() As mgrGXStatic.genmCeresLinks
        Get
            Return mintCeresLink
        End Get
    End Property

    Public Shared Property SpecialError() As mgrGXStatic.genmSpecialErrorFlags
        Get
            Return mintSpecialError
        End Get
        Set
            mintSpecialError = value
        End Set
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Resets every field to its unset value. Because each SetError overload calls this first, no
    ''' field, row, link, flag or report survives from an earlier error.
    ''' </summary>
    Public Shared Sub ClearError()

        mintErrorCode = -1
        mintErrorField = -1
        mintErrorRow = -1
        mstrErrorKey = String.Empty
        mstrErrorMessage = String.Empty
        mexpErrorExp = Nothing
        mstrErrorExpMessage = String.Empty
        mintCeresLink = mgrGXStatic.genmCeresLinks.None
        mintSpecialError = mgrGXStatic.genmSpecialErrorFlags.None

    End Sub

    ''' <summary>
    ''' The link must be assigned after SetError, because the ClearError inside SetError would reset
    ''' it to None. The field is passed as -1.
    ''' </summary>
    Public Shared Sub SetErrorWithHelpUrl(ByVal intErrorCode As Integer, ByVal intCeresLink As mgrGXStatic.genmCeresLinks, Optional ByVal strParam1 As String = "", Optional ByVal strParam2 As String = "", Optional ByVal strParam3 As String = "")

        SetError(intErrorCode, -1, strParam1, strParam2, strParam3)
        mintCeresLink = intCeresLink

    End Sub

    Public Shared Sub SetError(ByVal intErrorCode As Integer, Optional ByVal strParam1 As String = "", Optional ByVal strParam2 As String = "", Optional ByVal strParam3 As String = "")

        SetError(intErrorCode, -1, strParam1, strParam2, strParam3)

    End Sub

    Public Shared Sub SetError(ByVal intErrorCode As Integer, ByVal intErrorField As Integer, Optional ByVal strParam1 As String = "", Optional ByVal strParam2 As String = "", Optional ByVal strParam3 As String = "")

        ClearError()
        mintErrorCode = intErrorCode
        mintErrorField = intErrorField
        ' The message text comes from utlMsg for the code, with up to three substitution
        ' parameters.
        mstrErrorMessage = utlMsg.GetString(intErrorCode, strParam1, strParam2, strParam3)

    End Sub

    Public Shared Sub SetError(ByVal intErrorCode As Integer, ByVal intErrorField As Integer, ByVal intErrorRow As Integer, Optional ByVal strParam1 As String = "", Optional ByVal strParam2 As String = "", Optional ByVal strParam3 As String = "")

        ClearError()
        mintErrorCode = intErrorCode
        mintErrorField = intErrorField
        mintErrorRow = intErrorRow
        mstrErrorMessage = utlMsg.GetString(intErrorCode, strParam1, strParam2, strParam3)

    End Sub

    Public Shared Sub SetError(ByVal intErrorCode As Integer, ByVal intErrorField As Integer, ByVal intErrorRow As Integer, ByVal intSpecialError As mgrGXStatic.genmSpecialErrorFlags, Optional ByVal strParam1 As String = "", Optional ByVal strParam2 As String = "", Optional ByVal strParam3 As String = "")

        ClearError()
        mintErrorCode = intErrorCode
        mintErrorField = intErrorField
        mintErrorRow = intErrorRow
        ' Special flags are set after ClearError for the same reason the help link is; before
        ' this, ClearError has set them back to None.
        mintSpecialError = intSpecialError
        mstrErrorMessage = utlMsg.GetString(intErrorCode, strParam1, strParam2, strParam3)

    End Sub

    Public Shared Sub SetError(ByVal expErrorException As System.Exception, Optional ByVal intErrorCode As Integer = -1, Optional ByVal strParam1 As String = "", Optional ByVal strParam2 As String = "", Optional ByVal strParam3 As String = "")

        ClearError()
        mintErrorCode = intErrorCode
        ' The message is built from a fixed lookup text, then the code's own text on a new line
        ' when a code is given, then a second fixed lookup text appended with no separator.
        mstrErrorMessage = utlMsg.GetString(-242597669, "", "", "")
        ' The default of -1 means no code, so no message is looked up for it.
        If intErrorCode <> -1 Then
            mstrErrorMessage &= vbCrLf & utlMsg.GetString(intErrorCode, strParam1, strParam2, strParam3)
        End If
        mstrErrorMessage &= utlMsg.GetString(321262376, "", "", "")
        ' The exception must be stored before BuildExceptionString runs, since that method reads
        ' it to append the exception chain.
        mexpErrorExp = expErrorException
        ' ClearError has just emptied the report, so BuildExceptionString always writes its date
        ' and message header here.
        BuildExceptionString()

    End Sub

    Public Shared Sub ShowError()

        ' Does nothing when no error is held. It also does not clear the record afterwards.
        If HasError Then
            If mexpErrorExp Is Nothing Then
                ' The help link is only checked for coded errors; any stored exception goes to the
                ' fatal path instead.
                If mintCeresLink <> mgrGXStatic.genmCeresLinks.None Then
                    utlMsg.ShowErrorMessageWithHelp(mstrErrorMessage, mintCeresLink)
                Else
                    utlMsg.ShowErrorMessage(mstrErrorMessage)
                    ' For this one code, an activation message is broadcast through mgrGXObserver
                    ' after the box is closed.
                    If mintErrorCode = -601721863 Then
                        mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iActivate)
                    End If
                End If
            Else
                ' The log is written before the modal form opens, so the report is on disk while
                ' the dialog is shown.
                LogError()
                Dim frmFatal As New frmFatalError
                frmFatal.ShowDialog()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Looks for the first file name not already used in the local log path, counting from 01:
    ''' "Error", the year, two-digit month and day, "-", a two-digit index and ".txt". If -01 and
    ''' -02 exist, the report goes to -03. It writes the report built by BuildExceptionString.
    ''' </summary>
    Private Shared Sub LogError()

        Dim intIndex As Integer
        Dim strFilePath As String

        intIndex = 1
        Do
            strFilePath = "Error" & Now.Year & Format(Now.Month, "00") & Format(Now.Day, "00") & "-" & Format(intIndex, "00") & ".txt"
            If Not System.IO.File.Exists(utlLocal.GetLocalLogPath(strFilePath)) Then Exit Do
            If intIndex = 99 Then System.IO.File.Delete(utlLocal.GetLocalLogPath(strFilePath))
            intIndex += 1
        Loop

        Dim strFullFilePath As String = utlLocal.GetLocalLogPath(strFilePath)
        Dim sw As New System.IO.StreamWriter(strFullFilePath)
        sw.WriteLine(mstrErrorExpMessage)
        sw.Close()

    End Sub

    Private Shared Sub BuildExceptionString()

        ' The header is added only to an empty report. It holds the date, the code when one is
        ' set, and the composed message.
        If mstrErrorExpMessage = String.Empty Then
            mstrErrorExpMessage = Now.Year & "-" & Now.Month & "-" & Now.Day & vbCrLf & vbCrLf
            ' A code of 57, for example, adds "57 - " in front of the message.
            If mintErrorCode <> -1 Then mstrErrorExpMessage &= mintErrorCode & " - "
            mstrErrorExpMessage &= mstrErrorMessage
        End If

        ' The exception chain comes after the header, followed by a separator line and the
        ' environment lines below.
        BuildExceptionString(mexpErrorExp)

        mstrErrorExpMessage &= "------------------------------------------------------------------------------------"
        mstrErrorExpMessage &= vbCrLf & vbCrLf

        mstrErrorExpMessage &= "Application version: " & (202603).ToString("####-##") & vbCrLf
        mstrErrorExpMessage &= "Build version: " & Application.ProductVersion & vbCrLf
        mstrErrorExpMessage &= "Executable path: " & utlCmn.GetExecutablePath() & vbCrLf

        mstrErrorExpMessage &= "Last database: " & prxFinance.LastDatabase & vbCrLf
        mstrErrorExpMessage &= "CPU: " & utlSystem.GetCPU() & vbCrLf
        mstrErrorExpMessage &= "Window OS: " & utlSystem.GetWindowsOs() & vbCrLf
        mstrErrorExpMessage &= "Free disk space: " & utlSystem.GetFreeDiskSpace() & vbCrLf
        mstrErrorExpMessage &= "Free memory: " & utlSystem.GetFreeMemory() & vbCrLf
        mstrErrorExpMessage &= "Total memory: " & utlSystem.GetInstalledRam() & vbCrLf

    End Sub

    ''' <summary>
    ''' Appends one exception to the report in order: message, source, stack trace and Data entries,
    ''' then its inner exception. The outermost exception therefore comes first.
    ''' </summary>
    Private Shared Sub BuildExceptionString(ByRef exp As System.Exception)

        ' Guards the first call, which passes the stored exception and may receive Nothing.
        If exp Is Nothing Then Exit Sub

        mstrErrorExpMessage &= vbCrLf & vbCrLf
        mstrErrorExpMessage &= "------------------------------------------------------------------------------------" & vbCrLf & vbCrLf

        mstrErrorExpMessage &= exp.Message & vbCrLf & vbCrLf
        mstrErrorExpMessage &= exp.Source & vbCrLf & vbCrLf
        ' Removing runs of three spaces strips the indentation from each stack-trace line.
        mstrErrorExpMessage &= Replace(exp.StackTrace, "   ", "") & vbCrLf & vbCrLf

        If exp.Data IsNot Nothing AndAlso exp.Data.Count > 0 Then
            mstrErrorExpMessage &= "Data:" & vbCrLf & vbCrLf
            Dim myEntry As DictionaryEntry
            Dim mydictenum = exp.Data.GetEnumerator
            While mydictenum.MoveNext
                myEntry = mydictenum.Current
                ' Each Data entry is written on its own line as its key and value text.
                mstrErrorExpMessage &= "Key: " & myEntry.Key.ToString & " Value: " & myEntry.Value.ToString & vbCrLf
            End While
            mstrErrorExpMessage &= vbCrLf
        End If

        'Keep recursing through all the inner exceptions (if any) and add them to the message string
        If exp.InnerException IsNot Nothing Then BuildExceptionString(exp.InnerException)

    End Sub

#End Region

End Class

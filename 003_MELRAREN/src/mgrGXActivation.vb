Imports System.IO
Imports System.Xml.Linq
Imports MivaDex.WebService

''' <summary>
''' The program's licence. Its state is the clsActivation record kept in the common settings
''' folder (%PROGRAMDATA%), valid only on the machine whose volume serial number it holds. While
''' not activated the program is a trial: only mcintTransactionLimit transactions can be entered
''' with this version. Activation, the service-plan check and the update check are asked of the
''' licence web service through MivaDex's WebServiceManager; nothing is granted locally.
''' </summary>
Friend Class mgrGXActivation

#Region "Declarations"

    Private Const mcstrActivationFile As String = "Activation.xml"

    ''' <summary>
    ''' The trial ends at this many transactions entered with this version (the message
    ''' utlMsgBase.Application.ErDBOver50Transactions).
    ''' </summary>
    Friend Const mcintTransactionLimit As Integer = 50
    ''' <summary>
    ''' From this many transactions on, opening a file offers the activation dialog.
    ''' </summary>
    Friend Const mcintTransactionLimitToRequestActivation As Integer = 40

    ''' <summary>
    ''' The error codes of the licence web service, in the order of
    ''' utlMsgBase.SYTATOWebServiceActivation (Err1 to Err16).
    ''' </summary>
    Private Shared ReadOnly mintServiceErrors() As Integer = {
        utlMsgBase.SYTATOWebServiceActivation.Err1VersionRequired, utlMsgBase.SYTATOWebServiceActivation.Err2SerialRequired,
        utlMsgBase.SYTATOWebServiceActivation.Err3EmailRequired, utlMsgBase.SYTATOWebServiceActivation.Err4UserTypeInvalid,
        utlMsgBase.SYTATOWebServiceActivation.Err5VerionFormatBad, utlMsgBase.SYTATOWebServiceActivation.Err6ServiceUnavailable,
        utlMsgBase.SYTATOWebServiceActivation.Err7SerialNotFound, utlMsgBase.SYTATOWebServiceActivation.Err8SerialNumberDuplicate,
        utlMsgBase.SYTATOWebServiceActivation.Err9SerialAlreadyActivated, utlMsgBase.SYTATOWebServiceActivation.Err10NoAccessToPayroll,
        utlMsgBase.SYTATOWebServiceActivation.Err11EmailHasNoServicePlan, utlMsgBase.SYTATOWebServiceActivation.Err12EmailFormatBad,
        utlMsgBase.SYTATOWebServiceActivation.Err13SoftwareUpToDate, utlMsgBase.SYTATOWebServiceActivation.Err14ScreenKeyInvalid,
        utlMsgBase.SYTATOWebServiceActivation.Err15Nohelp, utlMsgBase.SYTATOWebServiceActivation.Err16SoftwareUpToDate}
    Private Const mcintServiceSuccess As Integer = 0
    Private Const mcintServiceUpToDate As Integer = 13

    Private Shared mobjActivation As clsActivation
    Private Shared mintMachineSerialNumber As Integer
    Private Shared mblnMachineSerialNumberRead As Boolean

#End Region

#Region "Properties"

    ''' <summary>
    ''' The stored record, read on first use. A missing or unreadable file, or one from another
    ''' machine, gives a new record that is not activated.
    ''' </summary>
    Public Shared ReadOnly Property Activation() As clsActivation
        Get
            If mobjActivation Is Nothing Then mobjActivation = LoadActivation()
            Return mobjActivation
        End Get
    End Property

    Public Shared ReadOnly Property ActivationMode() As mgrGXStatic.genmActivationMode
        Get
            Select Case Activation.ActivationMode
                Case mgrGXStatic.genmActivationMode.ActivatedClientMode, mgrGXStatic.genmActivationMode.ActivatedAccountantMode
                    Return Activation.ActivationMode
                Case Else
                    Return mgrGXStatic.genmActivationMode.NotActivated
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Payroll counts only on an activated program.
    ''' </summary>
    Public Shared ReadOnly Property PayrollActivationMode() As mgrGXStatic.genmPayrollActivationMode
        Get
            If ActivationMode <> mgrGXStatic.genmActivationMode.NotActivated AndAlso Activation.PayrollActivationMode = mgrGXStatic.genmPayrollActivationMode.Activated Then
                Return mgrGXStatic.genmPayrollActivationMode.Activated
            End If
            Return mgrGXStatic.genmPayrollActivationMode.NotActivated
        End Get
    End Property

    ''' <summary>
    ''' The serial number as shown to the user, with the edition behind it when activated
    ''' ("1234-56-7890 (Accountant)").
    ''' </summary>
    Public Shared ReadOnly Property FullSerialNumber() As String
        Get
            Dim strSerialNumber As String = Activation.SerialNumber

            If ActivationMode <> mgrGXStatic.genmActivationMode.NotActivated Then
                strSerialNumber &= " (" & mgrGXStatic.StText(genmIStatic.ActivationMode, ActivationMode) & ")"
            End If

            Return strSerialNumber
        End Get
    End Property

    ''' <summary>
    ''' The number the user reads out for an activation by phone: this machine's volume serial
    ''' number.
    ''' </summary>
    Public Shared ReadOnly Property RegistrationNumber() As String
        Get
            Return CUInt(MachineSerialNumber() And &HFFFFFFFFL).ToString("X8")
        End Get
    End Property

#End Region

#Region "Trial"

    Public Shared Function IsOverTransactionLimit() As Boolean
        Return prvGXTransactions.CountEnteredThisVersion() >= mcintTransactionLimit
    End Function

    Public Shared Function IsOverTransactionLimitToRequestActivation() As Boolean
        Return prvGXTransactions.CountEnteredThisVersion() >= mcintTransactionLimitToRequestActivation
    End Function

    ''' <summary>
    ''' How many transactions the trial still allows in the open file.
    ''' </summary>
    Public Shared Function TransactionsRemaining() As Integer
        Return Math.Max(0, mcintTransactionLimit - prvGXTransactions.CountEnteredThisVersion())
    End Function

#End Region

#Region "Licence Web Service"

    ''' <summary>
    ''' Asks the licence web service to activate this machine: with strSerialNumber and the user's
    ''' e-mail online, or with the activation number given by phone for RegistrationNumber. Only an
    ''' answer that says so activates; anything else leaves the record as it was and returns False
    ''' with the reason in glbError.
    ''' </summary>
    Public Shared Function Activate(ByVal strSerialNumber As String, ByVal strEmailAddress As String, ByVal enmMode As mgrGXStatic.genmActivationMode,
                                    ByVal blnPayroll As Boolean, Optional ByVal strActivationNumber As String = "") As Boolean
        Dim xeAnswer As XElement

        xeAnswer = CallService(New XElement("ActivationRequest",
                                            New XElement("Version", glbConstants.cniDbVersion),
                                            New XElement("SerialNumber", strSerialNumber.Trim()),
                                            New XElement("EmailAddress", strEmailAddress.Trim()),
                                            New XElement("UserType", CInt(enmMode)),
                                            New XElement("Payroll", blnPayroll),
                                            New XElement("RegistrationNumber", RegistrationNumber),
                                            New XElement("ActivationNumber", strActivationNumber.Trim())))
        If xeAnswer Is Nothing Then Return False

        If Not IsAnswerTrue(xeAnswer, "Activated") Then
            SetServiceError(xeAnswer, utlMsgBase.Application.OnlineActivationFailed)
            Return False
        End If

        Activation.SerialNumber = strSerialNumber.Trim()
        Activation.EmailAddress = strEmailAddress.Trim()
        Activation.ActivationMode = enmMode
        Activation.PayrollActivationMode = If(blnPayroll, mgrGXStatic.genmPayrollActivationMode.Activated, mgrGXStatic.genmPayrollActivationMode.NotActivated)
        Return SaveActivation()
    End Function

    ''' <summary>
    ''' Whether the service plan of strEmailAddress (the stored address when none is given) is
    ''' current. False with the reason in glbError otherwise.
    ''' </summary>
    Public Shared Function HasServicePlan(Optional ByVal strEmailAddress As String = Nothing) As Boolean
        Dim xeAnswer As XElement

        If strEmailAddress Is Nothing Then strEmailAddress = Activation.EmailAddress
        If String.IsNullOrEmpty(strEmailAddress) Then
            glbError.SetError(utlMsgBase.SYTATOWebServiceActivation.Err3EmailRequired)
            Return False
        End If

        xeAnswer = CallService(New XElement("ServicePlanRequest",
                                            New XElement("Version", glbConstants.cniDbVersion),
                                            New XElement("SerialNumber", Activation.SerialNumber),
                                            New XElement("EmailAddress", strEmailAddress.Trim())))
        If xeAnswer Is Nothing Then Return False

        If Not IsAnswerTrue(xeAnswer, "HasServicePlan") Then
            SetServiceError(xeAnswer, utlMsgBase.SYTATOWebServiceActivation.Err11EmailHasNoServicePlan)
            Return False
        End If

        Return True
    End Function

    Public Shared Function UpdateEmailAddress(ByVal strEmailAddress As String) As Boolean
        Activation.EmailAddress = strEmailAddress.Trim()
        Return SaveActivation()
    End Function

    ''' <summary>
    ''' Asks the service for a version newer than this one. Nothing is offered when the answer
    ''' names none; a newer version is offered for download when the service gives its address,
    ''' and only announced otherwise. Failures to reach the service are thrown.
    ''' </summary>
    Public Shared Function CheckForUpdate() As clsCeresUpdate
        Dim strAnswer As String = String.Empty
        Dim xeRequest As New XElement("UpdateRequest",
                                      New XElement("Version", glbConstants.cniDbVersion),
                                      New XElement("SerialNumber", Activation.SerialNumber),
                                      New XElement("Payroll", PayrollActivationMode = mgrGXStatic.genmPayrollActivationMode.Activated))
        Dim xeAnswer As XElement
        Dim intLatest As Integer

        WebServiceManager.CallWebServiceAndWait(xeRequest.ToString(), strAnswer)
        xeAnswer = XElement.Parse(strAnswer)

        If GetServiceErrorCode(xeAnswer) = mcintServiceUpToDate OrElse Not Integer.TryParse(CStr(xeAnswer.Element("LatestVersion")), intLatest) OrElse intLatest <= glbConstants.cniDbVersion Then
            Return New clsCeresUpdate(clsCeresUpdate.menmCeresUpdateAction.NoAction)
        End If

        Dim objUpdate As clsCeresUpdate
        If String.IsNullOrEmpty(CStr(xeAnswer.Element("DownloadURI"))) Then
            objUpdate = New clsCeresUpdate(clsCeresUpdate.menmCeresUpdateAction.InformNewVersion)
        Else
            objUpdate = New clsCeresUpdate(clsCeresUpdate.menmCeresUpdateAction.OfferUpdate)
            objUpdate.FreeUpdateDownloadURI = CStr(xeAnswer.Element("DownloadURI"))
        End If
        objUpdate.LatestUpdateVersion = intLatest.ToString()

        Return objUpdate
    End Function

    ''' <summary>
    ''' Posts xeRequest and returns the answer's root; Nothing, with the error set, when the service
    ''' cannot be reached or its answer is not XML.
    ''' </summary>
    Private Shared Function CallService(ByVal xeRequest As XElement) As XElement
        Dim strAnswer As String = String.Empty

        Try
            WebServiceManager.CallWebServiceAndWait(xeRequest.ToString(), strAnswer)
            Return XElement.Parse(strAnswer)
        Catch ex As Exception
            glbError.SetError(ex, utlMsgBase.SYTATOWebServiceActivation.Err6ServiceUnavailable)
            Return Nothing
        End Try
    End Function

    Private Shared Function IsAnswerTrue(ByVal xeAnswer As XElement, ByVal strElement As String) As Boolean
        Dim blnValue As Boolean

        Return GetServiceErrorCode(xeAnswer) <= mcintServiceSuccess AndAlso Boolean.TryParse(CStr(xeAnswer.Element(strElement)), blnValue) AndAlso blnValue
    End Function

    ''' <summary>
    ''' The answer's ErrorCode, -1 when it has none.
    ''' </summary>
    Private Shared Function GetServiceErrorCode(ByVal xeAnswer As XElement) As Integer
        Dim intCode As Integer

        If Integer.TryParse(CStr(xeAnswer.Element("ErrorCode")), intCode) Then Return intCode
        Return -1
    End Function

    Private Shared Sub SetServiceError(ByVal xeAnswer As XElement, ByVal intDefaultMessage As Integer)
        Dim intCode As Integer = GetServiceErrorCode(xeAnswer)

        If intCode >= 1 AndAlso intCode <= mintServiceErrors.Length Then
            glbError.SetError(mintServiceErrors(intCode - 1))
        Else
            glbError.SetError(intDefaultMessage)
        End If
    End Sub

#End Region

#Region "Activation File"

    Private Shared Function GetActivationPath() As String
        Return utlLocal.GetCommonSettingsPath(mcstrActivationFile)
    End Function

    ''' <summary>
    ''' The serial number of the system drive, read once; 0 where there is no Windows system
    ''' drive to read it from.
    ''' </summary>
    Private Shared Function MachineSerialNumber() As Integer
        If Not mblnMachineSerialNumberRead Then
            Dim strSystemDrive As String = Environment.GetEnvironmentVariable("SystemDrive")

            If Not String.IsNullOrEmpty(strSystemDrive) Then mintMachineSerialNumber = utlSystem.GetVolumeSerialNumber(strSystemDrive)
            mblnMachineSerialNumberRead = True
        End If

        Return mintMachineSerialNumber
    End Function

    Private Shared Function LoadActivation() As clsActivation
        Dim objActivation As clsActivation = Nothing

        Try
            If File.Exists(GetActivationPath()) Then objActivation = clsActivation.Create(File.ReadAllText(GetActivationPath()))
        Catch ex As Exception
            objActivation = Nothing
        End Try

        If objActivation Is Nothing OrElse objActivation.HardDriveSerialNumber <> MachineSerialNumber() Then
            objActivation = New clsActivation(MachineSerialNumber())
        End If

        Return objActivation
    End Function

    Private Shared Function SaveActivation() As Boolean
        Try
            Activation.VersionUpdatedBy = glbConstants.cniDbVersion
            Activation.HardDriveSerialNumber = MachineSerialNumber()
            utlLocal.CheckDirectory(Path.GetDirectoryName(GetActivationPath()))
            File.WriteAllText(GetActivationPath(), Activation.GetXML())
        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try

        Return True
    End Function

#End Region

End Class

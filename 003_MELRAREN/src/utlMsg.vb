' Looks up user-facing message text in a resource table by a numeric id plus the current culture's
' qualifier, expands the pipe-delimited placeholders in it, and shows it in frmMessageAutoSize.
' GetString and GetStringByLanguage produce the text, and the Show wrappers differ only in icon,
' buttons and title. Every wrapper except ShowMessageCustom ends in the first ShowMessage
' overload, which supplies the default title. The ResourceManager and the cached title are shared
' and are set up once, when the class is first used.
Imports AECommon
Imports AnalystDataAccess
Imports System.Resources

Friend Class utlMsg
    Inherits utlMsgBase

    ''' <summary>
    ''' Keys are the id's text followed by the culture qualifier, so id 42 with a qualifier of "F"
    ''' is looked up as "42F" in the "AEF.Messages" resources of this assembly.
    ''' </summary>
    Private Shared rman As New ResourceManager("AEF.Messages", System.Reflection.Assembly.GetExecutingAssembly)

    ''' <summary>
    ''' This is filled in during type initialization, so it uses the qualifier active when the class
    ''' is first touched. Title() looks the string up again on each call, so after a culture change
    ''' the two can differ.
    ''' </summary>
    Private Shared mstrTitle As String = GetString(501520436)

    Public Shared Function Title() As String
        Return GetString(501520436)
    End Function

    ''' <summary>
    ''' English appends the colon directly, and other cultures put a space before it: "Name" becomes
    ''' "Name:" or "Name :".
    ''' </summary>
    Public Shared Function AddColon(str As String) As String
        Dim strResult As String
        If glbCulture.IsEnglish Then
            strResult = str & ":"
        Else
            strResult = str & " :"
        End If
        Return strResult
    End Function

    Public Shared Function GetStringAddColon(intIndex As Integer, Optional strParam1 As String = "") As String
        Dim strResult As String
        If glbCulture.IsEnglish Then
            strResult = GetString(intIndex, strParam1) & ":"
        Else
            strResult = GetString(intIndex, strParam1) & " :"
        End If
        Return strResult
    End Function

    Public Shared Function GetString(intIndex As Integer, Optional strParam1 As String = "", Optional strParam2 As String = "", Optional strParam3 As String = "") As String
        ' A missing key gives Nothing. InStr then returns 0, so Nothing is returned unchanged.
        Dim strResult As String = rman.GetString(CStr(intIndex) & glbCulture.MessageQualifier)
        ' Text without any pipe skips all substitution. Parameters are substituted before the tax
        ' and call tokens, so a parameter value that contains "|GST|" is expanded as well.
        If InStr(strResult, "|") > 0 Then
            strResult = strResult.Replace("|CRLF|", vbCrLf)
            strResult = strResult.Replace("|PARAM1|", strParam1)
            strResult = strResult.Replace("|PARAM2|", strParam2)
            strResult = strResult.Replace("|PARAM3|", strParam3)
            If InStr(strResult, "|GST|") > 0 Then
                strResult = strResult.Replace("|GST|", mgrGXBusinessInformation.GetTaxName(mgrGXStatic.genmTaxRemittanceType.GST))
            End If
            If InStr(strResult, "|PST|") > 0 Then
                strResult = strResult.Replace("|PST|", mgrGXBusinessInformation.GetTaxName(mgrGXStatic.genmTaxRemittanceType.PST))
            End If
            If InStr(strResult, "|CALL|") > 0 Then
                ' The call text is another message fetched recursively, and it goes through its
                ' own substitution with empty parameters.
                strResult = Replace(strResult, "|CALL|", GetString(321262376))
            End If
            If InStr(strResult, "|CALLFEATURE|") > 0 Then
                strResult = Replace(strResult, "|CALLFEATURE|", GetString(-1530113834))
            End If
        End If
        Return strResult
    End Function

    ''' <summary>
    ''' frmShowHideFeatures names its texts by a key ("str0119-Setup menu") instead of a number;
    ''' the key and the culture qualifier are looked up in the same table. The key is typed so that
    ''' a string takes this form while a number can't, leaving the numeric calls as they bind.
    ''' </summary>
    Public Shared Function GetString(strKey As IEnumerable(Of Char), strParam1 As String, strParam2 As String, strParam3 As String) As String
        Return rman.GetString(CStr(strKey) & glbCulture.MessageQualifier)
    End Function

    Public Shared Function GetStringByLanguage(intIndex As Integer, strLanguage As String, Optional strParam1 As String = "", Optional strParam2 As String = "", Optional strParam3 As String = "") As String
        Dim strResult As String
        ' Only exactly "E" uses the current culture's qualifier. Any other value, including "e" or
        ' an empty string, forces the "F" suffix.
        If strLanguage = "E" Then
            strResult = rman.GetString(CStr(intIndex) & glbCulture.MessageQualifier)
        Else
            strResult = rman.GetString(CStr(intIndex) & "F")
        End If
        If InStr(strResult, "|") > 0 Then
            strResult = strResult.Replace("|CRLF|", vbCrLf)
            strResult = strResult.Replace("|PARAM1|", strParam1)
            strResult = strResult.Replace("|PARAM2|", strParam2)
            strResult = strResult.Replace("|PARAM3|", strParam3)
            If InStr(strResult, "|GST|") > 0 Then
                strResult = strResult.Replace("|GST|", mgrGXBusinessInformation.GetTaxName(mgrGXStatic.genmTaxRemittanceType.GST))
            End If
            If InStr(strResult, "|PST|") > 0 Then
                strResult = strResult.Replace("|PST|", mgrGXBusinessInformation.GetTaxName(mgrGXStatic.genmTaxRemittanceType.PST))
            End If
            If InStr(strResult, "|CALL|") > 0 Then
                strResult = Replace(strResult, "|CALL|", GetString(321262376))
            End If
        End If
        Return strResult
    End Function

    Public Shared Function ShowMessage(strMessage As String, Optional strTitle As String = "", Optional enmButtons As MessageButtons = MessageButtons.OK, Optional enmIcon As MessageIcons = MessageIcons.None, Optional strCustomOK As String = "", Optional strCustomCancel As String = "", Optional strCustomOther As String = "", Optional intCeresLink As mgrGXStatic.genmCeresLinks = mgrGXStatic.genmCeresLinks.None) As DialogResult
        ' An empty title falls back to the cached mstrTitle, not to a fresh Title() lookup.
        Return frmMessageAutoSize.Show(strMessage, If(strTitle.Length > 0, strTitle, mstrTitle), enmButtons, enmIcon, strCustomOK, strCustomCancel, strCustomOther, intCeresLink)
    End Function

    Public Shared Function ShowMessage(intIndex As Integer, Optional strParam1 As String = "", Optional strParam2 As String = "", Optional strTitle As String = "", Optional enmButtons As MessageButtons = MessageButtons.OK, Optional enmIcon As MessageIcons = MessageIcons.None) As DialogResult
        ' Only two parameters are forwarded, so a "|PARAM3|" token in the message becomes empty.
        Return ShowMessage(GetString(intIndex, strParam1, strParam2), strTitle, enmButtons, enmIcon)
    End Function

    Public Shared Sub ShowInformation(strMessage As String)
        ShowMessage(strMessage, "", MessageButtons.OK, MessageIcons.Information)
    End Sub

    Public Shared Sub ShowInformation(intIndex As Integer, Optional strParam1 As String = "", Optional strParam2 As String = "")
        ShowMessage(intIndex, strParam1, strParam2, "", MessageButtons.OK, MessageIcons.Information)
    End Sub

    Public Shared Sub ShowSuccess(intIndex As Integer, Optional strParam1 As String = "", Optional strParam2 As String = "")
        ShowMessage(intIndex, strParam1, strParam2, "", MessageButtons.OK, MessageIcons.Success)
    End Sub

    Public Shared Sub ShowErrorMessage(strMessage As String)
        ShowMessage(strMessage, "", MessageButtons.OK, MessageIcons.Error)
    End Sub

    Public Shared Sub ShowErrorMessageWithHelp(strMessage As String, intCeresLink As mgrGXStatic.genmCeresLinks)
        ShowMessage(strMessage, "", MessageButtons.OK, MessageIcons.Error, "", "", "", intCeresLink)
    End Sub

    Public Shared Sub ShowErrorMessage(intIndex As Integer, Optional strParam1 As String = "", Optional strParam2 As String = "")
        ShowMessage(intIndex, strParam1, strParam2, "", MessageButtons.OK, MessageIcons.Error)
    End Sub

    Public Shared Sub ShowSystemErrorMessage(strMethod As String, intLocation As Integer)
        ShowSystemErrorMessage(strMethod, intLocation, String.Empty)
    End Sub

    Public Shared Sub ShowSystemErrorMessage(strMethod As String, intLocation As Integer, strErrMsg As String)
        ' This template uses its own "|METHOD|" and "|LOCATION|" tokens and only expands "|CRLF|".
        ' The parameter, tax and call tokens are not touched because GetString is bypassed.
        Dim strMessage As String = Replace(rman.GetString(CStr(-1361086017) & glbCulture.MessageQualifier), "|CRLF|", vbCrLf)
        strMessage = Replace(strMessage, "|METHOD|", strMethod)
        strMessage = Replace(strMessage, "|LOCATION|", CStr(intLocation))
        ' Extra error detail is set off by a blank line. For example, location 7 with detail "x"
        ' gives the template text, two line breaks, then "x".
        If strErrMsg.Length > 0 Then
            strMessage = strMessage & vbCrLf & vbCrLf & strErrMsg
        End If
        ShowMessage(strMessage, "", MessageButtons.OK, MessageIcons.None)
    End Sub

    Public Shared Sub ShowMessageResetCulture(strMessage As String)
        ' The culture is reset before the dialog is shown. The message text has already been built
        ' by the caller, so it stays in whatever culture was active before the reset.
        glbCulture.SetCultureNormal()
        ShowMessage(strMessage, "", MessageButtons.OK, MessageIcons.None)
    End Sub

    Public Shared Sub ShowMessageResetCulture(intIndex As Integer, Optional strParam1 As String = "", Optional strParam2 As String = "")
        ' Arguments are evaluated before the call, so GetString resolves the text under the
        ' culture that is active before the reset.
        ShowMessageResetCulture(GetString(intIndex, strParam1, strParam2))
    End Sub

    Public Shared Function ShowConfirmation(strMessage As String) As DialogResult
        ' Confirmations use their own title id and Yes/No buttons. The caller inspects the
        ' returned DialogResult to see which one was chosen.
        Return ShowMessage(strMessage, GetString(273180635), MessageButtons.YesNo, MessageIcons.Question)
    End Function

    Public Shared Function ShowConfirmationCustomOK(strMessage As String, strCustomOK As String) As DialogResult
        ' Only the OK caption is customized here. The matching enum value tells the form to use
        ' strCustomOK.
        Return ShowMessage(strMessage, GetString(273180635), MessageButtons.CustomOK, MessageIcons.Question, strCustomOK)
    End Function

    Public Shared Function ShowConfirmationCustomOKCustomCancel(strMessage As String, strCustomOK As String, strCustomCancel As String) As DialogResult
        Return ShowMessage(strMessage, GetString(273180635), MessageButtons.CustomOKCustomCancel, MessageIcons.Question, strCustomOK, strCustomCancel)
    End Function

    Public Shared Function ShowConfirmation(intIndex As Integer, Optional strParam1 As String = "", Optional strParam2 As String = "", Optional strParam3 As String = "") As DialogResult
        Return ShowConfirmation(GetString(intIndex, strParam1, strParam2, strParam3))
    End Function

    Public Shared Function ShowSaveConfirmation() As DialogResult
        ' The message and title both come from fixed ids, and the dialog offers Save, Don't Save
        ' and Cancel with an exclamation icon.
        Return ShowMessage(GetString(-524374597), GetString(1879912311), MessageButtons.SaveDontCancel, MessageIcons.Exclamation)
    End Function

    Public Shared Function ShowMessageCustom(strMessage As String, strTitle As String, enmIcon As MessageIcons, ParamArray astrButtons As String()) As Integer?
        ' This bypasses ShowMessage and passes any number of button captions straight to
        ' ShowCustom. An empty title is replaced with a fresh Title() lookup, and the result is
        ' nullable rather than a DialogResult.
        Return frmMessageAutoSize.ShowCustom(strMessage, If(strTitle.Length > 0, strTitle, Title()), enmIcon, astrButtons)
    End Function

    ''' <summary>
    ''' These values are handed unchanged to frmMessageAutoSize. The Custom values pair with the
    ''' strCustomOK, strCustomCancel and strCustomOther captions that ShowMessage forwards.
    ''' </summary>
    Public Enum MessageButtons As Integer
        OK = 0
        OKCancel = 1
        YesNo = 2
        YesNoCancel = 3
        SaveDontCancel = 4
        RetryCancel = 5
        AbortRetryIgnore = 6
        CustomOK = 7
        CustomOKCustomCancel = 8
        YesNoCustomOther = 9
    End Enum

    ''' <summary>
    ''' The icon value is forwarded as is. Success is the one ShowSuccess passes, and None is used
    ''' for the system-error and culture-reset messages.
    ''' </summary>
    Public Enum MessageIcons As Integer
        None = 0
        Asterisk = 1
        [Error] = 2
        Exclamation = 3
        Hand = 4
        Information = 5
        Question = 6
        Warning = 7
        Shield = 8
        WinLogo = 9
        Custom = 10
        Success = 11
    End Enum

End Class

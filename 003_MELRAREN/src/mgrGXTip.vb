Friend Class mgrGXTip


#Region "Restore Tips"

    ''' <summary>
    ''' Turns every tip and every optional message back on.
    ''' </summary>
    Public Shared Sub ResetAll()
        '' Reset Tips.
        prxFinance.ResetTips()
        ''Reset Optional Messages.
        prxFinance.ResetOptional()
    End Sub

#End Region

#Region "Show Tips"

    ''' <summary>
    ''' Shows a second level message, with You will want to regard
    ''' </summary>
    ''' <param name="iTipNo"></param>
    ''' <param name="sParameter"></param>
    ''' <remarks></remarks>
    Public Shared Sub Show(ByVal iTipNo As utlMsgBase.Tips, Optional ByVal sParameter As String = "")
        Dim frmTipMsg As frmTips

        ' A tip the user has turned off is skipped before the form is created.
        If mgrGXTip.CanShowTip(iTipNo) = False Then Exit Sub

        frmTipMsg = New frmTips
        frmTipMsg.MsgParameter1 = sParameter
        frmTipMsg.ShowDialog(iTipNo)
    End Sub

    ''' <summary>
    ''' Shows a second level message with Cancel, and with You will want to regard
    ''' </summary>
    ''' <remarks>
    ''' The message will be shown if bShowCancel is True;
    '''  and the Tip will not be shown if the user clicks Cancel.
    ''' </remarks>
    Public Shared Function Show(ByVal iTipNo As utlMsgBase.Tips, ByVal bShowCancel As Boolean) As System.Windows.Forms.DialogResult
        ' A suppressed tip returns OK, so callers proceed as if the user accepted it.
        If mgrGXTip.CanShowTip(iTipNo) = False Then Return DialogResult.OK
        Dim objfrmTip As New frmTips
        Return objfrmTip.ShowDialog(iTipNo, bShowCancel)
    End Function

    ''' <summary>
    ''' Retrieves the text to be displayed with the message corresponding to iTipNo
    ''' </summary>
    ''' <param name="iTip"></param>
    ''' <param name="sParameter1"></param>
    ''' <param name="sParameter2"></param>
    ''' <returns></returns>
    Public Shared Function GetTipText(ByVal iTip As utlMsgBase.Tips, ByVal sParameter1 As String, ByVal sParameter2 As String) As String
        Return utlMsg.GetString(iTip, sParameter1, sParameter2)
    End Function

#End Region

#Region "Set Tip State Show "

    Public Shared Sub SetTipShow(ByVal blnYesNo As Boolean, ByVal iTip As utlMsgBase.Tips)
        prxFinance.ShowTip(iTip.ToString()) = blnYesNo
    End Sub

    Public Shared Sub SetTipShow(ByVal blnYesNo As Boolean, ByVal strTipName As String)
        prxFinance.ShowTip(strTipName) = blnYesNo
    End Sub

#End Region

#Region "Enquire Tip State"

    ''' <summary>
    ''' iTip - Generally implemented as a String in the DB
    ''' </summary>
    ''' <param name="iTip"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function CanShowTip(ByVal iTip As utlMsgBase.Tips) As Boolean
        ' Settings are keyed by the enum member name, so renaming a member of utlMsgBase.Tips
        ' changes its key and loses its saved setting.
        Return prxFinance.ShowTip(iTip.ToString)
    End Function

    ''' <summary>
    ''' strTip - Generally implemented as the ToString of an Enumeration
    ''' </summary>
    ''' <param name="strTip"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function CanShowTip(ByVal strTip As String) As Boolean
        Return prxFinance.ShowTip(strTip)
    End Function

#End Region

#Region "Optional Messages"

    ''' <summary>
    ''' Displays the first level message (with OK and Cancel buttons, with Cancel default)
    ''' iff the user has not unchecked the corresponding boolean in the DB.
    ''' </summary>
    ''' <param name="intIndex"></param>
    ''' <param name="dlgDefaultResultIfDismissed"></param>
    ''' <param name="strParam1"></param>
    ''' <param name="strParam2"></param>
    ''' <param name="strParam3"></param>
    ''' <returns>Result of the dialog when undismissed;  
    ''' dlgDefaultResultIfDismissed when dismissed</returns>
    ''' <remarks></remarks>
    Public Shared Function ShowOptionalMessage(ByVal intIndex As utlMsgBase.OptionalMessages, ByVal dlgDefaultResultIfDismissed As System.Windows.Forms.DialogResult, Optional ByVal strParam1 As String = "", Optional ByVal strParam2 As String = "", Optional ByVal strParam3 As String = "", Optional ByVal strTitle As String = "", Optional ByVal enmButtons As utlMsg.MessageButtons = utlMsg.MessageButtons.OK, Optional ByVal enmIcon As utlMsg.MessageIcons = utlMsg.MessageIcons.None, Optional ByVal strCustomOK As String = "") As System.Windows.Forms.DialogResult
        Dim blnDismissed As Boolean
        Dim dlgReturnVal As DialogResult

        ' A message that is turned off returns the caller's default without showing anything. It
        ' is keyed by enum name, like tips.
        If prxFinance.ShowOptional(intIndex.ToString) = False Then
            Return dlgDefaultResultIfDismissed
        End If
        ' An empty strTitle falls back to a stock title string.
        dlgReturnVal = frmMessageCheck.Show(utlMsg.GetString(intIndex, strParam1, strParam2, strParam3), blnDismissed, If(strTitle.Length > 0, strTitle, utlMsg.GetString(501520436)), enmButtons, enmIcon, strCustomOK)
        ' Ticking the box turns the message off for later calls until ResetAll. The button result
        ' from this showing is still returned.
        If blnDismissed Then
            prxFinance.ShowOptional(intIndex.ToString) = False
        End If
        Return dlgReturnVal

    End Function

#End Region

End Class

' Looks up localized message text in the AEDB.Messages resources embedded in the executing
' assembly and passes it to a family of dialog helpers. GetString builds a resource key from a
' numeric index plus the current culture qualifier, then expands pipe-delimited tokens for line
' breaks, up to three parameters, tax names and a nested message. The Show helpers preset button
' and icon combinations and send either literal text or a resolved index to the string ShowMessage
' overload. That overload returns a DialogResult to callers that ask for a choice.
Imports System.Resources

Namespace AEDB
	Friend Class utlMsg
		Inherits utlMsgBase

		''' <summary>
		''' Shared field initializers run in textual order, so this manager exists before mstrTitle
		''' calls GetString below; swapping the two declarations would leave rman as Nothing during
		''' that first lookup.
		''' </summary>
		Shared rman As ResourceManager = New ResourceManager("AEDB.Messages",
																 System.Reflection.Assembly.GetExecutingAssembly())

		''' <summary>
		''' Holds the text of index 950 resolved once at type initialization, under whatever culture
		''' qualifier was active at that moment.
		''' </summary>
		Private Shared mstrTitle As String = GetString(950)

#Region " Public Enums "

        Public Enum MessageButtons
			OK
			OKCancel
			YesNo
			YesNoCancel
			SaveDontCancel
			RetryCancel
			AbortRetryIgnore
            CustomCancel
        End Enum

		Public Enum MessageIcons
			None
			Asterisk
			[Error]
			Exclamation
			Hand
			Information
			Question
			Warning
			Shield
			WinLogo
            Custom
            Success
        End Enum

#End Region

#Region " Properties "

        ''' <summary>
        ''' Reads index 950 again on each call instead of returning mstrTitle, so the result follows
        ''' a culture change made after the class was first used.
        ''' </summary>
        Public Shared Function Title() As String

            Return GetString(950)

        End Function

#End Region

#Region " Public Methods "

        ''' <summary>
        ''' Appends a colon for a field label, with a leading space outside English: "Name" becomes
        ''' "Name:" in English and "Name :" otherwise.
        ''' </summary>
        Public Shared Function GetStringCaption(intIndex As Integer, Optional strParam1 As String = "") As String
            If glbCulture.IsEnglish Then
                Return GetString(intIndex, strParam1) & ":"
            Else
                Return GetString(intIndex, strParam1) & " :"
            End If
		End Function

        ''' <summary>
        ''' The key is the index followed by glbCulture.MessageQualifier. ResourceManager.GetString
        ''' returns Nothing for an unknown key; InStr treats Nothing as empty, so Nothing is
        ''' returned unchanged.
        ''' </summary>
        Public Shared Function GetString(ByVal intIndex As Integer,
                                            Optional ByVal strParam1 As String = "",
                                            Optional ByVal strParam2 As String = "",
                                            Optional ByVal strParam3 As String = "") As String
            Dim str As String = rman.GetString(CStr(intIndex) & glbCulture.MessageQualifier)
            ' Token expansion is skipped unless the text contains a pipe.
            If InStr(str, "|") > 0 Then
                str = str.Replace("|CRLF|", vbCrLf)
                ' Parameters are substituted after |CRLF| and before the later tokens. A parameter
                ' value containing "|CRLF|" stays literal, but one containing "|PARAM2|", "|GST|"
                ' or "|CALL|" is expanded by the following steps.
                str = str.Replace("|PARAM1|", strParam1)
                str = str.Replace("|PARAM2|", strParam2)
                str = str.Replace("|PARAM3|", strParam3)
                If InStr(str, "|GST|") > 0 Then
                    ' Tax names come from the business information manager, so the same message
                    ' shows whatever names are configured for the GST and PST remittance types.
                    str = str.Replace("|GST|", mgrGXBusinessInformation.GetTaxName(mgrGXStatic.genmTaxRemittanceType.GST))
                End If
                If InStr(str, "|PST|") > 0 Then
                    str = str.Replace("|PST|", mgrGXBusinessInformation.GetTaxName(mgrGXStatic.genmTaxRemittanceType.PST))
                End If
                If InStr(str, "|CALL|") > 0 Then
                    ' Expands to the text of message 2380, resolved by a nested GetString call
                    ' under the current qualifier.
                    str = Replace(str, "|CALL|", GetString(2380))
                End If
            End If
            Return str
		End Function

        ''' <summary>
        ''' Same expansion as GetString, but the caller picks the language. "E" uses the current
        ''' culture qualifier, and any other value forces the "F" suffix, so
        ''' GetStringByLanguage(1200, "X") looks up key "1200F".
        ''' </summary>
        Public Shared Function GetStringByLanguage(ByVal intIndex As Integer, strLanguage As String,
                                                Optional ByVal strParam1 As String = "",
                                                Optional ByVal strParam2 As String = "",
                                                Optional ByVal strParam3 As String = "") As String
            Dim str As String

            If strLanguage = "E" Then
                str = rman.GetString(CStr(intIndex) & glbCulture.MessageQualifier)
            Else
                str = rman.GetString(CStr(intIndex) & "F")
            End If

            If InStr(str, "|") > 0 Then
                str = str.Replace("|CRLF|", vbCrLf)
                str = str.Replace("|PARAM1|", strParam1)
                str = str.Replace("|PARAM2|", strParam2)
                str = str.Replace("|PARAM3|", strParam3)
                If InStr(str, "|GST|") > 0 Then
                    str = str.Replace("|GST|", mgrGXBusinessInformation.GetTaxName(mgrGXStatic.genmTaxRemittanceType.GST))
                End If
                If InStr(str, "|PST|") > 0 Then
                    str = str.Replace("|PST|", mgrGXBusinessInformation.GetTaxName(mgrGXStatic.genmTaxRemittanceType.PST))
                End If
                If InStr(str, "|CALL|") > 0 Then
                    ' The nested text is fetched with GetString, so it uses the current culture
                    ' qualifier rather than the language passed in.
                    str = Replace(str, "|CALL|", GetString(2380))
                End If
            End If
            Return str
        End Function

        Public Shared Function ShowMessage(ByVal strMessage As String,
                                            Optional ByVal strTitle As String = "",
                                            Optional enmButtons As MessageButtons = MessageButtons.OK,
                                            Optional enmIcon As MessageIcons = MessageIcons.None,
                                            Optional strCustomOK As String = "",
                                            Optional strHelpUrl As String = "") As DialogResult

            Return DialogResult.None

        End Function

		''' <summary>
		''' Resolves the index with only two parameters; a |PARAM3| token in the text is replaced
		''' with an empty string.
		''' </summary>
		Public Shared Function ShowMessage(ByVal intIndex As Integer,
											Optional ByVal strParam1 As String = "",
											Optional ByVal strParam2 As String = "",
                                            Optional ByVal strTitle As String = "",
                                            Optional ByVal enmButtons As MessageButtons = MessageButtons.OK,
                                            Optional ByVal enmIcon As MessageIcons = MessageIcons.None) As DialogResult
            Return ShowMessage(GetString(intIndex, strParam1, strParam2), strTitle, enmButtons, enmIcon)
		End Function

		Public Shared Sub ShowInformation(ByVal strMessage As String)
            ShowMessage(strMessage, "", MessageButtons.OK, MessageIcons.Information)
		End Sub

		Public Shared Sub ShowInformation(ByVal intIndex As Integer,
											Optional ByVal strParam1 As String = "",
                                            Optional ByVal strParam2 As String = "")

            ShowMessage(intIndex, strParam1, strParam2, "", MessageButtons.OK, MessageIcons.Information)

		End Sub

        Public Shared Sub ShowSuccess(ByVal intIndex As Integer,
                                            Optional ByVal strParam1 As String = "",
                                            Optional ByVal strParam2 As String = "")

            ShowMessage(intIndex, strParam1, strParam2, "", MessageButtons.OK, MessageIcons.Success)

        End Sub

        Public Shared Sub ShowErrorMessage(strMessage As String)
            ShowMessage(strMessage, "", MessageButtons.OK, MessageIcons.Error)
        End Sub

        Public Shared Sub ShowErrorMessageWithHelp(strMessage As String, strHelpUrl As String)
            ShowMessage(strMessage, "", MessageButtons.OK, MessageIcons.Error, , strHelpUrl)
        End Sub

        ''' <summary>
        ''' The skipped argument leaves the title at its default empty string.
        ''' </summary>
        Public Shared Sub ShowErrorMessage(intIndex As Integer, Optional strParam1 As String = "", Optional strParam2 As String = "")
            ShowMessage(intIndex, strParam1, strParam2, , MessageButtons.OK, MessageIcons.Error)

        End Sub

        Public Shared Sub ShowSystemErrorMessage(strMethod As String, intLocation As Integer)
            ShowSystemErrorMessage(strMethod, intLocation, String.Empty)
        End Sub

        ''' <summary>
        ''' Reads resource 3079 directly instead of through GetString, so only |CRLF|, |METHOD| and
        ''' |LOCATION| are replaced. For example, method "Load" at location 4 fills those two tokens
        ''' with "Load" and "4". strErrMsg must not be Nothing, because its Length is read; the
        ''' two-argument overload passes String.Empty.
        ''' </summary>
        Public Shared Sub ShowSystemErrorMessage(strMethod As String, intLocation As Integer, strErrMsg As String)
            Dim strMsg As String

            strMsg = Replace(rman.GetString(CStr(3079) & glbCulture.MessageQualifier), "|CRLF|", vbCrLf)
            strMsg = Replace(strMsg, "|METHOD|", strMethod)
            strMsg = Replace(strMsg, "|LOCATION|", CStr(intLocation))

            If strErrMsg.Length > 0 Then
                ' A non-empty detail such as "timeout" is placed after one blank line below the
                ' standard text.
                strMsg = strMsg & vbCrLf & vbCrLf & strErrMsg
            End If

            ShowMessage(strMsg)

        End Sub

        ''' <summary>
        ''' Resets the culture to normal before the message is handed to ShowMessage.
        ''' </summary>
        Public Shared Sub ShowMessageResetCulture(ByVal strMessage As String)

			glbCulture.SetCultureNormal()

            ShowMessage(strMessage, "", MessageButtons.OK)

		End Sub

		Public Shared Sub ShowMessageResetCulture(ByVal intIndex As Integer,
													Optional ByVal strParam1 As String = "",
													Optional ByVal strParam2 As String = "")
            ' The argument is evaluated before the call, so the text is resolved with the culture
            ' qualifier in effect before the reset.
            ShowMessageResetCulture(GetString(intIndex, strParam1, strParam2))
		End Sub

		Public Shared Function ShowConfirmation(ByVal strMessage As String) As DialogResult
            Return ShowMessage(strMessage, GetString(970), MessageButtons.YesNo, MessageIcons.Question)
		End Function

        Public Shared Function ShowConfirmationCustomOK(strMessage As String, strCustomOK As String) As DialogResult
            ' CustomCancel is paired with strCustomOK, which is passed as the fifth argument to
            ' carry the caller's label for the accepting choice.
            Return ShowMessage(strMessage, GetString(970), MessageButtons.CustomCancel, MessageIcons.Question, strCustomOK)
        End Function

        Public Shared Function ShowConfirmation(ByVal intIndex As Integer,
												Optional ByVal strParam1 As String = "",
								 				Optional ByVal strParam2 As String = "",
				 								Optional ByVal strParam3 As String = "") As DialogResult
            ' All three parameters are forwarded, unlike the integer ShowMessage overload, which
            ' takes only two.
            Return ShowConfirmation(GetString(intIndex, strParam1, strParam2, strParam3))
		End Function

		Public Shared Function ShowSaveConfirmation() As DialogResult
            ' Index 2103 supplies the message and index 2104 the title, shown with the
            ' SaveDontCancel button set.
            Return ShowMessage(GetString(2103), GetString(2104), MessageButtons.SaveDontCancel, MessageIcons.Exclamation)
		End Function

#End Region

	End Class
End Namespace

' Tracks the application's chosen language (en-CA or fr-CA) and its formatting culture in shared
' fields. It also switches the current thread between that culture, US English and the invariant
' culture. SetLanguage must run first: it fills the language and culture fields that
' MessageQualifier, the Is checks, the date-format helpers, SetLanguageENUS(False) and
' SetCultureNormal all read. SetCultureNeutral and SetCultureNormal touch only CurrentCulture,
' while SetLanguage and SetLanguageENUS can change both the formatting and UI cultures. Failures
' while setting a language are reported through glbError and returned as False.
Namespace AEDB
Class glbCulture

    Private Shared mculCulture As System.Globalization.CultureInfo 'English or French, depending on City/Country/Province
    Private Shared mculUICulture As System.Globalization.CultureInfo
    Private Shared mstrLanguage As String
    ''' <summary>
    ''' CultureInfo("") is the invariant culture; one instance is kept so IsNeutral can test for it
    ''' by reference.
    ''' </summary>
    Private Shared mculNeutral As New System.Globalization.CultureInfo("")

    Public Const cstrCultureEnglish As String = "en-CA"
    Public Const cstrCultureEnglishUS As String = "en-US"
    Public Const cstrCultureFrench As String = "fr-CA"

    Public Shared ReadOnly Property MessageQualifier() As String
        Get
            If mstrLanguage = cstrCultureFrench Then
                ' Only French yields the qualifier "F"; English, or a language not yet set, yields
                ' an empty string.
                Return "F"
            Else
                Return String.Empty
            End If
        End Get
    End Property
    'Returns the string "en-CA" or "fr-CA"

    Public Shared ReadOnly Property Language() As String
        Get
            Return mstrLanguage
        End Get
    End Property

    Public Shared ReadOnly Property IsEnglish() As Boolean
        Get
            Return mstrLanguage = cstrCultureEnglish
        End Get
    End Property

    Public Shared ReadOnly Property IsFrench() As Boolean
        Get
            Return mstrLanguage = cstrCultureFrench
        End Get
    End Property

    Public Shared ReadOnly Property IsNeutral() As Boolean
        Get
            ' Comparison is by reference, so this is True only while the instance installed by
            ' SetCultureNeutral is current; a separately created invariant culture would not
            ' match.
            Return System.Threading.Thread.CurrentThread.CurrentCulture Is mculNeutral
        End Get
    End Property

    Public Shared ReadOnly Property AppNeutral() As System.Globalization.CultureInfo
        Get
            Return mculNeutral
        End Get
    End Property

    Public Shared Property AppUICulture() As System.Globalization.CultureInfo
        Get
            Return mculUICulture
        End Get
        Set(ByVal Value As System.Globalization.CultureInfo)
            ' A clone is stored so later changes to the caller's object don't reach the shared
            ' value.
            mculUICulture = CType(Value.Clone, System.Globalization.CultureInfo)
        End Set
    End Property

    Public Shared Property AppCulture() As System.Globalization.CultureInfo
        'This contains the locality info for English|This contains the locality info for French
        Get
            Return mculCulture
        End Get
        Set(ByVal Value As System.Globalization.CultureInfo)
            mculCulture = CType(Value.Clone, System.Globalization.CultureInfo)
        End Set
    End Property

    Public Shared Function SetLanguage(ByVal strLanguage As String) As Boolean
        Try
            ' Only the first two letters matter: "en-GB" and "en" both give English, and any other
            ' prefix, not just "fr", selects French. Nothing or a one-letter string throws here,
            ' is caught, and returns False.
            strLanguage = strLanguage.Substring(0, 2)
            If strLanguage = "en" Then
                mstrLanguage = cstrCultureEnglish
                'If the current machine culture IS English -- Preserve the nuances in dates, etc., rather than forcing a US culture.
                'Changed the check from "en-CA" to "en*"
                If System.Threading.Thread.CurrentThread.CurrentCulture.Name Like "en*" Then
                    mculCulture = System.Threading.Thread.CurrentThread.CurrentCulture
                    Return True
                End If
            Else
                mstrLanguage = cstrCultureFrench
            End If
            'Need to set both Culture and UICulture in order to get dates, etc formatted correctly (for "fr-CA", "fr-FR", "fr" cultures)
            'When the Locale is set to "fr" (Windows 2000, some Vista), we get a non-specific Culture -- Remap the Culture to "fr-CA"
            mculCulture = New System.Globalization.CultureInfo(mstrLanguage)
            System.Threading.Thread.CurrentThread.CurrentCulture = mculCulture
            System.Threading.Thread.CurrentThread.CurrentUICulture = mculCulture
        Catch ex As Exception
            glbError.SetError(ex, 3223, "", "", "")
            Return False
        End Try
        Return True
    End Function

    Public Shared Function SetLanguageENUS(ByVal blnSetOn As Boolean) As Boolean
        Dim culUS As System.Globalization.CultureInfo
        Dim strSetLanguage As String = String.Empty

        Try
            If blnSetOn Then
                ' True switches to en-US. False restores the language chosen by SetLanguage; if
                ' SetLanguage has not run, building a culture from Nothing fails and False is
                ' returned.
                strSetLanguage = cstrCultureEnglishUS
            Else
                strSetLanguage = mstrLanguage
            End If
            culUS = New System.Globalization.CultureInfo(strSetLanguage)
            System.Threading.Thread.CurrentThread.CurrentCulture = culUS
            System.Threading.Thread.CurrentThread.CurrentUICulture = culUS
        Catch ex As Exception
            glbError.SetError(ex, 3223, "", "", "")
            Return False
        End Try

        Return True
    End Function

    Public Shared Function GetShortDateFormat() As String
        Dim strFormat As String

        ' The pattern is read from the current thread's culture, so the result follows whichever
        ' culture is installed at call time.
        strFormat = System.Globalization.DateTimeFormatInfo.CurrentInfo().ShortDatePattern
        If mstrLanguage <> cstrCultureEnglish Then
            ' For any language other than en-CA, including an unset one, the letters become French
            ' initials for display, so dd/MM/yyyy becomes jj/MM/aaaa.
            strFormat = strFormat.Replace("d", "j")
            strFormat = strFormat.Replace("y", "a")
        End If

        Return strFormat
    End Function

    Public Shared Function GetLongDateFormat() As String
        ' These are fixed patterns rather than the culture's own, and an unset language falls to
        ' the day-first French order.
        If IsEnglish Then
            Return "MMMM d, yyyy"
        Else
            Return "d MMMM yyyy"
        End If

    End Function

    Public Shared Function GetReportHeaderDateFormat() As String
        Return System.Globalization.DateTimeFormatInfo.CurrentInfo().ShortDatePattern
    End Function

    Public Shared Sub SetCultureNeutral()
        ' Only the formatting culture changes; the UI culture stays as it was.
        System.Threading.Thread.CurrentThread.CurrentCulture = mculNeutral
    End Sub

    Public Shared Sub SetCultureNormal()
        ' Assigns whatever SetLanguage stored, so this must follow a successful SetLanguage call.
        System.Threading.Thread.CurrentThread.CurrentCulture = mculCulture
    End Sub

End Class
End Namespace

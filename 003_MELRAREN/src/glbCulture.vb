' Holds the application's language and culture in shared state. SetLanguage reads the stored
' language, seeding it from a marker file next to the executable on first run, then sets the
' thread culture and UI culture to en-CA or fr-CA. It keeps an existing English thread culture as
' it is. Other code switches CurrentCulture between the chosen culture and a neutral one with
' SetCultureNormal and SetCultureNeutral, and maps the language to database and message codes.
Option Strict On
Option Explicit On

Imports System.Threading.Thread
Imports System.Globalization
Imports System.IO

Friend Class glbCulture

    Public Const cstrCultureEnglish As String = "en-CA"
 
    Public Const cstrCultureEnglishUS As String = "en-US"

    Public Const cstrCultureFrench As String = "fr-CA"

    ''' <summary>
    ''' CultureInfo("") is the invariant culture. IsNeutral compares against this single instance by
    ''' reference.
    ''' </summary>
    Private Shared mculNeutral As CultureInfo = New CultureInfo("")
    Private Shared mculCulture As CultureInfo
    Private Shared mculUICulture As CultureInfo
    ''' <summary>
    ''' Holds cstrCultureEnglish or cstrCultureFrench once SetLanguage has run.
    ''' </summary>
    Private Shared mstrLanguage As String

    Public Shared ReadOnly Property MessageQualifier() As String
        Get
            ' French gets the "F" qualifier. Every other language gets an empty string.
            If mstrLanguage = cstrCultureFrench Then
                Return "F"
            Else
                Return String.Empty
            End If
        End Get
    End Property

    Public Shared ReadOnly Property Language() As String
        Get
            Return mstrLanguage
        End Get
    End Property


    Public Shared ReadOnly Property IsEnglish() As Boolean
        Get
            ' Compares the language code, not the thread culture, so an en-US thread still reports
            ' English, because mstrLanguage is en-CA.
            Return (mstrLanguage = cstrCultureEnglish)

        End Get
    End Property
    Public Shared ReadOnly Property IsFrench() As Boolean
        Get
            Return (mstrLanguage = cstrCultureFrench)

        End Get
    End Property

    Public Shared ReadOnly Property IsNeutral() As Boolean

        Get
            ' A reference comparison: it is True only while the instance installed by
            ' SetCultureNeutral is current. Any other invariant culture object gives False.
            Return (CurrentThread.CurrentCulture Is mculNeutral)

        End Get

    End Property

    Public Shared ReadOnly Property AppNeutral() As CultureInfo
        Get

            Return mculNeutral

        End Get
    End Property

    Public Shared Property AppUICulture() As CultureInfo

        Get

            Return mculUICulture

        End Get

        Set(ByVal Value As CultureInfo)

            ' Stores a clone, so later changes to the caller's object do not alter the stored
            ' culture.
            mculUICulture = CType(Value.Clone(), CultureInfo)

        End Set

    End Property


    Public Shared Property AppCulture() As CultureInfo

        Get
            Return mculCulture
        End Get

        Set(ByVal Value As CultureInfo)

            mculCulture = CType(Value.Clone(), CultureInfo)

        End Set

    End Property

    Public Shared ReadOnly Property DbLanguage() As String

        Get

            ' Anything that is not English, including a language that was never set, maps to "F".
            If IsEnglish Then
                Return "E"
            Else
                Return "F"
            End If

        End Get

    End Property

    Public Shared Function SetDbLanguage(ByVal strLanguage As String) As Boolean

        ' Switches only when the code differs. For example, with the current code "E" and an
        ' argument of "F", SetLanguage("fr") runs. Any value other than "E" selects French.
        If strLanguage <> DbLanguage Then
            If strLanguage = "E" Then
                Return glbCulture.SetLanguage("en")
            Else
                Return glbCulture.SetLanguage("fr")
            End If
        End If

        Return True

    End Function

    Public Shared Function SetLanguage() As Boolean
        Dim LanguageToUse As String
        Try
            LanguageToUse = prxLanguage.GetLanguage
            ' An empty stored language means first run. A marker file beside the executable seeds
            ' it, and English is checked first.
            If LanguageToUse = String.Empty Then
                ' This is the first time the user is using the program
                ' So there less be a english.txt or a french.txt file on their computer
                If File.Exists(utlCmn.GetInExecutablePath("english.txt")) Then
                    glbCulture.SetLanguageFirstTime("en")
                ElseIf File.Exists(utlCmn.GetInExecutablePath("french.txt")) Then
                    glbCulture.SetLanguageFirstTime("fr")
                End If
                LanguageToUse = prxLanguage.GetLanguage
                ' If neither marker file exists, the stored language stays empty and the caller
                ' gets False.
                If LanguageToUse = String.Empty Then
                    Return False
                End If
            End If

            If LanguageToUse = "en" Then

                mstrLanguage = glbCulture.cstrCultureEnglish

                ' An existing English thread culture such as en-US is kept, along with its
                ' regional formats, and neither thread culture is changed.
                If CurrentThread.CurrentCulture.Name Like "en*" Then

                    mculCulture = CurrentThread.CurrentCulture
                    Return True

                End If

            Else

                mstrLanguage = glbCulture.cstrCultureFrench

            End If

            ' Reached for French, or for English on a non-English thread. Both the current culture
            ' and the UI culture are set to the new culture.
            mculCulture = New CultureInfo(mstrLanguage)

            CurrentThread.CurrentCulture = mculCulture
            CurrentThread.CurrentUICulture = mculCulture

        Catch terException As Exception

            ' The exception is recorded through glbError.SetError and the caller sees False.
            glbError.SetError(terException, utlMsgBase.Exceptions.Language, "", "", "")
            Return False

        End Try

        Return True

    End Function

    Public Shared Function SetLanguage(ByVal strLanguage As String) As Boolean

        Try

            ' Same logic as the parameterless overload once the language is known. Any value other
            ' than "en" selects French.
            If strLanguage = "en" Then

                mstrLanguage = glbCulture.cstrCultureEnglish

                If CurrentThread.CurrentCulture.Name Like "en*" Then

                    mculCulture = CurrentThread.CurrentCulture
                    Return True

                End If

            Else

                mstrLanguage = glbCulture.cstrCultureFrench

            End If

            mculCulture = New CultureInfo(mstrLanguage)

            CurrentThread.CurrentCulture = mculCulture
            CurrentThread.CurrentUICulture = mculCulture

        Catch terException As Exception

            glbError.SetError(terException, utlMsgBase.Exceptions.Language, "", "", "")
            Return False

        End Try

        Return True

    End Function

    Public Shared Function GetLongDateFormat() As String

        If glbCulture.IsEnglish Then
            ' English puts the month name before the day. French puts the day first.
            Return "MMMM d, yyyy"
        Else
            Return "d MMMM yyyy"
        End If

    End Function

    Public Shared Function GetReportHeaderDateFormat() As String

        Return DateTimeFormatInfo.CurrentInfo.ShortDatePattern 'CurrentInfo is a Static property

    End Function


    Public Shared Sub SetCultureNeutral()

        ' Only CurrentCulture changes. The UI culture stays as it is.
        CurrentThread.CurrentCulture = mculNeutral

    End Sub

    Public Shared Sub SetCultureNormal()

        ' Restores the culture chosen by SetLanguage, so SetLanguage must have succeeded first.
        CurrentThread.CurrentCulture = mculCulture

    End Sub
    Public Shared Sub SetLanguageFirstTime(ByVal strLanguage As String)
        ' SetLanguage reads prxLanguage.GetLanguage again right after this call to pick up the
        ' stored choice.
        prxLanguage.InitFile(strLanguage)
    End Sub

End Class

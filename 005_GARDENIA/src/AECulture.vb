Imports System.Globalization
Imports System.Threading

''' <summary>
''' Language and date separator of the captions GARDENIA shows. Both follow the thread cultures that
''' the program sets when the user picks English or French, so a change of language needs no call
''' here.
''' </summary>
Friend Class AECulture

    ''' <summary>
    ''' False only while the UI culture is French; any other language shows the English texts.
    ''' </summary>
    Public Shared ReadOnly Property IsEnglish As Boolean
        Get
            Return Thread.CurrentThread.CurrentUICulture.TwoLetterISOLanguageName <> "fr"
        End Get
    End Property

    ''' <summary>
    ''' The separator of the current culture's short dates, e.g. "/" for en-CA and "-" for fr-CA.
    ''' </summary>
    Public Shared ReadOnly Property DateSeperator As String
        Get
            Return CultureInfo.CurrentCulture.DateTimeFormat.DateSeparator
        End Get
    End Property

End Class

''' <summary>
''' Holds three strings with no checks. Each stays Nothing until it is set.
''' </summary>
Friend Class clsConvertSettings

    Private _DataFileName As String
    Private _ToolVersion As String
    Private _Language As String

    ''' <summary>
    ''' Get and Set read and write _DataFileName directly, so a read returns whatever was last
    ''' assigned, even Nothing or an empty string.
    ''' </summary>
    Public Property DataFileName() As String
        Get
            Return _DataFileName
        End Get
        Set(ByVal Value As String)
            _DataFileName = Value
        End Set
    End Property
    ''' <summary>
    ''' ToolVersion and Language follow the same pattern, each over its own field.
    ''' </summary>
    Public Property ToolVersion() As String
        Get
            Return _ToolVersion
        End Get
        Set(ByVal Value As String)
            _ToolVersion = Value
        End Set
    End Property
    Public Property Language() As String
        Get
            Return _Language
        End Get
        Set(ByVal Value As String)
            _Language = Value
        End Set
    End Property
End Class

' Carries the details of one conversion error: a numeric error and error type, the module and ID
' it concerns, a message and five free-text parameters. Each member is a plain get/set property
' over a private field, with no validation.
Namespace AEDB
Friend Class iclsConversionError
    ''' <summary>
    ''' Backs eErrEnum, while miErrType backs eErrType; the property names do not follow the field
    ''' names.
    ''' </summary>
    Private miErr As Integer
    Private miErrType As Integer
    Private msModule As String
    Private msID As String
    Private mMsg As String
    ''' <summary>
    ''' Parm1 to Parm5 are independent strings; nothing here says which ones must be filled.
    ''' </summary>
    Private msParm1 As String
    Private msParm2 As String
    Private msParm3 As String
    Private msParm4 As String
    Private msParm5 As String

    Public Property ConversionModule() As String
        Get
            Return msModule
        End Get
        Set(ByVal Value As String)
            msModule = Value
        End Set
    End Property

    Public Property ErrorMessage() As String
        Get
            Return mMsg
        End Get
        Set(ByVal Value As String)
            mMsg = Value
        End Set
    End Property

    Public Property ID() As String
        Get
            Return msID
        End Get
        Set(ByVal Value As String)
            msID = Value
        End Set
    End Property

    Public Property eErrType() As Integer
        Get
            Return miErrType
        End Get
        Set(ByVal Value As Integer)
            miErrType = Value
        End Set
    End Property

    Public Property eErrEnum() As Integer
        Get
            ' Assigning to the property name returns the value the same way Return does.
            eErrEnum = miErr
        End Get
        Set(ByVal Value As Integer)
            miErr = Value
        End Set
    End Property

    Public Property Parm1() As String
        Get
            Return msParm1
        End Get
        Set(ByVal Value As String)
            msParm1 = Value
        End Set
    End Property

    Public Property Parm2() As String
        Get
            Return msParm2
        End Get
        Set(ByVal Value As String)
            msParm2 = Value
        End Set
    End Property

    Public Property Parm3() As String
        Get
            Return msParm3
        End Get
        Set(ByVal Value As String)
            msParm3 = Value
        End Set
    End Property

    Public Property Parm4() As String
        Get
            Return msParm4
        End Get
        Set(ByVal Value As String)
            msParm4 = Value
        End Set
    End Property

    Public Property Parm5() As String
        Get
            Return msParm5
        End Get
        Set(ByVal Value As String)
            msParm5 = Value
        End Set
    End Property

End Class
End Namespace

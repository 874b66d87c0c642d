Friend Interface IAEDataExternal(Of T)

    ''' <summary>
    ''' The contact type defaults to the enum's zero value when omitted.
    ''' </summary>
    Function GetList(strFileName As String, Optional intContactType As mgrGXStatic.genmContactType = CType(0, mgrGXStatic.genmContactType)) As List(Of T)

    ''' <summary>
    ''' The error code of the last GetList, for the caller's message when the list comes back empty.
    ''' </summary>
    ReadOnly Property intError As Integer

End Interface

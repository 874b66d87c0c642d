''' <summary>
''' Defines list items that pass an ID and display text to the GARDENIA.AEListItemString base and
''' add a start and stop date for a period. The WCB subclass adds a province string. Both
''' constructors fill every field they add, storing the dates exactly as passed.
''' </summary>
Friend Class clsGXRemitPeriod
    Inherits GARDENIA.AEListItemString
    Protected mdteStartDate As Date
    Protected mdteStopDate As Date

    Public Property StartDate() As Date
        Get
            Return mdteStartDate
        End Get
        Set(value As Date)
            mdteStartDate = value
        End Set
    End Property

    Public Property StopDate() As Date
        Get
            Return mdteStopDate
        End Get
        Set(value As Date)
            mdteStopDate = value
        End Set
    End Property

    Public Sub New(strID As String, strText As String, dteStartDate As Date, dteStopDate As Date)
        MyBase.New(strID, strText)
        mdteStartDate = dteStartDate
        mdteStopDate = dteStopDate
    End Sub

End Class

''' <summary>
''' Inherits both dates from the base class, so code that accepts clsGXRemitPeriod can take this
''' item too.
''' </summary>
Friend Class clsGXRemitPeriodWCB
    Inherits clsGXRemitPeriod
    Protected mstrProvince As String

    Public Property Province() As String
        Get
            Return mstrProvince
        End Get
        Set(value As String)
            mstrProvince = value
        End Set
    End Property

    ''' <summary>
    ''' The province comes between the text and the dates in this signature, unlike the base
    ''' constructor, so positional calls must follow this order.
    ''' </summary>
    Public Sub New(strID As String, strText As String, strProvince As String, dteStartDate As Date, dteStopDate As Date)
        MyBase.New(strID, strText, dteStartDate, dteStopDate)
        mstrProvince = strProvince
    End Sub

End Class

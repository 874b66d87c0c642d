''' <summary>
''' Holds application-wide values in three shared properties: a glbController, an agxLabel stored as
''' GridPeek, and an Automation flag that starts False. The class only stores what callers assign,
''' so Controller and GridPeek stay Nothing until set and are then shared by every caller for the
''' life of the process.
''' </summary>
Friend Class glbSettings

#Region "Declarations"

    Private Shared mobjController As glbController
    Private Shared mlblGridPeek As agxLabel
    Private Shared mblnAutomation As Boolean = False

#End Region

#Region "Properties"

    Public Shared Property Controller() As glbController
        Get
            Return mobjController
        End Get
        Set(ByVal value As glbController)
            mobjController = value
        End Set
    End Property

    Public Shared Property GridPeek() As agxLabel
        Get
            Return mlblGridPeek
        End Get
        Set(ByVal value As agxLabel)
            mlblGridPeek = value
        End Set
    End Property

    Public Shared Property Automation() As Boolean
        Get
            Return mblnAutomation
        End Get
        Set(ByVal value As Boolean)
            mblnAutomation = value
        End Set
    End Property

#End Region

End Class

''' <summary>
''' Gives the application one shared clsObserver instance. Code fetches it through GetObserver to
''' subscribe, and raises a message code through BroadCast. The first enum lists the message codes.
''' The second BroadCast overload also packs an enmObserverLaunch value into the ObserverEventArgs,
''' so subscribers can tell which screen is being requested.
''' </summary>
Friend Class mgrGXObserver

    Private Shared WithEvents mobjObserver As New clsObserver

    Public Shared Function GetObserver() As clsObserver

        Return mobjObserver

    End Function

    Public Shared Sub BroadCast(ByVal iObserverMessages As enmObserverMessages)

        mobjObserver.Broadcast(iObserverMessages, New ObserverEventArgs())

    End Sub

    Public Shared Sub BroadCast(ByVal iObserverMessages As enmObserverMessages, ByVal intLaunch As enmObserverLaunch)

        mobjObserver.Broadcast(iObserverMessages, New ObserverEventArgs(intLaunch))

    End Sub

    Public Enum enmObserverMessages

        iTransactionRecorded = 0
        iPreferencesChanged = 1
        iActivatePayroll = 2
        iBankStatementLoaded = 3
        iBankStatementRefresh = 4
        iBusinessSetupChanged = 5
        iTransactionReversed = 6
        iCheckForCommodities = 7
        iAccountsChanged = 8
        iContactsModified = 9
        iEmployeesModified = 10
        iPayrollSettingsChanged = 11
        iActivate = 12
        iRefreshRecentReports = 13
        iFiscalYearEdited = 14
        iLaunchScreen = 15

    End Enum

    Public Enum enmObserverLaunch
        ChartOfAccounts = 0
        ImportQuickbooks = 1
        ImportSimply = 2
        ImportEmail = 3
        PrintPaycheques = 4
    End Enum

End Class

''' <summary>
''' Relays broadcasts by re-raising Broadcast's sender and arguments as Refresh. Any number of
''' subscribers hear through one object, and ObserverEventArgs optionally carries a launch-screen
''' value.
''' </summary>
Friend Class clsObserver

    Public Event Refresh(ByVal sender As Object, ByVal e As ObserverEventArgs)

    Public Sub Broadcast(ByVal sender As Object, ByVal e As ObserverEventArgs)
        RaiseEvent Refresh(sender, e)
    End Sub

End Class

Friend Class ObserverEventArgs
    Inherits EventArgs

    Public Property LaunchScreen As mgrGXObserver.enmObserverLaunch

    Public Sub New()
    End Sub

    Public Sub New(ByVal intLaunchScreen As mgrGXObserver.enmObserverLaunch)
        LaunchScreen = intLaunchScreen
    End Sub

End Class

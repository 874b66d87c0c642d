''' <summary>
''' Declares one parameterless AEInitialize function that returns a Boolean result.
''' </summary>
Public Interface IAEInitControl
    Function AEInitialize() As Boolean
End Interface

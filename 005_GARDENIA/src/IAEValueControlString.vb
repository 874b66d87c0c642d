''' <summary>
''' A control whose value is one String, read and set through AEValue.
''' </summary>
Public Interface IAEValueControlString
    Inherits IAEValueControl(Of String)
End Interface

''' <summary>
''' A control whose value is one Integer, read and set through AEValue.
''' </summary>
Public Interface IAEValueControlInteger
    Inherits IAEValueControl(Of Integer)
End Interface

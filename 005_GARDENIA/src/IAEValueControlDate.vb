''' <summary>
''' A control whose value is one Date, read and set through AEValue.
''' </summary>
Public Interface IAEValueControlDate
    Inherits IAEValueControl(Of Date)
End Interface

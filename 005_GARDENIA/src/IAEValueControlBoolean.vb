''' <summary>
''' A control whose value is one Boolean, read and set through AEValue.
''' </summary>
Public Interface IAEValueControlBoolean
    Inherits IAEValueControl(Of Boolean)
End Interface

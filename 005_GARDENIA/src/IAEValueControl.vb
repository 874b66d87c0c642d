''' <summary>
''' Generic contract exposing one read-write AEValue property of the type parameter TheType.
''' </summary>
Public Interface IAEValueControl(Of TheType)

    Property AEValue As TheType

End Interface

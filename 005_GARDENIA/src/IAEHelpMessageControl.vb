''' <summary>
''' Pairs a read-write AEHelpMessage string with an AEShowHelpMessage event that implementers raise.
''' </summary>
Public Interface IAEHelpMessageControl

    Property AEHelpMessage As String
    Event AEShowHelpMessage(sender As Object, e As EventArgs)

End Interface

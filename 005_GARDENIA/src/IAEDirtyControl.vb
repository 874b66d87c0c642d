''' <summary>
''' Declares two events, AEDirtied and AEModified, raised by implementers with plain EventArgs.
''' </summary>
Public Interface IAEDirtyControl

    Event AEDirtied(sender As Object, e As EventArgs)
    Event AEModified(sender As Object, e As EventArgs)

End Interface

''' <summary>
''' Read-write dirty flag for a grid row, settable by callers.
''' </summary>
Public Interface IAEGridData

    Property AEIsRowDirty As Boolean

End Interface

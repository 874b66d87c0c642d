''' <summary>
''' Read-write dirty flag for a grid row, settable by callers, and the row's status for AEGrid's
''' status column.
''' </summary>
Public Interface IAEGridData

    Property AEIsRowDirty As Boolean
    ReadOnly Property RowStatus As AEGrid.menmRowStatus

End Interface

''' <summary>
''' Items supply their own AEListItemString through AEToListItem. The other members are those the
''' program's picker records implement: their list key, row ID and validation before a change.
''' </summary>
Public Interface IAEPickerData
    Function AEToListItem() As AEListItemString
    Function GetListKey() As String
    Property RowID As String
    Function IsValidForInsert() As Boolean
    Function IsValidForUpdate() As Boolean
    Function IsValidForDelete() As Boolean
End Interface

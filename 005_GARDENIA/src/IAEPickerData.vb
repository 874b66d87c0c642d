''' <summary>
''' Items supply their own AEListItemString through AEToListItem.
''' </summary>
Public Interface IAEPickerData
    Function AEToListItem() As AEListItemString
End Interface

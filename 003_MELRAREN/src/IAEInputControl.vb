''' <summary>
''' Contract for an input control that raises agxMadeDirty on edits and commits them through
''' agxCommitChange.
''' </summary>
Friend Interface IAEInputControl
  Event agxMadeDirty()
  Function agxCommitChange() As Boolean
End Interface

Partial Class frmToolBarEdit
    Inherits MELRAREN.frmBase

    Friend WithEvents lblDropInto28 As Label
    Friend WithEvents lblDropInto29 As Label
    Friend WithEvents lblDropInto14 As Label
    Friend WithEvents lblDropInto1 As Label
    Friend WithEvents lblDropInto2 As Label
    Friend WithEvents lblDropInto3 As Label
    Friend WithEvents lblDropInto4 As Label
    Friend WithEvents lblDropInto5 As Label
    Friend WithEvents lblDropInto6 As Label
    Friend WithEvents lblDropInto7 As Label
    Friend WithEvents lblDropInto8 As Label
    Friend WithEvents lblDropInto9 As Label
    Friend WithEvents lblDropInto10 As Label
    Friend WithEvents lblDropInto11 As Label
    Friend WithEvents lblDropInto12 As Label
    Friend WithEvents lblDropInto13 As Label
    Friend WithEvents lblDropInto0 As Label
    Friend WithEvents lblDrag0 As Label
    Friend WithEvents optHide As RadioButton
    Friend WithEvents optShow As RadioButton
    Friend WithEvents grpMain As GroupBox
    Friend WithEvents btnDefault As GARDENIA.AEButton
    Friend WithEvents btnSave As GARDENIA.AEButton
    Friend WithEvents btnUndo As GARDENIA.AEButton
End Class

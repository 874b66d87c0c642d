''' <summary>
''' A button showing an image left of its caption.
''' </summary>
<System.ComponentModel.ToolboxItem(True)>
Public Class AEButtonWithIconAndText
    Inherits AEButton

End Class

''' <summary>
''' A button showing an image and no caption; the image is drawn centred.
''' </summary>
<System.ComponentModel.ToolboxItem(True)>
Public Class AEButtonWithIcon
    Inherits AEButton

End Class

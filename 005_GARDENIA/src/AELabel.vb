''' <summary>
''' The program's caption label; forms set its appearance, size mode and border themselves.
''' </summary>
<System.ComponentModel.ToolboxItem(True)>
Public Class AELabel
    Inherits DevExpress.XtraEditors.LabelControl

End Class

''' <summary>
''' The program's push button: its caption is black while enabled and grey while disabled.
''' </summary>
<System.ComponentModel.ToolboxItem(True)>
Public Class AEButton
    Inherits DevExpress.XtraEditors.SimpleButton

    Public Sub New()
        MyBase.New()
        ' Set here, so the designer writes the colour into each form.
        AESetCommonLookAndFeel(Me)
    End Sub

    Protected Overrides Sub OnEnabledChanged(ByVal e As System.EventArgs)
        MyBase.OnEnabledChanged(e)
        utlDevX.SetForeColor(Me)
    End Sub

End Class

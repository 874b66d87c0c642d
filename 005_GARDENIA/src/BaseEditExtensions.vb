' Extension giving any DevExpress editor Enter-to-next-field navigation and the shared foreground
' color.
Imports DevExpress.XtraEditors

Partial Friend Module BaseEditExtensions

    <System.Runtime.CompilerServices.Extension()>
    Friend Sub AESetCommonLookAndFeel(ctl As BaseEdit)
        ctl.EnterMoveNextControl = True
        utlDevX.SetForeColor(ctl)
    End Sub
End Module

' Overload for style controls that applies only the shared foreground color.
Imports DevExpress.XtraEditors
Imports DevExpress.Utils

Partial Friend Module BaseEditExtensions

    Friend Sub AESetCommonLookAndFeel(ctl As BaseStyleControl)
        utlDevX.SetForeColor(ctl)
    End Sub
End Module

Imports DevExpress.XtraEditors
Imports DevExpress.Utils

Friend Module BaseStyleControlExtensions

    ''' <summary>
    ''' For style controls that are not BaseEdit editors, only the fore colour is set.
    ''' </summary>
    Friend Sub AESetCommonLookAndFeel(ctl As BaseStyleControl)
        utlDevX.SetForeColor(ctl)
    End Sub
End Module

Imports DevExpress.XtraEditors

Friend Module BaseEditExtensions

    ''' <summary>
    ''' Enter moves focus to the next control on every editor passed here.
    ''' </summary>
    Friend Sub AESetCommonLookAndFeel(ctl As BaseEdit)
        ctl.EnterMoveNextControl = True
        utlDevX.SetForeColor(ctl)
    End Sub
End Module

Partial Friend Class mgrGXStatic

    ''' <summary>
    ''' Message keys of report list texts (mgrGXStatic.InitFinancialRatioToReport.vb), under the names the code gives them.
    ''' Their numbers are not in the program's files; each takes the value after the member before
    ''' it.
    ''' </summary>
    Private Enum SS As Integer
        L_globalr_aljvoj96678
        L_homtxz_aapx
        L_avxn_xaf_jonpgau
        L_nhppl_aonoz_alx
    End Enum

End Class

' Gives fixed integer codes 0 to 3 to four CCA schedule purchase kinds.
Partial Friend Class utlRptLinq

    Private Enum menmCCASchedulePurchases As Integer
        Standard = 0
        AIIPFull = 1
        AIIPPhaseOut = 2
        DIEPFull = 3
    End Enum

End Class

''' <summary>
''' The kinds of progress bar frmProgress shows; each value is the bar's step.
''' </summary>
Friend Module modProg

    Friend Enum ProgressBarTypeEnum
        ImportTypeProgBar = 1
    End Enum

End Module

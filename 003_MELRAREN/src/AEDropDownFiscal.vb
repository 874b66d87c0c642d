Imports GARDENIA
Imports System.ComponentModel

<ToolboxItem(True)>
Friend Class AEDropDownFiscal
    Inherits GARDENIA.AEDropDownString

    Sub New()
        InitializeComponent()
    End Sub

    'helper function
    Public Overloads Sub AESetup(ByVal lstYears As List(Of AEListItemString))
        MyBase.AESetup(lstYears)
    End Sub

    'setup
    Public Overloads Sub AESetup(ByVal lstYears As List(Of AEListItemString), ByVal blnSelectFirst As Boolean)
        MyBase.AESetup(lstYears)
        ' Selection must follow loading, since the first item exists only once the list is set.
        If blnSelectFirst = True Then
            AESelectFirst()
        End If
    End Sub

    ''' <summary>
    ''' Initialize the object based on what is set as the current fiscal year
    ''' </summary>
    Public Overloads Sub AESetup()

        'List
        MyBase.AESetup(mgrGXFiscalYears.GetAsListItemsExcludeFirst)

        'Select
        AEValue = mgrGXFiscalYears.GetCurrentFiscalYear.FiscalYearID

    End Sub

    'getters for outside world
    Public Function AEGetFiscalYear() As clsGXFiscalYears
        ' Looks up the year by the selected ID on each call, so an empty selection passes an empty
        ' ID.
        Return (mgrGXFiscalYears.GetFiscalYears(AEValue))
    End Function
End Class

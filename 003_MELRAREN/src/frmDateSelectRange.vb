''' <summary>
''' Asks for a date range (the benchmarking average-selling-price dates) with the report dialogs'
''' date range control: a named range or custom From and To dates.
''' </summary>
Friend Class frmDateSelectRange
    Inherits frmBase

    ''' <summary>
    ''' The chosen first day; read after OK.
    ''' </summary>
    Public ReadOnly Property StartDate() As Date
        Get
            Return ctlDateRange.agxDateFrom
        End Get
    End Property

    ''' <summary>
    ''' The chosen last day; read after OK.
    ''' </summary>
    Public ReadOnly Property EndDate() As Date
        Get
            Return ctlDateRange.agxDateTo
        End Get
    End Property

    ''' <summary>
    ''' Opens on dteStart to dteEnd. blnShowHiddenYear also offers the previous fiscal year's ranges
    ''' when the current year is the file's first.
    ''' </summary>
    Public Function InitializeForm(ByVal dteStart As Date, ByVal dteEnd As Date, ByVal blnShowHiddenYear As Boolean) As Boolean

        AESetupBase(Me)
        SetGuiStrings()

        ' The range list is built now, so the dates given are not replaced when the control loads.
        ctlDateRange.agxSetupControl(blnShowHiddenYear)
        ctlDateRange.AESetup()
        ctlDateRange.agxDateFrom = dteStart
        ctlDateRange.agxDateTo = dteEnd

        Return True

    End Function

    Private Sub SetGuiStrings()
        ' The date range label of the control, without its colon.
        Me.Text = utlMsg.GetString(-289439492).TrimEnd(":"c, " "c)
        btnOk.Text = utlMsg.GetString(utlMsgBase.Common.ButtonOK, "", "", "")
        btnCancel.Text = utlMsg.GetString(utlMsgBase.Common.ButtonCancel, "", "", "")
    End Sub

End Class

' Builds a setup checklist report whose labels come from the message table and whose rows are
' rearranged on each run. The caller sets the corporation, capital-asset and payroll flags, then
' uses the interface members to clone the report, run it, and read its state and document.
' ReportStart fills every label's text, and Detail1_Format reads the flags to hide rows and
' restack the remaining ones below the opening-inventory row.
Imports GrapeCity.ActiveReports


Public Class rptSetupChecklist
    Implements IAEActiveReport

    ''' <summary>
    ''' Read only by Detail1_Format. Because the setters are write-only, these fields are the sole
    ''' record of the caller's choices.
    ''' </summary>
    Private mblnIsCorporation As Boolean
    Private mblnShowCapitalAssets As Boolean
    Private mblnPayrollActivated As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Passes straight through to the base report's DataSource, so the value set here is what a
    ''' later agxRun reports on.
    ''' </summary>
    Public Property agxDataSource() As Object Implements IAEActiveReport.agxDataSource
        Set(ByVal Value As Object)
            MyBase.DataSource = Value
        End Set
        Get
            Return MyBase.DataSource
        End Get
    End Property

    Public WriteOnly Property ShowCapitalAssets As Boolean
        Set(value As Boolean)
            mblnShowCapitalAssets = value
        End Set
    End Property

    Public WriteOnly Property IsCorporation As Boolean
        Set(ByVal Value As Boolean)
            mblnIsCorporation = Value
        End Set
    End Property

    Public WriteOnly Property PayrollActivated As Boolean
        Set(ByVal Value As Boolean)
            mblnPayrollActivated = Value
        End Set
    End Property


    ''' <summary>
    ''' Filling the text at ReportStart means each run, including a clone's, has every label set
    ''' before any section is formatted.
    ''' </summary>
    Private Sub Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        'strings dependent on the private content
        SetGuiStrings()
    End Sub
    Private Sub SetGuiStrings()
        'set the gui strings
        lblPageHeader.Text = utlMsg.GetString(1561191146, "", "", "")
        txtBusinessInfo.Text = utlMsg.GetString(-1017471013, "", "", "")
        txtPriorYearTaxReturn.Text = utlMsg.GetString(1306618245, "", "", "")
        txtTrialBalance.Text = utlMsg.GetString(-1301124109, "", "", "")
        txtGSTReceivable.Text = utlMsg.GetString(-808894861, "", "", "")
        txtPersonalPortion.Text = utlMsg.GetString(626933633, "", "", "")
        txtLoanBalances.Text = utlMsg.GetString(1243447454, "", "", "")
        txtReceivableList.Text = utlMsg.GetString(1186005233, "", "", "")
        txtPayableList.Text = utlMsg.GetString(2089781803, "", "", "")
        txtPayrollInfo.Text = utlMsg.GetString(35543790, "", "", "")
        txtArgiInvest.Text = utlMsg.GetString(-1667776791, "", "", "")
        txtCoopEquity.Text = utlMsg.GetString(-413911958, "", "", "")
        txtOpenInventory.Text = utlMsg.GetString(-284897892, "", "", "")
        txtCapitalAssetList.Text = utlMsg.GetString(-213827841, "", "", "")
        txtCreditCards.Text = utlMsg.GetString(-1141812191, "", "", "")
        txtPayrollRemittance.Text = utlMsg.GetString(20634134, "", "", "")
        txtBankBalances.Text = utlMsg.GetString(323371210, "", "", "")
    End Sub
    ''' <summary>
    ''' MemberwiseClone is a shallow copy, so the clone starts with this instance's flag values but
    ''' shares its reference-type fields.
    ''' </summary>
    Private Function agxClone() As MELRAREN.IAEActiveReport Implements MELRAREN.IAEActiveReport.agxClone
        'called by Analyst to get a run of the report
        agxClone = CType(MemberwiseClone(), rptSetupChecklist)
    End Function

    Public ReadOnly Property agxDocument() As GrapeCity.ActiveReports.Document.SectionDocument Implements MELRAREN.IAEActiveReport.agxDocument
        Get
            'this must be provided to return output reports to analyst
            agxDocument = MyBase.Document
        End Get
    End Property

    Public Sub agxRun() Implements MELRAREN.IAEActiveReport.agxRun
        'called by Analyst to start the report
        MyBase.Run()
    End Sub

    Public ReadOnly Property agxState() As GrapeCity.ActiveReports.SectionReport.ReportState Implements MELRAREN.IAEActiveReport.agxState
        Get
            'Analyst can check the state of the report after agxRun returns.
            '- must be run (success)
            '- not cancelled 
            '- not failed
            agxState = MyBase.State
        End Get
    End Property

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        'activate the appropriate fields
        Dim sngTop As Single
        Dim sngSpacing As Single = 0.045

        ' sngTop is the running vertical position for the next visible row, starting one gap below
        ' the opening-inventory row. For example, Top 2.0 and Height 0.2 give 2.0 + 0.2 + 0.045 =
        ' 2.245.
        sngTop = txtOpenInventory.Top + txtOpenInventory.Height + sngSpacing

        ' Corporations keep the trial-balance row and others keep the prior-year tax return row.
        ' Both rows are moved to the same slot, so whichever one stays visible fills it.
        If mblnIsCorporation = True Then
            txtPriorYearTaxReturn.Visible = False
            shpPriorYearTaxReturn.Visible = False
            txtTrialBalance.Top = sngTop
            shpTrialBalance.Top = sngTop
            txtPriorYearTaxReturn.Top = sngTop
        Else
            txtTrialBalance.Visible = False
            shpTrialBalance.Visible = False
            txtPriorYearTaxReturn.Top = sngTop
            shpPriorYearTaxReturn.Top = sngTop
            txtTrialBalance.Top = sngTop
        End If

        ' Advances by the tax-return row's height even when that row is hidden, so the slot is
        ' sized by that row whichever of the two is shown. Continuing the example with a height of
        ' 0.2, 2.245 becomes 2.49.
        sngTop = sngTop + txtPriorYearTaxReturn.Height + sngSpacing

        ' A hidden capital-asset row is parked on the trial-balance slot and sngTop is not
        ' advanced, so later rows close the gap. When the row is shown, it takes sngTop and pushes
        ' later rows down by its height plus the gap.
        If mblnShowCapitalAssets = False Then
            txtCapitalAssetList.Top = txtTrialBalance.Top
            txtCapitalAssetList.Visible = False
            shpCapitalAssetList.Top = txtTrialBalance.Top
            shpCapitalAssetList.Visible = False
        Else
            txtCapitalAssetList.Top = sngTop
            shpCapitalAssetList.Top = sngTop
            sngTop = sngTop + txtCapitalAssetList.Height + sngSpacing
        End If

        'payroll is not available
        mblnPayrollActivated = False
        ' Because the flag is cleared just above, this test hides both payroll rows and their
        ' shapes whatever PayrollActivated was set to.
        If mblnPayrollActivated = False Then
            txtPayrollInfo.Visible = False
            txtPayrollRemittance.Visible = False
            shpPayrollInfo.Visible = False
            shpPayrollRemittance.Visible = False
        Else
            txtPayrollInfo.Top = sngTop
            shpPayrollInfo.Top = sngTop
            sngTop = sngTop + txtPayrollInfo.Height
            txtPayrollRemittance.Top = sngTop
            shpPayrollRemittance.Top = sngTop
        End If

    End Sub
End Class

''' <summary>
''' Dialog that exports AgriStability report data for a fiscal year to an Excel file. InitializeForm
''' must run first: it stores the fiscal year and the five report lists, presets the cash method and
''' proposes a file name. The export button passes that stored state, the chosen file path and the
''' cash/accrual choice to mgrGXAgriStabilitySKExcel.Populate. Errors are collected through glbError
''' and shown after each attempt.
''' </summary>
Friend Class frmCAISExport
    Inherits frmBase

    Private mlstAgristabilityReportLive As List(Of clsGXAgristabilityReportLive)
    Private mlstAgristabilityReportCrop As List(Of clsGXAgristabilityReportCrop)
    Private mlstAgristabilityReportInput As List(Of clsGXAgristabilityReportInput)
    Private mlstAgristabilityRec As List(Of clsGXAgristabilityReportRecPay)
    Private mlstAgristabilityPay As List(Of clsGXAgristabilityReportRecPay)
    Private mobjFiscalYear As clsGXFiscalYears

    Public Function InitializeForm(ByVal objFiscalYears As clsGXFiscalYears, ByVal lstAgristabilityReportLive As List(Of clsGXAgristabilityReportLive) _
                                 , ByVal lstAgristabilityReportCrop As List(Of clsGXAgristabilityReportCrop) _
                                 , ByVal lstAgristabilityReportInput As List(Of clsGXAgristabilityReportInput) _
                                 , ByVal lstAgristabilityRec As List(Of clsGXAgristabilityReportRecPay) _
                                 , ByVal lstAgristabilityPay As List(Of clsGXAgristabilityReportRecPay)) As Boolean
        ' Any setup exception is recorded in glbError and reported as False, so the caller can
        ' choose not to show the form.
        Try
            AESetupBase(Me)
            SetGUIStrings()
            Me.mobjFiscalYear = objFiscalYears
            Me.mlstAgristabilityReportLive = lstAgristabilityReportLive
            Me.mlstAgristabilityReportCrop = lstAgristabilityReportCrop
            Me.mlstAgristabilityReportInput = lstAgristabilityReportInput
            Me.mlstAgristabilityRec = lstAgristabilityRec
            Me.mlstAgristabilityPay = lstAgristabilityPay
            ' Cash is the default, and it stays in effect when the method group is hidden because
            ' the business type is not "C".
            optCash.Checked = True
            grpAccountingMethod.Visible = ((mgrGXBusinessInformation.Settings.TypeOfBusiness) = "C")
            filExport.AESetup("xls files (*.xls)|*.xls")
            filExport.AEValue = mgrGXAgriStabilitySKExcel.GetExportFileName()
        Catch ex As Exception
            Call glbError.SetError(ex)
            Return False
        End Try
        Return True
    End Function

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click

        glbError.ClearError()


        ' Overwriting an existing file needs confirmation, and answering No leaves the dialog open
        ' without exporting.
        If System.IO.File.Exists(filExport.AEValue) Then
            If utlMsg.ShowConfirmation(1998423411) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If

        ' Errors are cleared right before Populate, so only problems from the export itself are
        ' reported.
        glbError.ClearError()
        If Not mgrGXAgriStabilitySKExcel.Populate(Me.filExport.AEValue, Me.mobjFiscalYear,
                                              optCash.Checked, mlstAgristabilityReportLive, mlstAgristabilityReportCrop,
                                              mlstAgristabilityReportInput, mlstAgristabilityRec, mlstAgristabilityPay) Then
            ' On failure the form stays open, so the user can change the file name and try again.
            Call glbError.ShowError()
            Exit Sub
        End If

        Call glbError.ShowError()
        Call utlMsg.ShowMessage(-1879530926)
        Me.Close()
    End Sub

    ''' <summary>
    ''' This handler is attached to btnCancel and closes the form without exporting.
    ''' </summary>
    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub SetGUIStrings()
        Me.Text = utlMsg.GetString(-1899687917) 'Export AgriStability to Excel
        Me.btnExport.Text = utlMsg.GetString(1714623439) '&Export
        Me.btnCancel.Text = utlMsg.GetString(-227292745) '&Cancel
        Me.grpAccountingMethod.Text = utlMsg.GetString(-1324841126) 'Method
        Me.optCash.Text = utlMsg.GetString(1899005854) 'Cash
        Me.optAccrual.Text = utlMsg.GetString(1489059186) 'Accrual
        Me.lblExportFileNameLabel.Text = utlMsg.GetString(1005000822) 'Export file name 
    End Sub


End Class

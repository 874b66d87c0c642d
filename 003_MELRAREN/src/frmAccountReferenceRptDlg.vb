' Builds an account reference report, filtered by which modules the user picks on checkboxes whose
' captions come from the message catalog. Generate reads the checkbox states and passes them to
' GenerateReport, which fetches the matching rows. When no rows come back, GenerateReport records
' an error; otherwise it binds them to a new rptAccountReference and hands that report to the
' shared report viewer. ShowReportQuiet skips the checkboxes and requests only the T1163 module
' for a given line code, cash flag and fiscal year, showing any exception itself.
Option Strict On
Option Explicit On
Friend Class frmAccountReferenceRptDlg
    Inherits agxReportForm

    ''' <summary>
    ''' Returns False after recording the exception in glbError, so the caller can tell that setup
    ''' failed.
    ''' </summary>
    Public Overrides Function InitializeReport() As Boolean
        Try
            'General strings.
            SetGUIStrings()

            Return True
        Catch exError As Exception
            glbError.SetError(exError)
            Return False
        End Try
    End Function

    Private Sub SetGUIStrings()

        lblModulesToInclude.Text = utlMsg.GetString(813257974)
        chkT2042.Text = utlMsg.GetString(734227784)
        chkT1163.Text = utlMsg.GetString(-1847977581)
        chkCashflow.Text = utlMsg.GetString(646160057)
        chkInventory.Text = utlMsg.GetString(-1983818560)
        chkInvAdj.Text = utlMsg.GetString(-450430364)
        chkMandatory.Text = utlMsg.GetString(-257116807)
        chkCCA.Text = utlMsg.GetString(94005252)
    End Sub

    Public Overrides Function Generate() As Boolean
        ' Each checkbox's Checked state becomes one module filter, passed in the same order as
        ' GenerateReport's parameters.
        Return (GenerateReport(CBool(chkT2042.Checked), CBool(chkT1163.Checked), CBool(chkCashflow.Checked), CBool(chkInventory.Checked), CBool(chkInvAdj.Checked), CBool(chkMandatory.Checked), CBool(chkCCA.Checked)))
    End Function

    ''' <summary>
    ''' Only ShowReportQuiet supplies the three optional parameters; from Generate they stay 0,
    ''' False and an empty fiscal year ID.
    ''' </summary>
    Private Function GenerateReport(ByVal blnUseT2042 As Boolean, _
                                        ByVal blnUseT1163 As Boolean, _
                                        ByVal blnUseCashflow As Boolean, _
                                        ByVal blnUseInventory As Boolean, _
                                        ByVal blnUseInvAdj As Boolean, _
                                        ByVal blnUseMandatory As Boolean, _
                                        ByVal blnUseCCA As Boolean, Optional ByVal intT1163LineCode As Integer = 0, Optional ByVal blnCash As Boolean = False, Optional ByVal strFiscalYearID As String = "") As Boolean


        Dim rptAcctRef As New rptAccountReference
        Dim blnReportOK As Boolean
        Dim lcReportData As List(Of clsLinqAccountReference)
        Dim strReportTitle As String


        lcReportData = utlRptLinq.GetReportData_AccountReference(blnUseT2042, blnUseT1163, blnUseCashflow, blnUseInventory, blnUseInvAdj, blnUseMandatory, blnUseCCA, intT1163LineCode)

        ' A Nothing result and an empty list are treated alike: an error code is recorded and the
        ' viewer receives no report.
        If lcReportData Is Nothing OrElse lcReportData.Count = 0 Then
            'No records match criteria
            glbError.SetError(-9501905)
            blnReportOK = False
        Else
            rptAcctRef.DataSource = lcReportData
            rptAcctRef.IsCash = blnCash
            rptAcctRef.FiscalYearID = strFiscalYearID
            strReportTitle = utlMsg.GetString(-1801712545)
            ' The report's data source and properties are set before it reaches the viewer.
            mfrmReportViewer.SetActiveReport(rptAcctRef, strReportTitle)
            blnReportOK = True
        End If

        Return blnReportOK

    End Function

    Public Sub ShowReportQuiet(ByVal blnCash As Boolean, ByVal intT1163LineCode As Integer, ByVal strFiscalYearID As String)
        Try
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ' Only exceptions reach ShowError; a no-data result is recorded in glbError but not
            ' displayed here.
            GenerateReport(False, True, False, False, False, False, False, intT1163LineCode, blnCash, strFiscalYearID)
        Catch exError As Exception
            glbError.SetError(exError)
            glbError.ShowError()
        Finally
            ' Because this runs in Finally, the wait cursor is cleared whether or not generation
            ' threw.
            Windows.Forms.Cursor.Current = Cursors.Default

        End Try

    End Sub
End Class

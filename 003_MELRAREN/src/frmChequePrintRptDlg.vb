' Shows a confirmation dialog for printing one cheque, then builds the cheque as an ActiveReports
' section report and previews it, prints it, or hands the document to the caller. Callers set the
' write-only properties before use. The Load handlers check that a transaction was supplied, fill
' the labels and resolve the printer. ShowTestReportQuiet and GetDocument both go through
' GenerateReport, which gathers the data, picks a report class from the transaction type and
' template paper type, and runs it. The button handlers communicate with ShowTestReportQuiet only
' through the DialogResult they set.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document

Friend Class frmChequePrintRptDlg

#Region "Class Variables"
    Private mstrPrinterName As String
    Private mstrChequeNumber As String
    ''' <summary>
    ''' May stay Nothing until GenerateReport loads the template from preferences; the Preferences
    ''' button also reloads it after the user edits settings.
    ''' </summary>
    Private mobjChequeTemplate As clsGXChequeTemplates
    ''' <summary>
    ''' Required: Load closes the dialog with an error when this is Nothing, and GenerateReport
    ''' reads it on every path.
    ''' </summary>
    Private mobjTransaction As clsGXTransactions
#End Region

    Public Sub New()
        utlForm.FixMathError()
        InitializeComponent()
    End Sub

#Region "Properties"
    Public WriteOnly Property PrinterName() As String
        Set(ByVal Value As String)
            mstrPrinterName = Value
        End Set
    End Property

    Public WriteOnly Property ChequeNumber() As String
        Set(ByVal Value As String)
            mstrChequeNumber = Value
        End Set
    End Property

    Public WriteOnly Property ChequeTemplate() As clsGXChequeTemplates
        Set(ByVal Value As clsGXChequeTemplates)
            mobjChequeTemplate = Value
        End Set
    End Property

    Public WriteOnly Property Transaction() As clsGXTransactions
        Set(ByVal Value As clsGXTransactions)
            mobjTransaction = Value
        End Set
    End Property
#End Region

#Region "Form Events"
    ''' <summary>
    ''' Runs alongside FillFrenchCaptions, which handles the same Load event.
    ''' </summary>
    Private Sub ChequePrintRptDlg_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        AESetupBase(Me)

        If mobjTransaction Is Nothing Then
            utlMsg.ShowErrorMessage(-1914124593, "", "")
            Me.Close()
            Return
        End If

        lblChequeNumber.Text = mstrChequeNumber
        ' The payee label shows only the first line of the name and address, so "Payee" + newline
        ' + "Street" shows "Payee"; a newline at position 0 fails the > 0 test and the whole text
        ' is shown.
        If mobjTransaction.NameAndAddress.IndexOf(vbNewLine) > 0 Then
            lblPayee.Text = mobjTransaction.NameAndAddress.Substring(0, mobjTransaction.NameAndAddress.IndexOf(vbNewLine))
        Else
            lblPayee.Text = mobjTransaction.NameAndAddress
        End If

        ' English puts the spelled-out month before the day; otherwise the day comes first.
        lblDate.Text = mobjTransaction.TransactionDate.ToString(If(prxLanguage.IsEnglish(), "MMMM d, yyyy", "d MMMM yyyy"))

        ' An unset name (Nothing) also equals String.Empty in VB, so it falls back to the cheque
        ' printer from preferences too; the report prints to the printer shown.
        If mstrPrinterName = String.Empty Then
            mstrPrinterName = mgrGXPreferences.Settings().GetChequePrinterOrDefault()
        End If
        lblPrinter.Text = mstrPrinterName

        If Me.Icon IsNot Nothing Then
            Me.Icon = utlForm.icoIcon
        End If

        ' A cheque number of "-1" hides the Preferences button.
        If mstrChequeNumber = "-1" Then
            btnPreferences.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' With blnPreview the dialog is shown modally and its result decides the action: OK previews,
    ''' Yes prints, and any other result, such as Cancel, does nothing. Without blnPreview it prints
    ''' directly. lst is passed as report data, so the database lookup in GenerateReport is skipped.
    ''' </summary>
    Public Sub ShowTestReportQuiet(ByVal blnPreview As Boolean, ByVal lst As List(Of clsLinqChequeLine))

        If blnPreview Then
            Dim result = Me.ShowDialog()
            If result = Windows.Forms.DialogResult.OK Then
                GenerateReport(glbConstants.genmQueueOption.Preview, mstrPrinterName, lst)
            ElseIf result = Windows.Forms.DialogResult.Yes Then
                GenerateReport(glbConstants.genmQueueOption.Print, mstrPrinterName, lst)
            End If
        Else
            GenerateReport(glbConstants.genmQueueOption.Print, mstrPrinterName, lst)
        End If

    End Sub

    ''' <summary>
    ''' Runs the report without printing or previewing and returns the undisposed document, or
    ''' Nothing when data is missing or the run fails.
    ''' </summary>
    Public Function GetDocument() As SectionDocument
        ' Caller (either batch or passport printing) is responsible for dispose of report.
        Return GenerateReport(glbConstants.genmQueueOption.GetDocument, mstrPrinterName)
    End Function

    ''' <summary>
    ''' Returns a document only for the GetDocument option; preview, print and every failure return
    ''' Nothing after any message has been shown.
    ''' </summary>
    Private Function GenerateReport(ByVal intOptions As glbConstants.genmQueueOption, ByVal strPrinterName As String, Optional ByVal lstTest As List(Of clsLinqChequeLine) = Nothing) As SectionDocument
        ' A Static local in an instance method lives as long as this dialog, so repeated previews
        ' reuse one viewer window, and a new one is created once the user has closed it.
        Static mfrmReportViewer As frmReportViewer

        Dim rpt As SectionReport = Nothing
        Dim objPayCheque As clsGXPayCheques = Nothing

        Dim objData As ICollection
        If lstTest Is Nothing Then
            ' Type "E" transactions draw their data from the linked pay cheque; a missing pay
            ' cheque and an empty data set both show the same error and stop.
            If mobjTransaction.TransactionType = "E" Then
                objPayCheque = mgrGXPayCheques.GetByTransactionId(mobjTransaction.TransactionID)
                If objPayCheque Is Nothing Then
                    utlMsg.ShowErrorMessage(-9501905, "", "")
                    Return Nothing
                End If

                objData = utlRptLinq.GetReportData_PayrollCheque(objPayCheque)
                If objData.Count = 0 Then
                    utlMsg.ShowErrorMessage(-9501905, "", "")
                    Return Nothing
                End If
            Else
                objData = utlRptLinq.GetReportData_Cheque(mobjTransaction)
                If objData.Count = 0 Then
                    utlMsg.ShowErrorMessage(-9501905, "", "")
                    Return Nothing
                End If
            End If
        Else
            objData = lstTest
        End If

        ' Falls back to the template chosen in preferences when the caller supplied none.
        If mobjChequeTemplate Is Nothing Then
            mobjChequeTemplate = mgrGXChequeTemplate.GetByKey(mgrGXPreferences.Settings().ChequeTemplateID)
        End If

        Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            ' For type "E" with the payroll pay-stub-only setting on, the stub layout is used
            ' whatever the template's paper type.
            If mobjTransaction.TransactionType = "E" AndAlso mgrGXPayrollSettings.Settings().PrintPayStubOnly = True Then
                rpt = New rptChequeStubOnly With {.ChequeNumber = mstrChequeNumber, .ChequeTemplate = mobjChequeTemplate, .Transaction = mobjTransaction, .PayCheque = objPayCheque, .Data = objData}
            Else
                ' The paper type code selects the page layout; only "CSS" and "SCS" are matched
                ' here.
                Select Case mobjChequeTemplate.ChequePaperType
                    Case "CSS"
                        rpt = New rptChequeQuicken11 With {.ChequeNumber = mstrChequeNumber, .ChequeTemplate = mobjChequeTemplate, .Transaction = mobjTransaction, .PayCheque = objPayCheque, .Data = objData}
                    Case "SCS"
                        rpt = New rptChequeSettler11 With {.ChequeNumber = mstrChequeNumber, .ChequeTemplate = mobjChequeTemplate, .Transaction = mobjTransaction, .PayCheque = objPayCheque, .Data = objData}
                End Select
            End If

            ' Preview runs the report, then shows the viewer non-modally, so this method returns
            ' before the user closes it.
            If intOptions = glbConstants.genmQueueOption.Preview Then
                CType(rpt.Document.Printer, System.Drawing.Printing.PrintDocument).PrinterSettings.PrinterName = strPrinterName
                rpt.Run()

                If mfrmReportViewer Is Nothing OrElse mfrmReportViewer.IsDisposed Then
                    mfrmReportViewer = New frmReportViewer
                End If
                mfrmReportViewer.Viewer1.Document = rpt.Document
                mfrmReportViewer.Text = utlMsg.GetString(1877387407, "", "", "")
                mfrmReportViewer.Show()
            Else
                ' do the actual printing here
                CType(rpt.Document.Printer, System.Drawing.Printing.PrintDocument).DefaultPageSettings.PrinterSettings.Copies = 1
                ' The copy count is forced to 1 and the printer is set before Run, so both apply
                ' to the rendered document.
                CType(rpt.Document.Printer, System.Drawing.Printing.PrintDocument).PrinterSettings.PrinterName = strPrinterName
                rpt.Run()

                If intOptions = glbConstants.genmQueueOption.Print Then
                    If prxLanguage.IsEnglish() Then
                        GrapeCity.ActiveReports.PrintExtension.Print(rpt.Document, False, True)
                    Else
                        GrapeCity.ActiveReports.PrintExtension.Print(rpt.Document, False, False)
                    End If
                    rpt.Dispose()
                    rpt = Nothing
                Else
                    ' Ownership passes to the caller, which must dispose the report.
                    Return rpt.Document
                End If
            End If

        Catch ex As Exception
            ' A report created before the failure is disposed so it is not left open.
            If rpt IsNot Nothing Then
                rpt.Dispose()
            End If
            ' A message containing "System error number: 5" gets its own localized error; any
            ' other failure shows the exception text as is.
            If InStr(ex.Message, "System error number: 5") > 0 Then
                utlMsg.ShowErrorMessage(-79158728, "", "")
            Else
                utlMsg.ShowMessage(ex.Message, "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None, "", "", "", mgrGXStatic.genmCeresLinks.None)
            End If
        End Try
        Return Nothing
    End Function

    Private Sub btnCancel_Click(sender As Object, e As System.EventArgs) Handles btnCancel.Click
        ' Any result other than OK or Yes makes ShowTestReportQuiet skip report generation.
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' After the preferences dialog closes, the template is re-read so the next GenerateReport uses
    ''' any template the user picked.
    ''' </summary>
    Private Sub btnPreferences_Click(sender As Object, e As System.EventArgs) Handles btnPreferences.Click
        Dim objForm As New frmGXPreferences
        objForm.AEDialog = True

        If (objForm.InitializeForm() = False) Then
            glbError.ShowError()
        Else
            objForm.FocusTab = objForm.tabCheques
            objForm.ShowDialog()
            mobjChequeTemplate = mgrGXChequeTemplate.GetByKey(mgrGXPreferences.Settings().ChequeTemplateID)
        End If
    End Sub

    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click
        ' Yes is the result ShowTestReportQuiet maps to printing.
        DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub

    Private Sub btnPreview_Click(sender As System.Object, e As System.EventArgs) Handles btnPreview.Click
        ' Setting DialogResult on a modal form closes it, so no explicit Close is needed; OK maps
        ' to preview.
        DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Replaces the designer captions with French text whenever the language is not English.
    ''' </summary>
    Private Sub FillFrenchCaptions(sender As Object, e As System.EventArgs) Handles MyBase.Load
        If prxLanguage.IsEnglish() = False Then
            Me.Text = "Configuration du rapport Impression de chèques"
            Me.lblChequeNumberLabel.Text = "No de chèque"
            Me.lblPayeeLabel.Text = "Bénéficiaire"
            Me.lblDateLabel.Text = "Date"
            Me.lblPrinterLabel.Text = "Imprimante"
            Me.btnCancel.Text = "Terminer"
            Me.btnPrint.Text = "&Imprimer"
            Me.btnPreview.Text = "&Aperçu"
            Me.btnPreferences.Text = "&Préférences"
        End If
    End Sub

#End Region

End Class

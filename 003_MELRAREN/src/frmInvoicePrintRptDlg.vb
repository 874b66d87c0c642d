' Builds an invoice report for one transaction and previews it, prints it or hands back the
' rendered document. The caller sets Transaction, InvoiceTemplate, PrinterName and optionally
' NumberCopies and Comments, then calls ShowTestReportQuiet or GetDocument. The Load handler fills
' the labels and copy count from those values, and the buttons report the user's choice through
' DialogResult. GenerateReport then picks the report class from the template, loads the invoice
' rows and sets the printer. It runs the report in the contact's database language, then shows a
' viewer, prints, or returns the document.
#Region " Option Statements "

Option Explicit On
Option Strict On

#End Region 'Option Statements 

Friend Class frmInvoicePrintRptDlg
    Inherits MELRAREN.frmBase

#Region " Declarations "

    ''' <summary>
    ''' Typed as the template enum; the InvoiceTemplate property converts from and to Integer.
    ''' </summary>
    Private mintInvoiceTemplate As mgrGXStatic.genmInvoiceTemplate
    Private mobjTransaction As clsGXTransactions
    ''' <summary>
    ''' Zero means no count was supplied, so Load falls back to the saved preference.
    ''' </summary>
    Private miNumberCopies As Integer

    Private msPrinterName As String
    ''' <summary>
    ''' Starts empty and is never set to Nothing, because GenerateReport may copy it into the
    ''' transaction's external notes.
    ''' </summary>
    Private msComments As String = String.Empty

#End Region ' Declarations

#Region "Constructor "

    ''' <summary>
    ''' Plain vanilla constructor.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()

        MyBase.New()

        'This call is required by the Windows Form Designer.
        utlForm.FixMathError()
        InitializeComponent()
    End Sub

#End Region ' Constructor

#Region " Public Properties "

    ''' <summary>
    ''' The printer name to the report to
    ''' </summary>
    Public Property PrinterName() As String
        Get
            PrinterName = msPrinterName
        End Get
        Set(ByVal Value As String)
            msPrinterName = Value
        End Set
    End Property

    ''' <summary>
    ''' The AccountingDocument  of the invoice
    ''' </summary>
    Public Property Transaction() As clsGXTransactions
        Get
            Transaction = mobjTransaction
        End Get
        Set(ByVal Value As clsGXTransactions)
            mobjTransaction = Value
        End Set
    End Property

    ''' <summary>
    ''' Which invoice template caused the dialog to be called?
    ''' </summary>
    Public Property InvoiceTemplate As Integer
        Get
            InvoiceTemplate = mintInvoiceTemplate
        End Get
        Set(ByVal Value as Integer)
            ' No range check is made; a value outside the enum reaches the Case Else branch in
            ' GenerateReport and produces no report.
            mintInvoiceTemplate = CType(Value, mgrGXStatic.genmInvoiceTemplate)
        End Set
    End Property

    ''' <summary>
    ''' How many copies to print?
    ''' </summary>
    Public Property NumberCopies As Integer
        Get
            NumberCopies = miNumberCopies
        End Get
        Set(ByVal Value as Integer)
            miNumberCopies = Value
        End Set
    End Property

    Public Property Comments() As String
        Get
            Comments = msComments
        End Get
        Set(ByVal Value As String)
            ' Nothing is normalised to an empty string.
            If Value Is Nothing Then
                msComments = String.Empty
            Else
                msComments = Value
            End If
        End Set
    End Property

#End Region 'Public Properties

#Region " Control Events "

    ''' <summary>
    ''' A Cancel result makes ShowTestReportQuiet generate nothing.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

    ''' <summary>
    ''' The preferences dialog opens on its invoices tab; afterwards the copy count is reloaded from
    ''' the saved setting, replacing whatever the user had typed.
    ''' </summary>
    Private Sub btnPreferences_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreferences.Click
        Dim lF As New frmGXPreferences

        lF.AEDialog = True
        ' If the preferences form fails to initialise, the error is shown and the copy count stays
        ' unchanged.
        If Not lF.InitializeForm() Then
            glbError.ShowError()
            Exit Sub
        End If
        lF.FocusTab = lF.tabInvoices
        lF.ShowDialog()

        Dim lItem As clsGXPreferences = CType(mgrGXPreferences.Settings, clsGXPreferences)
        miNumberCopies = lItem.InvoiceCopiesToPrint
        ctxtNumberOfCopies.Value = miNumberCopies
    End Sub

    Private Sub InvoicePrintRptDlg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        AESetupBase(Me)

        ' -- A billing document is required to proceed
        '
        If mobjTransaction Is Nothing Then
            ' Every later step reads the transaction, so the dialog closes here before anything
            ' touches it.
            utlMsg.ShowErrorMessage(-383009047, "", "")
            Close()
            Exit Sub
        End If

        utlForm.FormatC1TextPositiveNumber(ctxtNumberOfCopies, 3)

        ' For example, NumberCopies left at 0 shows the preference value, while 2 shows 2.
        If miNumberCopies = 0 Then
            ctxtNumberOfCopies.Value = mgrGXPreferences.Settings.InvoiceCopiesToPrint
        Else
            ctxtNumberOfCopies.Value = miNumberCopies
        End If

        lblInvoiceNumber.Text = mobjTransaction.Reference
        ' Only the first line of the name and address is shown, so "Name" + vbCrLf + "Street"
        ' displays "Name". When there is no line break, or it sits at index 0, the whole text is
        ' used.
        If mobjTransaction.NameAndAddress.IndexOf(vbCrLf) > 0 Then
            lblCustomer.Text = mobjTransaction.NameAndAddress.Substring(0, mobjTransaction.NameAndAddress.IndexOf(vbCrLf))
        Else
            lblCustomer.Text = mobjTransaction.NameAndAddress.ToString
        End If
        lblDate.Text = mobjTransaction.TransactionDate.ToShortDateString
        lblPrinter.Text = msPrinterName

        ' The icon is replaced only when the form already has one.
        If Not Me.Icon Is Nothing Then Me.Icon = utlForm.icoIcon

        ' -- Ensure comments stays within the specified length
        utlC1.TextFmt(ctxtComments, 255)

    End Sub

    ''' <summary>
    ''' With preview True the dialog is shown modally: OK (Preview) builds a preview and Yes (Print)
    ''' prints. With preview False it prints at once with the current fields and never shows the
    ''' dialog, so Load does not run. Any list passed in replaces the database rows.
    ''' </summary>
    Public Sub ShowTestReportQuiet(ByVal preview As Boolean, ByVal lst As List(Of clsLinqInvoice))
        If preview Then
            With Me.ShowDialog()
                If .Equals(DialogResult.OK) Then
                    GenerateReport(glbConstants.genmQueueOption.Preview, miNumberCopies, msPrinterName, lst)
                ElseIf .Equals(DialogResult.Yes) Then
                    GenerateReport(glbConstants.genmQueueOption.Print, miNumberCopies, msPrinterName, lst)
                End If
            End With
        Else
            GenerateReport(glbConstants.genmQueueOption.Print, miNumberCopies, msPrinterName, lst)
        End If
    End Sub

    ''' <summary>
    ''' No dialog is shown; the result is whatever GenerateReport yields for the GetDocument option
    ''' and may be Nothing.
    ''' </summary>
    Public Function GetDocument() As GrapeCity.ActiveReports.Document.SectionDocument
        Return GenerateReport(glbConstants.genmQueueOption.GetDocument, miNumberCopies, msPrinterName)
    End Function

    Private Function GenerateReport(ByVal iOptions As glbConstants.genmQueueOption, ByVal iNumberOfCopies As Integer, ByVal sPrinterName As String, Optional ByVal lstTest As List(Of clsLinqInvoice) = Nothing) _
        As GrapeCity.ActiveReports.Document.SectionDocument

        ' A Static local in an instance method lives per dialog instance, so repeated previews
        ' reuse one viewer until it is closed and disposed.
        Static mfrmReportViewer As frmReportViewer
        Dim objReport As GrapeCity.ActiveReports.SectionReport = Nothing
        Dim sTransactionComments As String = Nothing

        ' Existing external notes take precedence over the dialog's comments. The dialog's
        ' comments are written into the caller's transaction object only when those notes are
        ' empty.
        If Not (mobjTransaction.ExternalNotes = String.Empty) Then
            sTransactionComments = mobjTransaction.ExternalNotes

        Else
            '  -- No comment from transaction so use the dialog's comments. The reports print the
            ' transaction's external notes, so the comments go there.
            sTransactionComments = msComments
            mobjTransaction.ExternalNotes = sTransactionComments

        End If

        Dim lstReport As List(Of clsLinqInvoice)
        Dim sLanguage As String = glbCulture.DbLanguage

        Cursor.Current = Cursors.WaitCursor

        ' Each template maps to its own report class, and each report receives the transaction
        ' before its data source is set.
        Select Case mintInvoiceTemplate
            Case mgrGXStatic.genmInvoiceTemplate.Template1
                objReport = New rptInvoice01
                CType(objReport, rptInvoice01).Transaction = mobjTransaction

            Case mgrGXStatic.genmInvoiceTemplate.Template2
                objReport = New rptInvoice02
                CType(objReport, rptInvoice02).Transaction = mobjTransaction

            Case mgrGXStatic.genmInvoiceTemplate.Template3
                objReport = New rptInvoice03
                CType(objReport, rptInvoice03).Transaction = mobjTransaction

            Case mgrGXStatic.genmInvoiceTemplate.Template4
                objReport = New rptInvoice04
                CType(objReport, rptInvoice04).Transaction = mobjTransaction

            Case mgrGXStatic.genmInvoiceTemplate.Template5
                objReport = New rptInvoice05
                CType(objReport, rptInvoice05).Transaction = mobjTransaction

            Case mgrGXStatic.genmInvoiceTemplate.Template6
                objReport = New rptInvoice06
                CType(objReport, rptInvoice06).Transaction = mobjTransaction

            Case Else
                MsgBox("Not done yet.")
                Return Nothing
        End Select

        ' Without a supplied list the rows come from the database. An empty result sets an error
        ' code and returns Nothing without showing anything.
        If lstTest Is Nothing Then
            lstReport = utlRptLinq.GetReportData_InvoicePrinting(mobjTransaction.TransactionID)

            If (lstReport.Count < 1) Then
                glbError.SetError(-9501905, "", "", "")
                Return Nothing
            End If
        Else
            lstReport = lstTest
        End If

        objReport.DataSource = lstReport


        ' A preview ignores the copy count; the viewer is shown without blocking.
        If iOptions = glbConstants.genmQueueOption.Preview Then
            ' -- Specify the printer to the print dialog
            CType(objReport.Document.Printer, System.Drawing.Printing.PrintDocument).PrinterSettings.PrinterName = sPrinterName

            ' The database language is switched to the contact's language only while the report
            ' runs, then restored, so the report text matches the customer.
            glbCulture.SetDbLanguage(mobjTransaction.GetPSAContact.Language)
            objReport.Run()
            glbCulture.SetDbLanguage(sLanguage)

            If mfrmReportViewer Is Nothing OrElse mfrmReportViewer.IsDisposed Then
                mfrmReportViewer = New frmReportViewer()
            End If

            ' The viewer displays the already-run document rather than running the report again.
            mfrmReportViewer.Viewer1.Document = objReport.Document

            mfrmReportViewer.Text = utlMsg.GetString(360088933, "", "", "")

            mfrmReportViewer.Show()

        Else
            ' -- Only active reports has the number of copies property.
            CType(objReport.Document.Printer, System.Drawing.Printing.PrintDocument).DefaultPageSettings.PrinterSettings.Copies = CType(iNumberOfCopies, Short)

            ' -- Specify the printer to the print dialog
            CType(objReport.Document.Printer, System.Drawing.Printing.PrintDocument).PrinterSettings.PrinterName = sPrinterName

            glbCulture.SetDbLanguage(mobjTransaction.GetPSAContact.Language)
            objReport.Run()
            glbCulture.SetDbLanguage(sLanguage)

            ' When iOptions is zero the document goes straight to the print extension; any other
            ' non-preview option returns the document to the caller instead. The English and
            ' other-language calls differ only in the third argument.
            If iOptions = 0 Then
                ' Display the print dialog once but print everything!
                If prxLanguage.IsEnglish Then
                    Call GrapeCity.ActiveReports.PrintExtension.Print(objReport.Document, False, True)
                Else
                    Call GrapeCity.ActiveReports.PrintExtension.Print(objReport.Document, False, False)
                End If

            Else
                Return objReport.Document

            End If

        End If

        ' Restores the language again for paths that reach here; it has no effect after the
        ' earlier restores.
        glbCulture.SetDbLanguage(sLanguage)

        Return Nothing
    End Function

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' The copy count is read from the control only when Print is pressed, so Preview keeps the
        ' earlier value.
        miNumberCopies = CType(ctxtNumberOfCopies.Value, Integer)
        DialogResult = DialogResult.Yes
        Close()
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        ' On a modal form, setting DialogResult closes the dialog, so no explicit Close is needed
        ' here.
        DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Also runs on Load and replaces the designer captions with French ones whenever the language
    ''' is not English.
    ''' </summary>
    Private Sub FillFrenchCaptions(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If prxLanguage.IsEnglish() Then Exit Sub
        Text = "Imprimer la facture"
        lblNumberToPrint.Text = "Nombre de copies"
        btnPreferences.Text = "&Préférences"
        btnPreview.Text = "&Aperçu"
        btnPrint.Text = "&Imprimer"
        btnCancel.Text = "Terminer"
        lblComments.Text = "Commentaires"
        lblPrinterLabel.Text = "Imprimante"
        lblDateLabel.Text = "Date"
        lblCustomerLabel.Text = "Client"
        lblInvoiceNumberLabel.Text = "No de facture"
    End Sub


    ''' <summary>
    ''' Keeps msComments in step with each edit so GenerateReport sees the latest text.
    ''' </summary>
    Private Sub ctxtComments_TextChanged(sender As Object, e As EventArgs) Handles ctxtComments.TextChanged
        msComments = ctxtComments.Text
    End Sub

#End Region 'Control Events

End Class

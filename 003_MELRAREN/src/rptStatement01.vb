' Lays out a printed customer statement as an ActiveReports section report, with one detail row
' per statement line bound to clsLinqStatement columns. ReportStart builds a utlInvoice helper
' around the report, then sets the page-number format, the labels and the field bindings, and
' finally fills the business header and message lines through that helper. Each detail row gets
' alternating shading. The page footer reads a page-count field created during setup and collapses
' when the statement fits on one page.
Option Explicit On
Option Strict On

Imports System.Drawing
Imports GrapeCity.ActiveReports

Friend Class rptStatement01
    Inherits GrapeCity.ActiveReports.SectionReport


#Region "Declarations"
    Private mobjInvoice As utlInvoice
    Private mobjBusiness As clsGXBusinessInformation = mgrGXBusinessInformation.Settings
    Private mobjTransaction As clsGXTransactions
    Private mtxtGST As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private mtxtPST As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private minfPageCount As GrapeCity.ActiveReports.SectionReportModel.ReportInfo = New GrapeCity.ActiveReports.SectionReportModel.ReportInfo
#End Region

    Public WriteOnly Property Transaction() As clsGXTransactions
        Set(ByVal Value As clsGXTransactions)
            mobjTransaction = Value
        End Set
    End Property

    Private Sub rptStatement01_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Must be created first, since MapToReport and Detail_BeforePrint both call this helper.
        mobjInvoice = New utlInvoice(Me)

        SetPages()
        SetGuiStrings()
        SetDataFields()

        MapToReport()
    End Sub

    Private Sub SetPages()
        infPageNumber.FormatString = utlMsg.GetString(-1803261056, "", "", "")
    End Sub

    Private Sub MapToReport()
        txtBusinessName.Text = mobjBusiness.CompanyName
        txtBusinessAddress.Text = mobjInvoice.GetInvoiceAddress
        ' Joins multi-line registration numbers onto one line, e.g. "A" newline "B" becomes "A -
        ' B".
        txtGSTPSTRegistration.Text = mobjInvoice.GetInvoiceTaxRegistrationNumbers("-").Replace(vbNewLine, " - ")

        mobjInvoice.SetStatementMessageLine1(txtMessage1)
        mobjInvoice.SetStatementMessageLine2and3(txtMessage2And3)
    End Sub

    Private Sub SetDataFields()
        utlReport.SetFieldDate(txtDate, clsLinqStatement.menmCols.TransactionDate)
        utlReport.SetField(txtInvoiceNumber, clsLinqStatement.menmCols.Reference, "")
        utlReport.SetField(txtDescription, clsLinqStatement.menmCols.Description, "")
        utlReport.SetFieldCurrencyWithDollar(txtAmount, clsLinqStatement.menmCols.Balance, True, False)
        ' Both amount boxes bind to the same Balance column.
        utlReport.SetFieldCurrencyWithDollar(txtAmountDue, clsLinqStatement.menmCols.Balance, True, False)

        ' PageFooter_BeforePrint reads this field, so it must be created during ReportStart.
        minfPageCount = utlReport.CreateReportInfoField(Me.PageFooter, "{PageCount}")
    End Sub

    Private Sub SetGuiStrings()
        If Not prxLanguage.IsEnglish Then
            lblAmountDue.Text = "Montant dû : "
            lblStatement.Text = "État"
            lblDescription.Text = "Description"
            lblInvoiceNumber.Text = "No facture"
        End If

        ' These resource strings are set after the French block, so for the date, invoice-number,
        ' description and amount labels they decide the final text.
        lblDate.Text = utlMsg.GetString(1482860233, "", "", "")
        lblInvoiceNumber.Text = utlMsg.GetString(-1429707001, "", "", "")
        lblDescription.Text = utlMsg.GetString(-1203825117, "", "", "")
        lblAmount.Text = utlMsg.GetString(532834465, "", "", "")
    End Sub

    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.BeforePrint
        mobjInvoice.MatchHeights(Me.txtDescription, Me.txtDate, Me.txtInvoiceNumber, Me.txtAmount)
    End Sub

    Private Sub GroupFooterInside_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooterInside.BeforePrint
    End Sub

    Private Sub PageFooter_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.BeforePrint
        ' A total of one page hides the page number and shrinks the footer to zero height.
        If CInt(minfPageCount.Text) = 1 Then
            infPageNumber.Visible = False
            PageFooter.Height = 0
        End If
    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        ' Static keeps the flag between rows, so rows alternate grey and transparent, starting
        ' with grey.
        Static blnAlt As Boolean = True

        If blnAlt Then
            Detail.BackColor = Color.Gainsboro
        Else
            Detail.BackColor = Color.Transparent
        End If
        blnAlt = Not blnAlt
    End Sub

End Class

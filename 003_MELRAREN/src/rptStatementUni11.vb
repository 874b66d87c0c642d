' Prints a customer statement as an ActiveReports section report. Callers set the customer, dates,
' previous balance and header texts through the write-only properties before the report runs. At
' ReportStart the captions are switched to French when needed, the customer block and amount due
' are filled, and the detail controls are bound to statement columns. Format handlers then decide
' per page and per row what shows. Customer must be set before the run, because ReportStart reads
' it directly.
Option Strict Off
Option Explicit On

Imports GrapeCity.ActiveReports
Imports System.ComponentModel
Imports System.Drawing.Printing
Partial Friend Class rptStatementUni11
	Inherits GrapeCity.ActiveReports.SectionReport

    Dim mobjCustomer As clsGXContacts

    Dim mdecPrevBalance As Decimal
    ''' <summary>
    ''' Both dates default to the moment the report object is created, so a caller that skips
    ''' StatementDate or PreviousDate prints that time.
    ''' </summary>
    Dim mdteStatementDate As Date = Now
    Dim mdtePreviousDate As Date = Now

    'Variables to hold control values for backer
    Dim mtxtStatementSection As GrapeCity.ActiveReports.SectionReportModel.TextBox

    Public WriteOnly Property Customer As clsGXContacts
        Set(value As clsGXContacts)
            mobjCustomer = value
        End Set
    End Property

    Public WriteOnly Property CompanyInfo As String
        Set(value As String)
            txtCompanyInfo.Text = value
        End Set
    End Property

    Public WriteOnly Property PreviousBalance As Decimal
        Set(value As Decimal)
            mdecPrevBalance = value
        End Set
    End Property

    Public WriteOnly Property Message As String
        Set(value As String)
            Me.txtMessage.Text = value
        End Set
    End Property

    Public WriteOnly Property GSTNumber As String
        Set(value As String)
            Me.txtGSTNumber.Text = value
        End Set
    End Property

    Public WriteOnly Property PreviousDate As Date
        Set(value As Date)
            mdtePreviousDate = value
        End Set
    End Property

    Public WriteOnly Property StatementDate As Date
        Set(value As Date)
            mdteStatementDate = value
        End Set
    End Property

    ''' <summary>
    ''' Format Page header event object
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        ' A Static local keeps its value across calls for this report instance, so the statement
        ' date is written only on the first header and later pages reuse the control's text.
        Static mblnIsHeaderPrinted As Boolean

        ' Show the page number from the second page on.
        If Me.PageNumber = 1 Then
            Me.txtPageNumber.Text = ""
            lblPageNumber.Visible = False
        Else
            Me.txtPageNumber.Value = PageNumber
            lblPageNumber.Visible = True
        End If

        If mblnIsHeaderPrinted Then Return

        ' English puts the abbreviated month first with a comma, the other language puts the day
        ' first.
        If prxLanguage.IsEnglish Then
            Me.txtStatementDate.Text = mdteStatementDate.ToString("MMM d, yyyy")
        Else
            Me.txtStatementDate.Text = mdteStatementDate.ToString("d MMM yyyy")
        End If

        mblnIsHeaderPrinted = True
    End Sub

    ''' <summary>
    ''' Format Group Header Event
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub GroupHeader_Format(sender As Object, e As System.EventArgs) Handles GroupHeader1.Format
        ' The balance forward line and the previous balance appear only on page one; later pages
        ' blank both controls.
        If Me.PageNumber = 1 Then
            If prxLanguage.IsEnglish Then
                ' The formatted previous date is passed as the first argument to the message
                ' lookup, which builds the balance-forward caption.
                Me.txtBalanceFwd.Text = utlMsg.GetString(-1205899800, mdtePreviousDate.ToString("MMMM d, yyyy"), "", "")
            Else
                Me.txtBalanceFwd.Text = utlMsg.GetString(-1205899800, mdtePreviousDate.ToString("d MMMM yyyy"), "", "")
            End If

            Me.txtPrevBalance.Value = mdecPrevBalance
        Else
            Me.txtBalanceFwd.Text = String.Empty
            Me.txtPrevBalance.Text = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Format Details Event
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Details_Format(sender As Object, e As EventArgs) Handles Detail.Format

        ' The hidden field carries the current row's StatementSection value; rows in section 2
        ' keep only their description, indented by six spaces.
        If CInt(mtxtStatementSection.Value) = 2 Then
            Me.txtDate.Text = String.Empty
            Me.txtCharges.Text = String.Empty
            Me.txtInvoiceNumber.Text = String.Empty
            Me.txtDescription.Text = "      " + Me.txtDescription.Text
        End If

    End Sub

    ''' <summary>
    ''' Fill French Captions
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FillFrenchCaptions()

        ' In English the designer's captions stay as they are.
        If prxLanguage.IsEnglish Then
            Exit Sub
        End If
        Me.lblAMount.Text = "Montant"
        Me.lblDate.Text = "Date"
        Me.lblAmountDue.Text = "Montant dû : "
        Me.lblStatement.Text = "État"
        Me.lblDescription.Text = "Description"
        Me.lblGSTNumber.Text = "Numéro d'inscription TPS : "
        Me.lblInvoiceNumber.Text = "No facture"
    End Sub

    ''' <summary>
    ''' Start Report
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub StatementUni11Report_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart

        FillFrenchCaptions()

        ' The amount-due box uses the receivable balance from the customer's balance report.
        Me.txtCustomerInfo.Text = mobjCustomer.ShipTo
        ' Without a balance report, the amount-due box is left empty.
        If mobjCustomer.BalanceReport IsNot Nothing Then
            Me.txtCurrentBalance.Value = mobjCustomer.BalanceReport.ReceivableBalance
        Else
            Me.txtCurrentBalance.Text = String.Empty
        End If

        ' Bindings are set last, after the captions and customer fields are filled.
        SetDataFields()
    End Sub

    Private Sub SetDataFields()

        ' A hidden control bound to the StatementSection column lets Details_Format read each
        ' row's section without printing it.
        mtxtStatementSection = utlReport.CreateHiddenField(Me.Detail, clsLinqStatement.menmCols.StatementSection, "")

        utlReport.SetFieldDate(Me.txtDate, clsLinqStatement.menmCols.TransactionDate)
        utlReport.SetField(Me.txtInvoiceNumber, clsLinqStatement.menmCols.Reference, "")
        utlReport.SetField(Me.txtDescription, clsLinqStatement.menmCols.Description, "")
        utlReport.SetFieldCurrency(Me.txtCharges, clsLinqStatement.menmCols.Balance, True, True)
    End Sub

End Class

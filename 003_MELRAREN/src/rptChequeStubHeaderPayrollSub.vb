''' <summary>
''' Builds the header of a payroll cheque stub, with company, payee, cheque number, cheque date and
''' pay period. The constructor only stores these values. When the report starts, the cheque number
''' box is moved to a horizontal position taken from the cheque template. When the detail section
''' formats, the stored strings are copied into the text boxes.
''' </summary>
Public Class rptChequeStubHeaderPayrollSub
    Private mstrCompany As String
    Private mstrPayee As String
    Private mstrChequeDate As String
    Private mstrPayPeriodDate As String
    Private mstrChequeNumber As String
    Private mobjChequeTemplate As clsGXChequeTemplates

    Friend Sub New(ByVal objChequeTemplate As clsGXChequeTemplates, _
                   ByVal strCompany As String, _
                   ByVal strPayee As String, _
                   ByVal strChequeDate As String, _
                   ByVal strPayPeriodDate As String, _
                   ByVal strChequeNumber As String)

        MyBase.New()
        ' The values are held in fields because the text is set only when Detail1 formats, and the
        ' template is read only when the report starts.
        mobjChequeTemplate = objChequeTemplate
        mstrCompany = strCompany
        mstrPayee = strPayee
        mstrChequeDate = strChequeDate
        mstrPayPeriodDate = strPayPeriodDate
        mstrChequeNumber = strChequeNumber
        InitializeComponent()

    End Sub

    Private Sub MyReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        SetFields()

    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

        txtCompanyInfoHeader.Text = mstrCompany
        txtPayeeInfoHeader.Text = mstrPayee
        txtDocumentNumberHeader.Text = mstrChequeNumber
        ' Each dated line is a localized label from utlMsg, one space, then the stored string,
        ' which is shown exactly as passed in; the pay period line below follows the same pattern.
        txtChequeDate.Text = utlMsg.GetString(191611064, "", "", "") & " " & mstrChequeDate
        txtPayPeriod.Text = utlMsg.GetString(1796573246, "", "", "") & " " & mstrPayPeriodDate


    End Sub

    Private Sub SetFields()

        ' ChequeNumberX is used as a fraction of PrintWidth, so 0.5 with a print width of 7.5
        ' places the box at X 3.75; Y is always 0.
        txtDocumentNumberHeader.Location = New PointF(CSng(CDec(Convert.ToSingle(mobjChequeTemplate.ChequeNumberX) * PrintWidth)), 0)


    End Sub

End Class

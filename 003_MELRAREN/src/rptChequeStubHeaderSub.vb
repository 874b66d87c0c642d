''' <summary>
''' Builds the header of a non-payroll cheque stub with company, payee, cheque date and cheque
''' number. When the report starts, the cheque number box is placed horizontally using the
''' template's ChequeNumberX scaled by the print width. When Detail1 formats, the stored strings are
''' written into the header text boxes as given.
''' </summary>
Public Class rptChequeStubHeaderSub

    Private mstrCompany As String
    Private mstrPayee As String
    Private mstrChequeDate As String
    Private mstrChequeNumber As String
    Private mobjChequeTemplate As clsGXChequeTemplates

    Friend Sub New(ByVal objChequeTemplate As clsGXChequeTemplates, _
                   ByVal strCompany As String, _
                   ByVal strPayee As String, _
                   ByVal strChequeDate As String, _
                   ByVal strChequeNumber As String)

        MyBase.New()
        mobjChequeTemplate = objChequeTemplate
        mstrCompany = strCompany
        mstrPayee = strPayee
        mstrChequeDate = strChequeDate
        mstrChequeNumber = strChequeNumber

        InitializeComponent()

    End Sub

    Private Sub MyReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        SetFields()

    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

        ' Unlike the payroll header, the date gets no label and goes into its own header box, and
        ' no pay period is shown.
        txtChequeDateHeader.Text = mstrChequeDate
        txtCompanyInfoHeader.Text = mstrCompany
        txtPayeeInfoHeader.Text = mstrPayee
        txtDocumentNumberHeader.Text = mstrChequeNumber

    End Sub

    Private Sub SetFields()

        ' The offset scales the same way as in the payroll header: 0.8 times a print width of 6
        ' gives X 4.8.
        txtDocumentNumberHeader.Location = New PointF(CSng(CDec(Convert.ToSingle(mobjChequeTemplate.ChequeNumberX) * PrintWidth)), 0)


    End Sub
End Class

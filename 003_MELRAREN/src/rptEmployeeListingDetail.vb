' Prints an employee profile listing, grouped first by employee number and then by record type,
' with one detail row per item inside each record-type section. When the report starts it
' translates label captions if the language is not English and binds each text box to its data
' field. It also creates hidden fields whose values are only read while sections format. The group
' header and detail Format handlers then reformat the bound values for each record: name, SIN,
' phone numbers, RL1 numbers, section captions and amounts. The IAEActiveReport members let
' callers set the data source, run the report and read its state and document.
Imports System.ComponentModel
Imports MELRAREN.Reports

Friend Class rptEmployeeListingDetail
    Implements IAEActiveReport

    ''' <summary>
    ''' These hidden fields stay Nothing until SetDataFields runs at ReportStart, so every Format
    ''' handler relies on that happening first.
    ''' </summary>
    Private mtxtLastName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private mtxtFirstName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private mtxtPayStatus As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private mtxtIsPercent As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private mtxtGroupRecordType As GrapeCity.ActiveReports.SectionReportModel.TextBox

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Labels and field bindings have to be in place here, before any section formats, or the
    ''' Format handlers would read unbound controls.
    ''' </summary>
    Private Sub EmployeeProfileDetailReport_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart

        SetGUIStrings()
        SetDataFields()

    End Sub

    ''' <summary>
    ''' English captions come from the designer, so this only overrides them for the other language.
    ''' </summary>
    Private Sub SetGUIStrings()

        If prxLanguage.IsEnglish = False Then
            lblEmpNo.Text = "Numéro:"
            lblPayCycle.Text = "Cycle de paie :"
            lblAddTaxDeduction.Text = "Retenue fiscale supplémentaire : "
            lblAddress1.Text = "Adresse 1 : "
            lblTaxTable.Text = "Table d'impôt : "
            lblRetainVacationPay.Text = "Indemnités de congé retenues :"
            lblVacationExpense.Text = "Dépenses d'indemnités de congé :  "
            lblTag.Text = "Marqueur : "
            lblAccruedAdvances.Text = "Avances accumulées :"
            lblFederalClaim.Text = "Montant fédéral déclaré dans le TD1 :"
            lblAccruedVacation.Text = "Indemnités de congé accumulées : "
            lblPhone.Text = "Téléphone : "
            lblStatus.Text = "État : "
            lblAddress2.Text = "Adresse 2 : "
            lblTown.Text = "Ville/Village :"
            lblProvClaimAmount.Text = "Montant provincial déclaré dans le TD1 :"
            lblPostalCode.Text = "Code postal : "
            lblFax.Text = "Téléc. : "
            lblSIN.Text = "NAS :"
            lblBirthDate.Text = "Date de naissance : "
            lblDateHired.Text = "Date d'embauche : "
            lblDateTerminated.Text = "Date Terminée : "
            lblProvince.Text = "Province : "
            lblRL1Number.Text = "Numéro(s) RL1 :"
            lblSINExpiryDate.Text = "    Expire le : "
            lblRPPDPSP.Text = "Numéro d’enregistrement du RPA ou du RPDB :"
            ' The WCB caption is a message built around the compensation board name looked up for
            ' the business's province.
            lblWCBRate.Text = utlMsg.GetString(-820176953, mgrGXStatic.StText(mgrGXStatic.genmSStatic.WCBName, mgrGXBusinessInformation.Settings.Province), "", "")
        End If

    End Sub

    ''' <summary>
    ''' Runs once per employee group, before that employee's detail sections print.
    ''' </summary>
    Private Sub GroupHeader1_Format(sender As Object, e As EventArgs) Handles GroupHeader1.Format

        ' The name is joined from the hidden fields: last "Smith" and first "Ann" give "Smith,
        ' Ann", last only gives "Smith", and both empty fall back to a message string.
        Dim strLastName As String = mtxtLastName.AsString
        Dim strFirstName As String = mtxtFirstName.AsString
        If strLastName.Length = 0 And strFirstName.Length = 0 Then
            lblLastFirstName.Text = utlMsg.GetString(-1240828169, "", "", "")
        Else
            lblLastFirstName.Text = strLastName
            If strLastName.Length > 0 And strFirstName.Length > 0 Then
                lblLastFirstName.Text &= ", "
            End If
            lblLastFirstName.Text &= strFirstName
        End If

        ' The SIN expiry line appears only when the raw SIN marks a temporary employee, which is
        ' why this check comes before txtSIN is reformatted below.
        If mgrGXEmployees.IsEmployeeTemp(txtSIN.AsString) = True Then
            lblSINExpiryDate.Visible = True
            txtSINExpiryDate.Visible = True
        Else
            lblSINExpiryDate.Visible = False
            txtSINExpiryDate.Visible = False
        End If

        txtSIN.Text = txtSIN.AsSINNumberString

        ' RL1 numbers apply only to the QC tax table; a bound list such as {"A","B"} is flattened
        ' to "A, B" for display.
        If txtTaxTable.AsString <> "QC" Then
            lblRL1Number.Visible = False
            txtRL1Numbers.Visible = False
        Else
            lblRL1Number.Visible = True
            txtRL1Numbers.Visible = True
            If TypeOf txtRL1Numbers.Value Is List(Of String) Then
                txtRL1Numbers.Value = String.Join(", ", CType(txtRL1Numbers.Value, List(Of String)))
            End If
        End If

        ' Replaces raw bound values with display strings, and maps the status and retain-vacation
        ' codes to their text through the static lookups.
        txtPhone.Text = txtPhone.AsPhoneNumberString
        txtFax.Text = txtFax.AsPhoneNumberString
        txtVacExpAcctNo.Text = txtVacExpAcctNo.AsAccountNumberString
        lblStatusType.Text = mgrGXStatic.StText(mgrGXStatic.genmSStatic.EmployeeStatus, mtxtPayStatus.AsString)
        txtRetainVacationPay.Text = mgrGXStatic.StText(mgrGXStatic.genmSStatic.RetainVacation, Me.txtRetainVacationPay.AsString) 'VB Conversion, added

    End Sub

    ''' <summary>
    ''' Only rows whose record type is 2 are reformatted; every other row keeps the currency format
    ''' set in SetDataFields.
    ''' </summary>
    Private Sub Details_Format(sender As Object, e As EventArgs) Handles Detail.Format

        If CInt(mtxtGroupRecordType.Value) = 2 Then
            If Me.txtAmount.AsDecimal = 0 Then
                ' A zero amount prints as message text instead of a number.
                Me.txtAmount.Text = utlMsg.GetString(1721626921, "", "", "") 'VB Conversion, added
            Else
                If mtxtIsPercent.AsBoolean = True Then
                    ' Format's "%" multiplies by 100, so the stored value is divided first: 12.5
                    ' becomes 0.125 and prints as "12.50%".
                    Me.txtAmount.Value = Format(Me.txtAmount.AsDecimal / 100, "###,###,##0.00%")
                Else
                    ' Non-percent amounts print as plain decimal text in the current culture, e.g.
                    ' 1234.5 becomes "1234.5".
                    Me.txtAmount.Value = Me.txtAmount.AsDecimal.ToString 'VB Conversion, added
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Sets the column captions each time a new record-type section starts. Pay types show all four
    ''' captions, benefits drop the rate caption, and any other type drops both the non-cash and
    ''' rate captions.
    ''' </summary>
    Private Sub GroupHeader2_Format(sender As Object, e As EventArgs) Handles GroupHeader2.Format

        Select Case CType(mtxtGroupRecordType.Value, clsLinqEmployeeListingDetail.enmRecordType)

            Case clsLinqEmployeeListingDetail.enmRecordType.PayTypes

                lblTypeSection.Text = utlMsg.GetString(1188924106, "", "", "")
                lblNonCash.Text = utlMsg.GetString(-637424168, "", "", "")
                lblRateTitle.Text = utlMsg.GetString(51032247, "", "", "")
                lblAmountTitle.Text = utlMsg.GetString(157140243, "", "", "")

            Case clsLinqEmployeeListingDetail.enmRecordType.Benefits

                lblTypeSection.Text = utlMsg.GetString(712449093, "", "", "")
                lblNonCash.Text = utlMsg.GetString(1503063214, "", "", "")
                lblRateTitle.Text = String.Empty
                lblAmountTitle.Text = utlMsg.GetString(532834465, "", "", "")

            Case Else

                lblTypeSection.Text = utlMsg.GetString(-2139287647, "", "", "")
                lblNonCash.Text = String.Empty
                lblRateTitle.Text = String.Empty
                lblAmountTitle.Text = utlMsg.GetString(532834465, "", "", "")

        End Select


    End Sub

    ''' <summary>
    ''' ActiveReports starts a new group whenever the group field value changes. Rows therefore need
    ''' to arrive ordered by employee number and then by record type, or sections repeat.
    ''' </summary>
    Private Sub SetDataFields()

        ' Fields created on GroupHeader1 take their values from the first row of each employee.
        GroupHeader1.SetGroupHeader("EmployeeNumber")
        mtxtLastName = GroupHeader1.CreateHiddenField("LastName", "")
        mtxtFirstName = GroupHeader1.CreateHiddenField("FirstName", "")
        mtxtPayStatus = GroupHeader1.CreateHiddenField("PayStatus", "")
        txtAddress1.SetField("Address1", "")
        txtAddress2.SetField("Address2", "")
        txtCity.SetField("City", "")
        txtProvince.SetField("Province", "")
        txtPostalCode.SetField("PostalCode", "")
        txtPhone.SetField("Phone", "")
        txtFax.SetField("Fax", "")
        txtSIN.SetField("SIN", "")
        txtSINExpiryDate.SetFieldDate("SINExpiryDate")
        txtDateOfBirth.SetFieldDate("DateOfBirth")
        txtDateHired.SetFieldDate("DateHired")
        txtDateTerminated.SetFieldDate("DateTerminated")
        txtRL1Numbers.SetField("RL1Numbers", "")
        txtTag.SetField("Tag", "")
        txtEmployeeNumber.SetField("EmployeeNumber", "")
        txtPayCycleName.SetField("PayCycleName", "")
        txtTaxTable.SetField("TaxTable", "")
        txtTD1ClaimF.SetFieldCurrency("TD1ClaimF", True, True)
        txtTD1ClaimP.SetFieldCurrency("TD1ClaimP", True, True)
        txtRetainVacationPay.SetFieldCurrency("RetainVacationPay", True, False)
        txtVacExpAcctNo.SetField("VacationExpAcctNo", "")
        txtAccruedVacPay.SetFieldCurrency("AccruedVacationPay", True, False)
        txtAccruedAdv.SetFieldCurrency("AccruedAdvances", True, False)
        txtWCBRate.SetFieldPercent("WCBRate", 3)
        txtRPPDPSP.SetField("RPPRegNumber", "")

        ' RecordType drives both the inner grouping and the hidden field read by
        ' GroupHeader2_Format and Details_Format.
        GroupHeader2.SetGroupHeader("RecordType")
        mtxtGroupRecordType = GroupHeader2.CreateHiddenField("RecordType", "")
        lblDetailName.SetField("DetailName", "")
        txtNonCash.SetField("NonCash", "")
        txtRate.SetFieldCurrency("Rate", True, True)
        txtAmount.SetFieldCurrency("Amount", True, True)
        ' IsPercent is read per detail row, so each row can switch between percent and currency
        ' display.
        mtxtIsPercent = Detail.CreateHiddenField("IsPercent", "")

    End Sub

#Region " IAEActiveReport routines "

    ''' <summary>
    ''' MemberwiseClone is shallow, so the clone shares this instance's control and field
    ''' references.
    ''' </summary>
    Public Function agxClone() As IAEActiveReport Implements IAEActiveReport.agxClone

        Return CType(Me.MemberwiseClone, rptEmployeeListingDetail)

    End Function

    Public ReadOnly Property agxDocument() As GrapeCity.ActiveReports.Document.SectionDocument Implements IAEActiveReport.agxDocument

        Get

            Return Me.Document

        End Get

    End Property

    Public Sub agxRun() Implements IAEActiveReport.agxRun

        ' Running fills Document, which agxDocument then returns.
        Me.Run()

    End Sub

    Public ReadOnly Property agxState() As GrapeCity.ActiveReports.SectionReport.ReportState Implements IAEActiveReport.agxState

        Get

            Return Me.State

        End Get

    End Property

    ''' <summary>
    ''' Assign the data source before agxRun so the bound fields have rows to read.
    ''' </summary>
    Public Property agxDataSource() As Object Implements IAEActiveReport.agxDataSource

        Get

            Return Me.DataSource

        End Get

        Set(value As Object)


            Me.DataSource = value

        End Set

    End Property

#End Region

    ''' <summary>
    ''' A new common header subreport is built each time the report header formats. It is sized to
    ''' this report's print width.
    ''' </summary>
    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format

        Dim rptHeader As New rptCommonHeaderSubReport
        rptHeader.ReportName = utlMsg.GetString(-1754067815, "", "", "")
        rptHeader.PrintWidth = Me.PrintWidth

        Dim lstInformation As New clsLinqStringList(String.Empty)

        ' The header subreport's data source is a one-element array holding a string list built
        ' from an empty string.
        rptHeader.agxDataSource = New clsLinqStringList() {lstInformation}

        Me.subHeader.Report = rptHeader

    End Sub

    ''' <summary>
    ''' A second ReportStart handler that sets up the shared footer from the report info box, date
    ''' box and rich-text footer at this report's print width.
    ''' </summary>
    Private Sub FooterSetup_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart

        utlReport.SetReportFooter(Me.ReportInfo1, Me.txtReportDate, Me.rtfFooter, PrintWidth)  'VB Conversion, added

    End Sub

End Class

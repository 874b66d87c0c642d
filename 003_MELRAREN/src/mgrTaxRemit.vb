' Prepares a GST or PST remittance from a parameter object and a list of tax report rows. The
' constructor fills the parameters with the period, taken from an existing remittance if one is
' named, and with the paid/received accounts, contacts and registration number for the tax type.
' ProcessTaxData loads the rows and CollectSums totals Sales, Paid and Collected into the
' parameters, while also setting each row's report columns. GetTaxReport and RecordReturn read
' those totals and rows, so ProcessTaxData must succeed first. GetTaxReport renders the detail
' report and appends a return form, and RecordReturn posts the remittance transaction and saves
' the remittance record.
Imports GrapeCity.ActiveReports.Document

Friend Class mgrTaxRemit
    'Params is only for the selection criteria.
    Private mobjParams As clsTaxRemitParams
    ''' <summary>
    ''' Replaced on each ProcessTaxData call. CollectSums also writes the per-row report amounts
    ''' into these objects.
    ''' </summary>
    Private mlstReportData As List(Of clsLinqTaxReport)

    ''' <summary>
    ''' An empty remittance ID leaves the period dates unset here, so a caller must supply them
    ''' through Params before processing.
    ''' </summary>
    Public Sub New(ByVal intTaxType As mgrGXStatic.genmTaxRemittanceType, _
                   ByVal strTaxRemittanceID As String)

        mobjParams = New clsTaxRemitParams
        mlstReportData = New List(Of clsLinqTaxReport)
        mobjParams.TaxType = intTaxType
        If strTaxRemittanceID <> String.Empty Then
            'Get the Remittance
            Dim objTaxRemit As clsGXTaxRemittances = prvGXTaxRemittances.GetByKey(strTaxRemittanceID)
            mobjParams.TaxRemittanceID = objTaxRemit.TaxRemittanceID
            mobjParams.StartDate = objTaxRemit.StartDate
            mobjParams.EndDate = objTaxRemit.StopDate
        End If
        ' Any tax type other than GST takes the PST settings.
        If mobjParams.TaxType = mgrGXStatic.genmTaxRemittanceType.GST Then
            mobjParams.PaidAccountID = mgrGXMandatoryAccountSettings.Settings.GSTPaidAccountID
            mobjParams.RecdAccountID = mgrGXMandatoryAccountSettings.Settings.GSTReceivedAccountID
            mobjParams.PaidContactID = mgrGXPreferences.Settings.GSTPayableContactID
            mobjParams.RecdContactID = mgrGXPreferences.Settings.GSTReceivableContactID
            mobjParams.RegistrationNumber = mgrGXBusinessInformation.Settings.GSTRegistrationNumber
        Else 'PST
            mobjParams.PaidAccountID = mgrGXMandatoryAccountSettings.Settings.PSTPaidAccountID
            mobjParams.RecdAccountID = mgrGXMandatoryAccountSettings.Settings.PSTReceivedAccountID
            mobjParams.PaidContactID = mgrGXPreferences.Settings.PSTPayableContactID
            mobjParams.RecdContactID = mgrGXPreferences.Settings.PSTReceivableContactID
            mobjParams.RegistrationNumber = mgrGXBusinessInformation.Settings.PSTRegistrationNumber
        End If

    End Sub

#Region "Properties"
    ''' <summary>
    ''' CollectSums and the return forms read the account IDs and totals from this object, so a
    ''' replacement must carry them.
    ''' </summary>
    Public Property Params() As clsTaxRemitParams
        Get
            Return mobjParams
        End Get
        Set(ByVal value As clsTaxRemitParams)
            mobjParams = value
        End Set
    End Property

    Public ReadOnly Property ReportData() As List(Of clsLinqTaxReport)
        Get
            Return mlstReportData
        End Get
    End Property

    Public ReadOnly Property TaxName() As String
        Get
            ' Supplies the tax name for the titles below and for the no-data error.
            Return mgrGXBusinessInformation.GetTaxName(mobjParams.TaxType)
        End Get
    End Property

    Public ReadOnly Property TaxReportTitle() As String
        Get
            Return utlMsg.GetString(4759456, Me.TaxName, "", "")
        End Get
    End Property

    Public ReadOnly Property TaxReturnTitle() As String
        Get
            Return utlMsg.GetString(1288260196, Me.TaxName, "", "")
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Joins each row's transaction detail ID, formatted by utlData.DbString, with commas between
    ''' items and none after the last, e.g. three rows give "a,b,c" in their formatted form. An
    ''' empty list returns an empty string. RecordReturn passes this list when saving.
    ''' </summary>
    Public Function GetTransactionDetailIDList() As String
        Dim strList As String = String.Empty
        Dim i As Integer = 1
        For Each objData As clsLinqTaxReport In mlstReportData
            strList = strList & utlData.DbString(objData.TransactionDetailID)
            If i < mlstReportData.Count Then
                strList = strList & ","
            End If
            i += 1
        Next
        Return strList

    End Function

    ''' <summary>
    ''' Rejects an empty cutoff. In Accountant mode the cutoff must fall on or before the divider
    ''' date. In ClientDividingDateIsSet mode it must fall after it. Other modes accept any
    ''' non-empty cutoff. Example with divider Mar 31: Accountant rejects Apr 1, and the client mode
    ''' rejects Mar 31.
    ''' </summary>
    Public Function ValidateDate(ByVal dtmCutoff As Date) As Boolean
        Dim dtmDateDividerDate As Date

        'Check the Cutoff Date against the Date Divider Date
        If dtmCutoff = glbConstants.cndtEmptyDate Then
            glbError.SetError(-1958936232, "", "", "")
            Return False
        Else
            dtmDateDividerDate = mgrGXSystemSettings.Settings.DividerDate
        End If

        Select Case mgrGXSystemSettings.Settings.ApplicationMode
            Case mgrGXStatic.genmApplicationMode.Accountant
                ' Comparing .Date drops any time of day, so a cutoff on the divider day itself
                ' passes in Accountant mode.
                If dtmCutoff.Date > dtmDateDividerDate Then
                    glbError.SetError(1273659847, dtmDateDividerDate.ToString("d"), "", "")
                    Return False
                End If

            Case mgrGXStatic.genmApplicationMode.ClientDividingDateIsSet
                If dtmCutoff.Date <= dtmDateDividerDate Then
                    glbError.SetError(1053664252, dtmDateDividerDate.ToString("d"), "", "")
                    Return False
                End If

        End Select
        Return True
    End Function

    'Get the tax data and do calculations
    Public Function ProcessTaxData() As Boolean
        'Get all the Tax report data
        mlstReportData = utlRptLinq.GetReportData_Tax(mobjParams.TaxType, mobjParams)

        'Check to see if there is any data
        If mlstReportData.Count = 0 Then
            ' With no rows the totals are not reset and CollectSums is skipped.
            glbError.SetError(-238397713, Me.TaxName, "", "")
            Return False
        End If

        If Not CollectSums() Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Binds this instance's rows and parameters to rptTax and runs it, so ProcessTaxData must come
    ''' first. Any exception is shown to the user and the function returns Nothing, which callers
    ''' must handle.
    ''' </summary>
    Public Function GetTaxReport() As SectionDocument

        Dim rptTax As New rptTax
        Dim docTax As SectionDocument

        Try
            rptTax.DataSource = mlstReportData
            rptTax.RegNo = mobjParams.RegistrationNumber
            rptTax.ReturnDate = mobjParams.ReturnDateString
            rptTax.TaxPaidAccountID = mobjParams.PaidAccountID
            rptTax.TaxRecvAccountID = mobjParams.RecdAccountID
            rptTax.TaxType = mobjParams.TaxType

            rptTax.Run()
            docTax = rptTax.Document

            ' The return form is appended after Run, because AppendTaxReturn does nothing when the
            ' document has no pages.
            AppendTaxReturn(docTax)

            Return docTax

        Catch ex As Exception
            utlMsg.ShowMessage(ex.Message, "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None, "", "", "", mgrGXStatic.genmCeresLinks.None)
        End Try
        Return Nothing

    End Function

    ''' <summary>
    ''' Clears the totals so that calling CollectSums again recounts from zero instead of adding to
    ''' earlier results.
    ''' </summary>
    Private Sub ResetTotals()
        mobjParams.Sales = 0D
        mobjParams.Paid = 0D
        mobjParams.Collected = 0D
    End Sub
    ''' <summary>
    ''' Select Case True takes only the first matching case for each row. A row on the paid or
    ''' received tax account is therefore never also counted as sales. On the paid account debits
    ''' add and credits subtract, e.g. a debit of 130 and a credit of 30 give Paid 100 with report
    ''' values 130 and -30. On the received account credits add and debits subtract. This function
    ''' always returns True.
    ''' </summary>
    Private Function CollectSums() As Boolean
        Dim decAmount As Decimal
        ResetTotals()
        For Each objData As clsLinqTaxReport In mlstReportData
            decAmount = objData.Amount
            Select Case True
                Case objData.AccountID = mobjParams.PaidAccountID
                    If objData.Column = "D" Then
                        'input tax credit
                        mobjParams.Paid += objData.Amount
                        objData.ReportInputTaxCredit = objData.Amount
                    Else
                        mobjParams.Paid -= objData.Amount
                        objData.ReportInputTaxCredit = objData.Amount * -1
                    End If

                Case objData.AccountID = mobjParams.RecdAccountID
                    If objData.Column = "C" Then
                        mobjParams.Collected += objData.Amount
                        objData.ReportTaxCollected = objData.Amount
                    Else
                        mobjParams.Collected -= objData.Amount
                        objData.ReportTaxCollected = objData.Amount * -1
                    End If

                ' For GST, every row of types I, K, F or J counts toward Sales, whether or not
                ' TaxUsed is set. Credits add and debits subtract.
                Case mobjParams.TaxType = mgrGXStatic.genmTaxRemittanceType.GST
                    'GST or Sales returns
                    If objData.TransactionDetailType = "I" Or objData.TransactionDetailType = "K" Or objData.TransactionDetailType = "F" Or objData.TransactionDetailType = "J" Then
                        If objData.Column = "C" Then
                            mobjParams.Sales += objData.Amount
                            objData.ReportSalesAndRevenue = objData.Amount
                        Else
                            mobjParams.Sales -= objData.Amount
                            objData.ReportSalesAndRevenue = objData.Amount * -1
                        End If
                    End If

                ' Reached only for PST: rows need TaxUsed "Y" and type I, K or F, so type J is
                ' left out. Rows matching no case change neither the totals nor their report
                ' fields.
                Case (objData.TaxUsed = "Y" And (objData.TransactionDetailType = "I" Or objData.TransactionDetailType = "K" Or objData.TransactionDetailType = "F"))
                    'GST or Sales returns
                    If objData.Column = "C" Then
                        mobjParams.Sales += objData.Amount
                        objData.ReportSalesAndRevenue = objData.Amount
                    Else
                        mobjParams.Sales -= objData.Amount
                        objData.ReportSalesAndRevenue = objData.Amount * -1
                    End If

            End Select

        Next objData

        Return True

    End Function

    ''' <summary>
    ''' Takes the next number after the last remittance of this tax type in the current fiscal year,
    ''' e.g. a last number of 4 gives 5. ProcessTaxRemittance builds the transaction header and
    ''' details, and if it fails nothing is saved. The remittance record, header, details and detail
    ''' ID list are then saved together, and False is returned if that insert fails.
    ''' </summary>
    Public Function RecordReturn(ByVal strContactID As String, _
                                 ByVal strInternalNotes As String) As Boolean

        Dim mobjTaxRemittance As clsGXTaxRemittances
        Dim mobjTransactionsProcess As mgrGXTransactionsProcess
        Dim intRemitNumber As Integer

        intRemitNumber = mgrGXTaxRemittances.GetLastRemitNumberCurrentFiscal(mobjParams.TaxType) + 1

        mobjTransactionsProcess = New mgrGXTransactionsProcess

        If Not mobjTransactionsProcess.ProcessTaxRemittance(mobjParams.TaxType, _
                                                            intRemitNumber, _
                                                            mobjParams.EndDate, _
                                                            mobjParams.Paid, _
                                                            mobjParams.Collected, _
                                                            mobjParams.Net, _
                                                            strContactID, _
                                                            strInternalNotes) Then
            Return False
        End If

        'Update the Tax Remittance table
        mobjTaxRemittance = New clsGXTaxRemittances
        mobjTaxRemittance.TaxRemittanceNumber = intRemitNumber
        mobjTaxRemittance.StartDate = mobjParams.StartDate
        mobjTaxRemittance.StopDate = mobjParams.EndDate
        mobjTaxRemittance.RemittanceType = mobjParams.TaxType

        'Save the data and clean up when we are done.
        Dim blnReturnIsZero As Boolean = (mobjParams.Net = 0)
        If Not mgrGXTransactions.InsertTaxRemittanceTransaction(mobjParams.TaxType, blnReturnIsZero, mobjTaxRemittance, mobjTransactionsProcess.GetHeader, mobjTransactionsProcess.GetDetails, GetTransactionDetailIDList()) Then
            Return False
        End If

        Return True
    End Function

#Region "Return Returns"
    ''' <summary>
    ''' An empty document gets nothing appended. With a QC province the combined GST/QST form is
    ''' added for either tax type. Otherwise only GST adds a form, and PST adds none. The language
    ''' setting picks the English or French variant.
    ''' </summary>
    Public Sub AppendTaxReturn(ByVal docTax As SectionDocument)
        If docTax.Pages.Count = 0 Then
            Exit Sub
        End If

        Select Case True
            Case mgrGXBusinessInformation.Settings.Province = "QC"
                If prxLanguage.IsEnglish Then
                    AppendPages(docTax, GetGSTQSTReturnE)
                Else
                    AppendPages(docTax, GetGSTQSTReturnF)
                End If

            Case mobjParams.TaxType = mgrGXStatic.genmTaxRemittanceType.GST
                If prxLanguage.IsEnglish Then
                    AppendPages(docTax, GetGSTReturnE)
                Else
                    AppendPages(docTax, GetGSTReturnF)
                End If

        End Select
    End Sub

    Private Function GetGSTReturnE() As SectionDocument
        Dim rptGSTReturn As New rptGSTReturn
        With rptGSTReturn
            .line101Value = Format(mobjParams.Sales, "Fixed")
            .line103Value = Format(mobjParams.Collected, "Fixed")
            .line104Value = "0.00"
            .line105Value = Format(mobjParams.Collected, "Fixed")
            .line106Value = Format(mobjParams.Paid, "Fixed")
            .line107Value = "0.00"
            .line108Value = Format((mobjParams.Paid + 0), "Fixed")
            .line109Value = Format(mobjParams.Net, "Fixed")
            .line110Value = "0.00"
            .line111Value = "0.00"
            .line112Value = "0.00"
            .line113aValue = Format(mobjParams.Net, "Fixed")
            .line205Value = "0.00"
            .line405Value = "0.00"
            .line113bValue = "0.00"
            .line113cValue = Format(mobjParams.Net, "Fixed")
            If (mobjParams.Net < 0) Then
                .line114Value = Format(Math.Abs(mobjParams.Net), "Fixed")
                .line115Value = ""
            Else
                .line114Value = ""
                .line115Value = Format(mobjParams.Net, "Fixed")
            End If
            .ReturnDateFrom = mobjParams.StartDate.ToString("d")
            .ReturnDateTo = mobjParams.EndDate.ToString("d")
            .Run()
        End With

        Return rptGSTReturn.Document
    End Function

    ''' <summary>
    ''' Same line mapping as GetGSTReturnE, filled into the French report.
    ''' </summary>
    Private Function GetGSTReturnF() As SectionDocument
        Dim rptGSTReturn As New rptGSTReturnF
        With rptGSTReturn
            .line101Value = Format(mobjParams.Sales, "Fixed")
            .line103Value = Format(mobjParams.Collected, "Fixed")
            .line104Value = "0.00"
            .line105Value = Format(mobjParams.Collected, "Fixed")
            .line106Value = Format(mobjParams.Paid, "Fixed")
            .line107Value = "0.00"
            .line108Value = Format((mobjParams.Paid + 0), "Fixed")
            .line109Value = Format(mobjParams.Net, "Fixed")
            .line110Value = "0.00"
            .line111Value = "0.00"
            .line112Value = "0.00"
            .line113aValue = Format(mobjParams.Net, "Fixed")
            .line205Value = "0.00"
            .line405Value = "0.00"
            .line113bValue = "0.00"
            .line113cValue = Format(mobjParams.Net, "Fixed")
            If mobjParams.Net < 0 Then
                .line114Value = Format(Math.Abs(mobjParams.Net), "Fixed")
                .line115Value = ""
            Else
                .line114Value = ""
                .line115Value = Format(mobjParams.Net, "Fixed")
            End If
            .ReturnDateFrom = mobjParams.StartDate.ToString("d")
            .ReturnDateTo = mobjParams.EndDate.ToString("d")
            .Run()
        End With

        Return rptGSTReturn.Document
    End Function

    Private Function GetGSTQSTReturnE() As SectionDocument
        Dim rptQST As New rptQSTReturn
        Dim GSTParams As clsTaxRemitParams
        Dim QSTParams As clsTaxRemitParams
        If mobjParams.TaxType = mgrGXStatic.genmTaxRemittanceType.GST Then
            GSTParams = mobjParams
            QSTParams = New clsTaxRemitParams
        Else
            GSTParams = New clsTaxRemitParams
            QSTParams = mobjParams
        End If

        With rptQST
            If mobjParams.TaxType = mgrGXStatic.genmTaxRemittanceType.GST Then
                .line101Value = Format(GSTParams.Sales, "Fixed")
            Else
                .line101Value = Format(QSTParams.Sales, "Fixed")
            End If
            .line103Value = Format(GSTParams.Collected, "Fixed")
            .line104Value = "0.00"
            .line105Value = Format(GSTParams.Collected, "Fixed")
            .line106Value = Format(GSTParams.Paid, "Fixed")
            .line107Value = "0.00"
            .line108Value = Format((GSTParams.Paid + 0), "Fixed")
            .line109Value = Format(GSTParams.Net, "Fixed")
            .line110Value = "0.00"
            .line111Value = "0.00"
            .line112Value = "0.00"
            .line113Value = Format(GSTParams.Net, "Fixed")

            .line203Value = Format(QSTParams.Collected, "Fixed")
            .line204Value = "0.00"
            .line205Value = Format(QSTParams.Collected, "Fixed")
            .line206Value = Format(QSTParams.Paid, "Fixed")
            .line207Value = "0.00"
            .line208Value = Format((QSTParams.Paid + 0), "Fixed")
            .line209Value = Format(QSTParams.Net, "Fixed")
            .line210Value = "0.00"
            .line211Value = "0.00"
            .line212Value = "0.00"
            .line213Value = Format(QSTParams.Net, "Fixed")
            .ReturnDateGST = GSTParams.ReturnDateString
            .ReturnDateQST = QSTParams.ReturnDateString
            .Run()
        End With

        Return rptQST.Document
    End Function

    ''' <summary>
    ''' Same mapping as GetGSTQSTReturnE, filled into the French report.
    ''' </summary>
    Private Function GetGSTQSTReturnF() As SectionDocument
        Dim rptQST As New rptQSTReturnF
        Dim GSTParams As clsTaxRemitParams
        Dim QSTParams As clsTaxRemitParams
        If mobjParams.TaxType = mgrGXStatic.genmTaxRemittanceType.GST Then
            GSTParams = mobjParams
            QSTParams = New clsTaxRemitParams
        Else
            GSTParams = New clsTaxRemitParams
            QSTParams = mobjParams
        End If

        With rptQST
            If mobjParams.TaxType = mgrGXStatic.genmTaxRemittanceType.GST Then
                .line101Value = Format(GSTParams.Sales, "Fixed")
            Else
                .line101Value = Format(QSTParams.Sales, "Fixed")
            End If
            .line103Value = Format(GSTParams.Collected, "Fixed")
            .line104Value = "0.00"
            .line105Value = Format(GSTParams.Collected, "Fixed")
            .line106Value = Format(GSTParams.Paid, "Fixed")
            .line107Value = "0.00"
            .line108Value = Format((GSTParams.Paid + 0), "Fixed")
            .line109Value = Format(GSTParams.Net, "Fixed")
            .line110Value = "0.00"
            .line111Value = "0.00"
            .line112Value = "0.00"
            .line113Value = Format(GSTParams.Net, "Fixed")

            .line203Value = Format(QSTParams.Collected, "Fixed")
            .line204Value = "0.00"
            .line205Value = Format(QSTParams.Collected, "Fixed")
            .line206Value = Format(QSTParams.Paid, "Fixed")
            .line207Value = "0.00"
            .line208Value = Format((QSTParams.Paid + 0), "Fixed")
            .line209Value = Format(QSTParams.Net, "Fixed")
            .line210Value = "0.00"
            .line211Value = "0.00"
            .line212Value = "0.00"
            .line213Value = Format(QSTParams.Net, "Fixed")
            .ReturnDateGST = GSTParams.ReturnDateString
            .ReturnDateQST = QSTParams.ReturnDateString
            .Run()
        End With

        Return rptQST.Document
    End Function
#End Region

    ''' <summary>
    ''' Adds doc2's pages to the end of doc1 in order. A Nothing doc2 leaves doc1 unchanged.
    ''' </summary>
    Private Sub AppendPages(ByVal doc1 As SectionDocument, ByVal doc2 As SectionDocument)
        If doc2 Is Nothing Then Exit Sub

        For intIndex As Integer = 0 To doc2.Pages.Count - 1
            doc1.Pages.Add(doc2.Pages(intIndex))
        Next

    End Sub
End Class

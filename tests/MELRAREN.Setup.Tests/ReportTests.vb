Imports GrapeCity.ActiveReports.SectionReportModel

''' <summary>
''' The reports: Avery 8160 contact labels, the accountant's copy import report and
''' the one-digit-per-box amounts of the RL-1 summary and Quebec deductions forms.
''' </summary>
Public Class ReportTests

    <Fact>
    Public Sub LabelsMoveTheCityLineUpUnderMissingAddressLines()
        Using objFile As New NewDataFile
            Dim rpt As New rptContactLabel8160
            ' A blank place holder first, as a later starting label puts there.
            rpt.agxDataSource = New List(Of clsLinqLabels) From {New clsLinqLabels, New clsLinqLabels With {.Name = "Prairie Co-op", .City = "Regina", .Province = "SK", .PostalCode = "S4P 1A1"}}
            rpt.agxRun()
            Assert.Equal(1, rpt.agxDocument.Pages.Count)
            Assert.Equal("Regina  SK  S4P 1A1", rpt.lblCityProvCode.Text)
            Assert.Equal(rpt.txtAddress1.Top, rpt.lblCityProvCode.Top)
        End Using
    End Sub

    <Fact>
    Public Sub AccountantSyncReportPrintsItsNotesOnlyWhenThereAreSome()
        Using objFile As New NewDataFile
            For Each strNotes As String In {"Check the GST claim", ""}
                Dim rpt As New rptAccountantSyncReport With {.DataSource = New List(Of clsGXSynchronizationLog), .AccountantNotes = strNotes}
                rpt.Run()
                Assert.Equal(1, rpt.Document.Pages.Count)
                Assert.Equal(strNotes <> "", rpt.Sections.OfType(Of ReportFooter)().Single().Visible)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub AmountsTakeOneBoxADigitAndKeepTheLastDollarDigits()
        Using objFile As New NewDataFile
            Dim rptMoney As New rptRL1Summary_SubMoney(1234.567D, 0.1F, 0.18F)
            rptMoney.Run()
            Dim lstLabels As List(Of Label) = rptMoney.Sections.OfType(Of Detail)().Single().Controls.OfType(Of Label)().ToList()
            Assert.Equal("123457", String.Concat(lstLabels.Where(Function(x) x.Visible).Select(Function(x) x.Text)))
            Assert.Equal(0.78F, rptMoney.TotalWidth, 4)
            ' The cents sit past the decimal gap.
            Assert.Equal(0.58F, lstLabels(4).Left, 4)

            ' 13 dollar digits: the 10 boxes keep the last ten.
            Dim rptNumber As New rptQuebecDeductionsSubNumber(1234567890123.45D, 0.1F, 0.2F)
            rptNumber.Run()
            Assert.Equal("456789012345", String.Concat(rptNumber.Sections.OfType(Of Detail)().Single().Controls.OfType(Of Label)().Select(Function(x) x.Text)))
            Assert.Equal(1.4F, rptNumber.TotalWidth, 4)
        End Using
    End Sub

End Class

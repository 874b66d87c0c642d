' Lays out a cheque before printing, using the cheque template held in mobjChequeTemplate and the
' transaction in mobjTransaction. Each main field's X coordinate is the template's X value times
' PrintWidth, and its Y is the template's Y value times the ReportHeader height. The date labels
' and the dollar sign are then placed at fixed offsets from the fields that were already moved.
' Flags on the report, the transaction and the template then choose which group sections, the
' reprint marker and the date labels are visible.
Partial Friend Class rptChequeQuicken11
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Needs mobjChequeTemplate and mobjTransaction to be set before it is called, since both are
    ''' read without a null check. For example, AmountX 0.5 with PrintWidth 8 gives X = 4, and
    ''' AmountY 0.25 with header height 3 gives Y = 0.75.
    ''' </summary>
    Private Sub SetFields()

        ' Each value is converted to Single, multiplied, then passed through Decimal and back to
        ' Single before it becomes a PointF coordinate.
        Me.txtChequeAmount.Location = New System.Drawing.PointF(CSng(CDec(CSng(mobjChequeTemplate.AmountX) * Me.PrintWidth)), CSng(CDec(CSng(mobjChequeTemplate.AmountY) * ReportHeader.Height)))
        Me.txtChequeAmountWords.Location = New System.Drawing.PointF(CSng(CDec(CSng(mobjChequeTemplate.AmountWordsX) * Me.PrintWidth)), CSng(CDec(CSng(mobjChequeTemplate.AmountWordsY) * ReportHeader.Height)))
        Me.txtCompanyInfo.Location = New System.Drawing.PointF(CSng(CDec(CSng(mobjChequeTemplate.BusinessInformationX) * Me.PrintWidth)), CSng(CDec(CSng(mobjChequeTemplate.BusinessInformationY) * ReportHeader.Height)))
        Me.txtChequeNumber.Location = New System.Drawing.PointF(CSng(CDec(CSng(mobjChequeTemplate.ChequeNumberX) * Me.PrintWidth)), CSng(CDec(CSng(mobjChequeTemplate.ChequeNumberY) * ReportHeader.Height)))
        Me.txtMemo.Location = New System.Drawing.PointF(CSng(CDec(CSng(mobjChequeTemplate.MemoX) * Me.PrintWidth)), CSng(CDec(CSng(mobjChequeTemplate.MemoY) * ReportHeader.Height)))
        Me.picLogo.Location = New System.Drawing.PointF(CSng(CDec(CSng(mobjChequeTemplate.CompanyLogoX) * Me.PrintWidth)), CSng(CDec(CSng(mobjChequeTemplate.CompanyLogoY) * ReportHeader.Height)))
        Me.txtPayeeInfo.Location = New System.Drawing.PointF(CSng(CDec(CSng(mobjChequeTemplate.PayeeInformationX) * Me.PrintWidth)), CSng(CDec(CSng(mobjChequeTemplate.PayeeInformationY) * ReportHeader.Height)))
        Me.txtSinglePayeeLine.Location = New System.Drawing.PointF(CSng(CDec(CSng(mobjChequeTemplate.SinglePayeeLineX) * Me.PrintWidth)), CSng(CDec(CSng(mobjChequeTemplate.SinglePayeeLineY) * ReportHeader.Height)))

        ' The eight date boxes each get their own template coordinates, so they can be spread
        ' apart, such as one box per date character.
        Me.txtDate1.Location = New System.Drawing.PointF(CSng(CDec(CSng(mobjChequeTemplate.Date1X) * Me.PrintWidth)), CSng(CDec(CSng(mobjChequeTemplate.Date1Y) * ReportHeader.Height)))
        Me.txtDate2.Location = New System.Drawing.PointF(CSng(CDec(CSng(mobjChequeTemplate.Date2X) * Me.PrintWidth)), CSng(CDec(CSng(mobjChequeTemplate.Date2Y) * ReportHeader.Height)))
        Me.txtDate3.Location = New System.Drawing.PointF(CSng(CDec(CSng(mobjChequeTemplate.Date3X) * Me.PrintWidth)), CSng(CDec(CSng(mobjChequeTemplate.Date3Y) * ReportHeader.Height)))
        Me.txtDate4.Location = New System.Drawing.PointF(CSng(CDec(CSng(mobjChequeTemplate.Date4X) * Me.PrintWidth)), CSng(CDec(CSng(mobjChequeTemplate.Date4Y) * ReportHeader.Height)))
        Me.txtDate5.Location = New System.Drawing.PointF(CSng(CDec(CSng(mobjChequeTemplate.Date5X) * Me.PrintWidth)), CSng(CDec(CSng(mobjChequeTemplate.Date5Y) * ReportHeader.Height)))
        Me.txtDate6.Location = New System.Drawing.PointF(CSng(CDec(CSng(mobjChequeTemplate.Date6X) * Me.PrintWidth)), CSng(CDec(CSng(mobjChequeTemplate.Date6Y) * ReportHeader.Height)))
        Me.txtDate7.Location = New System.Drawing.PointF(CSng(CDec(CSng(mobjChequeTemplate.Date7X) * Me.PrintWidth)), CSng(CDec(CSng(mobjChequeTemplate.Date7Y) * ReportHeader.Height)))
        Me.txtDate8.Location = New System.Drawing.PointF(CSng(CDec(CSng(mobjChequeTemplate.Date8X) * Me.PrintWidth)), CSng(CDec(CSng(mobjChequeTemplate.Date8Y) * ReportHeader.Height)))

        ' This line must stay after the date boxes are placed, because it reads txtDate1's new
        ' location. The label sits 0.48 to the left of that box and 0.163 below its top.
        Me.txtDateLabel.Location = New System.Drawing.PointF(Me.txtDate1.Location.X - 0.48F, Me.txtDate1.Location.Y + 0.163F)

        ' Every per-box label takes the X of its own date box but the Y of txtDate1 plus 0.187.
        ' This keeps the labels in a single row even when Date2 to Date8 have different template Y
        ' values.
        Me.txtDateLabel1.Location = New System.Drawing.PointF(Me.txtDate1.Location.X, Me.txtDate1.Location.Y + 0.187F)
        Me.txtDateLabel2.Location = New System.Drawing.PointF(Me.txtDate2.Location.X, Me.txtDate1.Location.Y + 0.187F)
        Me.txtDateLabel3.Location = New System.Drawing.PointF(Me.txtDate3.Location.X, Me.txtDate1.Location.Y + 0.187F)
        Me.txtDateLabel4.Location = New System.Drawing.PointF(Me.txtDate4.Location.X, Me.txtDate1.Location.Y + 0.187F)
        Me.txtDateLabel5.Location = New System.Drawing.PointF(Me.txtDate5.Location.X, Me.txtDate1.Location.Y + 0.187F)
        Me.txtDateLabel6.Location = New System.Drawing.PointF(Me.txtDate6.Location.X, Me.txtDate1.Location.Y + 0.187F)
        Me.txtDateLabel7.Location = New System.Drawing.PointF(Me.txtDate7.Location.X, Me.txtDate1.Location.Y + 0.187F)
        Me.txtDateLabel8.Location = New System.Drawing.PointF(Me.txtDate8.Location.X, Me.txtDate1.Location.Y + 0.187F)

        ' Depends on the amount box already being moved. The sign goes 0.125 to the left of the
        ' box, on the same Y.
        Me.txtDollarSign.Location = New System.Drawing.PointF(Me.txtChequeAmount.Location.X - 0.125F, Me.txtChequeAmount.Location.Y)

        ' Only one group header/footer pair stays visible. Payroll hides pair 1, and anything else
        ' hides pair 2.
        If IsPayroll Then
            Me.GroupHeader1.Visible = False
            Me.GroupFooter1.Visible = False
        Else
            Me.GroupHeader2.Visible = False
            Me.GroupFooter2.Visible = False
        End If

        ' This only turns the page footer and reprint marker on. Nothing here turns them off for a
        ' cheque that has not been printed before.
        If mobjTransaction.HasBeenPrinted Then
            Me.PageFooter.Visible = True
            Me.txtReprint.Visible = True
        End If

        ' A single template flag shows or hides all nine date labels together.
        If mobjChequeTemplate.ShowDateFormat Then
            Me.txtDateLabel.Visible = True
            Me.txtDateLabel1.Visible = True
            Me.txtDateLabel2.Visible = True
            Me.txtDateLabel3.Visible = True
            Me.txtDateLabel4.Visible = True
            Me.txtDateLabel5.Visible = True
            Me.txtDateLabel6.Visible = True
            Me.txtDateLabel7.Visible = True
            Me.txtDateLabel8.Visible = True

        Else
            Me.txtDateLabel.Visible = False
            Me.txtDateLabel1.Visible = False
            Me.txtDateLabel2.Visible = False
            Me.txtDateLabel3.Visible = False
            Me.txtDateLabel4.Visible = False
            Me.txtDateLabel5.Visible = False
            Me.txtDateLabel6.Visible = False
            Me.txtDateLabel7.Visible = False
            Me.txtDateLabel8.Visible = False
        End If
    End Sub


End Class

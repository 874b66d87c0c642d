' Positions the cheque's printed fields on the page from a cheque template and sets which report
' sections and labels show. Each field's spot is the template's fractional X and Y, scaled by the
' report's print width and by GroupHeader3's height, so the same template follows any page size.
' Date format labels and the dollar sign are then placed by fixed offsets from fields already
' moved. Flags on the template and transaction and IsPayroll choose which sections and labels are
' visible.
Partial Friend Class rptChequeSettler11
    Inherits GrapeCity.ActiveReports.SectionReport

    Private Sub SetFields()

        ' The template holds positions as fractions. For example, AmountX 0.75 with PrintWidth 8
        ' gives X 6, and AmountY 0.2 with a GroupHeader3 height of 3 gives Y 0.6. Every field
        ' below is placed the same way, so a change to GroupHeader3's height shifts all of them
        ' vertically.
        txtChequeAmount.Location = New PointF(CDec(mobjChequeTemplate.AmountX * MyBase.PrintWidth), CDec(mobjChequeTemplate.AmountY * GroupHeader3.Height))

        txtChequeAmountWords.Location = New PointF(CDec(mobjChequeTemplate.AmountWordsX * MyBase.PrintWidth), CDec(mobjChequeTemplate.AmountWordsY * GroupHeader3.Height))

        txtCompanyInfo.Location = New PointF(CDec(mobjChequeTemplate.BusinessInformationX * MyBase.PrintWidth), CDec(mobjChequeTemplate.BusinessInformationY * GroupHeader3.Height))

        txtChequeNumber.Location = New PointF(CDec(mobjChequeTemplate.ChequeNumberX * MyBase.PrintWidth), CDec(mobjChequeTemplate.ChequeNumberY * GroupHeader3.Height))

        txtMemo.Location = New PointF(CDec(mobjChequeTemplate.MemoX * MyBase.PrintWidth), CDec(mobjChequeTemplate.MemoY * GroupHeader3.Height))

        picLogo.Location = New PointF(CDec(mobjChequeTemplate.CompanyLogoX * MyBase.PrintWidth), CDec(mobjChequeTemplate.CompanyLogoY * GroupHeader3.Height))

        txtPayeeInfo.Location = New PointF(CDec(mobjChequeTemplate.PayeeInformationX * MyBase.PrintWidth), CDec(mobjChequeTemplate.PayeeInformationY * GroupHeader3.Height))

        txtSinglePayeeLine.Location = New PointF(CDec(mobjChequeTemplate.SinglePayeeLineX * MyBase.PrintWidth), CDec(mobjChequeTemplate.SinglePayeeLineY * GroupHeader3.Height))

        txtDate1.Location = New PointF(CDec(mobjChequeTemplate.Date1X * MyBase.PrintWidth), CDec(mobjChequeTemplate.Date1Y * GroupHeader3.Height))

        txtDate2.Location = New PointF(CDec(mobjChequeTemplate.Date2X * MyBase.PrintWidth), CDec(mobjChequeTemplate.Date2Y * GroupHeader3.Height))

        txtDate3.Location = New PointF(CDec(mobjChequeTemplate.Date3X * MyBase.PrintWidth), CDec(mobjChequeTemplate.Date3Y * GroupHeader3.Height))

        txtDate4.Location = New PointF(CDec(mobjChequeTemplate.Date4X * MyBase.PrintWidth), CDec(mobjChequeTemplate.Date4Y * GroupHeader3.Height))

        txtDate5.Location = New PointF(CDec(mobjChequeTemplate.Date5X * MyBase.PrintWidth), CDec(mobjChequeTemplate.Date5Y * GroupHeader3.Height))

        txtDate6.Location = New PointF(CDec(mobjChequeTemplate.Date6X * MyBase.PrintWidth), CDec(mobjChequeTemplate.Date6Y * GroupHeader3.Height))

        txtDate7.Location = New PointF(CDec(mobjChequeTemplate.Date7X * MyBase.PrintWidth), CDec(mobjChequeTemplate.Date7Y * GroupHeader3.Height))

        txtDate8.Location = New PointF(CDec(mobjChequeTemplate.Date8X * MyBase.PrintWidth), CDec(mobjChequeTemplate.Date8Y * GroupHeader3.Height))

        ' This must run after txtDate1 is moved, because it reads txtDate1's new location. The
        ' label sits 0.48 to the left of the first date box and 0.163 below it.
        txtDateLabel.Location = New PointF(txtDate1.Location.X - 0.48F, txtDate1.Location.Y + 0.163F)

        ' Each label takes the X of its own date box, but all of them use txtDate1's Y plus 0.187.
        ' The labels therefore stay in one row even when the template gives the date boxes
        ' different Y values.
        txtDateLabel1.Location = New PointF(txtDate1.Location.X, txtDate1.Location.Y + 0.187F)
        txtDateLabel2.Location = New PointF(txtDate2.Location.X, txtDate1.Location.Y + 0.187F)
        txtDateLabel3.Location = New PointF(txtDate3.Location.X, txtDate1.Location.Y + 0.187F)
        txtDateLabel4.Location = New PointF(txtDate4.Location.X, txtDate1.Location.Y + 0.187F)
        txtDateLabel5.Location = New PointF(txtDate5.Location.X, txtDate1.Location.Y + 0.187F)
        txtDateLabel6.Location = New PointF(txtDate6.Location.X, txtDate1.Location.Y + 0.187F)
        txtDateLabel7.Location = New PointF(txtDate7.Location.X, txtDate1.Location.Y + 0.187F)
        txtDateLabel8.Location = New PointF(txtDate8.Location.X, txtDate1.Location.Y + 0.187F)
        ' The dollar sign is kept 0.125 to the left of the amount, on the same line, so it follows
        ' wherever the template puts the amount.
        txtDollarSign.Location = New PointF(txtChequeAmount.Location.X - 0.125F, txtChequeAmount.Location.Y)

        ' Each branch hides one group header and footer pair. Payroll cheques keep group 2, and
        ' all others keep group 1.
        If IsPayroll Then
            GroupHeader1.Visible = False
            GroupFooter1.Visible = False
        Else
            GroupHeader2.Visible = False
            GroupFooter2.Visible = False
        End If

        ' This only turns the page footer and reprint text on. Nothing here hides them, so an
        ' unprinted transaction keeps whatever visibility they already had.
        If mobjTransaction.HasBeenPrinted Then
            PageFooter.Visible = True
            txtReprint.Visible = True
        End If

        ' Both branches set all nine date labels, so their visibility always matches the template
        ' flag.
        If mobjChequeTemplate.ShowDateFormat Then
            txtDateLabel.Visible = True
            txtDateLabel1.Visible = True
            txtDateLabel2.Visible = True
            txtDateLabel3.Visible = True
            txtDateLabel4.Visible = True
            txtDateLabel5.Visible = True
            txtDateLabel6.Visible = True
            txtDateLabel7.Visible = True
            txtDateLabel8.Visible = True
        Else
            txtDateLabel.Visible = False
            txtDateLabel1.Visible = False
            txtDateLabel2.Visible = False
            txtDateLabel3.Visible = False
            txtDateLabel4.Visible = False
            txtDateLabel5.Visible = False
            txtDateLabel6.Visible = False
            txtDateLabel7.Visible = False
            txtDateLabel8.Visible = False
        End If
    End Sub

End Class

' Drives two wizard steps on one form. The vacation step uses one group of radio buttons to choose
' zero to three rate tiers, which shows the matching panels and fills in their rate and year
' fields. A second pair of radio buttons switches the rates between weeks and percent: it converts
' the current values on a 52-week basis, then changes the field formats and labels to match. The
' TD1 step fills fourteen factor fields, federal plus thirteen provincial and territorial codes,
' from mgrCRA for the current fiscal year. It also applies the input formats to both the factor
' and the amount fields, can lock every one of them, and hands saving to TD1ApplyIndex.
Partial Class frmPayrollWizard
    Inherits frmBase

    Private Sub optRates_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optRates1.CheckedChanged,
                                                                                                  optRates2.CheckedChanged,
                                                                                                  optRates3.CheckedChanged,
                                                                                                  optRates0.CheckedChanged
        ' CheckedChanged fires for the button being cleared as well as the one being set, so only
        ' the newly checked button does any work.
        If DirectCast(sender, RadioButton).Checked = True Then
            ' Zero tiers hides the label and all three panels and zeroes every rate and year
            ' field.
            If sender Is optRates0 Then
                lblEmployeesReceive.Visible = False
                pnlVac1.Visible = False
                pnlVac2.Visible = False
                pnlVac3.Visible = False
                ctxtRate1.Value() = 0
                ctxtRate2.Value() = 0
                ctxtRate3.Value() = 0
                ctxtYear1.Value() = 0
                ctxtYear2.Value() = 0
                ctxtYear3.Value() = 0
            ElseIf sender Is optRates1 Then
                lblEmployeesReceive.Visible = True
                pnlVac1.Visible = True
                pnlVac2.Visible = False
                pnlVac3.Visible = False
                If CDec(ctxtRate1.Value()) = 0 Then ctxtRate1.Value() = 1
                ctxtRate2.Value() = 0
                ctxtRate3.Value() = 0
                ctxtYear2.Value() = 0
                ctxtYear3.Value() = 0
            ElseIf sender Is optRates2 Then
                lblEmployeesReceive.Visible = True
                pnlVac1.Visible = True
                pnlVac2.Visible = True
                pnlVac3.Visible = False
                If CDec(ctxtRate1.Value()) = 0 Then ctxtRate1.Value() = 1
                If CDec(ctxtRate2.Value()) = 0 Then ctxtRate2.Value() = 1
                ctxtRate3.Value() = 0
                ctxtYear3.Value() = 0
            ElseIf sender Is optRates3 Then
                lblEmployeesReceive.Visible = True
                pnlVac1.Visible = True
                pnlVac2.Visible = True
                pnlVac3.Visible = True
                If CDec(ctxtRate1.Value()) = 0 Then ctxtRate1.Value() = 1
                If CDec(ctxtRate2.Value()) = 0 Then ctxtRate2.Value() = 1
                If CDec(ctxtRate3.Value()) = 0 Then ctxtRate3.Value() = 1         'just show all values
            End If
        End If
    End Sub

    Private Sub optWeeks_CheckedChanged(sender As System.Object, e As System.EventArgs) _
                                       Handles optWeeks.CheckedChanged, optPercent.CheckedChanged
        ' Both buttons raise this event on a switch, and the guard keeps the conversion from
        ' running twice.
        If DirectCast(sender, RadioButton).Checked = True Then
            ' A null field stays 0 here, so an empty rate comes back as 0 after the switch.
            Dim d1 As Decimal = 0
            Dim d2 As Decimal = 0
            Dim d3 As Decimal = 0
            ' Percent to whole weeks: the rate times 52, over 100, rounded by CInt, which rounds
            ' halves to even. For example, 4 gives 2.08 and becomes 2, and 12.5 gives 6.5 and
            ' becomes 6.
            If optWeeks.Checked Then
                If Not ctxtRate1.ValueIsDbNull Then d1 = CInt((CDec(ctxtRate1.Value) * 52) / 100)
                If Not ctxtRate2.ValueIsDbNull Then d2 = CInt((CDec(ctxtRate2.Value) * 52) / 100)
                If Not ctxtRate3.ValueIsDbNull Then d3 = CInt((CDec(ctxtRate3.Value) * 52) / 100)
                ' The format is reapplied with arguments different from those used for percent, so
                ' the field accepts the new unit.
                ctxtRate1.agxNumberFmt(2, 0, 1, 51, "0")
                ctxtRate2.agxNumberFmt(2, 0, 1, 51, "0")
                ctxtRate3.agxNumberFmt(2, 0, 1, 51, "0")
                lblRate1.Text = utlMsg.GetString(-513153561, "", "", "")
                lblRate2.Text = utlMsg.GetString(-513153561, "", "", "")
                lblRate3.Text = utlMsg.GetString(-513153561, "", "", "")
            Else
                ' Weeks to percent, kept to two decimals. For example, 2 weeks gives 2 / 52 * 100
                ' = 3.846..., which is rounded to 3.85.
                If Not ctxtRate1.ValueIsDbNull Then d1 = Math.Round(((CDec(ctxtRate1.Value) / 52) * 100), 2, MidpointRounding.AwayFromZero)
                If Not ctxtRate2.ValueIsDbNull Then d2 = Math.Round(((CDec(ctxtRate2.Value) / 52) * 100), 2, MidpointRounding.AwayFromZero)
                If Not ctxtRate3.ValueIsDbNull Then d3 = Math.Round(((CDec(ctxtRate3.Value) / 52) * 100), 2, MidpointRounding.AwayFromZero)
                ' Percent fields get a two-decimal format in place of the whole-number one used
                ' for weeks.
                ctxtRate1.agxNumberFmt(2, 2, 0.01D, 99.99D, "0")
                ctxtRate2.agxNumberFmt(2, 2, 0.01D, 99.99D, "0")
                ctxtRate3.agxNumberFmt(2, 2, 0.01D, 99.99D, "0")
                lblRate1.Text = utlMsg.GetString(1113373363, "", "", "")
                lblRate2.Text = utlMsg.GetString(1113373363, "", "", "")
                lblRate3.Text = utlMsg.GetString(1113373363, "", "", "")
            End If
            ' The values were read into d1 to d3 before the formats changed and are written back
            ' only now, so each conversion starts from the old unit's number.
            ctxtRate1.Value = d1
            ctxtRate2.Value = d2
            ctxtRate3.Value = d3
        End If
    End Sub

    ''' <summary>
    ''' The factors are looked up by the calendar year in which the current fiscal year ends.
    ''' </summary>
    Private Sub TD1SetDefaults()
        Dim fy As clsGXFiscalYears = mgrGXFiscalYears.GetCurrentFiscalYear()
        ' The federal factor has its own lookup and takes no region code.
        ctxtFD_F.Value = mgrCRA.GetIndexFactorFederal(fy.FiscalYearEnd.Year)
        ctxtBC_F.Value = mgrCRA.GetIndexFactor("BC", fy.FiscalYearEnd.Year)
        ctxtAB_F.Value = mgrCRA.GetIndexFactor("AB", fy.FiscalYearEnd.Year)
        ctxtSK_F.Value = mgrCRA.GetIndexFactor("SK", fy.FiscalYearEnd.Year)
        ctxtMB_F.Value = mgrCRA.GetIndexFactor("MB", fy.FiscalYearEnd.Year)
        ctxtON_F.Value = mgrCRA.GetIndexFactor("ON", fy.FiscalYearEnd.Year)
        ctxtQC_F.Value = mgrCRA.GetIndexFactor("QC", fy.FiscalYearEnd.Year)
        ctxtNS_F.Value = mgrCRA.GetIndexFactor("NS", fy.FiscalYearEnd.Year)
        ctxtNB_F.Value = mgrCRA.GetIndexFactor("NB", fy.FiscalYearEnd.Year)
        ctxtPE_F.Value = mgrCRA.GetIndexFactor("PE", fy.FiscalYearEnd.Year)
        ' This field is filled from the "NL" code.
        ctxtNF_F.Value = mgrCRA.GetIndexFactor("NL", fy.FiscalYearEnd.Year)
        ctxtYT_F.Value = mgrCRA.GetIndexFactor("YT", fy.FiscalYearEnd.Year)
        ctxtNT_F.Value = mgrCRA.GetIndexFactor("NT", fy.FiscalYearEnd.Year)
        ctxtNU_F.Value = mgrCRA.GetIndexFactor("NU", fy.FiscalYearEnd.Year)
    End Sub

    ''' <summary>
    ''' Each factor field (_F) gets the same numeric format, and each amount field (_A) gets the
    ''' same currency format, for all fourteen regions.
    ''' </summary>
    Private Sub TD1MaskSet()
        ctxtFD_F.agxNumberFmt(1, 4, 0, 9.9999D, "0")
        ctxtBC_F.agxNumberFmt(1, 4, 0, 9.9999D, "0")
        ctxtAB_F.agxNumberFmt(1, 4, 0, 9.9999D, "0")
        ctxtSK_F.agxNumberFmt(1, 4, 0, 9.9999D, "0")
        ctxtMB_F.agxNumberFmt(1, 4, 0, 9.9999D, "0")
        ctxtON_F.agxNumberFmt(1, 4, 0, 9.9999D, "0")
        ctxtQC_F.agxNumberFmt(1, 4, 0, 9.9999D, "0")
        ctxtNS_F.agxNumberFmt(1, 4, 0, 9.9999D, "0")
        ctxtNB_F.agxNumberFmt(1, 4, 0, 9.9999D, "0")
        ctxtPE_F.agxNumberFmt(1, 4, 0, 9.9999D, "0")
        ctxtNF_F.agxNumberFmt(1, 4, 0, 9.9999D, "0")
        ctxtYT_F.agxNumberFmt(1, 4, 0, 9.9999D, "0")
        ctxtNT_F.agxNumberFmt(1, 4, 0, 9.9999D, "0")
        ctxtNU_F.agxNumberFmt(1, 4, 0, 9.9999D, "0")

        ctxtFD_A.agxNumberFmtCurrency(0, 9999.99D, False, "0")
        ctxtBC_A.agxNumberFmtCurrency(0, 9999.99D, False, "0")
        ctxtAB_A.agxNumberFmtCurrency(0, 9999.99D, False, "0")
        ctxtSK_A.agxNumberFmtCurrency(0, 9999.99D, False, "0")
        ctxtMB_A.agxNumberFmtCurrency(0, 9999.99D, False, "0")
        ctxtON_A.agxNumberFmtCurrency(0, 9999.99D, False, "0")
        ctxtQC_A.agxNumberFmtCurrency(0, 9999.99D, False, "0")
        ctxtNS_A.agxNumberFmtCurrency(0, 9999.99D, False, "0")
        ctxtNB_A.agxNumberFmtCurrency(0, 9999.99D, False, "0")
        ctxtPE_A.agxNumberFmtCurrency(0, 9999.99D, False, "0")
        ctxtNF_A.agxNumberFmtCurrency(0, 9999.99D, False, "0")
        ctxtYT_A.agxNumberFmtCurrency(0, 9999.99D, False, "0")
        ctxtNT_A.agxNumberFmtCurrency(0, 9999.99D, False, "0")
        ctxtNU_A.agxNumberFmtCurrency(0, 9999.99D, False, "0")
    End Sub

    ''' <summary>
    ''' Disables all twenty-eight factor and amount fields that TD1MaskSet formats, with the federal
    ''' pair last.
    ''' </summary>
    Private Sub TD1DisableAllEntry()
        ctxtBC_F.Enabled = False
        ctxtAB_F.Enabled = False
        ctxtSK_F.Enabled = False
        ctxtMB_F.Enabled = False
        ctxtON_F.Enabled = False
        ctxtQC_F.Enabled = False
        ctxtNS_F.Enabled = False
        ctxtNB_F.Enabled = False
        ctxtPE_F.Enabled = False
        ctxtNF_F.Enabled = False
        ctxtYT_F.Enabled = False
        ctxtNT_F.Enabled = False
        ctxtNU_F.Enabled = False

        ctxtBC_A.Enabled = False
        ctxtAB_A.Enabled = False
        ctxtSK_A.Enabled = False
        ctxtMB_A.Enabled = False
        ctxtON_A.Enabled = False
        ctxtQC_A.Enabled = False
        ctxtNS_A.Enabled = False
        ctxtNB_A.Enabled = False
        ctxtPE_A.Enabled = False
        ctxtNF_A.Enabled = False
        ctxtYT_A.Enabled = False
        ctxtNT_A.Enabled = False
        ctxtNU_A.Enabled = False

        ctxtFD_F.Enabled = False
        ctxtFD_A.Enabled = False
    End Sub

    ''' <summary>
    ''' Saving this step is done entirely by TD1ApplyIndex.
    ''' </summary>
    Private Sub btnTD1Save_Click(sender As System.Object, e As System.EventArgs) Handles btnTD1Save.Click

        TD1ApplyIndex()

    End Sub

End Class

Imports System.Reflection

''' <summary>
''' Taxes › Process GST/HST Return and Process PST Return as frmTransactionsProcessTax
''' runs them through mgrTaxRemit, and Taxes › Reports › GST: frmTaxRptDlg reprints a
''' processed return.
''' </summary>
Public Class TaxReturnTests

    Private Shared Function NewReturn(ByVal intType As mgrGXStatic.genmTaxRemittanceType) As mgrTaxRemit
        Dim objRemit As New mgrTaxRemit(intType, "")
        objRemit.Params.StartDate = New Date(2025, 1, 1)
        objRemit.Params.EndDate = New Date(2025, 3, 31)
        Return objRemit
    End Function

    ''' <summary>The cut-off typed on the return screen; the screen's return then holds its totals.</summary>
    Private Shared Function Cutoff(ByVal frm As frmTransactionsProcessTax, ByVal dtmCutoff As Date) As mgrTaxRemit
        frm.txtCutoffDate.AEValue = dtmCutoff
        GetType(frmTransactionsProcessTax).GetMethod("GetResults", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, Nothing)
        Return DirectCast(GetType(frmTransactionsProcessTax).GetField("mobjTaxRemit", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm), mgrTaxRemit)
    End Function

    ''' <summary>
    ''' On the return screen, a sale with 5.00 GST, a second with 2.50 and a purchase with 2.00
    ''' GST paid: the return's lines 101, 105, 108 and 109, its report and return pages, and the
    ''' posted remittance, after which the next return starts the day after the cut-off.
    ''' </summary>
    <Fact>
    Public Sub GSTReturnAddsUpTheTaxAndPostsTheRemittance()
        Using objFile As New NewDataFile
            Record("D", #2/1/2025#, 441000, 100D, 5D)
            Record("D", #2/15/2025#, 441000, 50D, 2.5D)
            Record("W", #3/1/2025#, 506000, 40D, 2D)

            Using frm As New frmTransactionsProcessTax
                Assert.True(frm.InitializeForm(mgrGXStatic.genmTaxRemittanceType.GST))
                Dim objRemit As mgrTaxRemit = Cutoff(frm, #3/31/2025#)
                Assert.Equal((150D, 7.5D, 2D, 5.5D), (objRemit.Params.Sales, objRemit.Params.Collected, objRemit.Params.Paid, objRemit.Params.Net))
                Assert.Equal(5.5D.ToString("c"), frm.lblNetTotal.Text)
                Dim str As String = PaperText(objRemit.GetTaxReport())
                Assert.Contains("Totals for GST Return" & vbLf & "150" & vbLf & "2" & vbLf & "7.5", str)
                Assert.Contains("5.50", str)      ' line 109 of the return page
                ' The screen's Record, past its confirmation.
                Assert.True(objRemit.RecordReturn(frm.bizContact.AEValue, ""), glbError.ErrorMessage)
            End Using
            Dim objReturn As clsGXTransactions = mgrGXTransactions.GetLastTransaction()
            Assert.Equal(("G", 5.5D), (objReturn.RemittanceType, objReturn.Amount))

            Using frm As New frmTransactionsProcessTax
                Assert.True(frm.InitializeForm(mgrGXStatic.genmTaxRemittanceType.GST))
                Assert.Equal(("1", #3/31/2025#.ToShortDateString), (frm.lblLastRemitNumber.Text, frm.lblLastRemitDate.Text))
            End Using
            Assert.False(NewReturn(mgrGXStatic.genmTaxRemittanceType.GST).ProcessTaxData())
            Assert.Equal(CInt(utlMsgBase.Transactions.ErDcNoTaxInPeriod), glbError.ErrorCode)
        End Using
    End Sub

    ''' <summary>
    ''' Notes typed on the return screen go with the return recorded there, not with the next one
    ''' recorded on the same screen (each dialog answered: the notes typed and OK, the confirmation Yes).
    ''' </summary>
    <Fact>
    Public Sub ReturnNotesDoNotGoWithTheNextReturn()
        Using objFile As New NewDataFile, frm As New frmTransactionsProcessTax, tmr As New Timer With {.Interval = 50}
            Record("D", #2/1/2025#, 441000, 100D, 5D)
            Record("D", #5/1/2025#, 441000, 200D, 10D)
            AddHandler tmr.Tick, Sub()
                                     For Each dlg As frmTransactionNotes In Application.OpenForms.OfType(Of frmTransactionNotes)().Where(Function(x) x.Visible).ToList()
                                         dlg.txtInternalNotes.agxText = "Paid early"
                                         dlg.btnOk.PerformClick()
                                     Next
                                     For Each dlg As frmMessageAutoSize In Application.OpenForms.OfType(Of frmMessageAutoSize)().Where(Function(x) x.Visible).ToList()
                                         dlg.DialogResult = DialogResult.Yes
                                     Next
                                 End Sub
            tmr.Start()
            Assert.True(frm.InitializeForm(mgrGXStatic.genmTaxRemittanceType.GST))
            frm.Show()
            frm.btnInternalNotes.PerformClick()
            Cutoff(frm, #3/31/2025#)
            frm.btnRecord.PerformClick()
            Assert.Equal((5D, "Paid early"), (mgrGXTransactions.GetLastTransaction().Amount, mgrGXTransactions.GetLastTransaction().InternalNotes))
            Cutoff(frm, #6/30/2025#)
            frm.btnRecord.PerformClick()
            Assert.Equal((10D, ""), (mgrGXTransactions.GetLastTransaction().Amount, If(mgrGXTransactions.GetLastTransaction().InternalNotes, "")))
        End Using
    End Sub

    ''' <summary>
    ''' In Saskatchewan a PST return counts only the sales that charged PST, and PST paid on a
    ''' purchase went into its cost; the net owing is posted as a PST remittance and the GST stays
    ''' unremitted.
    ''' </summary>
    <Fact>
    Public Sub PSTReturnCountsOnlyTheSalesThatChargedPST()
        Using objFile As New NewDataFile("SK")
            Record("D", #2/1/2025#, 441000, 100D, 5D, 6D)
            Record("D", #2/15/2025#, 441000, 80D, 4D)
            Record("W", #3/1/2025#, 506000, 50D, 2.5D, 3D)

            Dim objRemit As mgrTaxRemit = NewReturn(mgrGXStatic.genmTaxRemittanceType.PST)
            Assert.True(objRemit.ProcessTaxData(), glbError.ErrorMessage)
            Assert.Equal((100D, 6D, 0D, 6D), (objRemit.Params.Sales, objRemit.Params.Collected, objRemit.Params.Paid, objRemit.Params.Net))
            Assert.True(objRemit.RecordReturn(objRemit.Params.PaidContactID, ""), glbError.ErrorMessage)
            Assert.Equal(("S", 6D), (mgrGXTransactions.GetLastTransaction().RemittanceType, mgrGXTransactions.GetLastTransaction().Amount))
            Assert.True(mgrGXTaxRemittances.HasUnremitted(mgrGXStatic.genmTaxRemittanceType.GST, #3/31/2025#))
            Assert.False(mgrGXTaxRemittances.HasUnremitted(mgrGXStatic.genmTaxRemittanceType.PST, #3/31/2025#))
        End Using
    End Sub

    ''' <summary>In Quebec the QST (PST) return also gets the combined GST/QST return page, its QST lines filled.</summary>
    <Fact>
    Public Sub QuebecQSTReturnGetsTheCombinedReturnPage()
        Using objFile As New NewDataFile("QC")
            Record("D", #2/1/2025#, 441000, 100D, 5D, 9.98D)
            Dim objRemit As mgrTaxRemit = NewReturn(mgrGXStatic.genmTaxRemittanceType.PST)
            Assert.True(objRemit.ProcessTaxData(), glbError.ErrorMessage)
            Dim str As String = PaperText(objRemit.GetTaxReport())
            ' Lines 103 (GST, none) and 203 (QST 9.98) side by side on the return page.
            Assert.Contains("QST reporting period:", str)
            Assert.Contains("100 00" & vbLf & "0 00" & vbLf & "9 98", str)
        End Using
    End Sub

    ''' <summary>The GST report dialog lists the processed return and reprints its figures.</summary>
    <Fact>
    Public Sub ProcessedReturnIsReprintedWithItsFigures()
        Using objFile As New NewDataFile
            Record("D", #2/1/2025#, 441000, 300D, 15D)
            Dim objRemit As mgrTaxRemit = NewReturn(mgrGXStatic.genmTaxRemittanceType.GST)
            Assert.True(objRemit.ProcessTaxData(), glbError.ErrorMessage)
            Assert.True(objRemit.RecordReturn(objRemit.Params.PaidContactID, ""), glbError.ErrorMessage)
            Record("D", #2/2/2025#, 441000, 700D, 35D)

            Using dlg As New frmTaxRptDlg() With {.TaxType = mgrGXStatic.genmTaxRemittanceType.GST}
                Assert.True(dlg.InitializeForm(), glbError.ErrorMessage)
                Assert.True(dlg.Generate(), glbError.ErrorMessage)
                Dim str As String = PaperText(dlg)
                Assert.Contains("300.00", str)
                Assert.DoesNotContain("700.00", str)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Refused: a period with no tax to report, and a cut-off on or before an accountant's
    ''' copy's dividing date (or no cut-off at all).
    ''' </summary>
    <Fact>
    Public Sub EmptyPeriodsAndCutOffsOutsideTheFilesModeAreRefused()
        Using objFile As New NewDataFile
            Assert.False(NewReturn(mgrGXStatic.genmTaxRemittanceType.GST).ProcessTaxData())
            Assert.Equal(CInt(utlMsgBase.Transactions.ErDcNoTaxInPeriod), glbError.ErrorCode)

            Dim objRemit As mgrTaxRemit = NewReturn(mgrGXStatic.genmTaxRemittanceType.GST)
            Assert.False(objRemit.ValidateDate(glbConstants.cndtEmptyDate))
            Assert.Equal(CInt(utlMsgBase.Transactions.ErCutOffDateRequired), glbError.ErrorCode)
            mgrGXSystemSettings.Settings.DividerDate = #3/31/2025#
            Assert.False(objRemit.ValidateDate(#3/31/2025#))
            Assert.Equal(CInt(utlMsgBase.AccountantSync.ErDividerDateClient), glbError.ErrorCode)
            Assert.True(objRemit.ValidateDate(#4/1/2025#))
            ' An accountant's copy works up to the dividing date only.
            mgrGXSystemSettings.Settings.IsAccountantCopy = True
            Assert.False(objRemit.ValidateDate(#4/1/2025#))
            Assert.Equal(CInt(utlMsgBase.AccountantSync.ErDividerDateAccountant), glbError.ErrorCode)
            Assert.True(objRemit.ValidateDate(#3/31/2025#))
        End Using
    End Sub

End Class

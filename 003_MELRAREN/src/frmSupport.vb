Option Explicit On

Imports DevExpress.XtraEditors

Friend Class frmSupport

    ''' <summary>
    ''' This code does not use the security permissions manager ( Me.ScreenEnabled( etc.) 
    ''' because as part of support, any activity is permitted.  Therefore the frmSupport
    ''' screen called from mnuSystemSupport is always enabled.
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Sub ShowSupportOptions()
        Dim dlgSupportPassword As New frmGetText

        dlgSupportPassword.txtText.PasswordChar = "*"c
        ' The input is capped at the length of the expected text, so longer entries are cut off in
        ' the box before the comparison on the next line.
        If dlgSupportPassword.ShowDialog("", "SUPPORT_PASSWORD".Length, "Support Tools", "Password:") = DialogResult.OK Then
            If dlgSupportPassword.DialogText = "SUPPORT_PASSWORD" Then
                Dim frmSupport As New frmSupport
                frmSupport.ShowDialog()
            End If
        End If
    End Sub

    Private Sub frmHealthCheck_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.Resources.icoAnalyst
    End Sub

    Private Sub AgxButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHealthCheck.Click
        Dim blnHealth As Boolean
        ' On failure the message is read from glbError.
        If Not utlGXHealthCheck.HealthCheck(blnHealth) Then
            Me.txtResults.Text = glbError.ErrorMessage
        Else
            Me.txtResults.Text = "No errors!"
        End If
    End Sub

    Private Sub AgxButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFixPayrollRounding.Click
        FixPayrollRounding()
    End Sub

    Private Sub AgxButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFixHistoricalReverseOffset.Click
        FixHistoricalReverseOffset()
    End Sub

    Private Sub AgxButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFixAllHistoricalReverseOffsets.Click
        FixAllHistoricalReverseOffsets(False)
    End Sub

    Private Sub btnFixSafeHistoricalReverseOffsets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFixSafeHistoricalReverseOffsets.Click
        FixAllHistoricalReverseOffsets(True)
    End Sub

    Private Sub FixPayrollRounding()
        Dim strResult As String = String.Empty
        Dim lst As New List(Of String)

        ' Lists each transaction that has at least one detail amount with more than two decimals.
        lst = glbConnections.Connection.GetList(Of String)("SELECT DISTINCT [TransactionID] FROM [TransactionDetails] WHERE [Amount] <> Round([Amount], 2)", 0)

        'Get transaction details
        For Each lng As String In lst
            Dim tra As clsGXTransactions = mgrGXTransactions.GetByKey(lng)
            ' Only payroll transactions are changed; other listed transactions are skipped and not
            ' reported.
            If tra.ScreenEnteredWith = "PR" Then
                Dim decTotCredit As Decimal = 0, decTotDebit As Decimal = 0
                Dim detLNM As clsGXTransactionDetails = Nothing
                Dim lstDetails As List(Of clsGXTransactionDetails) = mgrGXTransactions.GetDetailsListForTransactionID(lng)

                For Each det As clsGXTransactionDetails In lstDetails
                    If det.Amount <> utlCmn.Round(det.Amount, 2) Then
                        det.Amount = utlCmn.Round(det.Amount, 2)
                    End If

                    ' The first matching case wins, so the "H" row is never added to the credit or
                    ' debit totals whatever its column.
                    Select Case True
                        Case det.DetailRowType = "H"
                            detLNM = det
                        Case det.Column = "C"
                            decTotCredit += det.Amount
                        Case det.Column = "D"
                            decTotDebit += det.Amount
                    End Select
                Next

                ' The header amount is set to balance the other rows, e.g. credits 100.00 and
                ' debits 60.00 with the header in "D" gives 40.00. A header column other than "C"
                ' or "D" leaves its amount as it was.
                Select Case detLNM.Column
                    Case "C"
                        detLNM.Amount = decTotDebit - decTotCredit
                    Case "D"
                        detLNM.Amount = decTotCredit - decTotDebit
                End Select

                ' Keeps the transaction's sign but takes the header's amount, e.g. -150.004 with a
                ' header of 150.00 becomes -150.00; a zero amount stays zero.
                tra.Amount = Math.Sign(tra.Amount) * detLNM.Amount

                mgrGXTransactions.UpdateTransaction(tra, lstDetails)

                strResult &= "Audit:       " & CStr(tra.AuditNumber) & vbCrLf & _
                             "Description: " & tra.Description & vbCrLf & _
                             "Amount:      " & CStr(tra.Amount) & vbCrLf & _
                             "ID:          " & tra.TransactionID & vbCrLf

                ' The cheque is updated separately, after the transaction update.
                strResult &= "Pay Cheque:  " & FixPayrollRoundingCheque(lng) & vbCrLf & vbCrLf
            End If
        Next

        If strResult = String.Empty Then strResult = "No payroll rounding errors found."
        Me.txtResults.Text = strResult
    End Sub

    Private Function FixPayrollRoundingCheque(ByVal strTransactionID As String) As String
        Dim chq As clsGXPayCheques = mgrGXPayCheques.GetByTransactionId(strTransactionID)
        Dim lst As List(Of clsGXPayChequeDetails) = mgrGXPayCheques.GetDetailsListByPayChequeID(chq.PayChequeID)

        Dim decDiff As Decimal = 0
        For Each det As clsGXPayChequeDetails In lst
            If det.DetailType = "P" Then
                If det.Amount <> utlCmn.Round(det.Amount, 2) Then
                    ' Collects the total rounding change of "P" details, e.g. 10.004 rounded to
                    ' 10.00 adds -0.004.
                    decDiff += utlCmn.Round(det.Amount, 2) - det.Amount
                    det.Amount = utlCmn.Round(det.Amount, 2)
                End If
            End If
        Next

        ' Gross and net move by the same total so the cheque still matches its rounded pay
        ' details.
        chq.GrossAmount += decDiff
        chq.NetAmount += decDiff
        mgrGXPayCheques.UpdatePayChequeAndDetails(chq, lst)

        FixPayrollRoundingCheque = chq.ChequeNumber
    End Function

    Private Sub FixHistoricalReverseOffset()
        Dim strResult As String = String.Empty
        Dim dlgGetText As New frmGetText

        If dlgGetText.ShowDialog("", 10, "Support Tools", "Audit number:") = Windows.Forms.DialogResult.OK Then
            ' Val reads leading digits only; text without them gives 0.
            Dim tra As clsGXTransactions = mgrGXTransactions.GetTransactionByAuditNumber(CInt(Val(dlgGetText.DialogText)))

            'Check if transaction was found.
            If tra Is Nothing Then
                MsgBox("Transaction not found")
                Exit Sub
            End If

            ' All four conditions must hold. And evaluates each one, so the fiscal year lookup
            ' runs even when an earlier condition fails.
            If Not (tra.IsOpeningBalance And _
               Not tra.TransactionIDBeingReversed = String.Empty And _
               Not tra.TransactionType = "O" And _
               tra.TransactionDate = mgrGXFiscalYears.GetFirstValidFiscalYear().FiscalYearBegin) Then
                MsgBox("Transaction is not a reversed historical")
                Exit Sub
            End If

            Dim lst As List(Of clsGXTransactionDetails) = mgrGXTransactions.GetDetailsListForTransactionID(tra.TransactionID)

            Try
                ' The offset is committed only when creation succeeds; the early exit leaves the
                ' database transaction without a commit.
                Using dbt As clsDbTransaction = glbConnections.Connection.CreateTransaction()
                    'Create a reverse offset of the reverse offset.
                    If Not mgrGXTransactions.CreateHistoricalOffsetPrivate(tra, lst) Then
                        glbError.ShowError()
                        Exit Sub
                    End If

                    dbt.Commit()
                End Using
            Catch ex As Exception
                glbError.SetError(ex, -1, "", "", "")
                glbError.ShowError()
                Exit Sub
            End Try

            'Notify subscribed forms.
            mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iTransactionRecorded)

            strResult &= "Audit:       " & CStr(tra.AuditNumber) & vbCrLf & _
                         "Description: " & tra.Description & vbCrLf & _
                         "Amount:      " & CStr(tra.Amount) & vbCrLf & _
                         "ID:          " & tra.TransactionID
            Me.txtResults.Text = strResult
        End If
    End Sub

    ''' <summary>
    ''' Fix all the historical entries that didn't get historically reverse offset without the
    ''' user having to click a million times.
    ''' There are two problems with the history offset add functionality altered back in 2013:
    '''   1.  Add the historical reverse offset, rather than the current offset of the originating
    '''       transaction in add historical reverse offset
    '''   2.  When a user picks "no" to "Do you want to create a new historical offset for this 
    '''       transaction", there is the possibility that the user inadvertently could create duplicate 
    '''       historical reverse offset entries.
    ''' This sub fixes the entries that were created in error by the functions in 2013 by creating a
    ''' result list of historical reverse offsets which are sequential (ie, an original, a reverse offset,
    ''' a reverse offset of the reverse offset and then finally if offsets were created that shouldn't have
    ''' been an offset of that offset.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FixAllHistoricalReverseOffsets(ByVal blnSafe As Boolean)
        'Problem 1
        'If 2013 data, check if reverse offset amount matches original amount... if they don't, reverse offset the reverse offset
        Dim intBeginningAudit As Integer = HistoricalOffsetsGetBeginningAudit()

        Dim lstHistoricalOffsetQuestionMarks As New List(Of Integer)
        Dim lstOffsetsFixed As New List(Of Integer)
        Dim lstOffsetsSkipped As New List(Of Integer)

        ' A zero result is taken as no transactions from those versions; 999999999 then puts every
        ' original below the limit, so a safe run skips them all while a full run is unaffected.
        If intBeginningAudit = 0 Then intBeginningAudit = 999999999
        Try
            Using dbt As clsDbTransaction = glbConnections.Connection.CreateTransaction()
                For Each tra As clsGXTransactions In HistoricalOffsetsGetList()
                    ' Only rows whose own audit number equals the reversed original audit looked
                    ' up for their ID are handled; every other row in the list is left alone.
                    If tra.AuditNumber = mgrGXTransactions.GetReversedOriginalAuditByTransactionID(tra.TransactionID) Then
                        Dim traOriginal As clsGXTransactions = tra.GetTransactionBeingReversed()
                        If traOriginal Is Nothing Then
                            'Problem 6
                            'There is an offset identifying the original transaction, but the 
                            'original transaction has been deleted or has not been copied over
                            'to the local computer when local

                        Else
                            'full safe version - only fix entries > first possible offset of a reverse offset
                            'the problem with this method, is that if a second entry can't be fixed because 
                            'it's already been fixed, it won't be fixed because it assumes it was fixed when
                            'the original was fixed.
                            'also, limiting to safe will force you to run this tool again and again.
                            If blnSafe AndAlso traOriginal.AuditNumber < intBeginningAudit Then
                                lstOffsetsSkipped.Add(traOriginal.AuditNumber)
                                Continue For
                            Else
                                'semi-safe version.
                                'Check if there is another historical reverse offset that is exactly the
                                'same as this one.  If so, don't fix it this time but tell the user to
                                'run to fix again.


                                'Problem 2
                                'Check to see if there is a previous historical entry that is
                                'exactly the same
                                Dim decOriginalAmount As Decimal = 0

                                For Each detOriginal As clsGXTransactionDetails In mgrGXTransactions.GetDetailsListForTransactionID(tra.TransactionID)
                                    ' Only the first "X" or "G" detail sets the amount; with
                                    ' neither, the amount stays 0.
                                    If detOriginal.TransactionDetailType = "X" Or detOriginal.TransactionDetailType = "G" Then
                                        decOriginalAmount = detOriginal.Amount
                                        Exit For
                                    End If
                                Next

                                'Get offset and offset amount
                                Dim traOffset As clsGXTransactions = mgrGXTransactions.GetTransactionByAuditNumber(traOriginal.AuditNumber + 1)
                                ' The offset is looked for only at the audit number right after
                                ' the original; if it is missing or fails the checks below, a new
                                ' offset is always created.
                                If Not traOffset Is Nothing Then
                                    ' The offset is recognised by type "O", screen "SY", and a
                                    ' reference and description matching either the "E" or "F"
                                    ' text of the given message IDs.
                                    If traOffset.TransactionType = "O" And
                                       traOffset.ScreenEnteredWith = "SY" And
                                       (traOffset.Reference = utlMsg.GetStringByLanguage(-361597639, "E", "", "", "") Or traOffset.Reference = utlMsg.GetStringByLanguage(-361597639, "F", "", "", "")) And
                                       (traOffset.Description = utlMsg.GetStringByLanguage(-96865838, "E", "", "", "") Or traOffset.Description = utlMsg.GetStringByLanguage(-96865838, "F", "", "", "") Or traOffset.Description = utlMsg.GetStringByLanguage(1065933576, "E", "", "", "") Or traOffset.Description = utlMsg.GetStringByLanguage(1065933576, "F", "", "", "")) Then
                                        Dim decOffsetAmount As Decimal = 0

                                        For Each detOffset As clsGXTransactionDetails In mgrGXTransactions.GetDetailsListForTransactionID(traOffset.TransactionID)
                                            ' Only the first payables or receivables detail sets
                                            ' the offset amount; with neither, it stays 0.
                                            If detOffset.AccountID = mgrGXMandatoryAccountSettings.Settings().AccountsPayableAccountID Or detOffset.AccountID = mgrGXMandatoryAccountSettings.Settings().AccountsReceivableAccountID Then
                                                decOffsetAmount = detOffset.Amount
                                                Exit For
                                            End If
                                        Next

                                        'If historical entry amount matches offset amount, then an offset is correct, don't fix it.
                                        If decOriginalAmount = decOffsetAmount Then
                                            ' Equal amounts mean the offset is right. If they
                                            ' differ, a new offset is still created only when the
                                            ' offset's audit number is an original already fixed
                                            ' earlier in this run; otherwise the row is skipped.
                                            Continue For
                                            'Problem 3
                                        ElseIf Not lstHistoricalOffsetQuestionMarks.Contains(traOffset.AuditNumber) Then
                                            'greatly simplified question mark filtering by only detecting two offsets in a 
                                            'row.  If there is another problem, you will have to run this function multiple
                                            'times.
                                            Continue For
                                        End If

                                    End If
                                End If

                                If Not mgrGXTransactions.CreateHistoricalOffsetPrivate(tra, mgrGXTransactions.GetDetailsListForTransactionID(tra.TransactionID)) Then
                                    glbError.ShowError()
                                    Exit Sub
                                End If

                                ' Subscribers are told of each fix before the commit after the
                                ' loop.
                                mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iTransactionRecorded)
                                ' Originals are handled in ascending audit order, so an original
                                ' fixed here can match the offset looked up for the original just
                                ' before it on a later pass through this loop.
                                lstHistoricalOffsetQuestionMarks.Add(traOriginal.AuditNumber)
                                lstOffsetsFixed.Add(traOriginal.AuditNumber)

                            End If
                        End If
                    End If
                Next

                ' Every offset created in the loop shares this one database transaction; an
                ' exception skips this commit.
                dbt.Commit()
            End Using
        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            glbError.ShowError()
            Exit Sub
        End Try

        Dim strResult As String = String.Empty
        If lstOffsetsFixed.Count > 0 Then
            strResult = "Historical offsets fixed    : "
            For Each i As Integer In lstOffsetsFixed
                strResult &= CStr(i) & ", "
            Next
            ' Drops the trailing ", ", e.g. "12, 15, " becomes "12, 15".
            strResult = strResult.Substring(0, strResult.Length - 2)
        End If
        If lstOffsetsSkipped.Count > 0 Then
            If strResult <> String.Empty Then strResult &= vbCrLf
            strResult &= "Historicals offsets skipped : "
            For Each i As Integer In lstOffsetsSkipped
                strResult &= CStr(i) & ", "
            Next
            strResult = strResult.Substring(0, strResult.Length - 2)
        End If

        If strResult <> String.Empty Then
            Me.txtResults.Text = strResult
            Me.txtResults.Text &= vbCrLf & "Running this more than once will double fix."
        Else
            Me.txtResults.Text = "Nothing found to fix."
        End If
    End Sub

    Private Function HistoricalOffsetsGetBeginningAudit() As Integer
        Dim strSQL As String = String.Empty

        strSQL = "SELECT MIN([AuditNumber]) "
        strSQL &= "FROM [Transactions] "
        ' Gives the lowest audit number among transactions entered with either of these two
        ' software versions.
        strSQL &= "WHERE [SoftwareVersionEnteredWith] = 201301 OR "
        strSQL &= "      [SoftwareVersionEnteredWith] = 201302 "

        Return glbConnections.Connection.GetItemInteger(strSQL)
    End Function

    Private Function HistoricalOffsetsGetList() As List(Of clsGXTransactions)
        Dim datBeginningOfSupport As Date = mgrGXFiscalYears.GetFirstValidFiscalYear.FiscalYearBegin
        Dim strSQL As String = String.Empty

        ' Ordering by audit number puts originals first and the answer-check list depends on it.
        ' The date limit starts at the first valid fiscal year, matching the date check in
        ' FixHistoricalReverseOffset.
        strSQL = "[TransactionType] <> " & utlData.DbString("O") & " AND " & _
                 "[IsOpeningBalance] = " & utlData.DbString(True) & " AND " & _
                 "[TransactionDate] >= " & utlData.DbString(datBeginningOfSupport) & " AND " & _
                 "[TransactionIDBeingReversed] IS NOT NULL"

        Return prvGXTransactions.GetList(strSQL, "[AuditNumber]")
    End Function

    Private Sub btnFindOutOfBalanceTransactions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindOutOfBalanceTransactions.Click
        Dim str As String = String.Empty
        ' The range is meant to cover every audit number.
        For Each tra As clsGXTransactions In mgrGXTransactions.GetTransactionsByAuditNumberRange(0, 999999999)
            Dim decCredit As Decimal = 0, decDebit As Decimal = 0
            For Each det As clsGXTransactionDetails In mgrGXTransactions.GetDetailsListForTransactionID(tra.TransactionID)
                ' Any column other than "C" counts as a debit.
                If det.Column = "C" Then
                    decCredit += det.Amount
                Else
                    decDebit += det.Amount
                End If
            Next

            If decCredit <> decDebit Then
                str &= "Audit:       " & CStr(tra.AuditNumber) & vbCrLf & _
                       "Description: " & tra.Description & vbCrLf & _
                       "Amount:      " & CStr(tra.Amount) & " C:" & CStr(decCredit) & " D:" & CStr(decDebit) & " Diff:" & CStr(decCredit - decDebit) & vbCrLf & _
                       "ID:          " & tra.TransactionID & vbCrLf & vbCrLf
            End If
        Next
        ' Blank text means no transaction was out of balance.
        Me.txtResults.Text = str
    End Sub

End Class

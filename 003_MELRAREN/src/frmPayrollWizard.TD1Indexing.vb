' Applies an indexing step to each employee's TD1 provincial and federal claim amounts, using the
' wizard's per-province inputs, and keeps those inputs consistent while the user edits them. Each
' province row has a checkbox, a factor box (_F) and an amount box (_A), and a federal (FD) row
' works the same way. The checkbox handlers enable rows. The value handler keeps only one box of
' each pair in use, and any edit enables the save button through TD1SetButtons. TD1ApplyIndex
' reads the controls, changes and saves every employee, then stamps the payroll settings with the
' run time and disables the save button again.
Imports DevExpress.XtraEditors

Partial Class frmPayrollWizard
    Inherits frmBase

    ''' <summary>
    ''' Walks all employees once, picks the factor and amount row that matches each employee's
    ''' TaxTable, and either multiplies or adds to the claims, rounding to whole units. Nothing is
    ''' changed if the user declines the repeat warning or there are no employees.
    ''' </summary>
    Private Sub TD1ApplyIndex()
        Dim objEmployees As List(Of clsGXEmployees)
        Dim blnUpdate As Boolean
        Dim decTotal As Decimal
        Dim decAmount As Decimal
        Dim blnUpdate1 As Boolean
        Dim decTotal1 As Decimal
        Dim decAmount1 As Decimal

        ' A stored index date means indexing has run before. The user sees that date in short date
        ' form, and any answer other than Yes cancels the run before anything is read or written.
        If mobjPayrollSettings.LastTD1IndexDate <> cndtEmptyDate Then
            If utlMsg.ShowConfirmation(1389392620, _
            mobjPayrollSettings.LastTD1IndexDate.ToString("d"), "", "") <> Windows.Forms.DialogResult.Yes Then
                Exit Sub
            End If
        End If

        objEmployees = mgrGXEmployees.GetListAll

        ' An empty list gets an error message and an early exit, so the settings date is not
        ' stamped by a run that changed nothing.
        If objEmployees.Count = 0 Then
            utlMsg.ShowErrorMessage(1608809329, "", "")
            Exit Sub
        End If

        ' The federal row is read once outside the loop, because the same federal factor or amount
        ' applies to every employee whose province row is enabled.
        blnUpdate1 = chkFD.Checked
        decTotal1 = ctxtFD_F.Value
        decAmount1 = ctxtFD_A.Value

        For Each objEmployee In objEmployees

            ' Each case copies that province's checkbox, factor and amount into the shared working
            ' variables. A TaxTable with no matching case gets blnUpdate = False, so its stale
            ' decTotal and decAmount from an earlier iteration are never used.
            Select Case objEmployee.TaxTable

                Case "BC"
                    blnUpdate = chkBC.Checked
                    decTotal = ctxtBC_F.Value
                    decAmount = ctxtBC_A.Value

                Case "AB"
                    blnUpdate = chkAB.Checked
                    decTotal = ctxtAB_F.Value
                    decAmount = ctxtAB_A.Value

                Case "SK"
                    blnUpdate = chkSK.Checked
                    decTotal = ctxtSK_F.Value
                    decAmount = ctxtSK_A.Value

                Case "MB"
                    blnUpdate = chkMB.Checked
                    decTotal = ctxtMB_F.Value
                    decAmount = ctxtMB_A.Value

                Case "ON"
                    blnUpdate = chkON.Checked
                    decTotal = ctxtON_F.Value
                    decAmount = ctxtON_A.Value

                Case "QC"
                    blnUpdate = chkQC.Checked
                    decTotal = ctxtQC_F.Value
                    decAmount = ctxtQC_A.Value

                Case "NS"
                    blnUpdate = chkNS.Checked
                    decTotal = ctxtNS_F.Value
                    decAmount = ctxtNS_A.Value

                Case "NB"
                    blnUpdate = chkNB.Checked
                    decTotal = ctxtNB_F.Value
                    decAmount = ctxtNB_A.Value

                Case "PE"
                    blnUpdate = chkPE.Checked
                    decTotal = ctxtPE_F.Value
                    decAmount = ctxtPE_A.Value

                Case "NL"
                    ' The "NL" table reads the NF-named controls.
                    blnUpdate = chkNF.Checked
                    decTotal = ctxtNF_F.Value
                    decAmount = ctxtNF_A.Value

                Case "YT"
                    blnUpdate = chkYT.Checked
                    decTotal = ctxtYT_F.Value
                    decAmount = ctxtYT_A.Value

                Case "NT"
                    blnUpdate = chkNT.Checked
                    decTotal = ctxtNT_F.Value
                    decAmount = ctxtNT_A.Value

                Case "NU"
                    blnUpdate = chkNU.Checked
                    decTotal = ctxtNU_F.Value
                    decAmount = ctxtNU_A.Value

                Case Else
                    blnUpdate = False

            End Select

            ' The federal claim is changed only inside this block, so an employee whose province
            ' row is unchecked keeps both claims unchanged, even when the federal row is checked.
            If blnUpdate = True Then

                ' A nonzero factor takes precedence over the amount. TD1ValueChange clears the
                ' partner box, so normally only one of the two is nonzero.
                If decTotal <> 0 Then
                    ' For a few exact combinations of table, current claim and factor, a fixed new
                    ' claim replaces the computed product. Each pair applies only when all three
                    ' values match, and any other combination falls through to the general
                    ' multiplication.
                    If objEmployee.TaxTable = "SK" And objEmployee.TD1ClaimProvincial = 16225 And _
                    CDbl(decTotal) = 1.024 Then
                        objEmployee.TD1ClaimProvincial = 16615
                    ElseIf objEmployee.TaxTable = "BC" And objEmployee.TD1ClaimProvincial = 11302 And _
                    CDbl(decTotal) = 1.06 Then
                        objEmployee.TD1ClaimProvincial = 11981
                    ElseIf objEmployee.TaxTable = "SK" And objEmployee.TD1ClaimProvincial = 16615 And _
                    CDbl(decTotal) = 1.063 Then
                        objEmployee.TD1ClaimProvincial = 17661
                    ElseIf objEmployee.TaxTable = "NL" And objEmployee.TD1ClaimProvincial = 9803 And _
                    CDbl(decTotal) = 1.059 Then
                        objEmployee.TD1ClaimProvincial = 10382
                    ElseIf objEmployee.TaxTable = "NT" And objEmployee.TD1ClaimProvincial = 15609 And _
                    CDbl(decTotal) = 1.063 Then
                        objEmployee.TD1ClaimProvincial = 16593

                    ElseIf objEmployee.TaxTable = "NU" And objEmployee.TD1ClaimProvincial = 16862 And _
                        CDbl(decTotal) = 1.063 Then
                        objEmployee.TD1ClaimProvincial = 17925

                    ElseIf objEmployee.TaxTable = "MB" And objEmployee.TD1ClaimProvincial = 19145 And _
                        CDbl(decTotal) = 0.8242 Then
                        objEmployee.TD1ClaimProvincial = 15780
                    Else
                        ' For example, a claim of 10000 with factor 1.02 becomes Round(10200, 0) =
                        ' 10200.
                        objEmployee.TD1ClaimProvincial = utlCmn.Round(objEmployee.TD1ClaimProvincial * decTotal, 0)
                    End If
                Else
                    ' With factor 0, the amount is added instead. For example, 10000 plus 250
                    ' gives 10250. A zero amount leaves the claim as it was.
                    objEmployee.TD1ClaimProvincial = utlCmn.Round(objEmployee.TD1ClaimProvincial + decAmount, 0)
                End If

                If blnUpdate1 Then
                    If decTotal1 <> 0 Then
                        ' Same fixed-result rule as the provincial branch: only this exact claim
                        ' and factor pair maps to a set value, and everything else is multiplied
                        ' and rounded.
                        If objEmployee.TD1ClaimFederal = 11635 And CDbl(decTotal1) = 1.015 Then
                            objEmployee.TD1ClaimFederal = 11809
                        Else
                            objEmployee.TD1ClaimFederal = utlCmn.Round(objEmployee.TD1ClaimFederal * decTotal1, 0)
                        End If
                    Else
                        objEmployee.TD1ClaimFederal = utlCmn.Round(objEmployee.TD1ClaimFederal + decAmount1, 0)
                    End If
                End If

            End If
            ' Every employee is written back, including those skipped above, so each one passes
            ' through UpdateEmployee on each run.
            mgrGXEmployees.UpdateEmployee(objEmployee, False)
        Next

        ' The run time is recorded before saving, so the next run's confirmation prompt shows when
        ' this one happened.
        mobjPayrollSettings.LastTD1IndexDate = Now

        ' On failure, the in-memory settings are replaced with a clone of the manager's stored
        ' settings, which drops the new date. Employee updates saved in the loop are not reverted
        ' here.
        If mgrGXPayrollSettings.UpdatePayrollSettings(mobjPayrollSettings, Me.GetNumVacationRatesUsed) = False Then
            mobjPayrollSettings = mgrGXPayrollSettings.Settings.Clone
            glbError.ShowError()
            SetErrorFocus()
            Exit Sub
        End If

        ' After a successful run, the save button is disabled and the form is marked clean, so
        ' closing the wizard does not treat these edits as unsaved.
        TD1SetButtons(True)
        mobjDirty.IsDirty = False
        btnTD1Save.Enabled = False

    End Sub

    ''' <summary>
    ''' Keeps the factor and amount of each row mutually exclusive. Entering a value in one box sets
    ''' its partner to 0. For example, typing 1.02 in BC factor clears BC amount.
    ''' </summary>
    Private Sub TD1ValueChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
ctxtBC_F.ValueChanged, ctxtAB_F.ValueChanged, ctxtSK_F.ValueChanged, ctxtMB_F.ValueChanged, ctxtON_F.ValueChanged, _
ctxtQC_F.ValueChanged, ctxtNS_F.ValueChanged, ctxtNB_F.ValueChanged, ctxtPE_F.ValueChanged, ctxtNF_F.ValueChanged, _
ctxtYT_F.ValueChanged, ctxtNT_F.ValueChanged, ctxtNU_F.ValueChanged, ctxtFD_F.ValueChanged, ctxtAB_A.ValueChanged, _
ctxtSK_A.ValueChanged, ctxtMB_A.ValueChanged, ctxtON_A.ValueChanged, ctxtQC_A.ValueChanged, ctxtNS_A.ValueChanged, _
ctxtNB_A.ValueChanged, ctxtPE_A.ValueChanged, ctxtNF_A.ValueChanged, ctxtYT_A.ValueChanged, ctxtNT_A.ValueChanged, _
ctxtNU_A.ValueChanged, ctxtFD_A.ValueChanged, ctxtBC_A.ValueChanged

        ' The flag persists between calls. Setting the partner's Value can raise ValueChanged
        ' again and re-enter this handler, and that nested call sees True, resets the flag and
        ' returns without clearing anything back.
        Static blnSkipChange As Boolean

        If blnSkipChange = True Then
            blnSkipChange = False
            Return
        Else
            blnSkipChange = True
        End If

        ' At most one of these tests matches, because the sender is a single control. Only that
        ' row's partner is zeroed.
        If sender Is ctxtBC_F Then
            ctxtBC_A.Value = 0
        End If

        If sender Is ctxtAB_F Then
            ctxtAB_A.Value = 0
        End If

        If sender Is ctxtSK_F Then
            ctxtSK_A.Value = 0
        End If

        If sender Is ctxtMB_F Then
            ctxtMB_A.Value = 0
        End If

        If sender Is ctxtON_F Then
            ctxtON_A.Value = 0
        End If

        If sender Is ctxtQC_F Then
            ctxtQC_A.Value = 0
        End If

        If sender Is ctxtNS_F Then
            ctxtNS_A.Value = 0
        End If

        If sender Is ctxtNB_F Then
            ctxtNB_A.Value = 0
        End If

        If sender Is ctxtPE_F Then
            ctxtPE_A.Value = 0
        End If

        If sender Is ctxtNF_F Then
            ctxtNF_A.Value = 0
        End If

        If sender Is ctxtYT_F Then
            ctxtYT_A.Value = 0
        End If

        If sender Is ctxtNT_F Then
            ctxtNT_A.Value = 0
        End If

        If sender Is ctxtNU_F Then
            ctxtNU_A.Value = 0
        End If

        ' The federal row follows the same rule. Its two tests sit at opposite ends of the list,
        ' which does not change the result.
        If sender Is ctxtFD_A Then
            ctxtFD_F.Value = 0
        End If

        If sender Is ctxtBC_A Then
            ctxtBC_F.Value = 0
        End If

        If sender Is ctxtAB_A Then
            ctxtAB_F.Value = 0
        End If

        If sender Is ctxtSK_A Then
            ctxtSK_F.Value = 0
        End If

        If sender Is ctxtMB_A Then
            ctxtMB_F.Value = 0
        End If

        If sender Is ctxtON_A Then
            ctxtON_F.Value = 0
        End If

        If sender Is ctxtQC_A Then
            ctxtQC_F.Value = 0
        End If

        If sender Is ctxtNS_A Then
            ctxtNS_F.Value = 0
        End If

        If sender Is ctxtNB_A Then
            ctxtNB_F.Value = 0
        End If

        If sender Is ctxtPE_A Then
            ctxtPE_F.Value = 0
        End If

        If sender Is ctxtNF_A Then
            ctxtNF_F.Value = 0
        End If

        If sender Is ctxtYT_A Then
            ctxtYT_F.Value = 0
        End If

        If sender Is ctxtNT_A Then
            ctxtNT_F.Value = 0
        End If

        If sender Is ctxtNU_A Then
            ctxtNU_F.Value = 0
        End If

        If sender Is ctxtFD_F Then
            ctxtFD_A.Value = 0
        End If

        ' Any edit marks the indexing values as unsaved. The flag is cleared here as well, because
        ' it stays True if zeroing the partner raised no nested event.
        TD1SetButtons(False)
        blnSkipChange = False

    End Sub

    ''' <summary>
    ''' Enables or disables each province's factor and amount boxes with its checkbox and tracks
    ''' whether any province is checked. Every call re-evaluates all rows, not just the one clicked.
    ''' </summary>
    Private Sub chkXX_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles chkBC.CheckedChanged, chkAB.CheckedChanged, chkSK.CheckedChanged, chkMB.CheckedChanged, chkON.CheckedChanged, chkQC.CheckedChanged, _
                chkNS.CheckedChanged, chkNB.CheckedChanged, chkPE.CheckedChanged, chkNF.CheckedChanged, chkYT.CheckedChanged, chkNT.CheckedChanged, chkNU.CheckedChanged

        Dim blnChecked As Boolean = False

        If chkBC.Checked Then
            ctxtBC_F.Enabled = True
            ctxtBC_A.Enabled = True
            blnChecked = True
        Else
            ctxtBC_F.Enabled = False
            ctxtBC_A.Enabled = False
        End If

        If chkAB.Checked Then
            ctxtAB_F.Enabled = True
            ctxtAB_A.Enabled = True
            blnChecked = True
        Else
            ctxtAB_F.Enabled = False
            ctxtAB_A.Enabled = False
        End If

        If chkSK.Checked Then
            ctxtSK_F.Enabled = True
            ctxtSK_A.Enabled = True
            blnChecked = True
        Else
            ctxtSK_F.Enabled = False
            ctxtSK_A.Enabled = False
        End If

        If chkMB.Checked Then
            ctxtMB_F.Enabled = True
            ctxtMB_A.Enabled = True
            blnChecked = True
        Else
            ctxtMB_F.Enabled = False
            ctxtMB_A.Enabled = False
        End If

        If chkON.Checked Then
            ctxtON_F.Enabled = True
            ctxtON_A.Enabled = True
            blnChecked = True
        Else
            ctxtON_F.Enabled = False
            ctxtON_A.Enabled = False
        End If

        If chkQC.Checked Then
            ctxtQC_F.Enabled = True
            ctxtQC_A.Enabled = True
            blnChecked = True
        Else
            ctxtQC_F.Enabled = False
            ctxtQC_A.Enabled = False
        End If

        If chkNS.Checked Then
            ctxtNS_F.Enabled = True
            ctxtNS_A.Enabled = True
            blnChecked = True
        Else
            ctxtNS_F.Enabled = False
            ctxtNS_A.Enabled = False
        End If

        If chkNB.Checked Then
            ctxtNB_F.Enabled = True
            ctxtNB_A.Enabled = True
            blnChecked = True
        Else
            ctxtNB_F.Enabled = False
            ctxtNB_A.Enabled = False
        End If

        If chkPE.Checked Then
            ctxtPE_F.Enabled = True
            ctxtPE_A.Enabled = True
            blnChecked = True
        Else
            ctxtPE_F.Enabled = False
            ctxtPE_A.Enabled = False
        End If

        If chkNF.Checked Then
            ctxtNF_F.Enabled = True
            ctxtNF_A.Enabled = True
            blnChecked = True
        Else
            ctxtNF_F.Enabled = False
            ctxtNF_A.Enabled = False
        End If

        If chkYT.Checked Then
            ctxtYT_F.Enabled = True
            ctxtYT_A.Enabled = True
            blnChecked = True
        Else
            ctxtYT_F.Enabled = False
            ctxtYT_A.Enabled = False
        End If

        If chkNT.Checked Then
            ctxtNT_F.Enabled = True
            ctxtNT_A.Enabled = True
            blnChecked = True
        Else
            ctxtNT_F.Enabled = False
            ctxtNT_A.Enabled = False
        End If

        If chkNU.Checked Then
            ctxtNU_F.Enabled = True
            ctxtNU_A.Enabled = True
            blnChecked = True
        Else
            ctxtNU_F.Enabled = False
            ctxtNU_A.Enabled = False
        End If

        ' If any province is checked, the federal row is forced on, even if the user had unchecked
        ' it before changing a province. With no province checked, the federal row is unchecked
        ' and locked, which matches TD1ApplyIndex changing federal claims only alongside
        ' provincial ones.
        If blnChecked = True Then
            chkFD.Checked = True
            chkFD.Enabled = True
            ctxtFD_F.Enabled = True
            ctxtFD_A.Enabled = True
        Else
            chkFD.Checked = False
            chkFD.Enabled = False
            ctxtFD_F.Enabled = False
            ctxtFD_A.Enabled = False
        End If

        TD1SetButtons(False)

    End Sub

    ''' <summary>
    ''' Lets the user turn the federal row off while some province stays checked. Its boxes follow
    ''' the checkbox, and this handler also runs when chkXX_CheckedChanged sets chkFD.Checked.
    ''' </summary>
    Private Sub chkFD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles chkFD.CheckedChanged

        If chkFD.Checked Then
            ctxtFD_F.Enabled = True
            ctxtFD_A.Enabled = True
        Else
            ctxtFD_F.Enabled = False
            ctxtFD_A.Enabled = False
        End If

    End Sub


    ''' <summary>
    ''' bDone = True means indexing has been applied, so the save button is disabled. False means
    ''' inputs changed, so it is enabled.
    ''' </summary>
    Private Sub TD1SetButtons(ByVal bDone As Boolean)

        If bDone Then
            btnTD1Save.Enabled = False
        Else
            btnTD1Save.Enabled = True
        End If


    End Sub

End Class

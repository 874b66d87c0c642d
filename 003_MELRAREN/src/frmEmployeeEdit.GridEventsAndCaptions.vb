' Code-behind for the employee edit form's pay type, benefit and deduction grids, plus several
' field handlers and the French captions. Grid handlers keep each row consistent: pay type amounts
' follow quantity and rate, and the deduction amount style follows the calculation type. The Box O
' Source cell can be edited only when the pay type's RL1 box is "O". Deletes and dialog edits set
' mobjDirtyHelper.IsDirty so the form knows there are unsaved changes. The termination date and
' the status combo keep each other in step.
Imports DevExpress.XtraEditors

Partial Friend Class frmEmployeeEdit
    Inherits frmBase

    'set up global variables

    Public Enum menmColsPay
        ''' <summary>
        ''' Column indexes of the pay types grid, counting from 0, so member order must match the
        ''' grid's column order.
        ''' </summary>
        intPayTypeID
        intPayTypeName
        intQuantity
        intRate
        intAmount
        intRL1BoxOSource
    End Enum

    ''' <summary>
    ''' Column indexes of the deductions grid, counting from 0.
    ''' </summary>
    Public Enum menmColsDed
        intDeductionID
        intDeductionName
        intCalculationType
        intAmount
    End Enum

    ''' <summary>
    ''' Column indexes of the benefits grid, counting from 0.
    ''' </summary>
    Public Enum menmColsBen
        intBenefitID
        intBenefitName
        intAmount
    End Enum

    ''' <summary>
    ''' Custom grid style keys; styles are looked up by the member's ToString name, so renaming a
    ''' member changes the key.
    ''' </summary>
    Public Enum meStyle
        iPayTypeRL1BoxOSource
        iDeductionCalculationType
    End Enum

    Private Sub btnAddDeduction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddDeduction.Click
        Dim frmPicker As New frmPicker
        ' IDs already in the grid are passed to the picker as excluded, so the same deduction
        ' cannot be added twice.
        Dim lstExcluded As New List(Of String)
        Dim lintRow As Integer
        Dim objItem As clsGXEmployeeDeductions
        For lintRow = flxDeductions.agxFirstRow To flxDeductions.agxLastRow
            lstExcluded.Add(flxDeductions(lintRow, menmColsDed.intDeductionID))
        Next
        If Not frmPicker.InitializeForm(frmPicker.menmPickerType.Deductions,
                                        False, True, lstExcluded) Then
            glbError.ShowError()
            Exit Sub
        Else
            ' Each selected item becomes a new last row, filled from a deduction object that has
            ' only DeductionID set; the grid is then sorted by name so new rows fall into place.
            If frmPicker.ShowDialog = Windows.Forms.DialogResult.OK Then
                For Each objPickerItem In frmPicker.SelectedItems
                    objItem = New clsGXEmployeeDeductions
                    With objItem
                        .DeductionID = objPickerItem.ID
                    End With
                    flxDeductions.agxAddRow()
                    Me.MapToDeductionsGrid(flxDeductions.Rows.Count - 1, objItem)

                Next
                flxDeductions.agxSort(C1.Win.C1FlexGrid.SortFlags.Ascending, menmColsDed.intDeductionName)
            End If
        End If

        EnableGridDelete()
    End Sub

    Private Sub btnDeletePayType_agxClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeletePayType.Click
        DeletePayTypeRow()
    End Sub

    Private Sub flxPayTypes_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxPayTypes.AfterEdit
        ' All three values are read before the edit is handled, so the Select below works on the
        ' row's values after the user's edit.
        Dim decQty As Decimal = flxPayTypes(e.Row, menmColsPay.intQuantity)
        Dim decRate As Decimal = flxPayTypes(e.Row, menmColsPay.intRate)
        Dim decAmount As Decimal = flxPayTypes(e.Row, menmColsPay.intAmount)

        Select Case e.Col
            Case menmColsPay.intQuantity
                ' Editing quantity or rate recomputes the amount, e.g. quantity 2 at rate 12.50
                ' gives 25.00.
                flxPayTypes(e.Row, menmColsPay.intAmount) = utlCmn.Round(decQty * decRate)
            Case menmColsPay.intRate
                flxPayTypes(e.Row, menmColsPay.intAmount) = utlCmn.Round(decQty * decRate)
            Case menmColsPay.intAmount
                Select Case True
                    ' An amount typed with no rate and no quantity becomes rate 1 and quantity
                    ' equal to the amount, e.g. 150 gives 150 x 1.
                    Case decRate = 0 And decQty = 0
                        flxPayTypes(e.Row, menmColsPay.intRate) = 1
                        flxPayTypes(e.Row, menmColsPay.intQuantity) = decAmount
                    ' Reached only when quantity is nonzero, so the division is safe; e.g. amount
                    ' 100 over quantity 3 gives rate 33.333.
                    Case decRate = 0
                        flxPayTypes(e.Row, menmColsPay.intRate) = utlCmn.Round(decAmount /
                                                                               decQty, 3)
                    ' Rate is nonzero here; e.g. amount 100 at rate 8 gives quantity 12.5.
                    Case Else
                        flxPayTypes(e.Row, menmColsPay.intQuantity) = utlCmn.Round(decAmount /
                                                                                   decRate, 3)
                End Select
        End Select
    End Sub

    Private Sub flxPayTypes_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxPayTypes.BeforeEdit
        If e.Row < flxPayTypes.agxFirstRow Then Exit Sub
        'Don't allow OSource to be edited by user when the PayType is not an O-Source type
        If e.Col = menmColsPay.intRL1BoxOSource Then
            Dim oCell As C1.Win.C1FlexGrid.CellRange = flxPayTypes.GetCellRange(e.Row, e.Col)
            ' The O-source style is assigned by flxPayTypes_agxCellChanged only when the pay
            ' type's RL1 box is "O", so this test decides whether the cell may be edited.
            If oCell.Style.Equals(flxPayTypes.Styles(meStyle.iPayTypeRL1BoxOSource.ToString)) Then
                e.Cancel = False
            Else
                'gives backwards seem to event mapping
                If oCell.UserData Is Nothing Then
                    mobjDirtyHelper.RemoveEvent(flxPayTypes)
                    oCell.UserData = New System.ValueTuple(Of Boolean, Object)(True, oCell.Data)
                    oCell.Data = Nothing
                    mobjDirtyHelper.CreateEvent(flxPayTypes)
                End If
                e.Cancel = True
            End If
        End If 'TT 2019-02-11
    End Sub

    Private Sub flxPayTypes_agxCellChanged(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxPayTypes.agxCellChanged
        If e.Row < flxPayTypes.agxFirstRow Then Exit Sub

        ' Only a change of pay type restyles the Box O Source cell, which BeforeEdit then uses to
        ' allow or block editing.
        If e.Col = menmColsPay.intPayTypeID Then
            Dim oCell As C1.Win.C1FlexGrid.CellRange = flxPayTypes.GetCellRange(e.Row, menmColsPay.intRL1BoxOSource)
            ' The pay type ID is looked up in mcdicPayTypes by indexer, so the ID must be a key in
            ' that dictionary.
            If mcdicPayTypes(flxPayTypes(e.Row, menmColsPay.intPayTypeID)).RL1Box = "O" Then
                oCell.Style = flxPayTypes.Styles(meStyle.iPayTypeRL1BoxOSource.ToString)
            Else
                oCell.Style = flxPayTypes.Styles(agxFlexGrid.meStyle.iStringReadOnly.ToString)
            End If
        End If
    End Sub

    Private Sub flxPayTypeList_agxDeletePressed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles flxPayTypes.agxDeletePressed
        DeletePayTypeRow()
    End Sub

    Private Sub DeletePayTypeRow()
        ' Row 0 is excluded, and so is any row index past the last row, which covers a grid with
        ' no current row.
        If flxPayTypes.Row < 1 Or flxPayTypes.Row > flxPayTypes.Rows.Count - 1 Then
            Exit Sub
        Else
            flxPayTypes.agxRemoveRow(flxPayTypes.Row)
            ' Removing a row goes through this method rather than the grid's normal edit path, so
            ' the form is marked dirty here, and the delete buttons are re-enabled or disabled for
            ' the new row count.
            mobjDirtyHelper.IsDirty = True
            EnableGridDelete()
        End If
    End Sub

    Private Sub btnDeleteBenefit_agxClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteBenefit.Click
        DeleteBenefitRow()
    End Sub

    Private Sub flxBenefitList_agxDeletePressed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles flxBenefits.agxDeletePressed
        DeleteBenefitRow()
    End Sub

    Private Sub DeleteBenefitRow()
        ' Same guard and dirty marking as DeletePayTypeRow, applied to the benefits grid.
        If flxBenefits.Row < 1 Or flxBenefits.Row > flxBenefits.Rows.Count - 1 Then
            Exit Sub
        Else
            flxBenefits.agxRemoveRow(flxBenefits.Row)
            mobjDirtyHelper.IsDirty = True
            EnableGridDelete()
        End If
    End Sub

    Private Sub btnDeleteDeduction_agxClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteDeduction.Click
        DeleteDeductionRow()
    End Sub

    Private Sub flxDeductions_agxCellChanged(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxDeductions.agxCellChanged
        'This sub handles situation in the deductions grid where the calculation type changes
        If e.Row <= 0 Then Exit Sub

        If e.Col = menmColsDed.intCalculationType Then
            ' Calculation type 1 shows the amount as currency; every other type shows it as a
            ' percentage.
            If flxDeductions(e.Row, menmColsDed.intCalculationType) = 1 Then
                ' The amount is reset to 0 only when the style actually changes, so choosing the
                ' same type again keeps the value, while switching e.g. from a 5% deduction to
                ' type 1 clears the 5.
                If flxDeductions.agxGetCellStyle(e.Row, menmColsDed.intAmount) <> agxFlexGrid.meStyle.iCurrency.ToString Then
                    flxDeductions(e.Row, menmColsDed.intAmount) = 0D
                End If
                flxDeductions.agxSetCellStyle(e.Row, menmColsDed.intAmount, agxFlexGrid.meStyle.iCurrency)
            Else
                If (flxDeductions.agxGetCellStyle(e.Row, menmColsDed.intAmount)) <> agxFlexGrid.meStyle.iPercentDeduction.ToString Then
                    flxDeductions(e.Row, menmColsDed.intAmount) = 0D
                End If
                flxDeductions.agxSetCellStyle(e.Row, menmColsDed.intAmount, agxFlexGrid.meStyle.iPercentDeduction)
            End If
        End If
    End Sub

    Private Sub flxDeductionList_agxDeletePressed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles flxDeductions.agxDeletePressed
        DeleteDeductionRow()
    End Sub

    Private Sub DeleteDeductionRow()
        ' Same guard and dirty marking as DeletePayTypeRow, applied to the deductions grid.
        If flxDeductions.Row < 1 Or flxDeductions.Row > flxDeductions.Rows.Count - 1 Then
            Exit Sub
        Else
            flxDeductions.agxRemoveRow(flxDeductions.Row)
            mobjDirtyHelper.IsDirty = True
            EnableGridDelete()
        End If
    End Sub

    Private Sub FillFrenchCaptions()
        ' These four captions come from utlMsg in every language; the WCB label is given the board
        ' name for the business's province as its argument.
        Me.lblWCBRate.Text = utlMsg.GetString(-820176953, mgrGXStatic.StText(mgrGXStatic.genmSStatic.WCBName, mgrGXBusinessInformation.Settings().Province), "", "")
        Me.lblDeductionInstructions.agxText = utlMsg.GetString(2119801919, "", "", "")
        Me.lblJobTitle.Text = utlMsg.GetString(1710349534, "", "", "")
        Me.btnROE.Text = utlMsg.GetString(-541500047, "", "", "")

        ' The remaining captions are hard-coded French and replace the designer text only when the
        ' language is not English.
        If Not prxLanguage.IsEnglish() Then
            Me.Label24.Text = "Date de fin d'emploi :"
            Me.Label11.Text = "Numéro d'assurance sociale :"
            Me.Label10.Text = "Télécopieur :"
            Me.Label9.Text = "Téléphone :"
            Me.Label8.Text = "Code postal :"
            Me.Label7.Text = "Province :"
            Me.Label6.Text = "Ville/Village :"
            Me.Label5.Text = "Adresse :"
            Me.Label4.Text = "Prénom :"
            Me.Label3.Text = "Nom :"
            Me.Label2.Text = "Code d’employé :"
            Me.Label1.Text = "Numéro :"
            Me.Label12.Text = "Date de naissance :"
            Me.Label17.Text = "Montant réclamé sur le formulaire provincial TD1 :"
            Me.btnSave.Text = "&Enregistrer"
            Me.btnCancel.Text = "A&nnuler"
            Me.Label13.Text = "État :"
            Me.Label14.Text = "Date d'embauche :"
            Me.Label16.Text = "Montant réclamé sur le formulaire fédéral TD1 :"
            Me.Label19.Text = "Table d'impôt :"
            Me.Label20.Text = "Prélever des indemnités de vacances :"
            Me.Label21.Text = "Indemnités de vacances cumulées :"
            Me.Label22.Text = "Compte de dépenses en indemnités de vacances :"
            Me.Label23.Text = "Avances cumulées :"
            Me.Label15.Text = "Cycle de paye :"
            Me.lblRL1Number.Text = "No du dernier relevé transmis (Québec) :"
            Me.lblPayTypesHeader.Text = "Types de paye"
            Me.lblBenefitsHeader.Text = "Avantages sociaux"
            Me.lblDeductionsHeader.Text = "Retenues"
            Me.tbpPersonal.Text = "Renseignements personnels"
            Me.tbpPayroll.Text = "Information sur la paye"
            Me.tbpCheque.Text = "Types de paye, avantages sociaux et retenues"
            Me.lblSINExpiryDate.Text = "Expire le :"
            Me.chkVacationOnVacationPay.Text = "Verser indemnités de vacances sur vacances payées"
            Me.lblRPPRegistrationNumber.Text = "Numéro d’enregistrement du RPA ou du RPDB :"
            Me.lblMiddleInitial.Text = "Initiales :"
            Me.lblRL1BoxOSource.Text = "Source de la case O (Québec) :"
            Me.lblT4Box45.Text = "Case 45 du feuillet T4 :"
            Me.lblT4Box29.Text = "Case 29 du feuillet T4 :"
        End If
    End Sub

    Private Sub ctxtSIN_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxtSIN.Leave
        EnableSINExpiry()
    End Sub

    Private Sub EnableSINExpiry()
        'TT2016112120000013
        If mgrGXEmployees.IsEmployeeTemp(ctxtSIN.agxValue) Then
            lblSINExpiryDate.Visible = True
            txtSINExpiryDate.Visible = True
            ' An empty expiry defaults to one year from today.
            If txtSINExpiryDate.AEValue = glbConstants.cndtEmptyDate Then
                txtSINExpiryDate.AEValue = DateAdd(DateInterval.Year, 1, Now.Date)
            End If
        Else
            ' For any other SIN the expiry is hidden and reset to the empty date, so no stale
            ' value remains.
            lblSINExpiryDate.Visible = False
            txtSINExpiryDate.Visible = False
            txtSINExpiryDate.AEValue = glbConstants.cndtEmptyDate
        End If
    End Sub

    Private Sub cboRetainVacationPay_AEModified(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboRetainVacationPay.AEModified
        Me.EnableForm()
        'for some reason the following gets reset when the vacation dropdown when
        'EnableForm is run...
        If Me.cboRetainVacationPay.CanFocus Then
            cboRetainVacationPay.Focus()
        End If

    End Sub

    Private Sub frmEmployeeEdit_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Places the cursor on the employee number each time the form is first displayed.
        ctxtEmployeeNumber.Select()
    End Sub

    Private Sub cboRL1BoxOSource_AEModified(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboRL1BoxOSource.AEModified
        ' Shows the long description that matches the chosen Box O Source code.
        lblRL1BoxOSourceLong.Text = mgrGXStatic.StText(mgrGXStatic.genmSStatic.RL1BoxOSource, Me.cboRL1BoxOSource.AEValue)
    End Sub

    Private Sub lblHyperLinkRevCan_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblHyperLinkRevCan.LinkClicked
        utlForm.ShowHelp(mgrGXStatic.genmCeresLinks.PayrollTD1)
        lblHyperLinkRevCan.LinkVisited = True
    End Sub

    Private Sub txtDateTerminated_AEModified(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateTerminated.AEModified
        ' Skipped while the form is loading, so loading a saved employee does not change the
        ' status.
        If mblnLoading Then Exit Sub

        ' A filled termination date forces status T; cboStatus_AEModified clears the date only for
        ' non-T values, so the two fields stay in step.
        If Me.txtDateTerminated.AEValue <> glbConstants.cndtEmptyDate Then
            'set status = terminated if termination date is populated
            cboStatus.AEValue = "T"
        End If

        EnableROE() 'TT2016110301000141

    End Sub

    Private Sub btnROE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnROE.Click  'TT2016110301000141
        Dim frm As New frmROEEdit
        ' The form's current values are copied into mobjEmployee first, so the ROE dialog sees
        ' unsaved edits.
        MapFromForm()
        ' The dialog is disposed on both the failure path and the normal path.
        If Not frm.InitializeForm(mobjEmployee) Then
            glbError.ShowError()
            frm.Dispose()
            Exit Sub
        End If

        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub lblRL1Number_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblRL1Number.LinkClicked
        Dim frm As New frmRL1Numbers
        frm.AEDialog = True
        If Not frm.InitializeForm(mlstRL1Numbers) Then
            glbError.ShowError()
            frm.Dispose()
            Exit Sub
        End If
        frm.ShowDialog()

        ' The RL1 numbers dialog works on mlstRL1Numbers, so its changes mark this form dirty as
        ' well.
        If frm.IsDirty Then
            mobjDirtyHelper.IsDirty = True
        End If
        frm.Dispose()
        frm = Nothing

        ' RefreshForm runs after each time the dialog closes, whether or not anything changed.
        RefreshForm()
    End Sub

    Private Sub cboStatus_AEModified(sender As Object, e As EventArgs) Handles cboStatus.AEModified
        If mblnLoading Then Exit Sub

        ' Any status other than T clears the termination date, the reverse of
        ' txtDateTerminated_AEModified.
        If Me.cboStatus.AEValue <> "T" Then   'TT2016110301000141
            'Clear term date if employee is not terminated
            txtDateTerminated.AEValue = glbConstants.cndtEmptyDate
        End If
    End Sub

End Class

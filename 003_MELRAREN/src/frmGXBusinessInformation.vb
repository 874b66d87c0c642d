''' <summary>
''' Edits the business's name, address, contact and tax settings in a dialog and saves them through
''' mgrGXBusinessInformation. On Load the form sets masks, fills the combos, takes a copy from
''' mgrGXBusinessInformation.Settings.Clone(), shows or hides Quebec fields and copies the values
''' into the controls. On Save, MapToObject copies the controls back into that copy and SaveData
''' passes it to UpdateBusinessInformation. The shared flags mblnDirty, mblnForceDirty and
''' mblnNewDatabase decide whether closing prompts, forces a save, or whether a province change
''' loads starter tax rates. A blank company name is treated as a first run: starter rates are
''' loaded and the dialog can't be left without a successful save.
''' </summary>
Friend Class frmGXBusinessInformation

#Region "Class Data"
    ''' <summary>
    ''' Working copy that MapToForm reads and MapToObject writes; only SaveData sends it on.
    ''' </summary>
    Dim mobjBusinessInfo As clsGXBusinessInformation
    ''' <summary>
    ''' Set by any edit handler, cleared in Shown and after a successful save; read by Form_Closing
    ''' to decide whether to prompt.
    ''' </summary>
    Dim mblnDirty As Boolean
    ''' <summary>
    ''' Set on first run in MapToForm; while set, every close attempt must save successfully or is
    ''' cancelled.
    ''' </summary>
    Dim mblnForceDirty As Boolean
    ''' <summary>
    ''' Set only in MapToForm when the company name is blank; it gates SetTaxRates so starter rates
    ''' never overwrite an existing business's rates.
    ''' </summary>
    Dim mblnNewDatabase As Boolean
#End Region

#Region " Form Controls "
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

#End Region
    ''' <summary>
    ''' One handler for all the text fields, so an edit in any of them marks the form as changed.
    ''' </summary>
    Private Sub DirtyText(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        ctxtEmail.TextChanged, _
        ctxtPostalCode.TextChanged, _
        ctxtTown.TextChanged, _
        ctxtAddress2.TextChanged, _
        ctxtAddress1.TextChanged, _
        ctxtFax.TextChanged, _
        ctxtPhone.TextChanged, _
        ctxtPhoneEvening.TextChanged, _
        ctxtPSTRegistrationNo.TextChanged, _
        ctxtGSTRegistrationNo.TextChanged, _
        ctxtGSTRate.TextChanged, _
        ctxtPSTRate.TextChanged, _
        ctxtWebAddress.TextChanged, _
        ctxtQuebecEnterpriseNo.TextChanged
        mblnDirty = True
    End Sub

    ''' <summary>
    ''' cboProvince.AEModified is also handled by cboProvince_AEModified; this one only records the
    ''' change.
    ''' </summary>
    Private Sub DirtyCombo(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        cboProvince.AEModified

        mblnDirty = True
    End Sub

#Region "Form Events"
    Private Sub cboProvince_AEModified(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboProvince.AEModified
        Dim strProvince As String
        strProvince = cboProvince.AEValue

        ' Does nothing unless mblnNewDatabase is set, so for an existing business changing
        ' province leaves the rates as typed.
        SetTaxRates()

        ' Label11 is the caption of the Quebec enterprise number box, so both are shown or hidden
        ' together.
        Select Case strProvince
            Case "QC"
                ctxtQuebecEnterpriseNo.Visible = True
                Label11.Visible = True
            Case Else
                ctxtQuebecEnterpriseNo.Visible = False
                Label11.Visible = False
        End Select
    End Sub

    Private Sub SetTaxRates()
        If mblnNewDatabase Then
            ' Starter rates are kept as fractions and shown as percentages: a GSTRate of 0.05 is
            ' displayed as 5.
            Dim objStarterTaxRates As clsStarterTaxRates = mgrCRA.GetStarterTaxRatesByProvince(cboProvince.AEValue)
            ctxtGSTRate.Value = objStarterTaxRates.GSTRate * 100
            ctxtPSTRate.Value = objStarterTaxRates.PSTRate * 100
            cboPSTDetail.AEValue = objStarterTaxRates.PSTDetail
            cboPSTBasis.AEValue = objStarterTaxRates.PSTBasis
            cboGSTName.AEValue = objStarterTaxRates.GSTName
            cboPSTName.AEValue = objStarterTaxRates.PSTName
        End If
    End Sub


    Private Sub BusinessSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The order matters: masks and combo lists must exist before MapToForm assigns values to
        ' the controls, and GetData must run before Enable and MapToForm read mobjBusinessInfo.
        AESetupBase(Me)
        utlForm.SetTabOnEnter(Me)

        MaskSet()
        LoadCombos()
        GetData()
        Enable()
        MapToForm()

        ' Runs last so it can override the enabled state left by the earlier setup steps.
        EnableYearEnd()
    End Sub

    Private Sub EnableYearEnd()
        Select Case mgrGXSystemSettings.Settings.ApplicationMode
            Case mgrGXStatic.genmApplicationMode.Accountant

                ' With Save disabled, Form_Closing skips the save prompt, since that branch
                ' requires btnSave.Enabled.
                utlForm.SetReadOnly(Me, False)
                btnSave.Enabled = False

        End Select
    End Sub

    Private Sub BusinessSetup_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Filling the controls during Load can raise the TextChanged handlers, so the flag is
        ' reset here to count only the user's own edits.
        mblnDirty = False
        tabMain.SelectedTab = tpNameAndAddress
        If txtCompanyName.CanFocus Then
            txtCompanyName.Focus()
        End If
    End Sub

#End Region
#Region "Form Helper Procedures"
    Private Sub LoadCombos()
        ' Province and PST detail/basis lists come from StSList, the tax display names from
        ' StSListTextID.
        cboProvince.AESetup(mgrGXStatic.StSList(mgrGXStatic.genmSStatic.Province))

        cboGSTName.AESetup(mgrGXStatic.StSListTextID(mgrGXStatic.genmSStatic.GSTName))
        cboPSTName.AESetup(mgrGXStatic.StSListTextID(mgrGXStatic.genmSStatic.PSTName))
        cboPSTDetail.AESetup(mgrGXStatic.StSList(mgrGXStatic.genmSStatic.PSTDetail))
        cboPSTBasis.AESetup(mgrGXStatic.StSList(mgrGXStatic.genmSStatic.PSTBasis))
    End Sub

    Private Sub MaskSet()
        ' Registration numbers are limited to 16 characters, the Quebec enterprise number to 10
        ' and the text address fields to 50.
        utlForm.FormatC1TextPlainRightAlign(ctxtGSTRegistrationNo, 16)
        utlForm.FormatC1TextPlainRightAlign(ctxtPSTRegistrationNo, 16)

        utlForm.FormatC1Percent(ctxtGSTRate, 3)
        utlForm.FormatC1Percent(ctxtPSTRate, 3)

        utlForm.FormatC1TextPlainRightAlign(ctxtQuebecEnterpriseNo, 10)
        utlForm.FormatC1TextPlain(ctxtEmail, 50)

        ' Web address field.
        utlForm.FormatC1TextPlain(ctxtWebAddress, 100)

        utlC1.TextFmtNew(ctxtPostalCode, utlC1.eMaskType.iPostalCode)
        utlForm.FormatC1TextPlain(ctxtTown, 50)
        utlForm.FormatC1TextPlain(ctxtAddress2, 50)
        utlForm.FormatC1TextPlain(ctxtAddress1, 50)

        utlForm.FormatC1TextPlain(txtCompanyName, 60)
    End Sub

    Private Sub GetData()
        ' All later reads and writes go to this object, not to Settings itself, until SaveData
        ' hands it to UpdateBusinessInformation.
        mobjBusinessInfo = mgrGXBusinessInformation.Settings.Clone()
    End Sub

    ' The QC enterprise number is shown when the province is QC.
    Private Sub Enable()
        ' Only shows the Quebec fields; it never hides them, so for other provinces they keep
        ' whatever visibility the form starts with.
        Select Case mobjBusinessInfo.Province
            Case "QC"
                ctxtQuebecEnterpriseNo.Visible = True
                Label11.Visible = True
        End Select
    End Sub

    Private Sub MapToForm()
        ' A blank company name marks the first run: Cancel is disabled and the close path is
        ' forced to save.
        If mobjBusinessInfo.CompanyName = String.Empty Then
            'First time running the software
            mblnNewDatabase = True
            btnCancel.Enabled = False
            mblnForceDirty = True
        End If
        ' mblnNewDatabase must already be set here, or the SetTaxRates call in the Else branch
        ' would change nothing.
        If mobjBusinessInfo.Province <> String.Empty Then
            cboProvince.AEValue = mobjBusinessInfo.Province
            ctxtGSTRegistrationNo.Value = mobjBusinessInfo.GSTRegistrationNumber
            ctxtPSTRegistrationNo.Value = mobjBusinessInfo.PSTRegistrationNumber
            ' Stored rates are fractions, so 0.07 is shown as 7.
            ctxtGSTRate.Value = mobjBusinessInfo.GSTRate * 100
            ctxtPSTRate.Value = mobjBusinessInfo.PSTRate * 100
        Else
            'First time running the software
            SetTaxRates()
        End If
        ' The business type is shown as read-only text looked up from the stored TypeOfBusiness
        ' value.
        lblTypeOfBusiness.Text = mgrGXStatic.StText(mgrGXStatic.genmSStatic.BusinessType, mobjBusinessInfo.TypeOfBusiness)
        ctxtQuebecEnterpriseNo.Value = mobjBusinessInfo.QuebecEnterpriseNumber
        ctxtEmail.Value = mobjBusinessInfo.EMail
        ctxtWebAddress.Value = mobjBusinessInfo.WebAddress
        ctxtFax.agxValue = mobjBusinessInfo.FaxNumber
        ctxtPhone.agxValue = mobjBusinessInfo.PhoneNumber
        ctxtPhoneEvening.agxValue = mobjBusinessInfo.CellPhoneNumber
        ctxtPostalCode.Value = mobjBusinessInfo.PostalCode
        ctxtTown.Value = mobjBusinessInfo.City
        ctxtAddress2.Value = mobjBusinessInfo.Address2
        ctxtAddress1.Value = mobjBusinessInfo.Address1
        txtCompanyName.agxText = mobjBusinessInfo.CompanyName
        txtFirstName.agxText = mobjBusinessInfo.FirstName
        txtLastName.agxText = mobjBusinessInfo.LastName
        cboPSTDetail.AEValue = mobjBusinessInfo.PSTDetail
        cboPSTBasis.AEValue = mobjBusinessInfo.PSTBasis
        cboGSTName.AEValue = mobjBusinessInfo.GSTName
        cboPSTName.AEValue = mobjBusinessInfo.PSTName

    End Sub

    Private Sub MapToObject()
        mobjBusinessInfo.Province = cboProvince.AEValue
        ' Each empty (DbNull) text control is saved as an empty string, and each empty rate as 0,
        ' so the object never receives DbNull.
        If ctxtGSTRegistrationNo.ValueIsDbNull Then
            mobjBusinessInfo.GSTRegistrationNumber = String.Empty
        Else
            mobjBusinessInfo.GSTRegistrationNumber = CStr(ctxtGSTRegistrationNo.Value)
        End If
        If ctxtPSTRegistrationNo.ValueIsDbNull Then
            mobjBusinessInfo.PSTRegistrationNumber = String.Empty
        Else
            mobjBusinessInfo.PSTRegistrationNumber = CStr(ctxtPSTRegistrationNo.Value)
        End If
        If ctxtGSTRate.ValueIsDbNull Then
            mobjBusinessInfo.GSTRate = 0
        Else
            ' Converts the shown percentage back to a fraction: 13 typed in the box is stored as
            ' 0.13.
            mobjBusinessInfo.GSTRate = CDec(ctxtGSTRate.Value) / 100
        End If
        If ctxtPSTRate.ValueIsDbNull Then
            mobjBusinessInfo.PSTRate = 0
        Else
            mobjBusinessInfo.PSTRate = CDec(ctxtPSTRate.Value) / 100
        End If
        If ctxtQuebecEnterpriseNo.ValueIsDbNull Then
            mobjBusinessInfo.QuebecEnterpriseNumber = String.Empty
        Else
            mobjBusinessInfo.QuebecEnterpriseNumber = CStr(ctxtQuebecEnterpriseNo.Value)
        End If

        If ctxtEmail.ValueIsDbNull Then
            mobjBusinessInfo.EMail = String.Empty
        Else
            mobjBusinessInfo.EMail = CStr(ctxtEmail.Value)
        End If
        ' Web address field.
        If ctxtWebAddress.ValueIsDbNull Then
            mobjBusinessInfo.WebAddress = String.Empty
        Else
            mobjBusinessInfo.WebAddress = CStr(ctxtWebAddress.Value)
        End If

        ' The phone, fax and name controls are read through agxValue or agxText with no DbNull
        ' check, unlike the C1 text boxes above.
        mobjBusinessInfo.FaxNumber = ctxtFax.agxValue
        mobjBusinessInfo.PhoneNumber = ctxtPhone.agxValue
        mobjBusinessInfo.CellPhoneNumber = ctxtPhoneEvening.agxValue
        If ctxtPostalCode.ValueIsDbNull Then
            mobjBusinessInfo.PostalCode = String.Empty
        Else
            mobjBusinessInfo.PostalCode = CStr(ctxtPostalCode.Value)
        End If
        If ctxtTown.ValueIsDbNull Then
            mobjBusinessInfo.City = String.Empty
        Else
            mobjBusinessInfo.City = CStr(ctxtTown.Value)
        End If
        If ctxtAddress2.ValueIsDbNull Then
            mobjBusinessInfo.Address2 = String.Empty
        Else
            mobjBusinessInfo.Address2 = CStr(ctxtAddress2.Value)
        End If
        If ctxtAddress1.ValueIsDbNull Then
            mobjBusinessInfo.Address1 = String.Empty
        Else
            mobjBusinessInfo.Address1 = CStr(ctxtAddress1.Value)
        End If
        mobjBusinessInfo.CompanyName = txtCompanyName.agxText
        mobjBusinessInfo.FirstName = txtFirstName.agxText
        mobjBusinessInfo.LastName = txtLastName.agxText
        mobjBusinessInfo.GSTName = cboGSTName.AEValue
        mobjBusinessInfo.PSTName = cboPSTName.AEValue
        mobjBusinessInfo.PSTDetail = cboPSTDetail.AEValue
        mobjBusinessInfo.PSTBasis = cboPSTBasis.AEValue

    End Sub

#End Region
#Region "Form Overrides"
    Public Overrides Function AEGetHelpParam() As String
        Dim strTag As String = String.Empty

        ' Returns a help tag for the selected tab, or an empty string when the selected tab is
        ' none of the three.
        If tabMain.SelectedTab Is tpNameAndAddress Then
            strTag = "NameAndAddress"

        ElseIf tabMain.SelectedTab Is tpBusinessInfo Then
            strTag = "BusinessInfo"

        ElseIf tabMain.SelectedTab Is tpTaxInfo Then
            strTag = "TaxInfo"

        Else
            strTag = String.Empty

        End If
        Return strTag

    End Function
#End Region
#Region "Event Processors (Controls)"
    Private Sub FillFrenchCaptions(ByVal sender As Object, ByVal e As System.EventArgs) _
       Handles MyBase.Load
        ' These labels always come from utlMsg by message number, whatever the language; the
        ' captions below are replaced only when the language is not English.
        Me.lblCompanyName.agxText = utlMsg.GetString(1121998387, "", "", "")
        Me.lblFirstName.agxText = utlMsg.GetString(1357815980, "", "", "")
        Me.lblLastName.agxText = utlMsg.GetString(-1474131828, "", "", "")
        Me.lblPhoneNumber.Text = utlMsg.GetString(-1109489356, "", "", "")
        Me.lblCellPhoneNumber.Text = utlMsg.GetString(586061000, "", "", "")
        Me.lblFaxNumber.Text = utlMsg.GetString(1715797715, "", "", "")
        Me.lblWebAddress.Text = utlMsg.GetString(-1051920983, "", "", "")

        ' In English the designer captions stay as they are.
        If Not prxLanguage.IsEnglish() Then
            Me.Text = "Configuration de l'entreprise"
            Me.Label16.Text = "Numéro d'enregistrement :"
            Me.Label2.Text = "Adresse 1 :"
            Me.Label3.Text = "Adresse 2 :"
            Me.Label4.Text = "Ville/Village :"
            Me.Label5.Text = "Code postal :"
            Me.Label8.Text = "Courriel :"
            Me.Label9.Text = "Type d'entreprise :"
            Me.Label15.Text = "Numéro d'enregistrement :"
            Me.Label14.Text = "Taux (%) :"
            Me.Label13.Text = "Taux (%) :"
            Me.tpTaxInfo.Text = "Information sur les taxes"
            Me.Label18.Text = "Province :"

            Me.btnCancel.Text = "A&nnuler"
            Me.btnSave.Text = "&Enregistrer"

            Me.tpNameAndAddress.Text = "Nom et adresse"
            Me.tpBusinessInfo.Text = "Information sur l'entreprise"
            Me.grpGST.Text = "TPS/TVH"
            Me.grpPST.Text = "TVP"

            Me.Label20.Text = "Options TVP :"
            Me.Label23.Text = "Calcul :"
            Me.Label21.Text = "Afficher le nom :"
            Me.Label22.Text = "Afficher le nom :"

            Me.Label11.Text = "NEQ (Numéro d'entreprise du Québec) :"
        End If

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If SaveData() Then
            ' Setting DialogResult closes the dialog, which raises Form_Closing; SaveData has
            ' already cleared both flags, so no second save or prompt follows.
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' Closing the whole application is always refused while this dialog is open. On a first run
    ''' the close must save successfully. Otherwise unsaved edits prompt the user. The FormClosing event
    ''' passes a FormClosingEventArgs, which is why the cast holds.
    ''' </summary>
    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.FormClosing
        ' Closing the full application
        If CType(e, FormClosingEventArgs).CloseReason = CloseReason.MdiFormClosing Then
            ' Cancelling here keeps this dialog open and so stops the parent form from closing.
            e.Cancel = True

        ElseIf mblnForceDirty Then
            ' On first run closing goes ahead only if the save succeeds; the empty Then branch
            ' lets it close.
            If SaveData() Then
            Else
                e.Cancel = True
            End If

        ElseIf mblnDirty AndAlso btnSave.Enabled Then
            ' Check for any changes which need to be saved; with Save disabled they are not kept
            Dim eResponse As DialogResult
            ' Raises the dialog so the confirmation is shown over it; a No answer closes without
            ' saving.
            Me.BringToFront()
            eResponse = utlMsg.ShowSaveConfirmation
            If eResponse = Windows.Forms.DialogResult.Cancel Then
                ' Go back to the form
                e.Cancel = True
            ElseIf eResponse = Windows.Forms.DialogResult.Yes Then
                If SaveData() Then
                Else
                    e.Cancel = True
                End If
            End If
        End If
    End Sub
#End Region


    Private Function SaveData() As Boolean
        ' Commits the focused control's pending edit first so MapToObject reads its final value;
        ' if the commit is refused the save stops with the error shown.
        If Not Me.ActiveControl Is Nothing AndAlso TypeOf Me.ActiveControl Is IAEInputControl AndAlso Not CType(Me.ActiveControl, IAEInputControl).agxCommitChange Then
            glbError.ShowError()
            Return False
        End If
        MapToObject()
        ' The working copy has already been overwritten by MapToObject, so a failed update leaves
        ' the form's values in mobjBusinessInfo.
        If Not mgrGXBusinessInformation.UpdateBusinessInformation(mobjBusinessInfo, False) Then
            glbError.ShowError()
            ' Moves focus to the field named by glbError.ErrorField so the user can correct it.
            SetErrorFocus()
            Return False
        Else
            ' Clearing both flags lets the close that follows a save finish without prompting
            ' again.
            mblnDirty = False
            mblnForceDirty = False
            Return True
        End If

    End Function

    Private Sub SetErrorFocus()
        ' Any error from Focus is swallowed, so SaveData still returns False after the error has
        ' been shown.
        Try
            Select Case glbError.ErrorField
                ' Only these three error field codes move focus; for any other code focus stays
                ' where it is.
                Case 139
                    txtCompanyName.Focus()
                Case 153
                    ctxtGSTRate.Focus()
                Case 154
                    ctxtPSTRate.Focus()

            End Select
        Catch
            'Ignore all errors here
        End Try
    End Sub
End Class

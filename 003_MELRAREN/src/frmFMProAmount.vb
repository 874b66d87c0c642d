' Lets the user keep an imported amount in its own unit or convert it into a unit chosen for an
' account, and returns the chosen figure through Amount. InitializeForm must run before the form
' is shown: it stores the crop, amount and unit, looks up the account and the unit matching its
' quantity label, fills the unit list, writes the labels and preselects an option. Calculate sends
' the amount and the crop's harvest weight data to mgrFMPro for conversion and keeps the result in
' mdNewAmount. OK puts the original amount back when the original option is selected.
Imports AECommon.clsGeneralSpecifications
Imports AECommon.modCommon
Imports AECommon.modFunctions

Partial Friend Class frmFMProAmount
    Inherits frmBase

#Region "Members"
    Private mobjCrop As clsFMProCrops
    Private mobjUnit As clsFMProUnits
    Private mobjAccount As clsGXAccounts
    Private mobjAccountUnit As clsFMProUnits
    Private mdAmount As Decimal
    Private mdNewAmount As Decimal
    ''' <summary>
    ''' Cleared only at the end of a successful InitializeForm.
    ''' </summary>
    Private mbLoading As Boolean = True
#End Region

#Region "Properties"
    Public ReadOnly Property Amount() As Decimal
        Get
            Return mdNewAmount
        End Get
    End Property
#End Region

#Region "Public Methods"
    Public Function InitializeForm(ByVal objCrop As clsFMProCrops, ByVal dAmount As Decimal, _
                                        ByVal objUnit As clsFMProUnits, ByVal sAcctId As String) As Boolean
        AESetupBase(Me)
        utlForm.SetTabOnEnter(Me)
        Try
            mobjCrop = objCrop
            mdAmount = dAmount
            ' Starting equal to the original means Amount returns it unchanged if no conversion
            ' ever runs.
            mdNewAmount = dAmount
            mobjUnit = objUnit
            mobjAccount = mgrGXAccounts.GetAccount(sAcctId)
            ' This can be Nothing when the label matches no unit; the combo then stays empty and
            ' the original option is chosen.
            mobjAccountUnit = mgrFMPro.GetUnitByNameOrAbbreviation(mobjAccount.QuantityLabel)
            LoadUnits()
            MapToForm()
            ' No conversion is needed when the account has no matching unit or both unit IDs are
            ' equal, so the original option is preselected.
            If mobjAccountUnit Is Nothing OrElse mobjUnit.UnitID = mobjAccountUnit.UnitID Then
                optFMPro.Checked = True
            Else
                optAnalyst.Checked = True
            End If
        Catch ex As Exception
            ' Any exception during setup returns False and leaves mbLoading True.
            Return False
        End Try
        mbLoading = False
        Return True
    End Function
#End Region

#Region "Methods"
    Private Sub LoadUnits()
        cboAnalystUnit.AESetup(mgrFMPro.GetVolumeWeightUnitsAsListItems, True)
    End Sub

    Private Sub MapToForm()
        lblFMProCrop.Text = mobjCrop.ListLabel & " (" & mobjUnit.UnitName & ")"
        ' 1234.5 shows as "1,234.500" and -2 as "(2.000)"; zero falls to the "#" section and
        ' prints no digits, leaving only the abbreviation.
        lblFMProAmount.Text = mdAmount.ToString("##,###,##0.000;(##,###,##0.000);#") _
                                                        & " " & mobjUnit.Abbreviation
        lblAnalystAccount.Text = mobjAccount.AccountString & " (" & mobjAccount.QuantityLabel & ")"
        If Not mobjAccountUnit Is Nothing Then
            cboAnalystUnit.AEValue = mobjAccountUnit.UnitID
        End If
        ' Fills the converted label on opening when the account unit was found.
        Calculate()
    End Sub

    Private Sub Calculate()
        Dim Amounts As New clsFMProInventoryAmounts
        ' With no unit selected, nothing is converted and mdNewAmount keeps its previous value.
        If cboAnalystUnit.AEValue <> String.Empty Then
            With Amounts
                .Amount = mdAmount
                .AmountUnitID = mobjUnit.UnitID
                .CropID = mobjCrop.CropID
                ' The crop's harvest weight and its units travel with the amount, so the manager
                ' has the crop's own figures for the conversion.
                .HarvestWeight = mobjCrop.HarvestWeight
                .HarvestWeightUnitID1 = mobjCrop.HarvestWeightUnitID1
                .HarvestWeightUnitID2 = mobjCrop.HarvestWeightUnitID2
            End With
            mdNewAmount = mgrFMPro.GetInventoryAmount(cboAnalystUnit.AEValue, Amounts)
            lblAnalystAmount.Text = mdNewAmount.ToString("##,###,##0.000;(##,###,##0.000);#") _
                                                            & " " & cboAnalystUnit.Text
        End If
    End Sub
#End Region

#Region "Control Events"
    Private Sub cboAnalystUnit_AEModified(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAnalystUnit.AEModified
        Calculate()
        ' Switches to the converted option only when the conversion gives a nonzero result; zero
        ' leaves the current choice.
        If mdNewAmount <> 0 Then
            optAnalyst.Checked = True
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' If the user wants to use the FMGCPRO amount, then assign it
        If optFMPro.Checked Then
            ' Overwrites any converted value, so Amount returns the imported figure.
            mdNewAmount = mdAmount
        End If
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' mdNewAmount may still hold a converted value here, so callers must check DialogResult
        ' before reading Amount.
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

    Private Sub FillFrenchCaptions(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Captions are replaced on Load only when the language is not English.
        If Not prxLanguage.IsEnglish() Then
            Text = "Quantité de stocks"
            Label10.Text = "Nouvelle quantité :"
            Label1.Text = "Convertir en :"
            Label9.Text = "Compte :"
            Label8.Text = "Quantité :"
            Label6.Text = "Culture :"
            Label3.Text = "Si la quantité importée de Gestionnaire de champs PRO est exprimée dans une unité différente de celle du compte Analyste AgExpert, vous pouvez la convertir en sélectionnant une unité de conversion ci-dessous."
            btnCancel.Text = "&Annuler"
            btnOk.Text = "&OK"
            optAnalyst.Text = " Utiliser la quantité convertie"
            optFMPro.Text = " Utiliser la quantité de Gestionnaire de champs PRO"
        End If
    End Sub
#End Region

End Class

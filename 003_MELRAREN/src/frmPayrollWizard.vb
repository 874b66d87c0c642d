' Declares the controls and private state of a partial WinForms form that derives from frmBase and
' implements IAEForm. Controls are declared WithEvents, so Handles clauses can bind event handlers
' to them by field name. The private fields keep state that every member of the class can reach: a
' DirtyHelperNew, a flag, a settings object, three ArrayLists and a typed employee list.
Imports System.Math
Imports MivaDex
Imports AEFImportExport
Imports Newtonsoft.Json
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns
Imports C1.Win.C1FlexGrid
Imports System.Web.Script.Serialization

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmPayrollWizard
    Inherits frmBase
    Implements IAEForm

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The Add, Edit and Delete buttons come in sets of three, one set each for pay types,
    ''' benefits, deductions and employees, and employees also get profile, YTD, import and ROE
    ''' buttons.
    ''' </summary>
    Friend WithEvents btnClose As GARDENIA.AEButton
    Friend WithEvents btnPayTypeDelete As GARDENIA.AEButton
    Friend WithEvents btnPayTypeAdd As GARDENIA.AEButton
    Friend WithEvents btnPayTypeEdit As GARDENIA.AEButton
    Friend WithEvents btnBenefitDelete As GARDENIA.AEButton
    Friend WithEvents btnBenefitAdd As GARDENIA.AEButton
    Friend WithEvents btnBenefitEdit As GARDENIA.AEButton
    Friend WithEvents btnDeductionDelete As GARDENIA.AEButton
    Friend WithEvents btnDeductionAdd As GARDENIA.AEButton
    Friend WithEvents btnDeductionEdit As GARDENIA.AEButton
    Friend WithEvents btnEmployeeDelete As GARDENIA.AEButton
    Friend WithEvents btnEmployeeAdd As GARDENIA.AEButton
    Friend WithEvents btnEmployeeEdit As GARDENIA.AEButton
    Friend WithEvents btnEmployeeProfile As GARDENIA.AEButton
    Friend WithEvents btnEmployeeYTD As GARDENIA.AEButton
    ''' <summary>
    ''' These numeric boxes are paired by a two-letter prefix with _A and _F suffixes. Every prefix
    ''' has both suffixes except AB, which has only _A.
    ''' </summary>
    Friend WithEvents ctxtNU_A As agxTextBoxNumeric
    Friend WithEvents ctxtNT_A As agxTextBoxNumeric
    Friend WithEvents ctxtNU_F As agxTextBoxNumeric
    Friend WithEvents ctxtYT_A As agxTextBoxNumeric
    Friend WithEvents ctxtNT_F As agxTextBoxNumeric
    Friend WithEvents ctxtNF_A As agxTextBoxNumeric
    Friend WithEvents ctxtYT_F As agxTextBoxNumeric
    Friend WithEvents ctxtPE_A As agxTextBoxNumeric
    Friend WithEvents ctxtNF_F As agxTextBoxNumeric
    Friend WithEvents ctxtNB_F As agxTextBoxNumeric
    Friend WithEvents ctxtNS_A As agxTextBoxNumeric
    Friend WithEvents ctxtNS_F As agxTextBoxNumeric
    Friend WithEvents ctxtNB_A As agxTextBoxNumeric
    Friend WithEvents ctxtPE_F As agxTextBoxNumeric
    Friend WithEvents ctxtQC_A As agxTextBoxNumeric
    Friend WithEvents ctxtON_A As agxTextBoxNumeric
    Friend WithEvents ctxtQC_F As agxTextBoxNumeric
    Friend WithEvents ctxtMB_A As agxTextBoxNumeric
    Friend WithEvents ctxtON_F As agxTextBoxNumeric
    Friend WithEvents ctxtSK_A As agxTextBoxNumeric
    Friend WithEvents ctxtMB_F As agxTextBoxNumeric
    Friend WithEvents ctxtAB_A As agxTextBoxNumeric
    Friend WithEvents ctxtSK_F As agxTextBoxNumeric
    ''' <summary>
    ''' A designer container, which disposes the components added to it when it is disposed.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents bizWCBAcctName As AEPickerLabelAccount
    Friend WithEvents bizHSFAcctName As AEPickerLabelAccount
    Friend WithEvents bizAdvanceAcctName As AEPickerLabelAccount
    Friend WithEvents bizVacLiabAcctName As AEPickerLabelAccount
    Friend WithEvents bizBankAcctName As AEPickerLabelAccount
    Friend WithEvents bizWCBRemitCardName As AEPickerLabelContact
    Friend WithEvents bizQuebecRemitCardName As AEPickerLabelContact
    Friend WithEvents bizRemitCardName As AEPickerLabelContact
    Friend WithEvents cflxPayTypes As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents cflxEmployees As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents txtQuebecAccountNumber As agxTextBox
    Friend WithEvents lblQuebecAccountNumber As System.Windows.Forms.Label
    Friend WithEvents txtAccountNumber As agxTextBox
    Friend WithEvents lblAccountNumber As System.Windows.Forms.Label
    ''' <summary>
    ''' This control is an AEButtonMenu, while the other buttons are plain AEButton.
    ''' </summary>
    Friend WithEvents btnEmployeeImport As GARDENIA.AEButtonMenu
    Friend WithEvents chkPrintPayStubOnly As GARDENIA.AECheckEdit
    Friend WithEvents btnEmployeeROE As GARDENIA.AEButton

#End Region


#Region " Private Declarations "

    ''' <summary>
    ''' This is declared WithEvents so the form can handle its events with Handles clauses.
    ''' Replacing the instance moves those handlers to the new object.
    ''' The initializer runs once per form instance, so each wizard tracks its own DirtyHelperNew.
    ''' </summary>
    Private WithEvents mobjDirty As New DirtyHelperNew
    ''' <summary>
    ''' Starts as False, the default for a Boolean field.
    ''' </summary>
    Private mblnControlsSet As Boolean
    ''' <summary>
    ''' Holds Nothing until it is assigned.
    ''' </summary>
    Private mobjPayrollSettings As clsGXPayrollSettings

    'Pay Types, Benefits and Deductions for Screen
    Private malPayTypes As ArrayList
    ''' <summary>
    ''' Like malPayTypes, these ArrayLists store items as Object, so each element must be cast back
    ''' when read. They are Nothing until assigned.
    ''' </summary>
    Private malBenefits As ArrayList
    Private malDeductions As ArrayList
    'Employee List
    Private mlstEmployees As List(Of clsGXEmployees)
#End Region
End Class

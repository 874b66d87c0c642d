' Declares the designer-managed half of a preferences form: fields for its buttons, contact and
' account pickers, invoice layout inputs and the tab pages that group them, plus construction and
' disposal. The constructor builds the controls through InitializeComponent, and Dispose releases
' the designer's component container before handing off to the base form. Private member variables
' hold state shared across the form's handlers, including the preferences object, dirty tracking
' and temporary holders for a report footer string and an invoice template number.
#Region "Imports"

Imports AE.XmlData

Imports NorvoZo
Imports NorvoZo.DocumentServer

Imports AEImportExport
Imports DevExpress.Utils
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraCharts

Imports AeroCapture
Imports System.Drawing.Printing
Imports GARDENIA

#End Region

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmGXPreferences
    Inherits frmBase
    Implements IAEForm

    ''' <summary>
    ''' InitializeComponent must run first so every WithEvents control field below is set before any
    ''' handler or caller touches it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed cleanup runs only when disposing is True; on the finalizer path the container is
        ' left alone, and the Nothing check covers a form with no designer components.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form's Dispose runs on both paths so its own resources are still released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these WithEvents lets Handles clauses wire their events automatically when
    ''' InitializeComponent assigns the controls.
    ''' </summary>
    Friend WithEvents btnSave As AEButton
    Friend WithEvents btnCancel As AEButton
    Friend WithEvents btnChequeTemplateEdit As AEButton
    Friend WithEvents btnChequeTemplateDelete As AEButton
    Friend WithEvents bizPOSCashContactID As AEPickerLabelContact
    Friend WithEvents bizPSTPayableContactID As AEPickerLabelContact
    Friend WithEvents bizPSTReceivableContactID As AEPickerLabelContact
    Friend WithEvents bizGSTPayableContactID As AEPickerLabelContact
    Friend WithEvents bizGSTReceivableContactID As AEPickerLabelContact
    Friend WithEvents bizPOSBankAccountID As AEPickerLabelAccount
    Friend WithEvents bizChequingAccountID As AEPickerLabelAccount
    Friend WithEvents chkInvoiceShowUnitPrice As AECheckEdit
    Friend WithEvents lblinvoiceDateFormat As Label
    Friend WithEvents btnInvoiceLogoClear As AEButtonWithIcon
    Friend WithEvents btnInvoiceLogoBrowse As AEButtonWithIcon
    Friend WithEvents picInvoiceLogo As agxPictureBox
    Friend WithEvents lblInvoiceLogoLabel As agxLabel
    Friend WithEvents cboInvoiceDateFormat As AEDropDownString
    Friend WithEvents cboInvoicePrinterName As AEDropDownString
    Friend WithEvents fntInvoiceFont As AEFont
    Friend WithEvents colInvoiceColour As AEColor
    Friend WithEvents lblInvoiceColour As Label
    Friend WithEvents lblInvoiceFont As Label
    Friend WithEvents lblInvoiceTerms2 As Label
    Friend WithEvents txtInvoiceTerms2 As agxTextBox
    Friend WithEvents lblInvoiceTerms1 As Label
    Friend WithEvents txtInvoiceTerms1 As agxTextBox
    Friend WithEvents lblInvoiceGreeting As Label
    Friend WithEvents txtInvoiceGreeting As agxTextBox
    Friend WithEvents btnInvoiceTemplateBrowse As AEButtonWithIcon
    Friend WithEvents picInvoiceTemplate As agxPictureBox
    Friend WithEvents lblInvoiceTemplate As agxLabel
    ''' <summary>
    ''' The tab control holds seven pages that group the preference controls, while pnlShowHide is a
    ''' plain WinForms panel.
    ''' </summary>
    Friend WithEvents tabMain As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabGeneral As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabStatements As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabInvoices As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabCheques As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabAccounts As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabReports As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabFeatures As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents pnlShowHide As Panel

#Region "Member Variables"

    ''' <summary>
    ''' Starts as Nothing, as does mtabFocusTab, since neither is created at declaration.
    ''' </summary>
    Private mobjPreferences As clsGXPreferences
    ''' <summary>
    ''' Created at declaration, so it is never Nothing once the form is constructed.
    ''' </summary>
    Private mobjDirtyHelper As New DirtyHelper
    Private mtabFocusTab As DevExpress.XtraTab.XtraTabPage
    ''' <summary>
    ''' Set False explicitly; the footer holder starts as an empty string and the template number
    ''' defaults to 0.
    ''' </summary>
    Private mblnEditingTemplate As Boolean = False
    Private mstrReportFooterTemp As String = String.Empty
    Private mintInvoiceTemplateTemp As Integer

#End Region

End Class

' Declares the controls and private state of a form, derived from frmBase, for setting up a new
' database: Back/Next/Ok/Cancel buttons, group boxes, panels, category link labels, fiscal-year
' date edits and a file picker. The fields track the current step, the step count, a new
' mgrNewDatabase instance, the chosen categories and commodities, and a category list. The
' constructor builds the controls through InitializeComponent, and Dispose releases the component
' container before the base form.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNewDatabase
    Inherits frmBase

    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents btnOk As GARDENIA.AEButton
    Friend WithEvents grpGeneral As agxGroupBox
    Friend WithEvents grpSetup As agxGroupBox
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents pnlFeatureSet As System.Windows.Forms.Panel
    Friend WithEvents btnNext As GARDENIA.AEButton
    Friend WithEvents btnBack As GARDENIA.AEButton
    Friend WithEvents btnSetupChecklist As GARDENIA.AEButton
    Friend WithEvents lblFeatureHeader As agxLabel
    Friend WithEvents lblCustomDescription As agxLabel
    Friend WithEvents lblAllDescription As agxLabel
    Friend WithEvents lblBasicDescription As agxLabel
    Friend WithEvents pnlCategories As System.Windows.Forms.Panel
    Friend WithEvents lnkStarterCategory13 As agxLinkLabel
    Friend WithEvents lnkStarterCategory12 As agxLinkLabel
    Friend WithEvents lnkStarterCategory14 As agxLinkLabel
    Friend WithEvents lnkStarterCategory11 As agxLinkLabel
    Friend WithEvents lnkStarterCategory24 As agxLinkLabel
    Friend WithEvents lnkStarterCategory10 As agxLinkLabel
    Friend WithEvents lnkStarterCategory15 As agxLinkLabel
    Friend WithEvents lnkStarterCategory9 As agxLinkLabel
    Friend WithEvents lnkStarterCategory23 As agxLinkLabel
    Friend WithEvents lnkStarterCategory8 As agxLinkLabel
    Friend WithEvents lnkStarterCategory16 As agxLinkLabel
    Friend WithEvents lnkStarterCategory7 As agxLinkLabel
    Friend WithEvents lnkStarterCategory22 As agxLinkLabel
    Friend WithEvents lnkStarterCategory6 As agxLinkLabel
    Private components As System.ComponentModel.IContainer
    Friend WithEvents txtFiscalYearEnd As GARDENIA.AEDateEdit
    Friend WithEvents txtFiscalYearBeg As GARDENIA.AEDateEdit
    Friend WithEvents filImport As GARDENIA.AEPickerLabelFile

    Private mblnTestingClicked As Boolean = False
    Private mobjStarter As New mgrNewDatabase
    ''' <summary>
    ''' Unlike its neighbours this flag has no initializer, so it starts at the Boolean default of
    ''' False, while mblnLoading starts True.
    ''' </summary>
    Private mblnControlsSet As Boolean
    Private mblnLoading As Boolean = True

    ''' <summary>
    ''' The step starts at intStep1 with a count of 1.
    ''' </summary>
    Private mintStep As menmStep = menmStep.intStep1
    Private mintSteps As Integer = 1
    Private mstrImportDefaultBusinessType As String = String.Empty
    Private mfrmShowHide As frmShowHideFeatures
    ''' <summary>
    ''' These two collections have no initializer and stay Nothing until assigned. The dictionary
    ''' maps a string key to a list of strings.
    ''' </summary>
    Private marlSelectedCategories As ArrayList
    Private mdicSelectedCommodities As Dictionary(Of String, List(Of String))
    ''' <summary>
    ''' Created with the form, so it starts empty rather than Nothing.
    ''' </summary>
    Private mlstCategories As New List(Of clsCategory)

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit dispose, and only if it was created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case, so frmBase and the form also release their own
        ' resources.
        MyBase.Dispose(disposing)
    End Sub

End Class

Imports System.Web
Imports GARDENIA
Imports DevExpress.XtraEditors
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Input
Imports System.Windows.Forms.ComboBox
Imports System.ComponentModel
Imports DevExpress.XtraTreeList
Imports AnalystConvertDb
Imports MivaDex
Imports BarcodeLib.Barcode
Imports System.Drawing.Printing
Imports C1.Win.C1SuperTooltip

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmTransactionEdit
    Inherits frmBase

    ''' <summary>
    ''' Handles clauses bind through these WithEvents fields, so assigning another instance to one
    ''' moves its handlers to that instance.
    ''' </summary>
    Friend WithEvents btnEdit As GARDENIA.AEButtonWithIcon
    Friend WithEvents btnRecap As GARDENIA.AEButton
    Friend WithEvents btnDone As GARDENIA.AEButton
    Friend WithEvents btnNameAddressSelect As GARDENIA.AEButtonWithIcon
    Friend WithEvents btnMemorizeAdd As GARDENIA.AEButtonWithIcon
    Friend WithEvents btnMemorizeLoad As GARDENIA.AEButtonWithIcon
    Friend WithEvents btnEditNotes As GARDENIA.AEButtonWithIcon
    Friend WithEvents txtMemo As agxTextBox
    Friend WithEvents lblMemo As agxLabel
    Friend WithEvents btnTdAccount As GARDENIA.AEButtonWithIcon
    Friend WithEvents tmrFocus As System.Windows.Forms.Timer
    Friend WithEvents lblTdUnits As System.Windows.Forms.Label
    Friend WithEvents stpTips As C1.Win.C1SuperTooltip.C1SuperTooltip
    Friend WithEvents pnlNameAddress As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlDetailColor As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtAuditNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblSumPSTAmt As System.Windows.Forms.Label
    Friend WithEvents lblSumPST As System.Windows.Forms.Label
    Friend WithEvents lblBalanced As System.Windows.Forms.Label
    Friend WithEvents picTdMarker As System.Windows.Forms.PictureBox
    Friend WithEvents txtDetailTabOff As System.Windows.Forms.TextBox
    Friend WithEvents pnlDetail As System.Windows.Forms.Panel
    Private components As System.ComponentModel.IContainer
    Friend WithEvents txtTransactionDate As GARDENIA.AEDateEdit
    Friend WithEvents bizContact As AEPickerLookupContact
    Friend WithEvents bizBankAccount As AEPickerLookupAccount
    Friend WithEvents cboTransactionType As GARDENIA.AEDropDownString
    Friend WithEvents cboDescription As GARDENIA.AEMemorized
    Friend WithEvents cboReference As GARDENIA.AEMemorizedIncrement
    Friend WithEvents btnViewReceiptImage As GARDENIA.AEButtonWithIcon
    Friend WithEvents flwButtons As System.Windows.Forms.FlowLayoutPanel

    Private mobjTd As clsTd
    Private mblnPrintChecked As Boolean                        'need to set the chkPrint picture manually
    Private mstrReference As String = ""                'two part reference
    Private mdecAmountLeft As Decimal
    Private mblnLoadingEditMemorized As Boolean                 'loading memorized edit form
    Private mblnEditMode As Boolean = False                     'called to edit transaction line
    Private mblnBankImportMode As Boolean = False               'Is the current bank account different from the one imported?
    Private mblnFMProSale As Boolean = False                    'FM Pro Import mode
    Private mblnAnalystAppImportMode As Boolean = False         'Is the transaction from Analyst App?
    Private mblnAnalystAppImportModeIsRecPay As Boolean = False 'Is the transaction from Analyst App a RecPay?
    Private mstrAnalystAppRowID As String = String.Empty        'The trans ID in Analyst App
    Private mblnUsingMemorized As Boolean                       'did we use memorized? 

    ''' <summary>
    ''' Created with the form so its events are wired from the start; assigning a new instance to
    ''' this WithEvents field moves the handlers to it.
    ''' </summary>
    Private WithEvents mobjEditDirty As New DirtyHelperNew      'subclass that replaces dirtyhelper

    Private maiTdSize() As Integer                        'TransactionDetailsSize
    Private masTdCaption() As String                      'TransactionDetailsCaption
    Private mintDefaultControlHeight As Integer = 21      'The current control height
    Private mintDefaultControlLeft As Integer = 8         'The current "left" for the controls
    ''' <summary>
    ''' A fraction applied to a width: 0.28 of 500 pixels is 140.
    ''' </summary>
    Private mdblTaxDropDownWidthRatio As Double = 0.28    'The default ratio for the tax drop down width
    ''' <summary>
    ''' Same use as the tax ratio: 0.3 of 500 pixels is 150.
    ''' </summary>
    Private mdblTransTypeDropDownWidthRatio As Double = 0.3       'the default ratio for the transaction type drop down width 
    ''' <summary>
    ''' Starts as an empty list rather than Nothing.
    ''' </summary>
    Private mlstRows As New List(Of clsTd)
    Private mintCurrentRow As Integer
    Private mblnDirty As Boolean
    Private mblnClosing As Boolean
    Private mblnRefocusing As Boolean                     'a cancelled account selector's refocus of the account box is pending
    Private mblnLoadingCombos As Boolean = False          'We are loadcombos being loaded
    Private mblnDisplayDrop As Boolean = False            'flag used to determine whether to open drop downs or not (special case is when Enter key is pressed to open the Name and Address drop down)
    Private mblnRecPayNav As Boolean = False
    Private mblnLeftPSTCol As Boolean = False             'is PST on the left hand side on the detail display
    Private mblnShowPSA As Boolean                        'is PSA option on
    Private mblnDocSetup As Boolean
    Private mblnClosed As Boolean
    Private mstrDocTypeLastValue As String                  'the last value for doctype
    ''' <summary>
    ''' Evaluated once, when the form instance is constructed, so every record stamped with it
    ''' shares the moment the form opened, not the moment of saving; HH gives a 24-hour clock.
    ''' </summary>
    Private mstrTimeStamp As String = Strings.Format(Now, "yyyy/MM/dd HH:mm:ss") 'apply analyst time stamp to created and changeby
    ''' <summary>
    ''' Negatives show in parentheses, and # drops the leading zero: 1234.5 shows as "1,234.50",
    ''' -1234.5 as "(1,234.50)", 0.5 as ".50" and 0 as ".00".
    ''' </summary>
    Private mstrFmtCur As String = "##,###,###.00;(##,###,###.00)"

    Private mdecGSTRate As Decimal                      'store these here instead of trying to get them just in time
    Private mdecPSTRate As Decimal
    Private mstrPSTBasis As String
    Private mstrPSTDetail As String
    Private mdecPSTGSTRate As Decimal

    ' Memorized transactions
    Private mobjHeader As clsGXMemorizedTransactions
    Private mlstDetails As List(Of clsGXMemorizedTransactionDetails)

    ' Bank transactions
    Private mobjTransaction As clsGXTransactions
    Private mlstTransactionDetails As List(Of clsGXTransactionDetails)

    ' Is used when bank feed import from web is used and unsaved transactions are written to txtmemo
    Private mstrInternalNotes As String
    Private mstrFitid As String

    Private mblnWasAddedFromApp As Boolean
    Private mstrAccountID As String
    ''' <summary>
    ''' Starts empty rather than Nothing.
    ''' </summary>
    Private mstrEditTransactionID As String = String.Empty
    ''' <summary>
    ''' Starts at the shared empty-date constant rather than Nothing.
    ''' </summary>
    Private mdtmEditTransactionDate As Date = glbConstants.cndtEmptyDate
    Private mstrStartingBankAcct As String = String.Empty

    Private mobjReceiptImage As Drawing.Image = Nothing
    Private mstrReceiptImagePath As String = String.Empty

    Private mintIndex As Integer = 0
    Private mpnlMyPanel As Panel

    Private mblnSettingsReference As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run first; until it does, every WithEvents control field is Nothing
    ''' and the Handles clauses bound to them fire nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The debugger steps over this method by default.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing unless the designer adds a non-control component, hence the
        ' check.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class

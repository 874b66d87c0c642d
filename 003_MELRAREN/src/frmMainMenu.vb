' Declares the controls, components and two private state fields of the main menu form, which
' builds on frmBase; Option Strict Off allows late binding and implicit narrowing conversions in
' this file.
Option Strict Off
Option Explicit On

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class frmMainMenu
	Inherits MELRAREN.frmBase

    Friend WithEvents lblGridPeek As agxLabel
    ''' <summary>
    ''' The DevExpress DefaultLookAndFeel component sets the default skin applied to DevExpress
    ''' controls in the application.
    ''' </summary>
    Friend WithEvents lafDefault As DevExpress.LookAndFeel.DefaultLookAndFeel
    ''' <summary>
    ''' WithEvents lets methods of this class handle the timer's Tick event through Handles clauses.
    ''' </summary>
    Friend WithEvents tmrFileOpen As System.Windows.Forms.Timer
    Friend WithEvents imgMainFr As System.Windows.Forms.ImageList
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents imgMain As System.Windows.Forms.ImageList

    Private components As System.ComponentModel.IContainer
    Friend WithEvents tlbMain As System.Windows.Forms.ToolBar
    Friend WithEvents mnuFiRecentFilesList As DevExpress.XtraBars.BarListItem
    Friend WithEvents mnuRpRecentReportsList As DevExpress.XtraBars.BarListItem
    ''' <summary>
    ''' A DevExpress bar item that lists the open MDI child forms as entries for switching between
    ''' them.
    ''' </summary>
    Friend WithEvents barMDIChildren As DevExpress.XtraBars.BarMdiChildrenListItem
    Friend WithEvents btnContextHelpIcon As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnContextHelpText As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnFiscalYears As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAbout As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnYearEnd As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuInInventoryAccounts As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuInInventoryIncExpSetup As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuACPartnerProgramLogin As DevExpress.XtraBars.BarButtonItem

#Region "Toolbar Buttons"
#End Region

	''' <summary>
	''' Starts as False until the class assigns it.
	''' </summary>
	Private mbNoBalanceCheck As Boolean
	
	''' <summary>
	''' Holds Nothing until an instance is assigned, so any call through it needs that assignment
	''' first.
	''' </summary>
	Private mobjCeresUpdate As clsCeresUpdate
End Class

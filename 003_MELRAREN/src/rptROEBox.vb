Option Strict Off
Option Explicit On

Imports System.Resources

'---------------------------------------------------------------------------------------
' Public Class : rptROEBox
'
' Report section for an ROE box.
'---------------------------------------------------------------------------------------
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class rptROEBox
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' The three strings are set only by the constructor, so each format pass writes the same
    ''' values into the boxes.
    ''' </summary>
    Private mstrNumber As String
    Private mstrLabel As String
    Private mstrValue As String
    Private mobjParent As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private Const mcsngDefaultCharWidth As Single = 0.12

#Region "ActiveReport Designer generated code"
    ''' <summary>
    ''' Passes disposal straight to the base report; this class adds nothing of its own to release.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rptROEBox))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtLabel = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNumber = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtValue = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.txtLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtLabel, Me.txtNumber, Me.txtValue})
        Me.Detail1.Height = 0.4438333!
        Me.Detail1.Name = "Detail1"
        '
        'txtLabel
        '
        Me.txtLabel.Height = 0.17!
        Me.txtLabel.Left = 0.42!
        Me.txtLabel.Name = "txtLabel"
        Me.txtLabel.Padding = New GrapeCity.ActiveReports.PaddingEx(2, 0, 0, 0)
        Me.txtLabel.Style = "background-color: White; font-size: 9.25pt; text-align: left; vertical-align: mid" &
    "dle"
        Me.txtLabel.Text = Nothing
        Me.txtLabel.Top = 0.03!
        Me.txtLabel.Width = 2.901!
        '
        'txtNumber
        '
        Me.txtNumber.Height = 0.17!
        Me.txtNumber.Left = 0.03!
        Me.txtNumber.Name = "txtNumber"
        Me.txtNumber.Style = "background-color: White; font-size: 8.25pt; text-align: center; vertical-align: m" &
    "iddle"
        Me.txtNumber.Text = "4"
        Me.txtNumber.Top = 0.02999999!
        Me.txtNumber.Width = 0.35!
        '
        'txtValue
        '
        Me.txtValue.Height = 0.17!
        Me.txtValue.Left = 0.03!
        Me.txtValue.Name = "txtValue"
        Me.txtValue.Padding = New GrapeCity.ActiveReports.PaddingEx(2, 0, 0, 0)
        Me.txtValue.Style = "background-color: White; font-size: 9.25pt; text-align: justify; vertical-align: " &
    "middle"
        Me.txtValue.Text = "Test"
        Me.txtValue.Top = 0.229!
        Me.txtValue.Width = 3.29!
        '
        'rptROEBox
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 3.35!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norm" &
            "al; font-size: 10pt; color: Black", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" &
            "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.txtLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
#End Region
    ''' <summary>
    ''' WithEvents is what lets Detail1_Format bind with Handles Detail1.Format; removing it breaks
    ''' that handler.
    ''' </summary>
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents txtLabel As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The number box covers 0.03 to 0.38 inches and the label starts at 0.42, so they sit side by
    ''' side on the top row, while txtValue spans the second row from 0.229.
    ''' </summary>
    Private WithEvents txtNumber As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtValue As GrapeCity.ActiveReports.SectionReportModel.TextBox

    ''' <summary>
    ''' The three strings are only held here. They reach the text boxes when the detail section
    ''' formats.
    ''' </summary>
    Public Sub New(ByVal strNumber As String, ByVal strLabel As String, ByVal strValue As String, ByVal objParent As GrapeCity.ActiveReports.SectionReportModel.SubReport)

        ' This call is required by the ActiveReports Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mstrNumber = strNumber
        ' These fields must be set here, before the report runs, because Detail1_Format reads
        ' them.
        mstrLabel = strLabel
        mstrValue = strValue
        mobjParent = objParent

    End Sub

    ''' <summary>
    ''' Overwrites the designer placeholders "4" and "Test" on every format pass. Any text set on
    ''' the boxes before rendering is lost.
    ''' </summary>
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

        ' Each box takes its matching field, so swapped constructor arguments show up in the wrong
        ' box.
        txtNumber.Text = mstrNumber
        txtLabel.Text = mstrLabel
        txtValue.Text = mstrValue

    End Sub

End Class

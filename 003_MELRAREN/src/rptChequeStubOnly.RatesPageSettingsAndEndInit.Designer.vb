#Region "Designer Code"
Partial Class rptChequeStubOnly
    Inherits GrapeCity.ActiveReports.SectionReport

    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptChequeStubOnly))
        Me.txtBenYtd17.Left = 4.662195!
        Me.txtBenYtd17.MultiLine = false
        Me.txtBenYtd17.Name = "txtBenYtd17"
        Me.txtBenYtd17.OutputFormat = resources.GetString("txtBenYtd17.OutputFormat")
        Me.txtBenYtd17.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtBenYtd17.Text = "txtBenYtd17"
        Me.txtBenYtd17.Top = 2.141733!
        Me.txtBenYtd17.Width = 0.6319444!
        '
        'txtBenYtd18
        '
        Me.txtBenYtd18.CanGrow = false
        Me.txtBenYtd18.Height = 0.1535433!
        Me.txtBenYtd18.Left = 4.662195!
        Me.txtBenYtd18.MultiLine = false
        Me.txtBenYtd18.Name = "txtBenYtd18"
        Me.txtBenYtd18.OutputFormat = resources.GetString("txtBenYtd18.OutputFormat")
        Me.txtBenYtd18.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtBenYtd18.Text = "txtBenYtd18"
        Me.txtBenYtd18.Top = 2.26378!
        Me.txtBenYtd18.Width = 0.6319444!
        '
        'txtDed13
        '
        Me.txtDed13.Height = 0.1535433!
        Me.txtDed13.Left = 5.371528!
        Me.txtDed13.MultiLine = false
        Me.txtDed13.Name = "txtDed13"
        Me.txtDed13.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDed13.Text = "txtDed13"
        Me.txtDed13.Top = 1.653543!
        Me.txtDed13.Width = 0.7583333!
        '
        'txtDed14
        '
        Me.txtDed14.Height = 0.1535433!
        Me.txtDed14.Left = 5.371528!
        Me.txtDed14.MultiLine = false
        Me.txtDed14.Name = "txtDed14"
        Me.txtDed14.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDed14.Text = "txtDed14"
        Me.txtDed14.Top = 1.775591!
        Me.txtDed14.Width = 0.7583333!
        '
        'txtDed15
        '
        Me.txtDed15.Height = 0.1535433!
        Me.txtDed15.Left = 5.371528!
        Me.txtDed15.MultiLine = false
        Me.txtDed15.Name = "txtDed15"
        Me.txtDed15.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDed15.Text = "txtDed15"
        Me.txtDed15.Top = 1.897637!
        Me.txtDed15.Width = 0.7583333!
        '
        'txtDed16
        '
        Me.txtDed16.Height = 0.1535433!
        Me.txtDed16.Left = 5.371528!
        Me.txtDed16.MultiLine = false
        Me.txtDed16.Name = "txtDed16"
        Me.txtDed16.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDed16.Text = "txtDed16"
        Me.txtDed16.Top = 2.019685!
        Me.txtDed16.Width = 0.7583333!
        '
        'txtDed17
        '
        Me.txtDed17.Height = 0.1535433!
        Me.txtDed17.Left = 5.371528!
        Me.txtDed17.MultiLine = false
        Me.txtDed17.Name = "txtDed17"
        Me.txtDed17.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDed17.Text = "txtDed17"
        Me.txtDed17.Top = 2.141733!
        Me.txtDed17.Width = 0.7583333!
        '
        'txtDed18
        '
        Me.txtDed18.Height = 0.1535433!
        Me.txtDed18.Left = 5.371528!
        Me.txtDed18.MultiLine = false
        Me.txtDed18.Name = "txtDed18"
        Me.txtDed18.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDed18.Text = "txtDed18"
        Me.txtDed18.Top = 2.26378!
        Me.txtDed18.Width = 0.7583333!
        '
        'txtDedAmt13
        '
        Me.txtDedAmt13.CanGrow = false
        Me.txtDedAmt13.Height = 0.1535433!
        Me.txtDedAmt13.Left = 6.193056!
        Me.txtDedAmt13.MultiLine = false
        Me.txtDedAmt13.Name = "txtDedAmt13"
        Me.txtDedAmt13.OutputFormat = resources.GetString("txtDedAmt13.OutputFormat")
        Me.txtDedAmt13.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtDedAmt13.Text = "txtDedAmt13"
        Me.txtDedAmt13.Top = 1.653543!
        Me.txtDedAmt13.Width = 0.5687501!
        '
        'txtDedAmt14
        '
        Me.txtDedAmt14.CanGrow = false
        Me.txtDedAmt14.Height = 0.1535433!
        Me.txtDedAmt14.Left = 6.193056!
        Me.txtDedAmt14.MultiLine = false
        Me.txtDedAmt14.Name = "txtDedAmt14"
        Me.txtDedAmt14.OutputFormat = resources.GetString("txtDedAmt14.OutputFormat")
        Me.txtDedAmt14.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtDedAmt14.Text = "txtDedAmt14"
        Me.txtDedAmt14.Top = 1.775591!
        Me.txtDedAmt14.Width = 0.5687501!
        '
        'txtDedAmt15
        '
        Me.txtDedAmt15.CanGrow = false
        Me.txtDedAmt15.Height = 0.1535433!
        Me.txtDedAmt15.Left = 6.193056!
        Me.txtDedAmt15.MultiLine = false
        Me.txtDedAmt15.Name = "txtDedAmt15"
        Me.txtDedAmt15.OutputFormat = resources.GetString("txtDedAmt15.OutputFormat")
        Me.txtDedAmt15.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtDedAmt15.Text = "txtDedAmt15"
        Me.txtDedAmt15.Top = 1.897637!
        Me.txtDedAmt15.Width = 0.5687501!
        '
        'txtDedAmt16
        '
        Me.txtDedAmt16.CanGrow = false
        Me.txtDedAmt16.Height = 0.1535433!
        Me.txtDedAmt16.Left = 6.193056!
        Me.txtDedAmt16.MultiLine = false
        Me.txtDedAmt16.Name = "txtDedAmt16"
        Me.txtDedAmt16.OutputFormat = resources.GetString("txtDedAmt16.OutputFormat")
        Me.txtDedAmt16.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtDedAmt16.Text = "txtDedAmt16"
        Me.txtDedAmt16.Top = 2.019685!
        Me.txtDedAmt16.Width = 0.5687501!
        '
        'txtDedAmt17
        '
        Me.txtDedAmt17.CanGrow = false
        Me.txtDedAmt17.Height = 0.1535433!
        Me.txtDedAmt17.Left = 6.193056!
        Me.txtDedAmt17.MultiLine = false
        Me.txtDedAmt17.Name = "txtDedAmt17"
        Me.txtDedAmt17.OutputFormat = resources.GetString("txtDedAmt17.OutputFormat")
        Me.txtDedAmt17.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtDedAmt17.Text = "txtDedAmt17"
        Me.txtDedAmt17.Top = 2.141733!
        Me.txtDedAmt17.Width = 0.5687501!
        '
        'txtDedAmt18
        '
        Me.txtDedAmt18.CanGrow = false
        Me.txtDedAmt18.Height = 0.1535433!
        Me.txtDedAmt18.Left = 6.193056!
        Me.txtDedAmt18.MultiLine = false
        Me.txtDedAmt18.Name = "txtDedAmt18"
        Me.txtDedAmt18.OutputFormat = resources.GetString("txtDedAmt18.OutputFormat")
        Me.txtDedAmt18.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtDedAmt18.Text = "txtDedAmt18"
        Me.txtDedAmt18.Top = 2.26378!
        Me.txtDedAmt18.Width = 0.5687501!
        '
        'txtDedYtd13
        '
        Me.txtDedYtd13.CanGrow = false
        Me.txtDedYtd13.Height = 0.1535433!
        Me.txtDedYtd13.Left = 6.825!
        Me.txtDedYtd13.MultiLine = false
        Me.txtDedYtd13.Name = "txtDedYtd13"
        Me.txtDedYtd13.OutputFormat = resources.GetString("txtDedYtd13.OutputFormat")
        Me.txtDedYtd13.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtDedYtd13.Text = "txtDedYtd13"
        Me.txtDedYtd13.Top = 1.653543!
        Me.txtDedYtd13.Width = 0.6319444!
        '
        'txtDedYtd14
        '
        Me.txtDedYtd14.CanGrow = false
        Me.txtDedYtd14.Height = 0.1535433!
        Me.txtDedYtd14.Left = 6.825!
        Me.txtDedYtd14.MultiLine = false
        Me.txtDedYtd14.Name = "txtDedYtd14"
        Me.txtDedYtd14.OutputFormat = resources.GetString("txtDedYtd14.OutputFormat")
        Me.txtDedYtd14.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtDedYtd14.Text = "txtDedYtd14"
        Me.txtDedYtd14.Top = 1.775591!
        Me.txtDedYtd14.Width = 0.6319444!
        '
        'txtDedYtd15
        '
        Me.txtDedYtd15.CanGrow = false
        Me.txtDedYtd15.Height = 0.1535433!
        Me.txtDedYtd15.Left = 6.825!
        Me.txtDedYtd15.MultiLine = false
        Me.txtDedYtd15.Name = "txtDedYtd15"
        Me.txtDedYtd15.OutputFormat = resources.GetString("txtDedYtd15.OutputFormat")
        Me.txtDedYtd15.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtDedYtd15.Text = "txtDedYtd15"
        Me.txtDedYtd15.Top = 1.897637!
        Me.txtDedYtd15.Width = 0.6319444!
        '
        'txtDedYtd16
        '
        Me.txtDedYtd16.CanGrow = false
        Me.txtDedYtd16.Height = 0.1535433!
        Me.txtDedYtd16.Left = 6.825!
        Me.txtDedYtd16.MultiLine = false
        Me.txtDedYtd16.Name = "txtDedYtd16"
        Me.txtDedYtd16.OutputFormat = resources.GetString("txtDedYtd16.OutputFormat")
        Me.txtDedYtd16.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtDedYtd16.Text = "txtDedYtd16"
        Me.txtDedYtd16.Top = 2.019685!
        Me.txtDedYtd16.Width = 0.6319444!
        '
        'txtDedYtd17
        '
        Me.txtDedYtd17.CanGrow = false
        Me.txtDedYtd17.Height = 0.1535433!
        Me.txtDedYtd17.Left = 6.825!
        Me.txtDedYtd17.MultiLine = false
        Me.txtDedYtd17.Name = "txtDedYtd17"
        Me.txtDedYtd17.OutputFormat = resources.GetString("txtDedYtd17.OutputFormat")
        Me.txtDedYtd17.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtDedYtd17.Text = "txtDedYtd17"
        Me.txtDedYtd17.Top = 2.141733!
        Me.txtDedYtd17.Width = 0.6319444!
        '
        'txtDedYtd18
        '
        Me.txtDedYtd18.CanGrow = false
        Me.txtDedYtd18.Height = 0.1535433!
        Me.txtDedYtd18.Left = 6.825!
        Me.txtDedYtd18.MultiLine = false
        Me.txtDedYtd18.Name = "txtDedYtd18"
        Me.txtDedYtd18.OutputFormat = resources.GetString("txtDedYtd18.OutputFormat")
        Me.txtDedYtd18.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtDedYtd18.Text = "txtDedYtd18"
        Me.txtDedYtd18.Top = 2.26378!
        Me.txtDedYtd18.Width = 0.6319444!
        '
        'txtRate1
        '
        Me.txtRate1.CanGrow = false
        Me.txtRate1.Height = 0.154!
        Me.txtRate1.Left = 1.393!
        Me.txtRate1.MultiLine = false
        Me.txtRate1.Name = "txtRate1"
        Me.txtRate1.OutputFormat = resources.GetString("txtRate1.OutputFormat")
        Me.txtRate1.Style = "font-family: Arial; font-size: 6.75pt; font-weight: normal; text-align: right; whi"& _ 
    "te-space: nowrap; ddo-char-set: 1"
        Me.txtRate1.Text = "txtRate1"
        Me.txtRate1.Top = 0.189!
        Me.txtRate1.Width = 0.39!
        '
        'txtRate10
        '
        Me.txtRate10.CanGrow = false
        Me.txtRate10.Height = 0.1535433!
        Me.txtRate10.Left = 1.393!
        Me.txtRate10.MultiLine = false
        Me.txtRate10.Name = "txtRate10"
        Me.txtRate10.OutputFormat = resources.GetString("txtRate10.OutputFormat")
        Me.txtRate10.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtRate10.Text = "txtRate10"
        Me.txtRate10.Top = 1.287745!
        Me.txtRate10.Width = 0.39!
        '
        'txtRate11
        '
        Me.txtRate11.CanGrow = false
        Me.txtRate11.Height = 0.1535433!
        Me.txtRate11.Left = 1.393!
        Me.txtRate11.MultiLine = false
        Me.txtRate11.Name = "txtRate11"
        Me.txtRate11.OutputFormat = resources.GetString("txtRate11.OutputFormat")
        Me.txtRate11.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtRate11.Text = "txtRate11"
        Me.txtRate11.Top = 1.409777!
        Me.txtRate11.Width = 0.39!
        '
        'txtRate12
        '
        Me.txtRate12.CanGrow = false
        Me.txtRate12.Height = 0.1535433!
        Me.txtRate12.Left = 1.393!
        Me.txtRate12.MultiLine = false
        Me.txtRate12.Name = "txtRate12"
        Me.txtRate12.OutputFormat = resources.GetString("txtRate12.OutputFormat")
        Me.txtRate12.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtRate12.Text = "txtRate12"
        Me.txtRate12.Top = 1.531809!
        Me.txtRate12.Width = 0.39!
        '
        'txtRate2
        '
        Me.txtRate2.CanGrow = false
        Me.txtRate2.Height = 0.1535433!
        Me.txtRate2.Left = 1.393!
        Me.txtRate2.MultiLine = false
        Me.txtRate2.Name = "txtRate2"
        Me.txtRate2.OutputFormat = resources.GetString("txtRate2.OutputFormat")
        Me.txtRate2.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtRate2.Text = "txtRate2"
        Me.txtRate2.Top = 0.3114887!
        Me.txtRate2.Width = 0.39!
        '
        'txtRate3
        '
        Me.txtRate3.CanGrow = false
        Me.txtRate3.Height = 0.1535433!
        Me.txtRate3.Left = 1.393!
        Me.txtRate3.MultiLine = false
        Me.txtRate3.Name = "txtRate3"
        Me.txtRate3.OutputFormat = resources.GetString("txtRate3.OutputFormat")
        Me.txtRate3.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtRate3.Text = "txtRate3"
        Me.txtRate3.Top = 0.4335207!
        Me.txtRate3.Width = 0.39!
        '
        'txtRate4
        '
        Me.txtRate4.CanGrow = false
        Me.txtRate4.Height = 0.1535433!
        Me.txtRate4.Left = 1.393!
        Me.txtRate4.MultiLine = false
        Me.txtRate4.Name = "txtRate4"
        Me.txtRate4.OutputFormat = resources.GetString("txtRate4.OutputFormat")
        Me.txtRate4.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtRate4.Text = "txtRate4"
        Me.txtRate4.Top = 0.5555527!
        Me.txtRate4.Width = 0.39!
        '
        'txtRate5
        '
        Me.txtRate5.CanGrow = false
        Me.txtRate5.Height = 0.1535433!
        Me.txtRate5.Left = 1.393!
        Me.txtRate5.MultiLine = false
        Me.txtRate5.Name = "txtRate5"
        Me.txtRate5.OutputFormat = resources.GetString("txtRate5.OutputFormat")
        Me.txtRate5.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtRate5.Text = "txtRate5"
        Me.txtRate5.Top = 0.6775847!
        Me.txtRate5.Width = 0.39!
        '
        'txtRate6
        '
        Me.txtRate6.CanGrow = false
        Me.txtRate6.Height = 0.1535433!
        Me.txtRate6.Left = 1.393!
        Me.txtRate6.MultiLine = false
        Me.txtRate6.Name = "txtRate6"
        Me.txtRate6.OutputFormat = resources.GetString("txtRate6.OutputFormat")
        Me.txtRate6.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtRate6.Text = "txtRate6"
        Me.txtRate6.Top = 0.7996167!
        Me.txtRate6.Width = 0.39!
        '
        'txtRate7
        '
        Me.txtRate7.CanGrow = false
        Me.txtRate7.Height = 0.1535433!
        Me.txtRate7.Left = 1.393!
        Me.txtRate7.MultiLine = false
        Me.txtRate7.Name = "txtRate7"
        Me.txtRate7.OutputFormat = resources.GetString("txtRate7.OutputFormat")
        Me.txtRate7.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtRate7.Text = "txtRate7"
        Me.txtRate7.Top = 0.9216487!
        Me.txtRate7.Width = 0.39!
        '
        'txtRate8
        '
        Me.txtRate8.CanGrow = false
        Me.txtRate8.Height = 0.1535433!
        Me.txtRate8.Left = 1.393!
        Me.txtRate8.MultiLine = false
        Me.txtRate8.Name = "txtRate8"
        Me.txtRate8.OutputFormat = resources.GetString("txtRate8.OutputFormat")
        Me.txtRate8.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtRate8.Text = "txtRate8"
        Me.txtRate8.Top = 1.043681!
        Me.txtRate8.Width = 0.39!
        '
        'txtRate9
        '
        Me.txtRate9.CanGrow = false
        Me.txtRate9.Height = 0.1535433!
        Me.txtRate9.Left = 1.393!
        Me.txtRate9.MultiLine = false
        Me.txtRate9.Name = "txtRate9"
        Me.txtRate9.OutputFormat = resources.GetString("txtRate9.OutputFormat")
        Me.txtRate9.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtRate9.Text = "txtRate9"
        Me.txtRate9.Top = 1.165713!
        Me.txtRate9.Width = 0.39!
        '
        'txtRate13
        '
        Me.txtRate13.CanGrow = false
        Me.txtRate13.Height = 0.1535433!
        Me.txtRate13.Left = 1.393!
        Me.txtRate13.MultiLine = false
        Me.txtRate13.Name = "txtRate13"
        Me.txtRate13.OutputFormat = resources.GetString("txtRate13.OutputFormat")
        Me.txtRate13.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtRate13.Text = "txtRate13"
        Me.txtRate13.Top = 1.653841!
        Me.txtRate13.Width = 0.39!
        '
        'txtRate14
        '
        Me.txtRate14.CanGrow = false
        Me.txtRate14.Height = 0.1535433!
        Me.txtRate14.Left = 1.393!
        Me.txtRate14.MultiLine = false
        Me.txtRate14.Name = "txtRate14"
        Me.txtRate14.OutputFormat = resources.GetString("txtRate14.OutputFormat")
        Me.txtRate14.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtRate14.Text = "txtRate14"
        Me.txtRate14.Top = 1.775873!
        Me.txtRate14.Width = 0.39!
        '
        'txtRate15
        '
        Me.txtRate15.CanGrow = false
        Me.txtRate15.Height = 0.1535433!
        Me.txtRate15.Left = 1.393!
        Me.txtRate15.MultiLine = false
        Me.txtRate15.Name = "txtRate15"
        Me.txtRate15.OutputFormat = resources.GetString("txtRate15.OutputFormat")
        Me.txtRate15.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtRate15.Text = "txtRate15"
        Me.txtRate15.Top = 1.897905!
        Me.txtRate15.Width = 0.39!
        '
        'txtRate16
        '
        Me.txtRate16.CanGrow = false
        Me.txtRate16.Height = 0.1535433!
        Me.txtRate16.Left = 1.393!
        Me.txtRate16.MultiLine = false
        Me.txtRate16.Name = "txtRate16"
        Me.txtRate16.OutputFormat = resources.GetString("txtRate16.OutputFormat")
        Me.txtRate16.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtRate16.Text = "txtRate16"
        Me.txtRate16.Top = 2.019937!
        Me.txtRate16.Width = 0.39!
        '
        'txtRate17
        '
        Me.txtRate17.CanGrow = false
        Me.txtRate17.Height = 0.1535433!
        Me.txtRate17.Left = 1.393!
        Me.txtRate17.MultiLine = false
        Me.txtRate17.Name = "txtRate17"
        Me.txtRate17.OutputFormat = resources.GetString("txtRate17.OutputFormat")
        Me.txtRate17.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtRate17.Text = "txtRate17"
        Me.txtRate17.Top = 2.141969!
        Me.txtRate17.Width = 0.39!
        '
        'txtRate18
        '
        Me.txtRate18.CanGrow = false
        Me.txtRate18.Height = 0.1535433!
        Me.txtRate18.Left = 1.393!
        Me.txtRate18.MultiLine = false
        Me.txtRate18.Name = "txtRate18"
        Me.txtRate18.OutputFormat = resources.GetString("txtRate18.OutputFormat")
        Me.txtRate18.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtRate18.Text = "txtRate18"
        Me.txtRate18.Top = 2.264!
        Me.txtRate18.Width = 0.39!
        '
        'lblRate
        '
        Me.lblRate.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.lblRate.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblRate.Height = 0.1535433!
        Me.lblRate.HyperLink = Nothing
        Me.lblRate.Left = 1.214!
        Me.lblRate.Name = "lblRate"
        Me.lblRate.Style = "font-family: Arial; font-size: 8.25pt; font-weight: bold; text-align: right; ddo-c"& _ 
    "har-set: 0"
        Me.lblRate.Text = "Rate"
        Me.lblRate.Top = 0!
        Me.lblRate.Width = 0.5687501!
        '
        'GroupFooter2
        '
        Me.GroupFooter2.Height = 0!
        Me.GroupFooter2.Name = "GroupFooter2"
        '
        'rptChequeStubOnly
        '
        Me.MasterReport = false
        Me.PageSettings.Margins.Bottom = 0.20625!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.PaperHeight = 11!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.75!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.GroupHeader2)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter2)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo"& _ 
            "nt-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; fo"& _ 
            "nt-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo"& _ 
            "nt-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblHours,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblPayAmount,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblDeduction,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblDeductionYtd,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblPayType,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblPayYtd,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblBenefit,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblBenefitAmount,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblBenefitYtd,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblDeductionAmount,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPay1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPay10,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPay11,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPay12,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPay2,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPay3,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPay4,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPay5,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPay6,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPay7,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPay8,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPay9,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtHours1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtHours10,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtHours11,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtHours12,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtHours2,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtHours3,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtHours4,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtHours5,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtHours6,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtHours7,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtHours8,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtHours9,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPayAmt1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPayAmt10,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPayAmt11,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPayAmt12,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPayAmt2,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPayAmt3,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPayAmt4,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPayAmt5,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPayAmt6,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPayAmt7,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPayAmt8,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPayAmt9,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPayYtd1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPayYtd2,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPayYtd3,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPayYtd4,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPayYtd5,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPayYtd6,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPayYtd7,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPayYtd8,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPayYtd9,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPayYtd10,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPayYtd11,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPayYtd12,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBen1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBen2,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBen3,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBen4,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBen5,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBen6,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBen7,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBen8,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBen9,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBen10,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBen11,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBen12,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBenAmt1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBenAmt2,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBenAmt3,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBenAmt4,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBenAmt5,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBenAmt6,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBenAmt7,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBenAmt8,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBenAmt9,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBenAmt10,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBenAmt11,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBenAmt12,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBenYtd1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBenYtd2,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBenYtd3,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBenYtd4,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBenYtd5,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBenYtd6,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBenYtd7,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBenYtd8,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBenYtd9,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBenYtd10,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBenYtd11,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBenYtd12,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDed1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDed2,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDed3,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDed4,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDed5,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDed6,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDed7,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDed8,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDed9,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDed10,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDed11,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDed12,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDedAmt1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDedAmt10,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDedAmt11,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDedAmt12,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDedAmt2,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDedAmt3,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDedAmt4,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDedAmt5,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDedAmt6,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDedAmt7,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDedAmt8,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDedAmt9,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDedYtd1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDedYtd2,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDedYtd3,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDedYtd4,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDedYtd5,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDedYtd6,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDedYtd7,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDedYtd8,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDedYtd9,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDedYtd10,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDedYtd11,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDedYtd12,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPay13,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPay14,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPay15,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPay16,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPay17,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPay18,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtHours13,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtHours14,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtHours15,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtHours16,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtHours17,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtHours18,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPayAmt13,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPayAmt14,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPayAmt15,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPayAmt16,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPayAmt17,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPayAmt18,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPayYtd13,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPayYtd14,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPayYtd15,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPayYtd16,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPayYtd17,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPayYtd18,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBen13,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBen14,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBen15,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBen16,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBen17,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBen18,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBenAmt13,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBenAmt14,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBenAmt15,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBenAmt16,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBenAmt17,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBenAmt18,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBenYtd13,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBenYtd14,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBenYtd15,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBenYtd16,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBenYtd17,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBenYtd18,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDed13,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDed14,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDed15,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDed16,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDed17,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDed18,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDedAmt13,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDedAmt14,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDedAmt15,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDedAmt16,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDedAmt17,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDedAmt18,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDedYtd13,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDedYtd14,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDedYtd15,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDedYtd16,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDedYtd17,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDedYtd18,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtRate1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtRate10,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtRate11,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtRate12,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtRate2,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtRate3,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtRate4,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtRate5,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtRate6,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtRate7,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtRate8,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtRate9,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtRate13,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtRate14,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtRate15,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtRate16,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtRate17,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtRate18,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblRate,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me,System.ComponentModel.ISupportInitialize).EndInit
    End Sub
End Class
#End Region

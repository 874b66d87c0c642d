' Declares the controls and per-form state of an employee editing form, as the partial half that
' holds designer-generated code. The state covers the employee being edited, its lists of pay
' types, benefits, deductions and RL1 numbers, the edit mode, a loading flag and a dirty tracker.
' The constructor runs the base form constructor and then InitializeComponent. Dispose releases
' the component container before handing off to the base form.
Imports GARDENIA.Common

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmEmployeeEdit
    Inherits frmBase

    ''' <summary>
    ''' Container for the designer's non-control components; Dispose releases it, and it may be
    ''' Nothing.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents lblSINExpiryDate As System.Windows.Forms.Label
    Friend WithEvents chkVacationOnVacationPay As GARDENIA.AECheckEdit
    Friend WithEvents lblRPPRegistrationNumber As System.Windows.Forms.Label
    Friend WithEvents ctxtRPPRegistrationNumber As C1.Win.C1Input.C1TextBox
    Friend WithEvents lblMiddleInitial As System.Windows.Forms.Label
    Friend WithEvents ctxtMiddleInitial As C1.Win.C1Input.C1TextBox
    Friend WithEvents lblRL1BoxOSourceLong As System.Windows.Forms.Label
    Friend WithEvents cboRL1BoxOSource As GARDENIA.AEDropDownString
    Friend WithEvents lblRL1BoxOSource As System.Windows.Forms.Label
    Friend WithEvents lblWCBRate As System.Windows.Forms.Label
    Friend WithEvents ctxWCBRate As agxTextBoxNumeric
    Friend WithEvents lblHyperLinkRevCan As System.Windows.Forms.LinkLabel
    Friend WithEvents lblDeductionInstructions As agxLabel
    Friend WithEvents lblJobTitle As System.Windows.Forms.Label
    Friend WithEvents txtJobTitle As C1.Win.C1Input.C1TextBox
    Friend WithEvents btnROE As GARDENIA.AEButton
    Friend WithEvents bizVacExpAcct As AEPickerLabelAccount
    Friend WithEvents txtSINExpiryDate As GARDENIA.AEDateEdit
    Friend WithEvents txtDateOfBirth As GARDENIA.AEDateEdit
    Friend WithEvents txtDateTerminated As GARDENIA.AEDateEdit
    Friend WithEvents txtDateHired As GARDENIA.AEDateEdit
    Friend WithEvents lblT4Box45 As System.Windows.Forms.Label
    Friend WithEvents cboT4Box45 As GARDENIA.AEDropDownString
    Friend WithEvents lblT4Box29 As System.Windows.Forms.Label
    Friend WithEvents cboT4Box29 As GARDENIA.AEDropDownString
    Friend WithEvents lblRL1Numbers As Label
    Friend WithEvents lblRL1Number As LinkLabel

#Region " Member Variables "
    Private mobjDirtyHelper As New DirtyHelperNew
    ''' <summary>
    ''' Starts as new, so a form whose mode is never changed is in the mode for creating an
    ''' employee.
    ''' </summary>
    Private mintEditMode As glbConstants.genmEditMode = glbConstants.genmEditMode.intNew

    ''' <summary>
    ''' True from the moment the form is created, before InitializeComponent has set up any control.
    ''' </summary>
    Private mblnLoading As Boolean = True

    Private mobjEmployee As clsGXEmployees

    Private mlstPayTypes As List(Of clsGXEmployeePayTypes)
    Private mlstBenefits As List(Of clsGXEmployeeBenefits)
    Private mlstDeductions As List(Of clsGXEmployeeDeductions)
    Private mlstRL1Numbers As List(Of clsGXEmployeeRL1Numbers)

    ' We have a reference to the default employee in case a different employee is cloning
    Private mstrDefaultEmployeeID As String
    Private mstrCloningEmployeeID As String

#End Region

#Region " CONSTANTS "
    ''' <summary>
    ''' A read-only instance field, not a Const: all pay types are fetched from mgrGXPayTypes once
    ''' per form, keyed by string, when field initializers run right after MyBase.New and before
    ''' InitializeComponent.
    ''' </summary>
    Private ReadOnly mcdicPayTypes As Dictionary(Of String, clsGXPayTypes) = mgrGXPayTypes.GetDictionaryAll()

    ''' <summary>
    ''' Compile-time column widths, one for the pay type name column and one for the RL1 Box O
    ''' source column.
    ''' </summary>
    Const mcintColWidthPayTypeName As Integer = 220
    Const mcintColWidthRL1BoxOSource As Integer = 84

#End Region

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form is still disposed even if disposing the container
        ' throws.
        Try
            ' The container is released only on an explicit Dispose call, not from finalization,
            ' and only if one was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

#End Region

End Class

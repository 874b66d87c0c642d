Imports System.Windows.Forms

''' <summary>
''' Date editor limited to an optional AEDateRange. An out-of-range entry beeps and briefly shows
''' the error colour. Changes are only reported for in-range dates once setup has finished.
''' </summary>
<Global.System.ComponentModel.ToolboxItem(True)>
Public Class AEDateEdit
    Inherits DevExpress.XtraEditors.DateEdit
    Implements IAEDirtyControl, IAEHelpMessageControl, IAEValueControlDate

#Region "Class Level Fields"
    ''' <summary>
    ''' Set by the first SetupControl call so that OnCreateControl does not redo a setup already
    ''' done through AESetup.
    ''' </summary>
    Private mblnInitialized As Boolean = False
    Private mobjValidRange As AEDateRange
    ''' <summary>
    ''' Required by default. Null input and the clear button stay off unless AESetup is passed
    ''' False.
    ''' </summary>
    Private mblnRequired As Boolean = True
    ''' <summary>
    ''' False while SetupControl changes properties, so those changes raise no events and cause no
    ''' beep.
    ''' </summary>
    Private mblnControlIsSetup As Boolean
#End Region

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        Call InitializeComponent()
    End Sub

    Protected Overrides Sub OnCreateControl()
        Call MyBase.OnCreateControl()

        ' No longer using a base form to hold common logic for overriding form.items.
        If Not Me.DesignMode Then Call Me.AESetupDefaults()
    End Sub

    ' No longer using a base form to hold common logic for overriding form.items.
    Public ReadOnly Property AEValidDateRange As AEDateRange
        Get
            Return mobjValidRange
        End Get
    End Property

    Private Sub AESetupDefaults()
        If Not mblnInitialized Then Call SetupControl()
    End Sub

    Public Function AESetup(ByVal objValidRange As AEDateRange, ByVal dtmInitialValue As Date) As Boolean
        'UPGRADE_NOTE: Object mobjValidRange may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
        mobjValidRange = objValidRange
        Call SetupControl()
        ' Assigned after SetupControl, so the value is judged against the new range. In range, it
        ' raises AEDirtied and AEModified.
        Me.DateTime = dtmInitialValue
        AESetup = True
    End Function

    Public Function AESetup(ByVal objValidRange As AEDateRange, ByVal blnRequired As Boolean) As Boolean
        'UPGRADE_NOTE: Object mobjValidRange may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
        mobjValidRange = objValidRange
        mblnRequired = blnRequired
        Call SetupControl()
        AESetup = True
    End Function

    ''' <summary>
    ''' Keeps the current required flag.
    ''' </summary>
    Public Function AESetup(ByVal objValidRange As AEDateRange) As Boolean
        'UPGRADE_NOTE: Object mobjValidRange may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
        mobjValidRange = objValidRange
        Call SetupControl()
        AESetup = True
    End Function

    ''' <summary>
    ''' Keeps the current valid range, if any. Without an argument the date is required.
    ''' </summary>
    Public Function AESetup(Optional ByVal blnRequired As Boolean = True) As Boolean
        mblnRequired = blnRequired
        Call SetupControl()
        AESetup = True
    End Function

#Region "Control setup"
    Private Sub SetupControl()
        mblnInitialized = True
        mblnControlIsSetup = False
        BaseEditExtensions.AESetCommonLookAndFeel(Me)

        Me.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.DateTimeAdvancingCaret

        ' With no range, IsValid accepts every date and the Today button is always shown.
        If mobjValidRange Is Nothing Then
            Me.Properties.MinValue = glbConstants.cndtmEmptyDate
            Me.Properties.MaxValue = glbConstants.cndtmEmptyDate
            Me.Properties.ShowToday = True
        Else
            Me.Properties.MinValue = mobjValidRange.StartDate
            Me.Properties.MaxValue = mobjValidRange.EndDate
            ' The Today button is offered only when the range includes the current moment.
            Me.Properties.ShowToday = mobjValidRange.RangeIncludes(Now())
        End If

        If mblnRequired Then
            Me.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.False
            Me.Properties.ShowClear = False
        Else
            Me.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.True
            Me.Properties.ShowClear = True
        End If

        mblnControlIsSetup = True
    End Sub
#End Region

#Region "Event handlers"
    Private Sub Control_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        Call utlDevX.SetForeColor(Me)
    End Sub

    Private Sub Control_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.EditValueChanged
        ' Out-of-range values raise nothing, so the container is not dirtied by a date that has
        ' just been beeped at.
        If mblnControlIsSetup AndAlso IsValid(Me.DateTime) = True Then
            RaiseEvent AEDirtied(Me, e)
            RaiseEvent AEModified(Me, e)
        End If
    End Sub

    Private Sub Control_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles Me.PreviewKeyDown
        Dim intPos As Integer
        ' if they enter a value have it select a portion of the entered date
        ' this helps if they only need to change a portion of the date which
        ' they can do by just hitting enter to select that portion and hitting
        ' the up arrow to increment it
        If Me.SelectionLength = Me.Text.Length Then
            ' InStr is 1-based. If the separator is at position 3, SelectionLength becomes 2 and
            ' the first two characters are selected.
            intPos = InStr(Me.Text, AECulture.DateSeperator)
            If intPos > 0 Then
                Me.SelectionStart = 0
                Me.SelectionLength = intPos - 1
            End If
        End If
    End Sub
#End Region

#Region "InterfaceImplementation"

    Public Event AEDirtied(ByVal sender As Object, ByVal e As System.EventArgs) Implements IAEDirtyControl.AEDirtied
    Public Event AEModified(ByVal sender As Object, ByVal e As EventArgs) Implements IAEDirtyControl.AEModified

    Private Event AEShowMessage(ByVal sender As Object, ByVal e As System.EventArgs) Implements IAEHelpMessageControl.AEShowHelpMessage
    Public Property AEHelpMessage As String Implements IAEHelpMessageControl.AEHelpMessage

    ''' <summary>
    ''' The getter drops the time of day: 14:30 on a given day returns midnight of that same day.
    ''' </summary>
    Public Property AEValue As Date Implements IAEValueControlDate.AEValue
        Get
            'Removed DateTime.Timeofday
            Return New Date(Me.DateTime.Year, Me.DateTime.Month, Me.DateTime.Day)

        End Get
        Set(value As Date)
            Me.DateTime = value
            If value = glbConstants.cndtmEmptyDate Then
                ' The empty-date marker is shown as a blank editor, not as that date.
                Me.EditValue = Nothing
            End If
            ' Raised on every set, even when the value is unchanged or out of range, unlike user
            ' edits.
            RaiseEvent AEDirtied(Me, New AEEventArgs("AEDateEdit dirtied."))
            RaiseEvent AEModified(Me, New AEEventArgs("AEDateEdit modified."))
        End Set
    End Property
#End Region

    Private Sub AEDateEdit_EditValueChanging(sender As System.Object, e As DevExpress.XtraEditors.Controls.ChangingEventArgs) Handles MyBase.EditValueChanging
        ' Beep if an invalid date was entered.
        If Not e.NewValue Is Nothing AndAlso mblnControlIsSetup Then
            If Not IsValid(CDate(e.NewValue)) Then RedBeep()
        End If
    End Sub

    ''' <summary>
    ''' With no range set, every date is valid.
    ''' </summary>
    Private Function IsValid(ByVal dtmTest As Date) As Boolean
        ' Test the min/max values of the control and ensure the new
        ' value is within range.
        If Not (mobjValidRange Is Nothing) AndAlso Not (mobjValidRange.RangeIncludes(dtmTest)) Then
            IsValid = False
        Else
            IsValid = True
        End If
    End Function

#Region "RedBeep"
    Private WithEvents mtimFeedbackTimer As New System.Windows.Forms.Timer()

    ''' <summary>
    ''' The timer restores the normal fore colour after 500 ms.
    ''' </summary>
    Public Sub RedBeep()
        Beep()
        utlDevX.SetForeColorError(Me)
        mtimFeedbackTimer.Enabled = True
        mtimFeedbackTimer.Interval = 500
    End Sub

    Private Sub mtimFeedbackTimer_Tick(sender As Object, e As EventArgs) Handles mtimFeedbackTimer.Tick
        ' Disabled first so that the colour is restored once per RedBeep.
        mtimFeedbackTimer.Enabled = False
        utlDevX.SetForeColor(Me)
    End Sub
#End Region

End Class

' Edits a single AgriStability commodity record in a dialog. Each InitializeForm overload stores
' either an existing record or a commodity type, then runs the common setup. That setup creates a
' new record when none was supplied, fixes add or edit mode from that, and copies the record into
' the text boxes. Saving commits the focused control, copies the text back and inserts or updates
' by mode. The record object, the edit mode and the dirty flag are shared by setup, saving and the
' closing prompt.
Partial Friend Class frmAgriStabilityCommodityEdit : Inherits MELRAREN.frmBase : Implements MELRAREN.IAEForm

#Region " Global Declarations "
    Private mobjAgriStabilityCommodity As clsGXAgriStabilityCommodities
    ''' <summary>
    ''' Read only in add mode, where it becomes the new record's CommodityType.
    ''' </summary>
    Private mintCommodityType As mgrGXStatic.genmAgriStabilityCommodityType
    Private mintEditMode As glbConstants.genmEditMode
    Private mobjDirtyHelper As New DirtyHelperNew
    Private mblnMapping As Boolean = False

#End Region

#Region " Events "

    ''' <summary>
    ''' Declare the BroadcastEvent
    ''' </summary>
    ''' <param name="Sender"></param>
    ''' <param name="ev"></param>
    ''' <remarks></remarks>
    Public Event Broadcast(ByVal Sender As Object, ByVal ev As ObserverEventArgs)

#End Region

#Region " Properties "

    ''' <summary>
    ''' Setting this before calling the parameterless InitializeForm makes the form open in edit
    ''' mode, because the common setup only creates a record when this is Nothing.
    ''' </summary>
    Public Property AgriStabilityCommodity() As clsGXAgriStabilityCommodities
        Get
            Return mobjAgriStabilityCommodity
        End Get
        Set(value As clsGXAgriStabilityCommodities)
            mobjAgriStabilityCommodity = value
        End Set
    End Property
#End Region

#Region " Form Initialization Routine "
    Public Overloads Function InitializeForm(objAgriStabilityCommodity As clsGXAgriStabilityCommodities) As Boolean
        mobjAgriStabilityCommodity = objAgriStabilityCommodity

        InitializeForm = Me.InitializeForm()
    End Function
    ''' <summary>
    ''' The record field is left untouched here, so unless the property was set first, the common
    ''' setup switches to add mode.
    ''' </summary>
    Public Overloads Function InitializeForm(intCommodityType As mgrGXStatic.genmAgriStabilityCommodityType) As Boolean
        mintCommodityType = intCommodityType

        InitializeForm = Me.InitializeForm()
    End Function
    Public Overloads Function InitializeForm() As Boolean Implements IAEForm.InitializeForm

        'Initalize the form
        InitializeForm = Me.InitializeFormCommon()

    End Function
    Private Function InitializeFormCommon() As Boolean

        'AE variables
        Me.AESetupBase(Me)

        'Setup dirty tracking
        mobjDirtyHelper.CreateEvents(Me)

        SetGuiStrings()
        LoadCombos()
        SetControls()

        ' Determine edit mode
        If mobjAgriStabilityCommodity Is Nothing Then
            ' Add mode
            mobjAgriStabilityCommodity = New clsGXAgriStabilityCommodities
            ' If the parameterless overload was used with no record, this copies the enum's
            ' default value.
            mobjAgriStabilityCommodity.CommodityType = mintCommodityType
            mintEditMode = glbConstants.genmEditMode.intNew
        Else
            mintEditMode = glbConstants.genmEditMode.intEdit
        End If

        ' Set the caption
        Call SetCaption()

        ' Runs after the mode is fixed and the new record exists, so it always has an object to
        ' read.
        Call MapToForm()

        ' Cleared after mapping so that loading the record's values does not leave the form marked
        ' as changed.
        mobjDirtyHelper.IsDirty = False

        Return True

    End Function
#End Region

#Region " Form Display Routine "

#End Region

#Region " Event Handlers "

    Private Sub frmT2042Edit_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        txtAgriStabilityCode.Focus()

    End Sub
    Private Sub Form_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        txtAgriStabilityCode.Focus()
    End Sub
#End Region

#Region " Form Support Routines "

    Private Sub SetGuiStrings()
        lblCode.agxText = utlMsg.GetString(617519083, "", "", "")
        btnCancel.Text = utlMsg.GetString(-227292745, "", "", "")
        btnSave.Text = utlMsg.GetString(-952164610, "", "", "")
        lblDescription.agxText = utlMsg.GetString(-1154698526, "", "", "")
        lblCommodityTypeLabel.agxText = utlMsg.GetString(-1332862611, "", "", "")
        lblCode.agxText = utlMsg.GetString(617519083, "", "", "")
    End Sub

    Private Sub SetCaption()

        ' Depends on mintEditMode, so it must run after the mode has been determined.
        If mintEditMode = glbConstants.genmEditMode.intNew Then
            Me.Text = utlMsg.GetString(1043940023, "", "", "")
        Else
            Me.Text = utlMsg.GetString(1642558620, "", "", "")
        End If

    End Sub
    Private Sub SetControls()

        ' Caps typed input at 10 characters for the code and 300 for the description.
        txtAgriStabilityCode.agxMaxLength = 10
        txtDescription.agxMaxLength = 300

        ' The combo is loaded but never shown. The type appears read-only through lblCommodityType
        ' instead.
        cboCommodityType.Enabled = False
        cboCommodityType.Visible = False

    End Sub
    Private Sub LoadCombos()

        cboCommodityType.AESetup(mgrGXStatic.StIList(mgrGXStatic.genmIStatic.AgriStabilityCommodityType, mgrGXStatic.genmDropDownOptions.NoOptions))

    End Sub
    Private Sub MapToForm()

        mblnMapping = True

        txtAgriStabilityCode.agxText = mobjAgriStabilityCommodity.AgriStabilityCode
        txtDescription.agxText = mobjAgriStabilityCommodity.Description

        ' StText turns the stored type value into its display text for the label.
        lblCommodityType.Text = mgrGXStatic.StText(mgrGXStatic.genmIStatic.AgriStabilityCommodityType, mobjAgriStabilityCommodity.CommodityType)

        mblnMapping = False

    End Sub
    ''' <summary>
    ''' Only the code and description go back to the record. CommodityType keeps whatever value it
    ''' had at initialization.
    ''' </summary>
    Private Sub MapFromForm()

        mobjAgriStabilityCommodity.AgriStabilityCode = txtAgriStabilityCode.agxText
        mobjAgriStabilityCommodity.Description = txtDescription.agxText

    End Sub
    ''' <summary>
    ''' Returns True only after the insert or update succeeds. Callers treat False as a reason to
    ''' keep the form open.
    ''' </summary>
    Private Function SaveData() As Boolean

        ' First commit all controls
        If TypeOf Me.ActiveControl Is IAEInputControl Then
            ' The focused control may still hold an uncommitted edit, so committing first lets
            ' MapFromForm read the latest text.
            If Not CType(Me.ActiveControl, IAEInputControl).agxCommitChange Then
                ' Commit failed
                glbError.ShowError()
                Return False
            End If
        End If

        MapFromForm()

        Select Case mintEditMode
            Case glbConstants.genmEditMode.intNew

                If Not mgrGXAgriStabilityCommodities.InsertAgriStabilityCommodity(mobjAgriStabilityCommodity) Then
                    glbError.ShowError()
                    SetErrorFocus()
                    Return False
                End If

            ' Every mode other than new is saved as an update.
            Case Else

                If Not mgrGXAgriStabilityCommodities.UpdateAgriStabilityCommodity(mobjAgriStabilityCommodity) Then
                    glbError.ShowError()
                    SetErrorFocus()
                    Return False
                End If

        End Select

        ' Cleared so that the Close call after a successful save does not trigger the save prompt
        ' in Form_Closing.
        mobjDirtyHelper.IsDirty = False

        Return True

    End Function
    Private Sub SetErrorFocus()

        Try

            ' ErrorField is read after a failed insert or update. Code 43 moves focus to the
            ' description and 44 to the code, and other values leave focus where it is.
            Select Case glbError.ErrorField
                Case 43
                    ' Description
                    txtDescription.Focus()
                Case 44
                    ' Code Number
                    txtAgriStabilityCode.Focus()
            End Select

        Catch
        End Try

    End Sub

#End Region

#Region " Form Closing Routine "

    ''' <summary>
    ''' With unsaved changes, Cancel keeps the form open. Yes saves and sets OK, but keeps the form
    ''' open if the save fails. No closes without saving.
    ''' </summary>
    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        Dim enuBtn As DialogResult

        ' Check for dirty data here according to your own dirty tracking method
        If mobjDirtyHelper.IsDirty Then
            Me.BringToFront()
            enuBtn = utlMsg.ShowSaveConfirmation()

            Select Case enuBtn
                Case DialogResult.Cancel
                    e.Cancel = True
                Case DialogResult.Yes
                    If Not SaveData() Then
                        e.Cancel = True
                    Else
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                    End If
                Case DialogResult.No
                    ' Do nothing
            End Select
        End If

    End Sub

#End Region

#Region " Button Clicks "

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click

        If SaveData() Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If

    End Sub
    ''' <summary>
    ''' Closing still runs Form_Closing, so unsaved edits raise the save prompt even after Cancel.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

#End Region

End Class

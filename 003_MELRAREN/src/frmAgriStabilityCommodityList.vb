''' <summary>
''' Lists the AgriStability commodities of one commodity type in a filterable grid, and lets the
''' user add, edit or delete them. Initialization fills the type combo first, because GetData reads
''' the list for the combo's value. It then builds and fills the grid and applies the year-end
''' delete restriction. mlstAgriStabilityCommodities backs the grid rows, while
''' mobjAgriStabilityCommodity holds the record fetched for the current row, which Edit and Delete
''' share. Changing the type, adding and refreshing all reload the list and try to reselect the
''' previously selected ID.
''' </summary>
Friend Class frmAgriStabilityCommodityList
    Inherits frmBase
    Implements IAEForm

#Region "Enums"
    ''' <summary>
    ''' Values are grid column indexes, so their order must match the agxAddCol calls in FormatGrid.
    ''' </summary>
    Public Enum menmCols
        AgriStabilityCommodityID
        Search
        Code
        Description
    End Enum
#End Region

#Region "Class Level Variables"
    Private mobjAgriStabilityCommodity As clsGXAgriStabilityCommodities
    Private mlstAgriStabilityCommodities As List(Of clsGXAgriStabilityCommodities)
    ''' <summary>
    ''' Seeds the type combo, is passed to the add helpers, and follows the combo once loading is
    ''' finished.
    ''' </summary>
    Private mintCommodityType As mgrGXStatic.genmAgriStabilityCommodityType = mgrGXStatic.genmAgriStabilityCommodityType.Crops
    ''' <summary>
    ''' Set by EnableYearEnd; Enable reads it to decide whether Delete may be enabled.
    ''' </summary>
    Private mblnYERestrict As Boolean = False
    ''' <summary>
    ''' Stays True until initialization completes, so the combo handler ignores changes made by
    ''' LoadCombos. It also stays True if initialization throws.
    ''' </summary>
    Private mblnLoading As Boolean = True
#End Region

#Region "Events"

#Region "Form"
    Public Function InitializeForm(
      ByVal intCommodityType As Integer
    ) As Boolean

        ' Set before InitializeCommon so that LoadCombos preselects this type in the combo.
        mintCommodityType = intCommodityType

        Return InitializeCommon()

    End Function

    ''' <summary>
    ''' Without a type argument, the default Crops type is preselected.
    ''' </summary>
    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm
        Dim blnReturn As Boolean

        blnReturn = InitializeCommon()

        Return blnReturn
    End Function

    Private Function InitializeCommon() As Boolean
        Dim blnReturn As Boolean

        Try

            AESetupBase(Me)

            ' The filter works on column 1, the Search column that holds code and description
            ' together.
            flxMain.agxSetFilter(lblFilter, txtFilter, 1, -1)

            SetGuiStrings()
            LoadCombos()
            FormatGrid()
            ' Must follow LoadCombos, because GetData queries by the combo's current value.
            GetData()
            FillGrid()
            ' FillGrid has already called Enable before any restriction was known, so
            ' EnableYearEnd turns Delete off directly.
            EnableYearEnd()

            AESetupResize()

            mblnLoading = False

        Catch ex As Exception

            ' The error is recorded and False is returned, leaving mblnLoading True.
            glbError.SetError(ex, -1, "", "", "")
            blnReturn = False
            Return blnReturn

        End Try

        blnReturn = True
        Return blnReturn

    End Function


#End Region

#Region "Controls"
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub flxMain_agxAfterFilter() Handles flxMain.agxAfterFilter
        Me.Enable()

    End Sub

    Private Sub flxMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles flxMain.agxDoubleClick

        ' With no visible rows, flxMain.Row does not refer to a record, so editing is skipped.
        If flxMain.agxGetFilterRows > 0 Then
            Me.Edit()
        End If

    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Me.Add()
        flxMain.Focus()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Me.Edit()
        flxMain.Focus()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Me.Delete()
        flxMain.Focus()
    End Sub

    Private Sub cboCommodityType_AEModified(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCommodityType.AEModified
        If Not mblnLoading Then
            ' Stored so that later adds create commodities of the newly chosen type.
            mintCommodityType = cboCommodityType.AEValue
            Me.RefreshData()
        End If

    End Sub

#End Region

#End Region

#Region "Methods"

    Private Sub GetData()

        mlstAgriStabilityCommodities = mgrGXAgriStabilityCommodities.GetListByCommodityType(cboCommodityType.AEValue)

    End Sub

    Private Sub FormatGrid()

        With flxMain

            .agxInitializeGrid()

            .agxSetKeyActionEnterOff()
            .agxSetKeyActionTabOff()
            .agxSetRowCount(0)

            .agxExtendLastCol = True
            .SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row

            ' The first two columns, ID and Search, get empty headers; only Code and Description
            ' get captions.
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 10, False)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 10, False)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(-1526743927, "", "", ""), 50, True)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(756901420, "", "", ""), 80, True)

        End With

    End Sub

    Private Sub FillGrid()

        Dim objAgriStabilityCommodity As clsGXAgriStabilityCommodities

        With flxMain

            .agxRedrawOff()
            .agxClearRows()

            For Each objAgriStabilityCommodity In mlstAgriStabilityCommodities

                .agxAddRow()
                FillGrid(.agxLastRow, objAgriStabilityCommodity)

            Next

            .agxRedrawOn()
            .agxSelect(0, 0, False)

            .agxApplyFilter()

            Me.Enable()
        End With

    End Sub

    Private Sub FillGrid(ByVal intRow As Integer, ByVal obj As clsGXAgriStabilityCommodities)

        flxMain(intRow, menmCols.AgriStabilityCommodityID) = obj.AgriStabilityCommodityID
        ' Code A with description B gives "A,B", so the filter matches text in either field.
        flxMain(intRow, menmCols.Search) = obj.AgriStabilityCode & "," & obj.Description
        flxMain(intRow, menmCols.Code) = obj.AgriStabilityCode
        flxMain(intRow, menmCols.Description) = obj.Description

    End Sub

    Public Sub RefreshData()

        Dim strAgriStabilityCommodityID As String = String.Empty

        ' The current ID is remembered only when the filter shows at least one row.
        If flxMain.agxGetFilterRows > 0 Then
            strAgriStabilityCommodityID = CStr(flxMain(flxMain.Row, menmCols.AgriStabilityCommodityID))
        End If

        ' The list is emptied, then replaced by a fresh query for the combo's type.
        mlstAgriStabilityCommodities.Clear()

        GetData()

        FillGrid()

        If strAgriStabilityCommodityID <> String.Empty Then
            SelectEdited(strAgriStabilityCommodityID)
        End If

    End Sub

    Private Sub SelectEdited(ByVal strAgriStabilityCommodityID As String)

        Dim intRow As Integer

        With flxMain

            ' Every row is checked. If several rows match, each is selected in turn and the last
            ' one stays selected.
            For intRow = .agxFirstRow To .agxLastRow

                If CStr(flxMain(intRow, menmCols.AgriStabilityCommodityID)) = strAgriStabilityCommodityID Then

                    .agxSelect(intRow, menmCols.Code, True)

                End If
            Next

        End With

    End Sub


    Public Sub Enable()

        If flxMain.agxGetFilterRows > 0 Then
            btnEdit.Enabled = True
            ' In VB, Not on a Boolean yields -1 or 0, so 1 And Not False is 1 (True) and 1 And Not
            ' True is 0 (False). Delete is therefore enabled only when there is no year-end
            ' restriction.
            btnDelete.Enabled = CBool(1 And Not mblnYERestrict)
        Else
            btnEdit.Enabled = False
            btnDelete.Enabled = False
        End If

    End Sub

    Private Function SetAgriStabilityCommodity() As clsGXAgriStabilityCommodities

        ' Fetches a fresh record by the current row's ID from the manager, rather than taking it
        ' from mlstAgriStabilityCommodities.
        mobjAgriStabilityCommodity = mgrGXAgriStabilityCommodities.GetByKey(CStr(flxMain(flxMain.Row, menmCols.AgriStabilityCommodityID)))

        Return mobjAgriStabilityCommodity

    End Function

    Private Sub Edit()

        Dim frmEdit As New frmAgriStabilityCommodityEdit

        SetAgriStabilityCommodity()

        If frmEdit.InitializeForm(mobjAgriStabilityCommodity) Then

            If frmEdit.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Only the current row is rewritten from the edited object; the list is not
                ' reloaded.
                FillGrid(flxMain.Row, mobjAgriStabilityCommodity)
            End If

        End If

    End Sub

    Private Sub Add()

        Dim strAgriStabilityCommodityID As String = String.Empty
        Dim blnError As Boolean

        ' Yes adds from the list and No adds a commodity not from the list. Cancel, or any other
        ' answer, leaves without changes.
        Select Case utlMsg.ShowMessage(-2093368129, "", "", "", utlMsg.MessageButtons.YesNoCancel, utlMsg.MessageIcons.None)
            Case DialogResult.Yes

                blnError = utlAgriStabilityCommodity.AddAgriStabilityCommodityFromList(mintCommodityType, strAgriStabilityCommodityID)

            Case DialogResult.No

                blnError = utlAgriStabilityCommodity.AddAgriStabilityCommodityNotFromList(mintCommodityType, strAgriStabilityCommodityID)

            Case Else

                Exit Sub

        End Select

        ' A True return from the helper means success here; False shows the stored error and skips
        ' the refresh.
        If Not blnError Then
            glbError.ShowError()
            Exit Sub
        End If

        Me.RefreshData()

        ' The new record is selected only if the ID variable is non-empty after the helper call.
        If strAgriStabilityCommodityID <> String.Empty Then
            SelectEdited(strAgriStabilityCommodityID)
        End If

    End Sub

    Private Sub Delete()

        ' Any answer other than No goes ahead with the delete.
        If utlMsg.ShowConfirmation(-1478221271, "", "", "") <> DialogResult.No Then

            Dim frmForm As New Form

            Me.SetAgriStabilityCommodity()

            If Me.MdiParent IsNot Nothing Then

                For Each frmForm In Me.MdiParent.MdiChildren

                    ' The delete is refused while an open edit form among the MDI children holds
                    ' the same ID, and that form is brought forward. The check runs only when this
                    ' form has an MDI parent.
                    If frmForm.Name = "frmAgriStabilityCommodityEdit" AndAlso CType(frmForm, frmAgriStabilityCommodityEdit).AgriStabilityCommodity.AgriStabilityCommodityID = mobjAgriStabilityCommodity.AgriStabilityCommodityID Then
                        utlMsg.ShowErrorMessage(1542780366, "", "")
                        frmForm.Activate()
                        Exit Sub
                    End If

                Next

            End If

            Me.SetAgriStabilityCommodity()

            If Not mgrGXAgriStabilityCommodities.DeleteAgriStabilityCommodity(mobjAgriStabilityCommodity) Then
                glbError.ShowError()
                Exit Sub
            End If

            ' The list and grid are updated in place instead of being reloaded. Reapplying the
            ' filter recounts the visible rows so that Enable can set the buttons.
            mlstAgriStabilityCommodities.Remove(mobjAgriStabilityCommodity)

            flxMain.Rows.Remove(flxMain.Row)

            flxMain.agxApplyFilter()

            Me.Enable()
        End If

    End Sub


#End Region

#Region "Utility"

    Private Sub SetGuiStrings()

        btnEdit.Text = utlMsg.GetString(1109657566, "", "", "")
        btnAdd.Text = utlMsg.GetString(215215095, "", "", "")
        btnDelete.Text = utlMsg.GetString(343818779, "", "", "")
        Me.Text = utlMsg.GetString(-1596154952, "", "", "")
        btnClose.Text = utlMsg.GetString(-78056245, "", "", "")
        lblCommodityTypeLabel.Text = utlMsg.GetString(-262642297, "", "", "")

    End Sub


    Private Sub EnableYearEnd()

        ' Accountant mode and ClientDividingDateIsSet block deletion; ClientDividingDateIsNotSet
        ' leaves it allowed.
        Select Case mgrGXSystemSettings.Settings.ApplicationMode
            Case mgrGXStatic.genmApplicationMode.Accountant

                btnDelete.Enabled = False

                mblnYERestrict = True

            Case mgrGXStatic.genmApplicationMode.ClientDividingDateIsSet

                btnDelete.Enabled = False

                mblnYERestrict = True

            Case mgrGXStatic.genmApplicationMode.ClientDividingDateIsNotSet


        End Select

    End Sub

    Private Sub LoadCombos()

        ' The combo is filled from the static commodity-type list and preselected with
        ' mintCommodityType.
        cboCommodityType.AESetup(mgrGXStatic.StIList(mgrGXStatic.genmIStatic.AgriStabilityCommodityType), mintCommodityType)

    End Sub

#End Region

End Class

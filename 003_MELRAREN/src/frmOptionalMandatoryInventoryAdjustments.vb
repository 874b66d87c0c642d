' Lets the user view and edit the optional and mandatory inventory adjustment amounts for each
' fiscal year. InitializeForm must run first. It decides whether editing is restricted, then loads
' one adjustment object per fiscal year into a dictionary keyed by FiscalYearID, and then builds
' the grid with one row per year, keeping each object in a hidden column. Saving copies the grid
' values back onto those same objects and passes all dictionary values to UpdateAdjustments.
' mblnDirty is set by grid edits and cleared after loading or a successful save, and it decides
' whether closing the form asks to save.
Option Explicit On
Option Strict On

Imports System.ComponentModel

Partial Friend Class frmOptionalMandatoryInventoryAdjustments
    Inherits frmBase
    Implements IAEForm

#Region "Class-Level Declarations"

    Private mblnDirty As Boolean = False
    Private mlstFiscalYears As List(Of clsGXFiscalYears)
    Private mdicOptMandInvAdjustments As New Dictionary(Of String, clsGXOptionalMandatoryInventoryAdjustments)
    ''' <summary>
    ''' Set by EnableYearEnd. When True, FormatGrid makes the amount columns read-only, and the Save
    ''' button is disabled.
    ''' </summary>
    Private mblnYERestrict As Boolean = False

#End Region

#Region "Form Methods"

    ''' <summary>
    ''' If any step throws, the exception is recorded in glbError and False is returned, so the form
    ''' should not be shown.
    ''' </summary>
    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm
        Try
            'do the common tasks
            AESetupBase(Me)

            ' Must run before FormatGrid, which reads mblnYERestrict to choose between editable
            ' and read-only currency columns.
            EnableYearEnd()

            'set the gui strings
            SetGUIStrings()

            'get the data
            GetData()

            'format and fill grid
            FormatGrid()
            FillGrid()

            'all done, lets get out of dodge
            mblnDirty = False

            'setup grid resizing
            AESetupResize()

        Catch exAny As Exception
            glbError.SetError(exAny, -1, "", "", "")
            Return False
        End Try
        Return True
    End Function

    Private Sub EnableYearEnd()
        ' Only ClientDividingDateIsSet falls through to the restriction below. Accountant, the
        ' not-set mode and any other mode return early and leave the form editable.
        Select Case mgrGXSystemSettings.Settings.ApplicationMode
            Case mgrGXStatic.genmApplicationMode.ClientDividingDateIsNotSet,
                 mgrGXStatic.genmApplicationMode.Accountant
                Return
            Case mgrGXStatic.genmApplicationMode.ClientDividingDateIsSet
            Case Else
                Return
        End Select

        btnSave.Enabled = False
        mblnYERestrict = True
    End Sub

    Private Sub SetGUIStrings()
        Me.Text = utlMsg.GetString(1008243352, "", "", "")
        btnSave.Text = utlMsg.GetString(-952164610, "", "", "")
        btnCancel.Text = utlMsg.GetString(-227292745, "", "", "")
    End Sub

    Private Sub GetData()
        Dim objOptMandInvAdjustmentToAdd As clsGXOptionalMandatoryInventoryAdjustments

        mlstFiscalYears = mgrGXFiscalYears.GetFiscalYears()

        'Populate dictionary so it can contain every fiscal year. When any fiscal year weren't previously setup we add it to the dictionary.
        For Each objFiscalYear In mlstFiscalYears
            ' A year with no stored record gets a new object with zero amounts, so every fiscal
            ' year has an entry and the dictionary lookups in FillGrid never miss.
            objOptMandInvAdjustmentToAdd = mgrGXOptionalMandatoryInventoryAdjustments.GetByFiscalYearID(objFiscalYear.FiscalYearID)

            If objOptMandInvAdjustmentToAdd Is Nothing Then
                objOptMandInvAdjustmentToAdd = New clsGXOptionalMandatoryInventoryAdjustments
                objOptMandInvAdjustmentToAdd.FiscalYearID = objFiscalYear.FiscalYearID
                objOptMandInvAdjustmentToAdd.OptionalInventoryAdjustmentAmount = 0
                objOptMandInvAdjustmentToAdd.MandatoryInventoryAdjustmentAmount = 0
            End If

            ' Dictionary.Add throws ArgumentException if two fiscal years share a FiscalYearID,
            ' which makes InitializeForm fail.
            mdicOptMandInvAdjustments.Add(objFiscalYear.FiscalYearID, objOptMandInvAdjustmentToAdd)

        Next

    End Sub

    Private Sub FormatGrid()

        With flxAdjustments
            .agxInitializeGrid()
            .agxSelectionOff()
            ' The first and last columns are narrow, untitled columns. The first holds the
            ' year-end date used for sorting, and the last holds the adjustment object itself.
            .agxAddCol(agxFlexGrid.meStyle.iDateReadOnly, String.Empty, 10, False)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(1485310862, "", "", ""), 100, True)
            If mblnYERestrict Then
                .agxAddCol(agxFlexGrid.meStyle.iCurrencyReadOnly, utlMsg.GetString(487391095, "", "", ""), 100, True)
                .agxAddCol(agxFlexGrid.meStyle.iCurrencyReadOnly, utlMsg.GetString(-1048952172, "", "", ""), 100, True)
            Else
                .agxAddCol(agxFlexGrid.meStyle.iCurrency, utlMsg.GetString(487391095, "", "", ""), 100, True)
                .agxAddCol(agxFlexGrid.meStyle.iCurrency, utlMsg.GetString(-1048952172, "", "", ""), 100, True)
            End If
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, String.Empty, 10, False)
        End With

    End Sub


    Private Sub FillGrid()
        Dim intCurrentRowID As Integer

        With flxAdjustments
            .agxRedrawOff()
            .agxClearRows()

            For Each objFiscalYears In mlstFiscalYears

                intCurrentRowID = .agxAddRow()

                .Item(intCurrentRowID, menmCols.FiscalYearYearEnd) = objFiscalYears.FiscalYearEnd
                .Item(intCurrentRowID, menmCols.FiscalYearString) = objFiscalYears.DropDownString
                .Item(intCurrentRowID, menmCols.Optional) = mdicOptMandInvAdjustments.Item(objFiscalYears.FiscalYearID).OptionalInventoryAdjustmentAmount
                .Item(intCurrentRowID, menmCols.Mandatory) = mdicOptMandInvAdjustments.Item(objFiscalYears.FiscalYearID).MandatoryInventoryAdjustmentAmount
                ' The hidden column stores the same instance held in the dictionary, so the writes
                ' in MapFromGrid update the dictionary entries directly.
                .Item(intCurrentRowID, menmCols.objAdjustment) = mdicOptMandInvAdjustments.Item(objFiscalYears.FiscalYearID)
            Next

            ' Sorting descending by year-end date puts the most recent fiscal year first. That
            ' row's Optional cell is then selected, but only when the grid has rows.
            .agxSort(C1.Win.C1FlexGrid.SortFlags.Descending, menmCols.FiscalYearYearEnd)

            If .agxRowCount > 0 Then
                .agxSelect(.agxFirstRow, menmCols.Optional, False)
            End If

            .agxRedrawOn()
        End With

    End Sub

    Private Sub MapFromGrid()
        Dim objAdjustment As clsGXOptionalMandatoryInventoryAdjustments

        With flxAdjustments
            For i = .agxFirstRow To .agxLastRow
                objAdjustment = DirectCast(.Item(i, menmCols.objAdjustment), clsGXOptionalMandatoryInventoryAdjustments)
                objAdjustment.OptionalInventoryAdjustmentAmount = CDec(.Item(i, menmCols.Optional))
                objAdjustment.MandatoryInventoryAdjustmentAmount = CDec(.Item(i, menmCols.Mandatory))
            Next
        End With
    End Sub

    Private Function Save() As Boolean
        ' Grid values must be copied onto the objects first, because UpdateAdjustments reads the
        ' dictionary values and not the grid.
        MapFromGrid()

        'save the fiscal year

        If Not mgrGXOptionalMandatoryInventoryAdjustments.UpdateAdjustments(mdicOptMandInvAdjustments.Values) Then
            ' On failure the form stays open and mblnDirty stays set, so a later close still
            ' prompts.
            Return False
        End If

        mblnDirty = False

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Return True
    End Function

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' A successful Save has already cleared mblnDirty, so the Closing handler will not prompt
        ' again.
        If Not Save() Then
            Return
        End If

        Me.Close()
    End Sub

    Private Sub CRAInformationSetup_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        ' Cancel keeps the form open. Yes saves, and keeps the form open only if saving fails. Any
        ' other answer closes the form without saving.
        If mblnDirty Then
            Me.BringToFront()
            Select Case utlMsg.ShowSaveConfirmation()
                Case Windows.Forms.DialogResult.Cancel
                    e.Cancel = True
                Case Windows.Forms.DialogResult.Yes
                    If Not Save() Then
                        e.Cancel = True
                        Return
                    End If

            End Select
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

#End Region

#Region "Control Events"

    Private Sub flxAdjustments_agxCellChanged(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxAdjustments.agxCellChanged
        ' Any cell edit marks the form as changed, which the closing prompt depends on.
        mblnDirty = True
    End Sub


#End Region

#Region "Enumerations"

    ''' <summary>
    ''' Values are used as grid column indexes, so their order must match the order in which
    ''' FormatGrid adds the columns.
    ''' </summary>
    Private Enum menmCols
        FiscalYearYearEnd
        FiscalYearString
        [Optional]
        Mandatory
        objAdjustment
    End Enum

#End Region


End Class

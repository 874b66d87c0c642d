''' <summary>
''' Dialog that lets the user pick contacts for a mailing-label report, filter them by contact type,
''' choose copies per contact and a starting slot on the label sheet, then binds the prepared label
''' list to a report viewer. InitializeReport loads the data, combo and grid in order. Changing the
''' filter copies the grid's checks into mlstSelected and then rebuilds the grid from it. Generate
''' reads the checks again, repeats and pads the matching labels, and binds them to the chosen
''' layout. mintStartPosition is shared by the position dialog, the label-type options and Generate.
''' </summary>
Friend Class frmContactLabelRptDlg

#Region "   Constants, Enums, Properties, Structures, and Member Variables"

    ''' <summary>
    ''' Column indexes into flxCards; the intID column is added with zero width, and its hidden ID
    ''' is what rows are matched against mlstSelected by.
    ''' </summary>
    Private Enum menmCols
        intID = 0
        intSelected
        intFullName
    End Enum

    Private Enum menmContactFilters
        Customer
        Supplier
        Employee
        Personal
        All
    End Enum

    Friend Enum enmCardLabelTypes
        intAvery8160
        intAvery8161
        intAvery8162
    End Enum

    Private mlstLabels As List(Of clsLinqLabels)
    Private mlstSelected As List(Of String)
    ''' <summary>
    ''' One-based slot on the sheet. Generate inserts mintStartPosition - 1 blank labels in front.
    ''' For example, 3 gives two blanks, so the first real label lands in the third slot.
    ''' </summary>
    Private mintStartPosition As Integer = 1 'account for 1 based, not 0 based labels on forms

#End Region

#Region "   Base Class Overrides"

    ''' <summary>
    ''' Order matters: FillGrid reads mlstLabels and mlstSelected from GetData, the filter value
    ''' from LoadCombos and the columns from FormatGrid. Any exception is recorded in glbError and
    ''' False is returned.
    ''' </summary>
    Public Overrides Function InitializeReport() As Boolean

        Try
            SetGUIStrings()

            GetData()

            LoadCombos()

            FormatGrid()

            SetControls()

            FillGrid()

        Catch exErr As Exception
            glbError.SetError(exErr)
            Return False
        End Try

        Return True

    End Function

#End Region

#Region "   Private Methods"

    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        flxCards.agxTurnOnHighlighting(btnAll, menmCols.intSelected)
    End Sub

    Private Sub SetGUIStrings()

        Me.Text = utlMsg.GetString(-1498695264) 'Card Label Report Setup
        lblNumberLabels.Text = utlMsg.GetString(1816690718) 'Number of labels to print for each customer:
        btnAll.Text = utlMsg.GetString(2143106574) 'All   
        btnStartingLabelPosition.Text = utlMsg.GetString(60339379) 'Starting Label &Position...
        grpType.agxText = utlMsg.GetString(-959219187) 'Contact Types
        grpLabelFormat.agxText = utlMsg.GetString(-268537166) 'Label Format
        optAvery8160.Text = utlMsg.GetString(1807024169) 'Avery 8160 (30 per page, 2 5/8 inch x 1 inch)
        optAvery8161.Text = utlMsg.GetString(240940228) 'Avery 8161 (20 per page, 4 inch x 1 inch)
        optAvery8162.Text = utlMsg.GetString(-1325143713) 'Avery 8162 (14 per page, 4 inch x 1 1/3 inch)
        optListing.Text = utlMsg.GetString(-1426353775) 'Listing
        lblActivity.agxText = utlMsg.GetString(585536342) 'Filter by:
        lblHeader.Text = utlMsg.GetString(-1628903036) 'Include in Report


    End Sub

    Private Sub LoadCombos()

        Dim listMethods As New List(Of GARDENIA.AEListItemInteger)

        With listMethods
            .Add(New GARDENIA.AEListItemInteger(menmContactFilters.All, utlMsg.GetString(-724031983))) 'All
            .Add(New GARDENIA.AEListItemInteger(menmContactFilters.Customer, utlMsg.GetString(-1784196386))) 'Customer
            .Add(New GARDENIA.AEListItemInteger(menmContactFilters.Supplier, utlMsg.GetString(-1305650994))) 'Supplier
            .Add(New GARDENIA.AEListItemInteger(menmContactFilters.Employee, utlMsg.GetString(-857358962))) 'Employee
            .Add(New GARDENIA.AEListItemInteger(menmContactFilters.Personal, utlMsg.GetString(-1707498986))) 'Personal
        End With
        cboContactFilter.AESetup(listMethods, True)

    End Sub

    Private Sub SetControls()

        ctxtNumberCopies.agxNumberFmt(2, 0, 1, 99, "0")
        SetStartPosition(1)
        ctxtNumberCopies.Value = 1
        optAvery8160.Checked = True
    End Sub

    Private Sub GetData()
        mlstLabels = utlRptLinq.GetReportData_Labels()
        mlstSelected = New List(Of String)
    End Sub

    Private Sub FormatGrid()

        With flxCards
            .agxInitializeGrid()
            .agxSelectionOff()
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, String.Empty, 0, False)
            .agxAddCol(agxFlexGrid.meStyle.iCheckBox, String.Empty, 16, True)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(1325702546), 200, True)
            'Customer
            .agxExtendLastCol = True

        End With

    End Sub

    ''' <summary>
    ''' The All filter shows every contact. Each other filter shows only contacts whose matching
    ''' IsActive flag is set, so a contact flagged for several types appears under each of them.
    ''' </summary>
    Private Function IsContactVisible(ByVal objContact As clsLinqLabels) As Boolean

        Dim mnuFilter As menmContactFilters = CType(cboContactFilter.AEValue, menmContactFilters)

        Return mnuFilter = menmContactFilters.All OrElse
            (mnuFilter = menmContactFilters.Customer And objContact.IsActiveCustomer) OrElse
            (mnuFilter = menmContactFilters.Supplier And objContact.IsActiveSupplier) OrElse
            (mnuFilter = menmContactFilters.Employee And objContact.IsActiveEmployee) OrElse
            (mnuFilter = menmContactFilters.Personal And objContact.IsActivePersonal)

    End Function

    Private Sub FillGrid()

        Dim intRow As Integer

        With flxCards

            .agxRedrawOff()
            .agxClearRows()

            ' Contacts hidden by the filter are dropped from mlstSelected. A supplier checked
            ' under All, then hidden by switching to Customer, comes back unchecked when All is
            ' chosen again, unless it is also an active customer.
            For Each objContact As clsLinqLabels In mlstLabels
                If IsContactVisible(objContact) Then
                    intRow = .agxAddRow()
                    .Item(intRow, menmCols.intID) = objContact.ID
                    If mlstSelected.Contains(objContact.ID) Then
                        .SetCellCheck(intRow, menmCols.intSelected, C1.Win.C1FlexGrid.CheckEnum.Checked)
                    Else
                        .SetCellCheck(intRow, menmCols.intSelected, C1.Win.C1FlexGrid.CheckEnum.Unchecked)
                    End If
                    .Item(intRow, menmCols.intFullName) = objContact.Name
                Else
                    If mlstSelected.Contains(objContact.ID) Then
                        mlstSelected.Remove(objContact.ID)
                    End If
                End If
            Next

            ' Second pass makes the checkboxes agree with mlstSelected after the rebuild. A
            ' checked row whose ID is not in the list is unchecked.
            For intRow = .agxFirstRow To .agxLastRow
                If .GetCellCheck(intRow, menmCols.intSelected) = C1.Win.C1FlexGrid.CheckEnum.Checked AndAlso Not mlstSelected.Contains(CStr(.Item(intRow, menmCols.intID))) Then
                    .SetCellCheck(intRow, menmCols.intSelected, C1.Win.C1FlexGrid.CheckEnum.Unchecked)
                End If
            Next

            .agxRedrawOn()

        End With

    End Sub

    ''' <summary>
    ''' Stores the slot and shows it in the label. The label-type handler resets it to 1, and the
    ''' position dialog sets it.
    ''' </summary>
    Private Sub SetStartPosition(ByVal intStartPosition As Integer)
        mintStartPosition = intStartPosition
        lblCurrentLabelPosition.Text = utlMsg.GetString(1330470246, mintStartPosition.ToString)
        'Current position: |PARAM|
    End Sub

    ''' <summary>
    ''' Rebuilds mlstSelected only from rows currently in the grid. Checked contacts hidden by the
    ''' filter are therefore not kept.
    ''' </summary>
    Private Sub GetSelectedContacts()

        mlstSelected.Clear()

        With flxCards
            For intRow As Integer = .agxFirstRow To .agxLastRow
                If .GetCellCheck(intRow, menmCols.intSelected) = C1.Win.C1FlexGrid.CheckEnum.Checked Then
                    mlstSelected.Add(CStr(.Item(intRow, menmCols.intID)))
                End If
            Next
        End With

    End Sub

    Public Overrides Function Generate() As Boolean

        Dim intCopies As Integer = CInt(ctxtNumberCopies.Text)
        Dim rptCurrentReport As IAEActiveReport
        Dim lstLabels As List(Of clsLinqLabels)


        ' The first checked option wins. Listing falls to Case Else and uses the 8160 layout, but
        ' without the blank offset applied further down.
        Select Case True
            Case optAvery8160.Checked
                rptCurrentReport = New rptContactLabel8160
            Case optAvery8161.Checked
                rptCurrentReport = New rptContactLabel8161
            Case optAvery8162.Checked
                rptCurrentReport = New rptContactLabel8162
            Case Else
                rptCurrentReport = New rptContactLabel8160
        End Select


        GetSelectedContacts()

        ' Nothing is checked in the visible rows, so an error is raised before any report is
        ' built.
        If mlstSelected.Count = 0 Then
            glbError.SetError(-1398724500) ' Please select at least one customer to report on before you generate the report. When selecting a row on the screen, please ensure the little box is checked off.
            Return False
        End If

        ' FindAll keeps the order of mlstLabels, not the order in which boxes were checked.
        lstLabels = mlstLabels.FindAll(Function(x) mlstSelected.Contains(x.ID))

        If lstLabels Is Nothing OrElse lstLabels.Count = 0 Then
            glbError.SetError(-9501905) ' There are no Customers available to print labels for.
            Return False
        End If

        'can't do All of the labels for 1 contact and then All of the labels for the next contact
        'because the report is programmed to take every contact on a card in the listpositions
        'based on each "card/row" and send them all to the same row.
        If intCopies > 1 Then
            ' Walks backward so each insert only shifts entries already processed. Each contact's
            ' copies are inserted just before it, so copies stay together. For example, [A,B] with
            ' 3 copies becomes [A,A,A,B,B,B]. The same object reference is inserted each time.
            For intRow As Integer = lstLabels.Count - 1 To 0 Step -1
                For intCopy As Integer = 1 To intCopies - 1
                    lstLabels.Insert(intRow, lstLabels(intRow))
                Next
            Next
        End If

        'Listing doesn't offset, so skip this step
        If Not optListing.Checked Then
            ' With a start position of 4, three empty clsLinqLabels go in at index 0, so the real
            ' labels begin at the fourth slot.
            For intCount As Integer = 1 To mintStartPosition - 1
                lstLabels.Insert(0, New clsLinqLabels) 'add blank place holders
            Next
        End If

        rptCurrentReport.agxDataSource = lstLabels

        Me.Text = utlMsg.GetString(1654428757) 'Card Label Report

        mfrmReportViewer.SetActiveReport(rptCurrentReport, Me.Text)

        ' False when the viewer got nothing to show, which lets the caller treat the report as
        ' failed.
        Return mfrmReportViewer.HasContent


    End Function


    Private Sub btnStartingLabelPosition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStartingLabelPosition.Click

        Dim iAvery As enmCardLabelTypes

        ' Maps the checked option to the sheet type for the position dialog. Listing would fall to
        ' 8162, but this button is disabled while Listing is checked.
        Select Case True
            Case optAvery8160.Checked
                iAvery = enmCardLabelTypes.intAvery8160
            Case optAvery8161.Checked
                iAvery = enmCardLabelTypes.intAvery8161
            Case Else
                iAvery = enmCardLabelTypes.intAvery8162

        End Select

        Using frmStart As New frmContactLabelSetup(iAvery)

            ' The dialog opens on the current slot. Only an OK result replaces it.
            frmStart.LabelPosition = mintStartPosition

            If frmStart.ShowDialog() = Windows.Forms.DialogResult.OK Then
                'set the label start with a valid number from the dialog, else ignore it and keep the current setting
                SetStartPosition(frmStart.LabelPosition)
            End If

        End Using

    End Sub

    ''' <summary>
    ''' Every sheet change resets the start slot to 1, because a slot that fits one sheet may not
    ''' fit another (30 per page on 8160, 14 on 8162). CheckedChanged fires for both the option
    ''' being cleared and the one being set, so this runs twice per switch.
    ''' </summary>
    Private Sub optLabelType_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optAvery8160.CheckedChanged, optAvery8161.CheckedChanged, optAvery8162.CheckedChanged, optListing.CheckedChanged

        SetStartPosition(1)
        btnStartingLabelPosition.Enabled = Not optListing.Checked
        lblCurrentLabelPosition.Visible = Not optListing.Checked

    End Sub

    ''' <summary>
    ''' The grid's checks are captured before refilling, so rows that stay visible under the new
    ''' filter keep their checkmarks.
    ''' </summary>
    Private Sub cboContactFilter_AEModified(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboContactFilter.AEModified
        GetSelectedContacts()
        FillGrid()
    End Sub

#End Region

End Class

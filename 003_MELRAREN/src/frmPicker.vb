' Modal picker dialog that lists one kind of record (enterprises, employees, benefits, deductions,
' pay types or one of three code lists) in a filterable grid and returns what the user chose. A
' caller must use one of the parameterised InitializeForm overloads, which store the options and
' run InitializeCommon; that loads and filters the list, binds it to the grid and preselects any
' given IDs. The filter box, grid and buttons then drive Enable and SelectAndClose. After an OK
' result the caller reads SelectedItems, or SelectedID in single-select mode.
Partial Friend Class frmPicker
    Inherits frmBase
    Implements IAEForm

    Public Enum menmPickerType
        Enterprises
        Employees
        Benefits
        Deductions
        PayTypes
        T1163Code
        T2042CodeIncome
        T2042CodeExpense
    End Enum

    ''' <summary>
    ''' Set only by SelectAndClose, so it holds the grid's selection after the dialog closes with OK
    ''' and is not filled when the user cancels.
    ''' </summary>
    Public ReadOnly Property SelectedItems() As List(Of GARDENIA.AEListItemString)
        Get
            Return mlstSelectedItems
        End Get
    End Property
    ''' <summary>
    ''' Returns the ID of the first chosen item, or an empty string when nothing was chosen; in
    ''' multi-select mode it only shows a message and returns empty, so callers must read
    ''' SelectedItems instead.
    ''' </summary>
    Public ReadOnly Property SelectedID As String
        Get
            If mblnAllowMulti Then
                MsgBox("Use SelectedItems.")
                Return String.Empty
            Else
                If mlstSelectedItems.Count = 0 Then
                    Return String.Empty
                Else
                    Return mlstSelectedItems(0).ID
                End If
            End If
        End Get
    End Property

    ''' <summary>
    ''' Grid data source: the loaded records minus the excluded IDs; AddEnterprise appends to this
    ''' same list in place.
    ''' </summary>
    Private mlstItems As List(Of GARDENIA.AEListItemString)
    Private mlstSelectedItems As List(Of GARDENIA.AEListItemString)
    ''' <summary>
    ''' Both ID lists start empty so overloads that omit them still work; callers passing their own
    ''' lists must not pass Nothing, since SetupByParams calls Contains on the exclusions and
    ''' SetupGrid reads Count on the selections.
    ''' </summary>
    Private mlstSelectedIDs As New List(Of String)
    Private mlstExcludedIDs As New List(Of String)
    Private mintPickerType As menmPickerType
    Private mblnAllowAdd As Boolean = False
    ''' <summary>
    ''' Multi-select is the default until an overload sets it; it also decides how double-click and
    ''' navigation keys in the filter box behave.
    ''' </summary>
    Private mblnAllowMulti As Boolean = True
    ''' <summary>
    ''' Stays True through InitializeCommon so filter-box change events raised during setup neither
    ''' filter the grid nor re-evaluate OK.
    ''' </summary>
    Private mblnLoading As Boolean = True
    Private mstrCaption As String = String.Empty

    ''' <summary>
    ''' The interface version carries no picker type, so it only shows a message and does no setup;
    ''' one of the overloads below must be used.
    ''' </summary>
    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm
        MsgBox("Must use alternate initialize.")
    End Function
    Public Function InitializeForm(ByVal intPickerType As menmPickerType,
                                   ByVal blnAllowAdd As Boolean,
                                   ByVal blnAllowMulti As Boolean) As Boolean
        mintPickerType = intPickerType
        mblnAllowAdd = blnAllowAdd
        mblnAllowMulti = blnAllowMulti
        Return InitializeCommon()
    End Function
    Public Function InitializeForm(ByVal intPickerType As menmPickerType,
                                   ByVal blnAllowAdd As Boolean,
                                   ByVal blnAllowMulti As Boolean,
                                   ByVal strExcludedID As String) As Boolean
        mintPickerType = intPickerType
        mblnAllowAdd = blnAllowAdd
        mblnAllowMulti = blnAllowMulti
        ' An empty ID means no exclusion, leaving the default empty list in place.
        If strExcludedID <> String.Empty Then
            mlstExcludedIDs = New List(Of String)(New String() {strExcludedID})
        End If
        Return InitializeCommon()
    End Function
    Public Function InitializeForm(ByVal intPickerType As menmPickerType,
                                   ByVal blnAllowAdd As Boolean,
                                   ByVal blnAllowMulti As Boolean,
                                   ByVal lstExcludedIDs As List(Of String)) As Boolean
        mintPickerType = intPickerType
        mblnAllowAdd = blnAllowAdd
        mblnAllowMulti = blnAllowMulti
        mlstExcludedIDs = lstExcludedIDs
        Return InitializeCommon()
    End Function
    Public Function InitializeForm(ByVal intPickerType As menmPickerType,
                                   ByVal blnAllowAdd As Boolean,
                                   ByVal blnAllowMulti As Boolean,
                                   ByVal lstExcludedIDs As List(Of String),
                                   ByVal lstSelectedIDs As List(Of String)) As Boolean
        mintPickerType = intPickerType
        mblnAllowAdd = blnAllowAdd
        mblnAllowMulti = blnAllowMulti
        mlstExcludedIDs = lstExcludedIDs
        mlstSelectedIDs = lstSelectedIDs
        Return InitializeCommon()
    End Function
    Private Function InitializeCommon() As Boolean
        ' Order matters: SetupByParams must run before SetupGrid because it fills mlstItems and
        ' mstrCaption, which the grid binds to, and Enable runs after the grid so OK reflects any
        ' preselected IDs.
        AESetupBase(Me)
        SetGuiStrings()
        SetupByParams()
        SetupControls()
        SetupGrid()
        Enable()
        ShowIcon = False
        AESetupResize()
        ' Cleared last so txtFilter_AEModified starts reacting only once the grid is bound.
        mblnLoading = False
        Return True
    End Function
    Private Sub SetGuiStrings()
        btnOk.Text = utlMsg.GetString(1882883125, "", "", "")
        btnCancel.Text = utlMsg.GetString(-227292745, "", "", "")
        btnAdd.Text = utlMsg.GetString(-1795630370, "", "", "")
    End Sub
    Private Sub SetupByParams()
        Dim i As IEnumerable(Of GARDENIA.IAEPickerData)
        Dim intWidthChange As Integer = 0
        ' Each case sets the window title, the column caption and the source list; every enum
        ' value has a case, so i is always assigned before the conversion below.
        Select Case mintPickerType
            Case menmPickerType.Enterprises
                Me.Text = utlMsg.GetString(1197064855, "", "", "")
                mstrCaption = utlMsg.GetString(2114529771, "", "", "")
                i = mgrGXEnterprises.GetListActive()
            Case menmPickerType.Employees
                Me.Text = utlMsg.GetString(1102343891, "", "", "")
                mstrCaption = utlMsg.GetString(1442893904, "", "", "")
                i = mgrGXEmployees.GetEmployeesByStatusOrderByName(True, True, True)
            Case menmPickerType.Benefits
                Me.Text = utlMsg.GetString(-1956208807, "", "", "")
                mstrCaption = utlMsg.GetString(-1964873403, "", "", "")
                i = mgrGXBenefits.GetListActive()
            Case menmPickerType.Deductions
                Me.Text = utlMsg.GetString(1861724285, "", "", "")
                mstrCaption = utlMsg.GetString(1352215465, "", "", "")
                i = mgrGXDeductions.GetListActive()
            Case menmPickerType.PayTypes
                Me.Text = utlMsg.GetString(1646765494, "", "", "")
                mstrCaption = utlMsg.GetString(-1689773716, "", "", "")
                i = mgrGXPayTypes.GetListActive()
            Case menmPickerType.T1163Code
                Me.Text = utlMsg.GetString(-1603330456, "", "", "")
                mstrCaption = utlMsg.GetString(-1957166838, "", "", "")
                i = mgrGXT1163Codes.GetListAllBuiltIn()
                intWidthChange = 100
            Case menmPickerType.T2042CodeIncome, menmPickerType.T2042CodeExpense
                Me.Text = utlMsg.GetString(1840176419, "", "", "")
                mstrCaption = utlMsg.GetString(1086102863, "", "", "")
                i = mgrGXT2042Codes.GetListBuiltInByAccountType(If(mintPickerType = menmPickerType.T2042CodeExpense, "E", "I"))
                intWidthChange = 100
        End Select
        mlstItems = i.Select(Function(x) x.AEToListItem()).ToList
        ' Exclusion is applied after conversion by matching each list item's ID against
        ' mlstExcludedIDs; with an empty exclusion list every item stays.
        mlstItems = mlstItems.FindAll(Function(x) Not mlstExcludedIDs.Contains(x.ID))
        ' For the code pickers intWidthChange is 100, so the form and grid grow 100 pixels wider
        ' and OK and Cancel shift right by the same 100; the Add button is not moved.
        Me.Width += intWidthChange
        With grdPicker
            .Width += intWidthChange
        End With
        btnOk.Location = New Point(btnOk.Location.X + intWidthChange, btnOk.Location.Y)
        btnCancel.Location = New Point(btnCancel.Location.X + intWidthChange, btnCancel.Location.Y)
        If mblnAllowAdd = False Then
            btnAdd.Visible = False
        End If
    End Sub
    Private Sub SetupControls()
        txtFilter.AESetup()
    End Sub
    Private Sub SetupGrid()
        With grdPicker
            ' The grid is given the selection mode here; ID is the key column that AESelectItems
            ' and AESelectItem match on, and Name is the captioned column 320 wide.
            .AESetup(mblnAllowMulti)
            .AEAddKeyColumn(GARDENIA.AEListItemBase(Of String).menmFields.ID.ToString)
            .AEAddColumn(GARDENIA.AEListItemBase(Of String).menmFields.Name.ToString, mstrCaption, 320)
            .DataSource = mlstItems
            If mlstSelectedIDs.Count > 0 Then
                .AESelectItems(mlstSelectedIDs)
            End If
        End With
    End Sub
    Private Sub RefreshGrid(ByVal strID As String)
        ' Re-sorts so a newly appended item lands in order, then rebinds the grid, selects the
        ' item by ID and scrolls it into view.
        mlstItems.Sort()
        grdPicker.AERefreshDataSource()
        grdPicker.AESelectItem(strID)
        grdPicker.AEMakeRowVisible(strID)
    End Sub
    Private Sub Enable()
        ' OK, and with it Enter and double-click through SelectAndClose, is usable only while at
        ' least one row is selected; this is recomputed after setup, on selection changes and
        ' after filtering.
        btnOk.Enabled = (grdPicker.AEGetSelectedCount() > 0)
    End Sub
    Private Sub SelectAndClose()
        If btnOk.Enabled Then
            ' Captures the selection before closing; this is the only place SelectedItems is set.
            mlstSelectedItems = grdPicker.AEGetSelectedItems
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown
        ' Tab inside the grid is redirected: plain Tab moves to the next control and Shift+Tab to
        ' the previous, wrapping around; the key is marked handled for any modifier, so a Tab with
        ' another modifier moves nowhere.
        If grdPicker.Focused And e.KeyCode = Keys.Tab Then
            If e.Modifiers = Nothing Then
                Me.SelectNextControl(grdPicker, True, True, True, True)
            ElseIf e.Modifiers = Keys.Shift Then
                Me.SelectNextControl(grdPicker, False, True, True, True)
            End If
            e.Handled = True
        End If
    End Sub
    Private Sub grdPicker_AERowDoubleClicked(sender As Object, e As GARDENIA.AEIDIndexEventArgs) Handles grdPicker.AERowDoubleClicked
        ' Double-click confirms only in single-select mode; in multi-select mode this handler does
        ' nothing.
        If Not mblnAllowMulti Then
            SelectAndClose()
        End If
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        SelectAndClose()
    End Sub
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub grdPicker_AESelectionChanged(sender As Object, e As GARDENIA.AEEventArgs) Handles grdPicker.AESelectionChanged
        Enable()
    End Sub
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' Only the enterprise picker has an add path; for other types nothing is added before
        ' focus returns to the grid.
        Select Case mintPickerType
            Case menmPickerType.Enterprises
                AddEnterprise()
            Case Else
        End Select
        If grdPicker.CanFocus Then
            grdPicker.Focus()
        End If
    End Sub
    Private Sub AddEnterprise()
        Using frmAdd As New frmGXEnterpriseEdit()

        Dim dgrResult As DialogResult = frmAdd.ShowDialog()
        If dgrResult = DialogResult.OK Then
            ' Only active enterprises are added, matching the active-only list this picker loads;
            ' an inactive new enterprise is not shown and the selection is left as it was.
            If frmAdd.Enterprise.IsActive Then
                mlstItems.Add(frmAdd.Enterprise.AEToListItem())
                RefreshGrid(frmAdd.Enterprise.EnterpriseID)
            Else
                ' Don't select anything.
            End If
        Else

        End If
        End Using
    End Sub

    Private Sub txtFilter_AEModified(ByVal sender As Object, ByVal e As EventArgs) Handles txtFilter.AEModified
        ' Ignored while loading; otherwise the grid filters on the text and OK is re-evaluated
        ' against the filtered grid's selection count.
        If Not mblnLoading Then
            grdPicker.AEFilter(txtFilter.AEValue)
            Enable()
        End If
    End Sub
    Private Sub txtFilter_AENavigate(ByVal sender As Object, ByVal e As GARDENIA.AENavigateEventArgs) Handles txtFilter.AENavigate
        ' Enter confirms through SelectAndClose, which does nothing when no row is selected; in
        ' single-select mode other navigation keys move the grid selection from the text box,
        ' while in multi-select mode they stay with the text box.
        If e.Key = Keys.Enter Then
            SelectAndClose()
        ElseIf Not mblnAllowMulti Then
            grdPicker.AENavigate(e.Key)
        Else
            ' Should be able to edit text box normally.
        End If
    End Sub

End Class

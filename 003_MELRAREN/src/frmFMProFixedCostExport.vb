''' <summary>
''' A form that lists postable accounts of types "E" and "N", lets the user pick a category for each
''' from a drop-down, saves those choices back to the accounts and then exports them to a
''' user-chosen .fme file for a date range and a cash or accrual method. Load runs in a fixed order:
''' GetData fills mlstAccounts and FormatGrid builds the columns before LoadGrid adds rows. Each
''' grid row holds its account object in a hidden column, so SaveData can copy edited categories
''' onto the shared list. OK closes the form only when both saving and exporting succeed.
''' </summary>
Friend Class frmFMProFixedCostExport

#Region " Constants & Enums "
    ''' <summary>
    ''' Column indexes follow the order of the agxAddCol calls in FormatGrid, so adding or
    ''' reordering a column means changing both places.
    ''' </summary>
    Private Enum meCols
        iAccountId = 0
        iDescription
        iCategory
        objAccount
    End Enum
#End Region

#Region " Properties "
    ''' <summary>
    ''' Hooked to flxMain on load; it is cleared after loading and after each successful save, and
    ''' Form_Closing reads it.
    ''' </summary>
    Private WithEvents mobjDirty As New DirtyHelperNew
#End Region

#Region " Variables "
    Private mbLoaded As Boolean
    ''' <summary>
    ''' Also keeps accounts that get no grid row, and the whole list is passed to UpdateAccountList
    ''' and to the export.
    ''' </summary>
    Private mlstAccounts As List(Of clsGXAccounts)
#End Region

    Private Sub frmFMPFixedCostExport_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        '--------------------------------------------------------------------------------------------
        'Procedure : Form Load
        '--------------------------------------------------------------------------------------------
        mobjDirty.CreateEvent(flxMain)
        AESetupBase(Me)

        'Setup Grid Information
        SetGUIStrings()
        GetData()
        FormatGrid()
        LoadGrid()

        AESetupResize()

        mbLoaded = True

        ' Clears any dirty state raised while the grid was filled, so an unedited form closes
        ' without a save prompt.
        mobjDirty.IsDirty = False
    End Sub

#Region " Setup Methods "
    ''' <summary>
    ''' Update any gui strings here.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetGUIStrings()
        If glbCulture.IsEnglish Then
            lblInstructions.Font = New Font("Arial", 9)
        Else
            lblInstructions.Font = New Font("Arial", 8)
        End If
        btnCancel.Text = utlMsg.GetString(-227292745, "", "", "")
        btnOk.Text = utlMsg.GetString(1882883125, "", "", "")
        lblAccountMethod.Text = utlMsg.GetString(-147957334, "", "", "")
        lblDateRenge.Text = utlMsg.GetString(-1787842807, "", "", "")
        lblInstructions.Text = utlMsg.GetString(-2017892295, "", "", "")
        optMethodAccrual.Text = utlMsg.GetString(1489059186, "", "", "")
        optMethodCash.Text = utlMsg.GetString(1899005854, "", "", "")
        Me.Text = utlMsg.GetString(-239007512, "", "", "")
    End Sub

    ''' <summary>
    ''' Set the initial grid stuff here.
    ''' </summary>
    Private Sub FormatGrid()
        With flxMain
            '------------------------------------------------------------------------------------
            '   PROPERTIES
            '------------------------------------------------------------------------------------
            .agxInitializeGrid()
            .agxSetKeyActionEnterOff()
            .agxSetKeyActionTabOff()
            ' One header row and no data rows; LoadGrid appends the data rows.
            .agxSetFixedRows(1)
            .agxSetRowCount(0)
            .agxExtendLastCol = True
            '------------------------------------------------------------------------------------
            '   COLUMNS
            '------------------------------------------------------------------------------------
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, String.Empty, 10, False)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(118526856, "", "", ""), 266, True)
            .agxAddCol(agxFlexGrid.meStyle.iString, utlMsg.GetString(198356096, "", "", ""), 200, True)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, String.Empty, 10, False)
            ' The DataMap lets the category cell store an integer section value while showing its
            ' text, which is why SetGridBold, SaveData and ExportData cast the cell to Integer.
            CType(.Cols(meCols.iCategory), C1.Win.C1FlexGrid.Column).DataMap = mgrGXStatic.StGetGridList(mgrGXStatic.genmIStatic.FMPROFarmPlanSection, mgrGXStatic.genmDropDownOptions.NoOptions, False)

        End With
    End Sub
#End Region

#Region " Data Methods "
    Private Sub GetData()
        mlstAccounts = mgrGXAccounts.GetAccountsByType("E", False)
        ' Both lists are merged before sorting, so E and N accounts appear interleaved in the
        ' order set by the account class's own comparison.
        mlstAccounts.AddRange(mgrGXAccounts.GetAccountsByType("N", False))
        mlstAccounts.Sort()
    End Sub

    'This loads up the grid. This should _ONLY_ set the DataSource or populate the rows.
    Private Sub LoadGrid()
        '--------------------------------------------------------------------------------------------
        'Procedure : Load the Grid
        '--------------------------------------------------------------------------------------------
        Dim mFmproAccount As clsGXAccounts
        With flxMain
            '----------------------------------------------------------------------------------------
            '   Begin Update
            '----------------------------------------------------------------------------------------
            .BeginUpdate()
            For Each mFmproAccount In mlstAccounts

                ' Accounts that are not postable get no row, so their category is never edited or
                ' rewritten, though they remain in the list.
                If mFmproAccount.IsPostable Then
                    .agxAddRow()
                    .Item(.agxLastRow, meCols.iAccountId) = mFmproAccount.AccountID
                    .Item(.agxLastRow, meCols.iDescription) = mFmproAccount.AccountString
                    .Item(.agxLastRow, meCols.iCategory) = mFmproAccount.FMPROFarmPlanSection
                    .Item(.agxLastRow, meCols.objAccount) = mFmproAccount

                    SetGridBold(.agxLastRow)
                End If

            Next
            .EndUpdate()
        End With
    End Sub

    Private Sub SetGridBold(ByVal intRow As Integer)
        ' A category of 0 counts as unassigned and gets the plain style; any other value, such as
        ' 3, shows in bold, so assigned rows stand out.
        If CType(flxMain.Item(intRow, meCols.iCategory), Integer) = 0 Then
            flxMain.agxSetCellStyle(intRow, meCols.iCategory, agxFlexGrid.meStyle.iString)
        Else
            flxMain.agxSetCellStyle(intRow, meCols.iCategory, agxFlexGrid.meStyle.iStringBold)
        End If
    End Sub
#End Region

#Region " Control Events "

    Private Sub flxMain_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxMain.AfterEdit
        '--------------------------------------------------------------------------------------------
        'Procedure : Grid after edit event
        'Purpose   : updates the style of the edited row's category cell
        'Inputs    : sender and arguments
        '--------------------------------------------------------------------------------------------
        SetGridBold(e.Row)
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' Saving first copies the grid's categories into mlstAccounts, which the export then
        ' reads; if the export fails or is cancelled, the saved changes remain and the form stays
        ' open.
        If SaveData() Then
            If ExportData() Then
                Me.Close()
            End If
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
#End Region

#Region " Form Saving "
    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If mobjDirty.IsDirty Then
            Me.BringToFront()
            ' Cancel keeps the form open, Yes keeps it open only when the save fails, and No
            ' closes without saving.
            Select Case utlMsg.ShowSaveConfirmation()
                Case Windows.Forms.DialogResult.Cancel : e.Cancel = True
                Case Windows.Forms.DialogResult.Yes : If Not SaveData() Then e.Cancel = True
            End Select
        End If
    End Sub

#Region " Data Save Methods "
    Private Function SaveData() As Boolean
        For intRow As Integer = flxMain.agxFirstRow To flxMain.agxLastRow
            Dim mFmproAccount As clsGXAccounts = CType(flxMain.Item(intRow, meCols.objAccount), clsGXAccounts)
            ' Writes onto the same object held in mlstAccounts, which is how grid edits reach
            ' UpdateAccountList.
            mFmproAccount.FMPROFarmPlanSection = CType(flxMain.Item(intRow, meCols.iCategory), Integer)
        Next

        ' The dirty flag is cleared only when the update succeeds, so a failed save still prompts
        ' on close.
        If mgrGXAccounts.UpdateAccountList(mlstAccounts) Then
            mobjDirty.IsDirty = False
            Return True
        End If
        Return False
    End Function
#End Region


    Private Function ExportData() As Boolean
        '----------------------------------------------------------------------------------------
        ' Check that they are happy in case they have some accounts that have not been assigned to an FMPRO category
        '----------------------------------------------------------------------------------------
        For intRow As Integer = flxMain.agxFirstRow To flxMain.agxLastRow
            ' The first unassigned row raises a single confirmation. Any answer other than No ends
            ' the scan and goes on with the export, while No aborts it.
            If CType(flxMain.Item(intRow, meCols.iCategory), Integer) = 0 Then
                If utlMsg.ShowConfirmation(-250893805, "", "", "") <> Windows.Forms.DialogResult.No Then
                    Exit For
                Else
                    Return False
                End If
            End If
        Next

        Dim strFileName As String = glbConnections.Connection.FileName
        Dim saveFileDialog1 As New SaveFileDialog()
        ' The suggested name comes from the open database file, for example farm.agex becomes
        ' farm.fme, and the dialog starts in that file's folder.
        saveFileDialog1.FileName = System.IO.Path.GetFileName(strFileName).Replace(".agex", ".fme")
        saveFileDialog1.Filter = "(*.fme) | *.fme"
        saveFileDialog1.FilterIndex = 2
        saveFileDialog1.InitialDirectory = System.IO.Path.GetDirectoryName(strFileName)
        saveFileDialog1.RestoreDirectory = True
        saveFileDialog1.Title = utlMsg.GetString(1386218301, "", "", "")
        saveFileDialog1.ValidateNames = True
        If saveFileDialog1.ShowDialog() <> DialogResult.OK Then
            'User cancelled export
            Return False
        End If

        Dim strExportFileName As String = saveFileDialog1.FileName

        ' A checked cash option sends True for the cash method; otherwise the accrual method
        ' applies.
        If Not mgrGXExport.ExportFMProFixedCosts(strExportFileName, mlstAccounts, Me.agxDateRange1.agxDateFrom, Me.agxDateRange1.agxDateTo, Me.optMethodCash.Checked) Then
            glbError.ShowError()
            Return False
        End If


        ' The message receives the exported file name in quotes and its folder as two separate
        ' arguments.
        utlMsg.ShowInformation(983156776, """" & System.IO.Path.GetFileName(strExportFileName) & """", System.IO.Path.GetDirectoryName(strExportFileName))

        Return True
    End Function
#End Region

End Class

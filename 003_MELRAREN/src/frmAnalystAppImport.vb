''' <summary>
''' Lists transactions downloaded from a companion mobile app in a grid, shows the chosen item's
''' notes and receipt image, and lets the user turn an item into a real transaction or delete it. On
''' load the form sets its text, reads every pending app transaction into a dictionary, builds and
''' fills the grid, and makes sure a receipt image folder exists; once the form is shown, an empty
''' dictionary starts a download. Moving between rows refreshes the detail panel through SetDetails,
''' which finds the dictionary entry from the hidden AppTransactionId column, so the grid and the
''' dictionary must stay in step. The mblnLoading flag makes the row-change handler do nothing while
''' the grid is rebuilt. The last sort column and direction are remembered and reapplied on every
''' refill.
''' </summary>
Friend Class frmAnalystAppImport
    Inherits frmBase

    Private mblnControlsSet As Boolean
    ''' <summary>
    ''' True until frm_Load finishes, so RowColChange events raised while the grid is first built do
    ''' not call SetDetails; DownloadAppData sets it again around each refill.
    ''' </summary>
    Private mblnLoading As Boolean = True
    Private mblnDataFound As Boolean = False
    ''' <summary>
    ''' Looked up with the value in the grid's AppTransactionId column, so entries are keyed by app
    ''' transaction id; GetData replaces the whole dictionary.
    ''' </summary>
    Private mdicTransactions As Dictionary(Of String, clsGXAppTransactions)
    ''' <summary>
    ''' Column index of the last sort, kept by AfterSort and reapplied in FillGrid; it starts on the
    ''' hidden DateSort column so the first fill is ordered by date, and -1 would skip sorting.
    ''' </summary>
    Private mintLastSort As Integer = menmCols.DateSort
    Private mintLastSortDirection As C1.Win.C1FlexGrid.SortFlags = C1.Win.C1FlexGrid.SortFlags.Ascending

    ''' <summary>
    ''' FormatGrid adds the columns in exactly this order, so each value is the column index used
    ''' with Item(row, col); ColCount equals the 11 columns added.
    ''' </summary>
    Public Enum menmCols
        RowId
        AppTransactionId
        TransactionId
        ''' <summary>
        ''' Set to "1" or "2" by HighlightRow.
        ''' </summary>
        Selected
        ''' <summary>
        ''' Holds the date as yyyyMMdd text, so a plain text sort orders rows by year, then month,
        ''' then day.
        ''' </summary>
        DateSort
        Link
        TransactionType
        DateFld
        Description
        Amount
        DeleteButton
        ColCount
    End Enum

    ''' <summary>
    ''' Raw bytes of the receipt shown in the detail panel, set by SetDetails; SaveImage writes
    ''' these bytes, not the displayed Image, to disk.
    ''' </summary>
    Private mbytCurrentImage() As Byte

    'size of panels on left
    Private cpntPanels As New Point(195, 0)
    Private ccolNormal As New Color
    Private ccolError As New Color

    ''' <summary>
    ''' Order matters: FormatGrid must create the columns and GetData must fill mdicTransactions
    ''' before FillGrid writes cells, and mblnLoading is cleared only after everything is built.
    ''' </summary>
    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AESetupBase(Me)
        SetGuiStrings()
        SetControls()
        GetData()
        FormatGrid()
        FillGrid()
        SetImageFolderInitial()
        AESetupResize()
        mblnLoading = False
    End Sub

    Private Sub frmAnalystAppImport_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ShowAdvertisement()
        ' Only downloads automatically when nothing is pending, so items already stored are shown
        ' without a server call.
        If mdicTransactions.Count = 0 Then
            DownloadAppData()
        End If

    End Sub

    Private Sub SetControls()
        ccolNormal = SystemColors.Control
        ccolError = Color.LightCoral
        mblnControlsSet = True

    End Sub

    Private Sub FormatGrid()

        Dim astrHeadings() As String

        ' Headings come from one comma-separated localized string; it must split into at least ten
        ' parts, because indices 0 to 9 are read.
        astrHeadings = Split(utlMsg.GetString(utlMsgBase.frmAnalystAppImport.flxMain, "", "", ""), ",")

        With flxMain
            .agxInitializeGrid()
            .agxSetFixedRows(1)
            .agxSetRowCount(0)
            .agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
            .ExtendLastCol = False
            .agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
            .BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D

            ' Width 0 hides the bookkeeping columns while their values stay available for lookups,
            ' highlighting and sorting.
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, astrHeadings(0), 0, False)  'rowid
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, astrHeadings(1), 0, False)  'AppTransactionID
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, astrHeadings(2), 0, False)  'TransactionId
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, astrHeadings(3), 0, False)  'select
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, astrHeadings(4), 0, False)  'datesort
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, astrHeadings(5), 80, False)  'link
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, astrHeadings(6), 83, True)  'type
            .agxAddCol(agxFlexGrid.meStyle.iDateReadOnly, astrHeadings(7), 95, True)  'date
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, astrHeadings(8), 235, True)  'description
            .agxAddCol(agxFlexGrid.meStyle.iCurrencyReadOnly, astrHeadings(9), 95, True)  'amount
            ' Clicks in this column are handled in flxMain_MouseDown as a delete request.
            .agxAddCol(agxFlexGrid.meStyle.iRedCrossButton, "", 0, True)  'X button to delete

            ' Named styles applied to whole rows by HighlightRow.
            .Styles.Add("SELECTED").BackColor = Color.LightBlue
            .Styles.Add("UNSELECTED").BackColor = Color.White

        End With

    End Sub

    Private Function GetData() As Boolean

        ' Only the dictionary is replaced here; the grid shows the new data after FillGrid runs.
        ' The result is always True.
        mdicTransactions = mgrGXAppTransactions.GetDictionaryAll()
        Return True

    End Function

    Private Sub FillGrid()

        Dim rowval As Integer

        With flxMain

            ' Repainting is suspended while rows are added and sorted, and resumes at EndUpdate.
            .BeginUpdate()
            ' Clears the existing data rows first so a refill does not duplicate them.
            .agxSetRowCount(0)

            For Each objT As clsGXAppTransactions In mdicTransactions.Values
                rowval = .agxAddRow()
                .Item(rowval, menmCols.RowId) = objT.RowID
                .Item(rowval, menmCols.AppTransactionId) = objT.AppTransactionID
                ' Stays blank until LaunchTransaction creates a real transaction for this row.
                .Item(rowval, menmCols.TransactionId) = String.Empty
                .Item(rowval, menmCols.DateSort) = Format(objT.TransactionDate, "yyyyMMdd")
                ' The stored type code is turned into display text here; the raw code itself is
                ' what SetDetails tests for "I".
                .Item(rowval, menmCols.TransactionType) = mgrGXStatic.StTransactionDetailType(objT.TransactionDetailType).Text
                .Item(rowval, menmCols.DateFld) = objT.TransactionDate
                .Item(rowval, menmCols.Description) = objT.Description
                .Item(rowval, menmCols.Amount) = objT.Amount
                .Item(rowval, menmCols.DeleteButton) = agxFlexGrid.meGridButtonStates.Normal
            Next

            'sort grid
            If mintLastSort <> -1 Then
                .Sort(mintLastSortDirection, mintLastSort)
            End If

            If .agxRowCount > 0 Then
                ' Row 0 is the fixed heading row, so this selects the first data row and gives
                ' SetDetails a current row.
                .Select(1, 0)
            End If

            .EndUpdate()

            ' Called directly because RowColChange is ignored while mblnLoading is True.
            SetDetails()

        End With

    End Sub

    Private Sub HighlightRow(ByVal iRow As Integer, ByVal bSelected As Boolean)

        ' The range spans every column of the row, so the whole row takes the style.
        Dim rng As C1.Win.C1FlexGrid.CellRange = flxMain.GetCellRange(iRow, 0, iRow, flxMain.Cols.Count - 1)

        If bSelected Then
            flxMain.Item(iRow, menmCols.Selected) = "1"
            rng.Style = flxMain.Styles("SELECTED")
        Else
            flxMain.Item(iRow, menmCols.Selected) = "2"
            rng.Style = flxMain.Styles("UNSELECTED")
        End If

    End Sub

    Private Sub agxflxMain_AfterSort(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.SortColEventArgs) Handles flxMain.AfterSort
        ' Recorded so the next FillGrid restores the user's chosen order.
        mintLastSort = e.Col
        mintLastSortDirection = e.Order
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub SetGuiStrings()
        Me.Text = utlMsg.GetString(utlMsgBase.frmAnalystAppImport.Title, "", "", "")
        Me.hdrReceiptImage.Text = utlMsg.GetString(utlMsgBase.frmAnalystAppImport.lblReceiptImage, "", "", "")
        Me.hdrNotes.Text = utlMsg.GetString(utlMsgBase.frmAnalystAppImport.lblNotes, "", "", "")
        Me.hdrReceiptImage.Text = utlMsg.GetString(utlMsgBase.frmAnalystAppImport.ReceiptImageDoubleClick, "", "", "")

        Me.btnGetTransactions.Text = utlMsg.GetString(utlMsgBase.frmAnalystAppImport.btnGetTransactions, "", "", "")
        Me.btnSetImageFolder.Text = utlMsg.GetString(utlMsgBase.frmAnalystAppImport.btnSetImageFolder, "", "", "")
        Me.btnClose.Text = utlMsg.GetString(utlMsgBase.Common.ButtonClose, "", "", "")
    End Sub

    Private Sub btnGetTransactions_Click(sender As Object, e As EventArgs) Handles btnGetTransactions.Click

        DownloadAppData()

    End Sub

    Private Sub flxMain_RowColChange(sender As Object, e As EventArgs) Handles flxMain.RowColChange
        'when row changes, show the note and image below

        'don't do this if being filled in
        If mblnLoading Then Exit Sub

        SetDetails()

    End Sub

    Private Sub SetDetails()

        ' With no data rows the panel is cleared and both import buttons hidden, so an import
        ' cannot be started without a row.
        If flxMain.agxRowCount = 0 Then
            lblNotes.Text = String.Empty
            inpReceiptImage.Image = Nothing
            btnImportCash.Visible = False
            btnImportRecPay.Visible = False
            Exit Sub
        End If

        ' The key comes from the hidden AppTransactionId column of the current row; a Dictionary
        ' indexer raises KeyNotFoundException if that id is absent.
        With mdicTransactions(flxMain.Item(flxMain.Row, menmCols.AppTransactionId))
            lblNotes.Text = .InternalNotes
            mbytCurrentImage = .ReceiptImage
            inpReceiptImage.Image = utlCmn.GetImageFromByteArray(mbytCurrentImage)
            btnImportCash.Visible = True
            btnImportRecPay.Visible = True
            ' Type "I" gets the deposit and receivable captions, every other type gets withdrawal
            ' and payable; the buttons call LaunchTransaction with False and True respectively.
            If .TransactionDetailType = "I" Then
                btnImportCash.Text = utlMsg.GetString(utlMsgBase.frmAnalystAppImport.btnImportDeposit, "", "", "")
                btnImportRecPay.Text = utlMsg.GetString(utlMsgBase.frmAnalystAppImport.btnImportReceivable, "", "", "")
            Else
                btnImportCash.Text = utlMsg.GetString(utlMsgBase.frmAnalystAppImport.btnImportWithdrawal, "", "", "")
                btnImportRecPay.Text = utlMsg.GetString(utlMsgBase.frmAnalystAppImport.btnImportPayable, "", "", "")
            End If
        End With

    End Sub

    Private Sub btnSetImageFolder_Click(sender As Object, e As EventArgs) Handles btnSetImageFolder.Click
        SetImageFolder()
    End Sub

    Private Sub SetImageFolderInitial()

        ' Changes are made on a clone, so the live Settings only change through UpdatePreferences.
        Dim objPrefs As clsGXPreferences = mgrGXPreferences.Settings.Clone

        'set image folder if not already set - silently
        With objPrefs
            If .ImagesFolder = String.Empty Then
                ' Worked example: a data file folder\name.ext gives folder\<localized images
                ' folder name>\name, one image folder per data file.
                .ImagesFolder = IO.Path.GetDirectoryName(glbConnections.Connection.FileName)
                .ImagesFolder = IO.Path.Combine(.ImagesFolder, utlMsg.GetString(utlMsgBase.frmAnalystAppImport.ImagesFolderName, "", "", ""))
                .ImagesFolder = IO.Path.Combine(.ImagesFolder, IO.Path.GetFileNameWithoutExtension(glbConnections.Connection.FileName))
                mgrGXPreferences.UpdatePreferences(objPrefs, False)
            End If
            'folder may have been deleted - create if need be
            If Not IO.Directory.Exists(.ImagesFolder) Then
                ' Any failure to create the folder is ignored, so the folder can still be missing
                ' after this.
                Try
                    IO.Directory.CreateDirectory(.ImagesFolder)
                Catch ex As Exception
                End Try

            End If

        End With

    End Sub

    Private Sub SetImageFolder()

        Dim dlgF As New System.Windows.Forms.FolderBrowserDialog

        ' The dialog starts in the current folder only when that folder is set and still exists.
        If mgrGXPreferences.Settings.ImagesFolder.Length > 0 Then
            If IO.Directory.Exists(mgrGXPreferences.Settings.ImagesFolder) Then
                dlgF.SelectedPath = mgrGXPreferences.Settings.ImagesFolder
            End If
        End If

        ' Cancelling leaves the preference unchanged; OK saves the new path through the same
        ' clone-and-update steps as SetImageFolderInitial.
        If dlgF.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim objPrefs As clsGXPreferences = mgrGXPreferences.Settings.Clone
            With objPrefs
                .ImagesFolder = dlgF.SelectedPath
                mgrGXPreferences.UpdatePreferences(objPrefs, False)
            End With
        End If

    End Sub

    Private Sub inpReceiptImage_DoubleClick(sender As Object, e As EventArgs) Handles inpReceiptImage.DoubleClick
        'popup large window to View Image
        If inpReceiptImage.Image IsNot Nothing Then
            utlGXLocal.ShowImageInWindows(inpReceiptImage.Image)
        End If
    End Sub

    ''' <summary>
    ''' Builds a transaction pack from the current row's app item and opens the transaction editor;
    ''' on OK it writes the new transaction id and "#" plus audit number into the row, highlights
    ''' it, saves the receipt image and removes the row, while on cancel the row stays.
    ''' </summary>
    Private Function LaunchTransaction(ByVal blnAsRecPay As Boolean) As Boolean

        Dim strAppTran As String
        Dim intRow As Integer
        Dim objTransaction As clsGXTransactions

        intRow = flxMain.Row
        'find App transaction associated with this row
        strAppTran = flxMain.Item(intRow, menmCols.RowId)

        'launch transaction screen with these details and when return successfully, 
        'move image, etc. 
        Dim objPack As mgrGXTransactionPack = mgrGXAppTransactions.CreateTransaction(mdicTransactions(flxMain.Item(intRow, menmCols.AppTransactionId)), blnAsRecPay)
        Dim dlgT As New frmTransactionEdit
        dlgT.AEDialog = True
        ' The current receipt image is handed over so the editor can show it alongside the
        ' details.
        dlgT.InitializeFormAnalystApp(objPack, strAppTran, inpReceiptImage.Image)
        If dlgT.ShowDialog = DialogResult.OK Then
            ' The saved transaction is reloaded by the id the editor reports, to get its audit
            ' number and image path.
            objTransaction = mgrGXTransactions.GetByKey(dlgT.TransactionId)
            'put transaction id in this row
            flxMain.Item(intRow, menmCols.TransactionId) = objTransaction.TransactionID
            flxMain.Item(intRow, menmCols.Link) = "#" & objTransaction.AuditNumber

            HighlightRow(intRow, True)
            'now move image to images folder
            SaveImage(objTransaction)
            'just remove the whole row from the grid
            GridRemoveRow(flxMain.Row)

        End If

    End Function

    Private Sub SaveImage(ByVal objT As clsGXTransactions)

        ' Saves only when a receipt is displayed; the bytes come from mbytCurrentImage, which
        ' SetDetails loaded for the same row.
        If inpReceiptImage.Image IsNot Nothing Then
            If mgrGXPreferences.Settings.ImagesFolder = String.Empty Then
                ' Makes sure an image folder is set before the target path is built.
                SetImageFolderInitial()
            End If
            utlCmn.SaveImageFromByteArray(mbytCurrentImage, mgrGXTransactions.GetNewReceiptImagePathAndFileName(objT))
        End If

    End Sub

#Region "Server call"
    ''' <summary>
    ''' Checks run in order: not activated shows an error, broadcasts the activate request and
    ''' stops; no email prompts through GetEmail and stops if declined; then the service plan check;
    ''' only after these does the download dialog open.
    ''' </summary>
    Private Sub DownloadAppData()

        If mgrGXActivation.Activation.ActivationMode = mgrGXStatic.genmActivationMode.NotActivated Then
            utlMsg.ShowErrorMessage(utlMsgBase.AnalystAppImport.AppImportErrorNotActivated, "", "")
            'open activate dialog for user
            mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iActivate)
            Exit Sub
        Else

            'check if they have an email address - then check if they have a service Plan
            If mgrGXActivation.Activation.EmailAddress = String.Empty Then
                utlMsg.ShowErrorMessage(utlMsgBase.AnalystAppImport.AppImportErrorNoEmailRegistered, "", "")
                If Not GetEmail() Then
                    Exit Sub
                End If
            End If
            'they have an email - check for Service Plan and import from Server ID - or get it
            Cursor.Current = Cursors.WaitCursor
            If Not mgrGXActivation.HasServicePlan Then
                ' An email-required error is treated like a missing email and continues if one is
                ' given; any other error is shown and the download is abandoned.
                Select Case glbError.ErrorCode
                    Case utlMsgBase.SYTATOWebServiceActivation.Err3EmailRequired
                        'this is the same as no email in the app - if they give an email here and reactivate
                        'it will fail
                        glbError.ShowError()
                        If Not GetEmail() Then
                            Exit Sub
                        End If
                    Case Else
                        glbError.ShowError()
                        Exit Sub
                End Select
            End If
        End If

        Dim dlgD As New frmAnalystAppGetData
        dlgD.InitializeForm()
        If dlgD.ShowDialog = DialogResult.OK Then
            ' Blocks RowColChange handling while the grid is refilled with the newly downloaded
            ' data.
            mblnLoading = True
            GetData()
            FillGrid()
            SetDetails()
            mblnLoading = False
        End If


    End Sub


    ''' <summary>
    ''' Returns True only when the register dialog both initializes and closes with OK.
    ''' </summary>
    Private Function GetEmail() As Boolean

        Dim dlgR As New frmRegisterCheck

        If Not dlgR.InitializeForm() Then
            glbError.ShowError()
            Return False
        End If

        'ok to add email - opens dialog - close app - display message (in dialog)
        If dlgR.ShowDialog <> DialogResult.OK Then
            Return False
        Else
            Return True
        End If

    End Function
#End Region


#Region "Grid delete Tranasaction Row"
    ''' <summary>
    ''' Uses the grid's current Row and Col as set by the click; a row of 0 or less is the heading
    ''' row and is skipped.
    ''' </summary>
    Private Sub flxMain_MouseDown(sender As Object, e As MouseEventArgs) Handles flxMain.MouseDown

        Dim colDblClick As Integer
        Dim rowDblClick As Integer

        rowDblClick = flxMain.Row
        If rowDblClick <= 0 Then Exit Sub
        colDblClick = flxMain.Col

        'delete app transaction if Delete Button column clicked
        If colDblClick = menmCols.DeleteButton Then
            ' The user must confirm before the app transaction is deleted.
            If utlMsg.ShowConfirmation(utlMsgBase.frmAnalystAppImport.ConfirmDelete, "", "", "") = DialogResult.Yes Then
                GridDeleteRow(rowDblClick)
            End If
        End If
    End Sub

    Private Sub GridDeleteRow(ByVal intRow As Integer)

        'do not delete last remaining row
        If flxMain.Rows.Count <= 1 Then Exit Sub

        Dim objT As clsGXAppTransactions = mdicTransactions(flxMain.Item(flxMain.Row, menmCols.AppTransactionId))
        'dictionary key - this is the APPTransactionId
        If Not mgrGXAppTransactions.DeleteAppTransaction(objT) Then
            glbError.ShowError()
            Exit Sub
        End If
        flxMain.RemoveItem(intRow)
        SetDetails()

    End Sub

#End Region

    ''' <summary>
    ''' Removes the row from the grid only, without deleting the app transaction; used after a
    ''' successful import.
    ''' </summary>
    Private Sub GridRemoveRow(ByVal intRow As Integer)

        'do not delete last remaining row
        If flxMain.Rows.Count <= 1 Then Exit Sub

        flxMain.RemoveItem(intRow)
        SetDetails()

    End Sub

    Private Sub btnImportCash_Click(sender As Object, e As EventArgs) Handles btnImportCash.Click
        ' False asks for a cash transaction, matching the deposit or withdrawal caption.
        LaunchTransaction(False)
    End Sub

    Private Sub btnImportRecPay_Click(sender As Object, e As EventArgs) Handles btnImportRecPay.Click
        ' True asks for a receivable or payable transaction, matching that caption.
        LaunchTransaction(True)
    End Sub


    Private Sub ShowAdvertisement()
        'advertise mobile app
        If mgrGXTip.CanShowTip(utlMsgBase.Tips.AnalystAppAdvertisement) Then
            Dim dlgAd As New frmAnalystAppAdvertisement
            dlgAd.ShowDialog()
        End If
    End Sub
End Class

' Shows a grid of crop inventory rows for one fiscal year, lets the user edit acres, and shows a
' summed unsalvageable-acres figure beside it. The caller sets CAISReportCrop and FiscalYear and
' then calls LoadForm. LoadForm formats the grid, fills one row per list item, shows the total and
' then adjusts columns for the province. Acre edits are written back into the same list objects
' the caller passed in. Clicks on the Ending column raise DrillDown so the parent form can open
' the inventory detail for that commodity.
Option Strict Off
Option Explicit On

Imports C1.Win.C1FlexGrid

Friend Class frmCAISCrop
	Inherits MELRAREN.frmBase
	
	'*** Calling form event
	Public Event DrillDown(ByVal sender As Object, ByVal e As clsCAISDrillDownEventArgs)
	
	Dim mbLoaded As Boolean
	''' <summary>
	''' Must be set before LoadForm, because LoadGrid and SetTotal loop over it without a null
	''' check; AfterEdit changes its items in place.
	''' </summary>
	Dim mlstAgristabilityReportCrop As List(Of clsGXAgristabilityReportCrop)
    ''' <summary>
    ''' Must be set before LoadForm; SetTotal and the unsalvageable dialog both use its
    ''' FiscalYearID.
    ''' </summary>
    Dim mobjFiscalYear As clsGXFiscalYears
	
	Public WriteOnly Property CAISReportCrop() As List(Of clsGXAgristabilityReportCrop)
		Set(ByVal Value As List(Of clsGXAgristabilityReportCrop))
			mlstAgristabilityReportCrop = Value
		End Set
	End Property

    Public WriteOnly Property FiscalYear() As clsGXFiscalYears
        Set(ByVal value As clsGXFiscalYears)
            mobjFiscalYear = value
        End Set
    End Property
	
	'*** Start - Form Methods
	'*** General
    Public Sub LoadForm()
        ClientSize = New System.Drawing.Size(768, 448)
        FillFrenchCaptions()
        FormatGrid()
        LoadGrid()
        SetTotal()

        Customize()

        mbLoaded = True
        ' The parent form must be a frmCAIS, or CType throws; dirty tracking is attached only
        ' after the grid is filled, so loading rows is not counted as a user change.
        CType(Me.ParentForm, frmCAIS).mobjDirty.CreateEvents(Me)
    End Sub

    Private Sub FillFrenchCaptions()
        btnUnsalvageable.Text = utlMsg.GetString(-1686168177, "", "", "")
        lblHeader.Text = utlMsg.GetString(32518, "", "", "")
        lblUnharvestedLabel.Text = utlMsg.GetString(810862182, "", "", "")
    End Sub
	
	Private Sub Customize()
        Dim strStatus As String = mgrGXAgriStability.GetAgriStabilityProvince()

        ' For these three province codes, column 1 and the unsalvageable controls are hidden, and
        ' the grid grows 33 pixels into the freed space; every other province hides column 7
        ' instead.
        If strStatus = "AB" OrElse strStatus = "ON" OrElse strStatus = "PE" Then
            cflxMain.Cols(1).WidthDisplay = 0
            ' LoadGrid has already sorted on columns 1 and 2 while column 1 was still visible, so
            ' the rows are sorted again here on column 2 alone.
            cflxMain.Sort(SortFlags.Ascending, 2)
            cflxMain.Size = New System.Drawing.Size(cflxMain.Width, cflxMain.Height + 33)
            lblUnharvestedLabel.Visible = False
            lblUnsalvageableAcres.Visible = False
            btnUnsalvageable.Visible = False
        Else
            cflxMain.Cols(7).WidthDisplay = 0
        End If
	End Sub
	
	Private Sub FormatGrid()
		If prxLanguage.IsEnglish Then
			utlFlex.FlxFmtEditable(cflxMain, 14, 3)
		Else
			utlFlex.FlxFmtEditable(cflxMain, 14, 4)
		End If

		Dim sTonnes As String = utlMsg.GetString(-850090631, "", "", "")
		
		' Column 0 has zero width and holds the commodity id; AfterEdit and the drill-down use it
		' to find the row's list item.
		utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iStringReadOnly, 0, "", 0, False)
		utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iStringReadOnly, 1, utlMsg.GetString(-850090631, "", "", ""), 80, True)
		utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iStringReadOnly, 2, utlMsg.GetString(-1408331305, "", "", ""), 300, True)
		utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iStringReadOnly, 3, utlMsg.GetString(-235378335, "", "", ""), 80, True)
		utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iQuantity, 4, utlMsg.GetString(-882458712, "", "", ""), 80, True)
		utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iQuantityReadOnly, 5, utlMsg.GetString(-500358610, "", "", ""), 80, True)
		utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iQuantityReadOnly, 6, utlMsg.GetString(-2112637574, "", "", ""), 80, True)
		utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iQuantityReadOnly, 7, utlMsg.GetString(-1619363636, "", "", ""), 80, True)
		utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iQuantityReadOnly, 8, utlMsg.GetString(-139266893, "", "", ""), 80, True)
		utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iQuantityReadOnly, 9, utlMsg.GetString(1764739744, "", "", ""), 80, True)
		utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iQuantityReadOnly, 10, utlMsg.GetString(-1313725826, "", "", ""), 80, True)
		utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iQuantityReadOnly, 11, utlMsg.GetString(-1320374041, "", "", ""), 80, True)
		utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iHyperlinkQuantity, 12, utlMsg.GetString(-1129552149, "", "", ""), 80, True)
		utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iQuantityReadOnly, 13, utlMsg.GetString(1342642869, "", "", ""), 80, True)
		
		' Columns 0 to 2 (id, code, grade) stay frozen while the quantity columns scroll.
		cflxMain.Cols.Fixed = 3
	End Sub
	
	Private Sub cflxMain_BeforeMouseDown(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.BeforeMouseDownEventArgs) Handles cflxMain.BeforeMouseDown
        ' Header rows are excluded, so only data rows drill down; cancelling stops the grid from
        ' selecting or editing the clicked cell.
        If cflxMain.MouseRow >= cflxMain.Rows.Fixed Then
            Select Case cflxMain.MouseCol
				Case 12
					RaiseEvent DrillDown(Me, New clsCAISDrillDownEventArgs(glbConstants.genmDrilldownReportType.CAISDrillDownInv, CStr(cflxMain.Item(cflxMain.MouseRow, 0)), "", ""))
					e.Cancel = True
			End Select
		End If
	End Sub
	
	Private Sub cflxMain_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cflxMain.MouseMove
        Try
            Dim ht As HitTestInfo = cflxMain.HitTest(e.X, e.Y)
            ' Shows a hand only over column 12, the column that BeforeMouseDown turns into a
            ' drill-down.
            If ht.Type = HitTestTypeEnum.Cell Then
                Select Case ht.Column
                    Case 12
                        Cursor.Current = Cursors.Hand
                    Case Else
                        Cursor.Current = Cursors.Default
                End Select
            End If
        Catch
        End Try

    End Sub
	
	Private Sub LoadGrid()
        cflxMain.BeginUpdate()
        ' Row 0 is the fixed header, so list item n goes to grid row n + 1.
        cflxMain.Rows.Count = mlstAgristabilityReportCrop.Count + 1  '**** Account for offset at beginning of grid


        Dim objCrop As clsGXAgristabilityReportCrop
        Dim intRow As Integer = 1
        For Each objCrop In mlstAgristabilityReportCrop

            cflxMain(intRow, 0) = objCrop.AgristabilityCommodityId.ToString
            cflxMain(intRow, 1) = objCrop.Code
            cflxMain(intRow, 2) = objCrop.CropGrade
            cflxMain(intRow, 3) = objCrop.Units
            cflxMain(intRow, 4) = objCrop.Acres.ToString
            cflxMain(intRow, 5) = objCrop.Starting.ToString
            cflxMain(intRow, 6) = objCrop.Produced.ToString
            cflxMain(intRow, 7) = objCrop.Landlord.ToString
            cflxMain(intRow, 8) = objCrop.Purchased.ToString
            cflxMain(intRow, 9) = objCrop.Sold.ToString
            cflxMain(intRow, 10) = objCrop.Feed.ToString
            cflxMain(intRow, 11) = objCrop.Seed.ToString
            cflxMain(intRow, 12) = objCrop.Ending.ToString
            cflxMain(intRow, 13) = objCrop.ChangeQuantity.ToString
            intRow += 1
        Next

        ' Sorts on code and then grade when the code column is visible; a zero width means it is
        ' hidden.
        If cflxMain.Cols(1).WidthDisplay > 0 Then
            cflxMain.Sort(SortFlags.Ascending, 1, 2)
        Else
            cflxMain.Sort(SortFlags.Ascending, 2)
        End If
        ' Columns 3 to 13 get 5 pixels of extra space after autosizing; the editable acres column
        ' gets 20.
        cflxMain.AutoSizeCols(3, 13, 5)
        cflxMain.AutoSizeCol(4, 20)
        cflxMain.EndUpdate()

        utlFlex.FlxFmtFixed(cflxMain)

    End Sub

    Private Sub SetTotal()
        Dim objCrop As clsGXAgristabilityReportCrop
        Dim decAgristabilityAcres As Decimal
        Dim decTotalAcres As Decimal

        For Each objCrop In mlstAgristabilityReportCrop
            decTotalAcres += objCrop.Acres
        Next

        ' The label shows the stored unsalvageable sum for the fiscal year, not the grid's acres;
        ' the format puts negatives in parentheses and prints no leading zero, e.g. -12 gives
        ' "(12.00)" and 0.5 gives ".50".
        decAgristabilityAcres = mgrGXAgriStability.GetCAISCropUnsalvageableSumAcres(mobjFiscalYear.FiscalYearID)
        lblUnsalvageableAcres.Text = decAgristabilityAcres.ToString("##,###,###.00;(##,###,###.00)")
	End Sub
	
	Private Sub cflxMain_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles cflxMain.AfterEdit
		Dim objcrop As clsGXAgristabilityReportCrop
		For Each objcrop In mlstAgristabilityReportCrop
			' Matches the edited row to its list item by the id text in column 0; only the first
			' match is updated, because Exit Sub leaves the loop.
			If objcrop.AgristabilityCommodityId = cflxMain(e.Row, 0).ToString Then
				' With Option Strict Off, the cell value is converted implicitly to the Acres
				' type.
				objcrop.Acres = cflxMain(e.Row, 4)
				SetTotal()
				Exit Sub
			End If
        Next objcrop
	End Sub
	
	Private Sub btnUnsalvageable_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUnsalvageable.Click
		Dim objfrmCAISCropunsal As New MELRAREN.frmCAISCropUnsal
		
		' If initialization fails, the error is shown and the dialog is disposed without being
		' opened.
		If Not objfrmCAISCropunsal.InitializeForm(mobjFiscalYear) Then
            Call glbError.ShowError()
            objfrmCAISCropunsal.Dispose()
            Exit Sub
		End If
		
		objfrmCAISCropunsal.ShowDialog()
		objfrmCAISCropunsal.Dispose()
		' Queries the sum again, so changes made in the dialog appear in the label.
		SetTotal()
	End Sub
	
	''' <summary>
	''' Names the grid column indexes; ValidateEdit uses it, while the other methods use the same
	''' numbers as literals.
	''' </summary>
	Private Enum meCols As Integer
		iAgristabilityCommodityID = 0
		iCode = 1
		iCropGrade = 2
		iUnits = 3
		iAcres = 4
		iStarting = 5
		iProduced = 6
		iLandlord = 7
		iPurchased = 8
		iSold = 9
		iFeed = 10
		iSeed = 11
		iEnding = 12
		iChangeQuantity = 13
	End Enum
	
    Private Sub cflxMain_ValidateEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.ValidateEditEventArgs) Handles cflxMain.ValidateEdit
        Dim bGoodText As Boolean = True

        Select Case CType(e.Col, meCols)
            Case meCols.iAcres
                ' Only the acres column is checked, against the range 0 to 99999.999; setting
                ' Cancel for bad text rejects the edit before AfterEdit writes it to the list.
                bGoodText = utlForm.ValidateDecimalText(cflxMain.Editor.Text, 0D, 99999.999D)
        End Select
        e.Cancel = (Not bGoodText)
    End Sub
	'*** End - Grid Methods
End Class

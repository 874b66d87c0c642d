' Displays a per-asset, per-year depreciation table for capital assets and can print a slice of it
' of up to six years as a report. InitializeForm prepares the controls and an empty grid. The
' option buttons choose the scope: all assets, one CCA class, or one picked asset. Go, or picking
' an asset, runs Calculate. Calculate fetches depreciation rows with their year range, rebuilds
' the grid columns from that range, fills one row per asset with amounts of the chosen
' depreciation type, and adds a summed total row. The print button reads its data back from the
' grid, so it depends on the layout FillGrid leaves behind.
Imports C1.Win.C1FlexGrid

Friend Class frmAssetDepreciation
    Inherits frmBase
    Implements IAEForm

    ''' <summary>
    ''' Asset chosen through the picker. It stays Nothing until one is picked, and Calculate uses it
    ''' only in individual mode.
    ''' </summary>
    Private mobjAsset As clsGXCapitalAssets
    ''' <summary>
    ''' Set after the first non-empty calculation, so the one-time unlock of the start year and
    ''' print button runs only once.
    ''' </summary>
    Private mblnCalculated As Boolean

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
#End Region

#Region "Methods"

    ''' <summary>
    ''' Runs the setup steps in order. Any exception is recorded through glbError and makes the
    ''' method return False instead of propagating.
    ''' </summary>
    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm
        Try
            AESetupBase(Me)
            SetGUIStrings()
            SetControls()
            LoadCombos()
            FormatGrid()
            SetDefaults()
            AESetupResize()
        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try
        Return True
    End Function

    Private Sub SetControls()
        bizAsset.AESetup(False)
    End Sub
    Private Sub LoadCombos()
        cboCCANumber.AESetup(mgrGXCCASchedule.GetClassNumbersAsListItems, True)
        cboDepreciationType.AESetup(mgrGXStatic.StSList(mgrGXStatic.genmSStatic.DepreciationType), True)
    End Sub

    Private Sub FormatGrid()
        ' Clears the grid to no rows or columns, so nothing shows until a calculation succeeds.
        cflxMain.Rows.Count = 0
        cflxMain.Cols.Count = 0
    End Sub

    Private Sub SetDefaults()
        ' Checking optAll raises CheckedChanged when it changes state, and the handler then
        ' disables the class combo and asset picker.
        optAll.Checked = True
    End Sub

#End Region

#Region "Grid"

    ''' <summary>
    ''' Column 0 holds the class, column 1 the description, then there is one currency column per
    ''' year with the year number as its header. The total is iYearMax - iYearMin + 3 columns; e.g.
    ''' 2020 to 2024 gives 2 + 5 = 7.
    ''' </summary>
    Private Sub FormatGrid(ByVal iYearMin As Integer, ByVal iYearMax As Integer)
        Dim indx As Integer
        Dim i As Integer

        utlFlex.FlxFmt(cflxMain, iYearMax - iYearMin + 3, 1)
        ' With subtotals above the data, the grand total row produced in FillGrid lands at row 1,
        ' directly under the header.
        cflxMain.SubtotalPosition = SubtotalPositionEnum.AboveData
        cflxMain.Cols.Fixed = 2
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iStringReadOnly, 0, IIf(glbCulture.IsEnglish, "CCA", "DPA"), 20, True)
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iStringReadOnly, 1, "Description", 260, True)

        indx = 2
        For i = iYearMin To iYearMax
            utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iCurrencyReadOnly, indx, i, 80, True)
            indx = indx + 1
        Next 'i

    End Sub

    Private Sub FillGrid(ByVal lst As List(Of clsGXCapitalAssetDep))
        Dim objAssetDep As clsGXCapitalAssetDep
        Dim objAssetDepDetail As clsGXCapitalAssetDepDetail
        Dim indx As Integer
        Dim i As Integer

        cflxMain.BeginUpdate()
        ' One header row plus one row per asset; Subtotal inserts the total row later.
        cflxMain.Rows.Count = lst.Count + 1
        indx = 1
        For Each objAssetDep In lst
            For Each objAssetDepDetail In objAssetDep.Detail
                ' The first year's header sits in column 2, so a detail year maps to column Year -
                ' firstYear + 2; e.g. with a first year of 2020, 2022 goes to column 4. The type
                ' code picks which amount is written, and an unmatched code leaves the cells
                ' empty.
                Select Case cboDepreciationType.AEValue
                    Case "A"
                        cflxMain(indx, objAssetDepDetail.Year - CInt(cflxMain(0, 2)) + 2) = objAssetDepDetail.UD
                    Case "S"
                        cflxMain(indx, objAssetDepDetail.Year - CInt(cflxMain(0, 2)) + 2) = objAssetDepDetail.SL
                    Case "C"
                        cflxMain(indx, objAssetDepDetail.Year - CInt(cflxMain(0, 2)) + 2) = objAssetDepDetail.DB
                    Case "D"
                        cflxMain(indx, objAssetDepDetail.Year - CInt(cflxMain(0, 2)) + 2) = objAssetDepDetail.DDB
                    Case "Y"
                        cflxMain(indx, objAssetDepDetail.Year - CInt(cflxMain(0, 2)) + 2) = objAssetDepDetail.SOYD
                End Select
            Next 'objAssetDepDetail
            cflxMain(indx, 0) = objAssetDep.ClassNumber
            cflxMain(indx, 1) = objAssetDep.CapitalAsset.Description
            indx = indx + 1
        Next 'objAssetDep

        utlFlex.FlxFmtFixed(cflxMain)

        cflxMain.AutoSizeCol(0)
        cflxMain.AutoSizeCol(1)
        For i = 2 To cflxMain.Cols.Count - 1
            ' Group -1 sums the whole column into a single total row. That row appears at row 1
            ' and shifts the asset rows to start at row 2.
            cflxMain.Subtotal(AggregateEnum.Sum, -1, -1, i)
            cflxMain.SetCellStyle(1, i, cflxMain.Styles(utlFlex.meStyle.iCurrencyReadOnly.ToString))
        Next 'i
        cflxMain(1, 1) = "Total"
        ' Freezes the header and total rows; btnPrintReport_Click relies on asset rows starting at
        ' index 2.
        cflxMain.Rows.Fixed = 2
        cflxMain.EndUpdate()

    End Sub

#End Region

#Region "Events"

    ''' <summary>
    ''' Enables only the input that matches the chosen scope: the class combo for by-class, the
    ''' asset picker for individual, and neither for all.
    ''' </summary>
    Private Sub optAssets_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAll.CheckedChanged, optByClass.CheckedChanged, optIndividual.CheckedChanged
        If optAll.Checked Then
            bizAsset.Enabled = False
            cboCCANumber.Enabled = False
        ElseIf optByClass.Checked Then
            cboCCANumber.Enabled = True
            bizAsset.Enabled = False
        Else
            cboCCANumber.Enabled = False
            bizAsset.Enabled = True
        End If
    End Sub

    Private Sub btnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGo.Click
        Calculate()
        Call AEFormDoResize()
    End Sub

    ''' <summary>
    ''' The year bounds come back from the manager call and drive both the grid columns and the
    ''' start-year limits.
    ''' </summary>
    Private Sub Calculate()
        Dim objAssetDep As List(Of clsGXCapitalAssetDep)
        Dim iYearMin As Integer
        Dim iYearMax As Integer

        If optAll.Checked Then
            objAssetDep = mgrGXCapitalAssets.GetDepToolArrayListAll(iYearMin, iYearMax)
        ElseIf optByClass.Checked Then
            objAssetDep = mgrGXCapitalAssets.GetDepToolArrayListByCCAClass(cboCCANumber.Text, iYearMin, iYearMax)
        Else
            ' Without a picked asset, this opens the picker and stops. A selection raises
            ' AEItemSelected, which stores the asset and calls Calculate again.
            If mobjAsset Is Nothing Then
                bizAsset.AEShowPicker()
                Exit Sub
            End If
            objAssetDep = mgrGXCapitalAssets.GetDepToolArrayListOne(mobjAsset, iYearMin, iYearMax)
        End If

        ' With no rows, only an error message is shown and the previous grid stays as it was.
        If objAssetDep.Count = 0 Then
            utlMsg.ShowErrorMessage(-1338057197, "", "")
        Else
            FormatGrid(iYearMin, iYearMax)
            FillGrid(objAssetDep)

            numStartYear.Minimum = iYearMin
            numStartYear.Maximum = iYearMax
            ' On the first successful calculation only, this moves pnl1 behind the other controls
            ' and enables the start year and print button.
            If mblnCalculated = False Then
                pnl1.SendToBack()
                numStartYear.Enabled = True
                btnPrintReport.Enabled = True
                mblnCalculated = True
            End If
        End If

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnPrintReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintReport.Click
        Dim alYears As New ArrayList
        Dim i As Integer
        Dim objAsset As New List(Of clsLinqAssetDepreciation)
        Dim objAssetReportItem As clsLinqAssetDepreciation
        Dim yMin As Integer
        Dim yMax As Integer
        Dim x As Integer
        Dim xMax As Integer

        ' The report covers at most six years from the chosen start year, capped at the header of
        ' the last year column.
        yMin = Convert.ToInt32(Me.numStartYear.Value)
        yMax = Convert.ToInt32(Me.numStartYear.Value + 5)
        If yMax > CInt(Me.cflxMain.Item(0, Me.cflxMain.Cols.Count - 1)) Then
            yMax = CInt(Me.cflxMain.Item(0, Me.cflxMain.Cols.Count - 1))
        End If

        ' Converts years to grid columns the same way FillGrid does. E.g. with years 2020 to 2024
        ' and start 2022, yMax 2027 is capped to 2024, x = 4 and xMax = 6, so only Year1 to Year3
        ' are filled.
        x = yMin - CInt(Me.cflxMain.Item(0, 2)) + 2
        xMax = yMax - CInt(Me.cflxMain.Item(0, 2)) + 2

        ' Starts at row 2 to skip the header and the total row, so the report receives asset rows
        ' only.
        For i = 2 To Me.cflxMain.Rows.Count - 1
            objAssetReportItem = New clsLinqAssetDepreciation
            objAssetReportItem.ClassNumber = CStr(Me.cflxMain.Item(i, 0))
            objAssetReportItem.Description = CStr(Me.cflxMain.Item(i, 1))
            objAssetReportItem.Year1 = CDec(Me.cflxMain.Item(i, x))
            If xMax - x > 0 Then objAssetReportItem.Year2 = CDec(Me.cflxMain.Item(i, x + 1))
            If xMax - x > 1 Then objAssetReportItem.Year3 = CDec(Me.cflxMain.Item(i, x + 2))
            If xMax - x > 2 Then objAssetReportItem.Year4 = CDec(Me.cflxMain.Item(i, x + 3))
            If xMax - x > 3 Then objAssetReportItem.Year5 = CDec(Me.cflxMain.Item(i, x + 4))
            If xMax - x > 4 Then objAssetReportItem.Year6 = CDec(Me.cflxMain.Item(i, x + 5))
            objAsset.Add(objAssetReportItem)
        Next i

        ' Year labels for the report, one per year from yMin to yMax, matching the filled Year
        ' fields.
        For i = yMin To yMax
            alYears.Add(i)
        Next

        Dim objRpt As New MELRAREN.AssetDepreciationReport
        Try
            objRpt.alYears = alYears
            objRpt.sDepreciationType = Me.cboDepreciationType.Text
            objRpt.DataSource = objAsset
        Catch ex As Exception

        End Try

        ' Runs the report and shows it in a new viewer window; on failure, the exception's message
        ' is shown to the user.
        Try
            objRpt.Run()
            Dim form = New frmReportViewer
            form.Viewer1.Document = objRpt.Document
            form.Text = objRpt.ReportTitle
            form.Show()
        Catch ex As Exception
            utlMsg.ShowMessage(ex.Message, "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None, "", "", "", mgrGXStatic.genmCeresLinks.None)
        End Try
    End Sub
#End Region

#Region "Language"

    Private Sub SetGUIStrings()
        Me.Text = utlMsg.GetString(-408008862, "", "", "")
        Me.lblInitialYear.Text = utlMsg.GetString(-1309015151, "", "", "")
        Me.grpDepreciation.Text = utlMsg.GetString(-389248722, "", "", "")
        Me.btnGo.Text = utlMsg.GetString(310135474, "", "", "")
        Me.btnPrintReport.Text = utlMsg.GetString(1519374357, "", "", "")
        Me.btnClose.Text = utlMsg.GetString(1042475628, "", "", "")
        Me.grpAsset.Text = utlMsg.GetString(2066096223, "", "", "")
        Me.optIndividual.Text = utlMsg.GetString(877496474, "", "", "")
        Me.optByClass.Text = utlMsg.GetString(-231883336, "", "", "")
        Me.optAll.Text = utlMsg.GetString(-1527097408, "", "", "")

    End Sub


#End Region

#Region "Validation"

#End Region

    ''' <summary>
    ''' Storing the picked asset before calling Calculate lets individual mode proceed instead of
    ''' reopening the picker.
    ''' </summary>
    Private Sub bizAsset_AEItemSelected(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bizAsset.AEItemSelected
        mobjAsset = Me.bizAsset.AEGetCapitalAsset()
        Calculate()
    End Sub
End Class

''' <summary>
''' Prints a report of ending amounts in up to three sections, grouped on the "Section" field, with
''' captions loaded through utlMsg. ReportStart binds the data fields, creates hidden detail fields
''' and fills the captions and the year, so FiscalYear must be set before the report runs. Each
''' group header records the current section and lays out its labels. Detail rows then use that
''' section for alternating shading, column layout and drill-down links, and the group footer uses
''' it to lay out the totals.
''' </summary>
Friend Class rptCAISInputsPEI
	Private mintStartPageNumber As Integer = 1
	''' <summary>
	''' Row shading toggle. Each group header sets it to True, so every section's first detail row
	''' is shaded.
	''' </summary>
	Private mblnSwitch As Boolean
	''' <summary>
	''' Section of the current group, captured in GroupHeader1_Format and read by the detail and
	''' footer handlers.
	''' </summary>
	Private mintSection As Integer = 1
	Private mobjFiscalYear As clsGXFiscalYears
	Private mtxtAgristabilityCommodityId As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private mtxtGroupingID As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private mtxtSection As GrapeCity.ActiveReports.SectionReportModel.TextBox

	Public Sub New()
		InitializeComponent()
	End Sub

	''' <summary>
	''' Offsets printed page numbers; with a value of 5, the report's page 1 prints as "Page 5".
	''' </summary>
	Public WriteOnly Property SetStartPageNumber() As Integer
		Set(ByVal Value As Integer)
			mintStartPageNumber = Value
		End Set
	End Property
	''' <summary>
	''' Read in ReportStart (FiscalYearEnd) and in Detail_BeforePrint (FiscalYearID), so it must be
	''' assigned before the report runs.
	''' </summary>
	Public WriteOnly Property FiscalYear() As clsGXFiscalYears
		Set(ByVal value As clsGXFiscalYears)
			mobjFiscalYear = value
		End Set
	End Property
	Private Sub Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

		' Creates the hidden fields that Detail_BeforePrint reads, so it must run before any
		' detail is printed.
		SetDataFields()
		FillFrenchCaptions()

		'To set the year in the report Header
		lblYear.Text = mobjFiscalYear.FiscalYearEnd.Year.ToString
	End Sub
	Private Sub FillFrenchCaptions()

		'This function will convert the captions to French according to the page culture ID.

		lblTitle.Text = utlMsg.GetString(-1386151554, "", "$this.lblTitle", "")
		lblDescription.Text = utlMsg.GetString(840032206, "", "$this.lblDescription", "")
		lblTotal.Text = utlMsg.GetString(-176297642, "", "$this.lblTotal", "")

		lblUnits.Text = utlMsg.GetString(-2013993517, "", "$this.lblUnits", "")
		lblVendor.Text = utlMsg.GetString(-740660325, "", "$this.lblVendor", "")
		lblEnding.Text = utlMsg.GetString(672701714, "", "$this.lblVendor", "")
		lblQuantity.Text = utlMsg.GetString(920473652, "", "$this.lblQuantity", "")


	End Sub
	Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
		lblPageNumberText.Text = "Page " & CStr(PageNumber + mintStartPageNumber - 1)
	End Sub
	Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format
		mintSection = CType(Me.Fields("Section").Value, Integer)
		' Only sections 1 to 3 get a header caption; any other value leaves the previous text in
		' place.
		Select Case CInt(Me.Fields("Section").Value)
			Case 1
				lblSectionHeader.Text = utlMsg.GetString(-1560647484, "", "$this.lblSectionHeader", "")
			Case 2
				lblSectionHeader.Text = utlMsg.GetString(363767537, "", "$this.lblSectionHeader", "")
			Case 3
				lblSectionHeader.Text = utlMsg.GetString(-1961831123, "", "$this.lblSectionHeader", "")
		End Select

		' check if it is not Vendor table we may 
		'need to make visibility to false
		If mintSection = 1 Then
			'it is CROP Table
			lblVendor.Visible = False
			' Section 1 has no vendor column, so the description label moves to the left edge;
			' other sections place it after the vendor column at 2.55.
			lblDescription.Location = New PointF(0, 0.3F)
		Else
			lblVendor.Visible = True
			lblDescription.Location = New PointF(2.55F, 0.3F)
		End If

		'Check if units, Quantity
		If mintSection = 3 Then
			'do not show these
			lblUnits.Visible = False
			lblQuantity.Visible = False
		Else
			lblUnits.Visible = True
			lblQuantity.Visible = True
		End If

		' Restart the shading so each section's first row is grey.
		mblnSwitch = True

	End Sub

	Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format

		If mblnSwitch Then
			Detail.BackColor = System.Drawing.Color.Gainsboro
		Else
			Detail.BackColor = System.Drawing.Color.White
		End If

		' Rows alternate Gainsboro, White, Gainsboro, and so on within a group.
		mblnSwitch = Not mblnSwitch

		' Mirrors the header layout so row values line up with their column labels.
		If mintSection = 1 Then
			'it is CROP Table
			txtVendor.Visible = False
			txtDescription.Location = New PointF(0, 0)
		Else
			txtVendor.Visible = True
			txtDescription.Location = New PointF(2.55F, 0)
		End If

		If mintSection = 3 Then
			'do not show these
			txtUnits.Visible = False
			txtQuantity.Visible = False
		Else
			txtUnits.Visible = True
			txtQuantity.Visible = True
		End If

	End Sub

	Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format
		' Section 3 has no quantity, so its total is hidden and the total label shifts right, to
		' 6.166.
		If mintSection = 3 Then
			txtQuantityTotal.Visible = False
			lblTotal.Location = New PointF(6.166F, 0)
		Else
			txtQuantityTotal.Visible = True
			lblTotal.Location = New PointF(5.269F, 0)
		End If
	End Sub

	Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.BeforePrint
		Dim strParams As String = Nothing

		If utlReport.ShowDrillDowns Then
			' Builds a drill-down link of the form "code;FiscalYearID;id". Section 1 uses the
			' commodity id and sections 2 and 3 use the grouping id. An empty id, or drill-downs
			' turned off, leaves strParams as Nothing.
			Select Case CInt(mtxtSection.Value)
				Case 1
					If Not CStr(mtxtAgristabilityCommodityId.Value) = String.Empty Then
						strParams = String.Format("{0};{1};{2}", 22, mobjFiscalYear.FiscalYearID, mtxtAgristabilityCommodityId.Value)
					End If
				Case 2
					If Not CStr(mtxtGroupingID.Value) = String.Empty Then
						strParams = String.Format("{0};{1};{2}", 24, mobjFiscalYear.FiscalYearID, mtxtGroupingID.Value)
					End If
				Case 3
					If Not CStr(mtxtGroupingID.Value) = String.Empty Then
						strParams = String.Format("{0};{1};{2}", 26, mobjFiscalYear.FiscalYearID, mtxtGroupingID.Value)
					End If
			End Select
		End If

		' Only the ending value carries a link; the other columns are cleared on every row.
		txtDescription.HyperLink = Nothing
		txtQuantity.HyperLink = Nothing
		txtUnits.HyperLink = Nothing
		txtEnding.HyperLink = strParams
	End Sub

	Private Sub SetDataFields()
		txtEndingTotal.DataField = "Ending"
		GroupHeader1.DataField = "Section"
		txtEnding.DataField = "Ending"
		txtDescription.DataField = "Description"
		txtQuantity.DataField = "EndingQuantity"
		txtVendor.DataField = "Vendor"
		txtUnits.DataField = "Units"
		txtQuantityTotal.DataField = "EndingQuantity"
		' These hidden detail fields hold the ids and section that the drill-down links are built
		' from.
		mtxtAgristabilityCommodityId = utlReport.CreateHiddenField(Detail, clsGXAgristabilityReportCrop.menmReportCrop.AgristabilityCommodityId, "")
		mtxtGroupingID = utlReport.CreateHiddenField(Detail, clsGXAgristabilityReportInputRecPayView.menmReportInputRecPay.GroupingId, "")
		mtxtSection = utlReport.CreateHiddenField(Detail, clsGXAgristabilityReportInputRecPayView.menmReportInputRecPay.Section, "")
	End Sub
End Class

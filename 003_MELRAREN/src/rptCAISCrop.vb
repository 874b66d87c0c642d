' Lays out and fills a crop inventory worksheet as an ActiveReports section report, with one
' detail row per crop and a running acreage total. The caller sets FiscalYear, and optionally
' SetStartPageNumber, before the report runs. ReportStart binds the text boxes to data fields,
' loads translated captions, adjusts the column layout for the province, and stamps the fiscal
' year. While rows print, each detail row gets alternating shading, adds its acres to the total,
' and gets drill-down hyperlinks built from the fiscal year ID and a hidden commodity ID field.
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.ActiveReports.Export.Excel.Section

''' <summary>
''' Summary description for rptCAISCrop.
''' </summary>
Partial Class rptCAISCrop
    Inherits GrapeCity.ActiveReports.SectionReport
    ''' <summary>
    ''' Offsets the printed page number so the page count can continue from an earlier report, and
    ''' defaults to 1 so that numbering starts at "Page 1".
    ''' </summary>
    Private mintStartPageNumber As Integer = 1
    ''' <summary>
    ''' Must be set before the report runs, because ReportStart reads its year end and BeforePrint
    ''' reads its ID when drill-downs are on.
    ''' </summary>
    Private mobjFiscalYear As clsGXFiscalYears
    ''' <summary>
    ''' Hidden detail field created in SetDataFields, so it only has a value after ReportStart has
    ''' run.
    ''' </summary>
    Private mtxtAgristabilityCommodityId As GrapeCity.ActiveReports.SectionReportModel.TextBox

    Public Sub New()
        MyBase.New()

        '
        ' Required for ActiveReports Designer support
        '
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Sets the number shown on the first page.
    ''' </summary>
    Public WriteOnly Property SetStartPageNumber() As Integer
        Set(ByVal Value As Integer)
            mintStartPageNumber = Value
        End Set
    End Property
    ''' <summary>
    ''' Required before the report runs.
    ''' </summary>
    Public WriteOnly Property FiscalYear() As clsGXFiscalYears
        Set(ByVal Value As clsGXFiscalYears)
            mobjFiscalYear = Value
        End Set
    End Property


#Region "ActiveReports Events"

    ''' <summary>
    ''' SetDataFields runs first so the hidden commodity field exists before any row prints.
    ''' Customize runs after the captions, so the relabelled controls are in place before they are
    ''' moved and resized.
    ''' </summary>
    Private Sub Report_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        Call SetDataFields()
        Call FillFrenchCaptions()
        Call Customize()
        lblYear.Text = mobjFiscalYear.FiscalYearEnd.Year.ToString
    End Sub
    ''' <summary>
    ''' Changes the layout only for PE, AB and ON. Any other province keeps the designer layout.
    ''' </summary>
    Private Sub Customize()
        Select Case mgrGXAgriStability.GetAgriStabilityProvince()
            Case "PE"
                lblCode.Visible = False
                txtCode.Visible = False
                ' The Code column is hidden, and its position and width are handed to Crop /
                ' Grade. lblCode.Location is still valid after the column is hidden.
                lblCropGrade.Location = lblCode.Location
                txtCropGrade.Location = txtCode.Location
                ' 0.404 is the width added to Crop / Grade so it fills the freed Code column.
                lblCropGrade.Size = New System.Drawing.SizeF(lblCropGrade.Size.Width + 0.404!, lblCropGrade.Size.Height)
                txtCropGrade.Size = New System.Drawing.SizeF(txtCropGrade.Size.Width + 0.404!, txtCropGrade.Size.Height)
            Case "AB", "ON"
                lblCode.Visible = False
                txtCode.Visible = False
                lblCropGrade.Location = lblCode.Location
                txtCropGrade.Location = txtCode.Location
                lblCropGrade.Size = New System.Drawing.SizeF(lblCropGrade.Size.Width + 0.404!, lblCropGrade.Size.Height)
                txtCropGrade.Size = New System.Drawing.SizeF(txtCropGrade.Size.Width + 0.404!, txtCropGrade.Size.Height)
                ' For AB and ON, Crop / Grade is then narrowed by 0.63, so the net change is 0.404
                ' - 0.63 = -0.226. The columns to its right shift left by the same 0.63 to close
                ' the gap.
                lblCropGrade.Size = New System.Drawing.SizeF(lblCropGrade.Size.Width - 0.63!, lblCropGrade.Size.Height)
                txtCropGrade.Size = New System.Drawing.SizeF(txtCropGrade.Size.Width - 0.63!, txtCropGrade.Size.Height)
                lblUnits.Location = New System.Drawing.PointF(lblUnits.Location.X - 0.63!, lblUnits.Location.Y)
                txtUnits.Location = New System.Drawing.PointF(txtUnits.Location.X - 0.63!, txtUnits.Location.Y)
                lblAcres.Location = New System.Drawing.PointF(lblAcres.Location.X - 0.63!, lblAcres.Location.Y)
                txtAcres.Location = New System.Drawing.PointF(txtAcres.Location.X - 0.63!, txtAcres.Location.Y)
                lblStarting.Location = New System.Drawing.PointF(lblStarting.Location.X - 0.63!, lblStarting.Location.Y)
                txtStarting.Location = New System.Drawing.PointF(txtStarting.Location.X - 0.63!, txtStarting.Location.Y)
                lblYield.Location = New System.Drawing.PointF(lblYield.Location.X - 0.63!, lblYield.Location.Y)
                txtYield.Location = New System.Drawing.PointF(txtYield.Location.X - 0.63!, txtYield.Location.Y)
                lblQuantityProduced.Location = New System.Drawing.PointF(lblQuantityProduced.Location.X - 0.63!, lblQuantityProduced.Location.Y)
                txtQuantityProduced.Location = New System.Drawing.PointF(txtQuantityProduced.Location.X - 0.63!, txtQuantityProduced.Location.Y)
                ' The landlord column is shown only for AB and ON.
                lblLandlord.Visible = True
                txtLandlord.Visible = True
                ' The total is shifted left together with the acres column so it stays aligned
                ' under it.
                lblTotal.Location = New System.Drawing.PointF(lblTotal.Location.X - 0.63!, lblTotal.Location.Y)
                txtTotalAcres.Location = New System.Drawing.PointF(txtTotalAcres.Location.X - 0.63!, txtTotalAcres.Location.Y)
        End Select
    End Sub
    ''' <summary>
    ''' Fills every caption from the message table. The trailing comments give the English text for
    ''' each ID.
    ''' </summary>
    Private Sub FillFrenchCaptions()
        lblTitle.Text = utlMsg.GetString(-1386151554, "", "", "") 'Information Report
        lblTotal.Text = utlMsg.GetString(-176297642, "", "", "") 'Total:
        lblCode.Text = utlMsg.GetString(-1608090213, "", "", "") 'Code
        lblUnits.Text = utlMsg.GetString(-2013993517, "", "", "") 'Units
        lblSectionHeader.Text = utlMsg.GetString(488365836, "", "", "") 'Crop Inventory Worksheet
        lblCropGrade.Text = utlMsg.GetString(-1774235973, "", "", "") 'Crop / Grade
        lblAcres.Text = utlMsg.GetString(1022135436, "", "", "") 'Acres / Hectares
        lblYield.Text = utlMsg.GetString(1018845973, "", "", "") 'Yield
        lblQuantityProduced.Text = utlMsg.GetString(-877777299, "", "", "") 'Quantity Produced
        lblQuantityPurchased.Text = utlMsg.GetString(301329352, "", "", "") 'Quantity Purchased
        lblQuantitySold.Text = utlMsg.GetString(917718887, "", "", "") 'Quantity Sold
        lblQuantityUsedAsFeed.Text = utlMsg.GetString(811108042, "", "", "") 'Quantity Used As Feed
        lblQuantityUsedAsSeed.Text = utlMsg.GetString(-801771735, "", "", "") 'Quantity Used As Seed
        lblStarting.Text = utlMsg.GetString(1815608618, "", "", "") 'Starting Inventory
        lblChangeInQuantity.Text = utlMsg.GetString(155200168, "", "", "") 'Change in Quantity
        lblEnding.Text = utlMsg.GetString(-892139571, "", "", "") 'Ending Inventory
        lblLandlord.Text = utlMsg.GetString(-48970064, "", "", "") 'Landlord / Crop Share
    End Sub

    ''' <summary>
    ''' Runs once per detail row and handles both the alternating row shading and the acreage total.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format
        ' Static, so the flag keeps its value between rows. The first row is grey, the second
        ' white, and so on.
        Static blnHighlight As Boolean = True
        If blnHighlight Then
            Detail.BackColor = System.Drawing.Color.Gainsboro
        Else
            Detail.BackColor = System.Drawing.Color.White
        End If
        blnHighlight = Not blnHighlight
        ' Adds the current row's acres to the running total and rounds to at most three decimals.
        ' For example, 12.3456 plus 1 is formatted as "13.346" and stored as 13.346.
        txtTotalAcres.Value = CDbl(Format(CDbl(txtTotalAcres.Value) + CDbl(txtAcres.Value), "0.###"))
    End Sub
    ''' <summary>
    ''' Runs on every page header.
    ''' </summary>
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageHeader.Format
        ' With a start number of 5, page 1 prints "Page 5" and page 2 prints "Page 6".
        lblPageNumberText.Text = "Page " & PageNumber + mintStartPageNumber - 1
    End Sub
    ''' <summary>
    ''' Sets the hyperlinks again on every row, because the commodity ID changes from row to row.
    ''' </summary>
    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.BeforePrint
        Dim strHyperLink As String
        If utlReport.ShowDrillDowns = True Then
            ' Builds a semicolon-separated link, for example "22;7;15" for fiscal year ID 7 and
            ' commodity ID 15.
            strHyperLink = String.Format("{0};{1};{2}", 22, mobjFiscalYear.FiscalYearID, mtxtAgristabilityCommodityId.Value)
            txtStarting.HyperLink = strHyperLink
            txtFeed.HyperLink = strHyperLink
            txtSold.HyperLink = strHyperLink
            txtPurchased.HyperLink = strHyperLink
            txtQuantityProduced.HyperLink = strHyperLink
            txtSeed.HyperLink = strHyperLink
            txtChangeQuantity.HyperLink = strHyperLink
            txtEnding.HyperLink = strHyperLink
            txtCode.HyperLink = strHyperLink
            txtCropGrade.HyperLink = strHyperLink

            ' These columns are cleared explicitly so they never carry a drill-down link.
            txtAcres.HyperLink = Nothing
            txtUnits.HyperLink = Nothing
            txtYield.HyperLink = Nothing
            txtLandlord.HyperLink = Nothing
        Else
            ' With drill-downs off, removes the link from every text box in the detail section,
            ' including the hidden commodity field.
            For Each C As GrapeCity.ActiveReports.SectionReportModel.ARControl In Detail.Controls
                If TypeOf C Is GrapeCity.ActiveReports.SectionReportModel.TextBox Then
                    CType(C, GrapeCity.ActiveReports.SectionReportModel.TextBox).HyperLink = Nothing
                End If
            Next
        End If
    End Sub
#End Region

#Region "Set Data Fields"
    ''' <summary>
    ''' Binds each detail text box to its column in the crop report data, with an empty string as
    ''' the third argument.
    ''' </summary>
    Private Sub SetDataFields()
        utlReport.SetField(txtEnding, clsGXAgristabilityReportCrop.menmReportCrop.Ending, "")
        utlReport.SetField(txtCode, clsGXAgristabilityReportCrop.menmReportCrop.Code, "")
        utlReport.SetField(txtChangeQuantity, clsGXAgristabilityReportCrop.menmReportCrop.ChangeQuantity, "")
        utlReport.SetField(txtFeed, clsGXAgristabilityReportCrop.menmReportCrop.Feed, "")
        utlReport.SetField(txtSold, clsGXAgristabilityReportCrop.menmReportCrop.Sold, "")
        utlReport.SetField(txtPurchased, clsGXAgristabilityReportCrop.menmReportCrop.Purchased, "")
        utlReport.SetField(txtQuantityProduced, clsGXAgristabilityReportCrop.menmReportCrop.Produced, "")
        utlReport.SetField(txtStarting, clsGXAgristabilityReportCrop.menmReportCrop.Starting, "")
        utlReport.SetField(txtAcres, clsGXAgristabilityReportCrop.menmReportCrop.Acres, "")
        utlReport.SetField(txtUnits, clsGXAgristabilityReportCrop.menmReportCrop.Units, "")
        utlReport.SetField(txtCropGrade, clsGXAgristabilityReportCrop.menmReportCrop.CropGrade, "")
        utlReport.SetField(txtSeed, clsGXAgristabilityReportCrop.menmReportCrop.Seed, "")
        utlReport.SetField(txtYield, clsGXAgristabilityReportCrop.menmReportCrop.Yield, "")
        utlReport.SetField(txtLandlord, clsGXAgristabilityReportCrop.menmReportCrop.Landlord, "")
        ' The commodity ID is only needed for building hyperlinks, so it goes into a hidden field
        ' in the detail section rather than a visible column.
        mtxtAgristabilityCommodityId = utlReport.CreateHiddenField(Detail, clsGXAgristabilityReportCrop.menmReportCrop.AgristabilityCommodityId, "")
    End Sub
#End Region

End Class

' Builds an ActiveReports section report of asset depreciation with up to six year columns. The
' caller sets alYears and sDepreciationType before the report runs, because the header reads both.
' At report start, every detail and total textbox is bound to a column of the depreciation enum.
' The header then writes the localized title, date and year labels, and hides the label and total
' for each year the list does not supply. The footer shows the print date and time only when a
' preference turns it on.
Imports MELRARENConstants = MELRAREN.clsLinqAssetDepreciation.enmCols
Partial Friend Class AssetDepreciationReport
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Entry i holds the label for year column i+1. Any entries after the sixth are never read.
    ''' </summary>
    Dim malYears As ArrayList
    Dim msDepreciationType As String

    Public WriteOnly Property alYears() As ArrayList
        Set(ByVal value As ArrayList)
            malYears = value
        End Set
    End Property
    Public WriteOnly Property sDepreciationType() As String
        Set(ByVal value As String)
            msDepreciationType = value
        End Set
    End Property

    ''' <summary>
    ''' Holds the localized title only after ReportHeader_Format has run. Before that it returns
    ''' whatever the label held at design time.
    ''' </summary>
    Public ReadOnly Property ReportTitle() As String
        Get
            Return Me.lblReportTitle.Text
        End Get
    End Property

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format

        Me.txtBusinessName.Text = mgrGXBusinessInformation.Settings.CompanyName

        ' The French branch also relabels the class column and writes the date day-first.
        If prxLanguage.IsEnglish Then
            Me.lblReportTitle.Text = "Asset Depreciation - " & msDepreciationType
            Me.lblDateStr.Text = Microsoft.VisualBasic.Format(Now, "MMMM d, yyyy")
        Else
            Me.lblReportTitle.Text = "Amortissement immobilisation - " & msDepreciationType
            lblCCAClass.Text = "Categorie"
            Me.lblDateStr.Text = Microsoft.VisualBasic.Format(Now, "d MMMM yyyy")
        End If

        'Uises arraylist to build the years at the top of the report
        If malYears.Count > 0 Then
            lblYear1.Text = malYears(0)
        Else
            lblYear1.Visible = False
            txtYear1Total.Visible = False
        End If
        If malYears.Count > 1 Then
            lblYear2.Text = malYears(1)
        Else
            lblYear2.Visible = False
            txtYear2Total.Visible = False
        End If

        If malYears.Count > 2 Then
            lblYear3.Text = malYears(2)
        Else
            lblYear3.Visible = False
            txtYear3total.Visible = False
        End If
        If malYears.Count > 3 Then
            lblYear4.Text = malYears(3)
        Else
            lblYear4.Visible = False
            txtYear4Total.Visible = False
        End If
        If malYears.Count > 4 Then
            lblYear5.Text = malYears(4)
        Else
            lblYear5.Visible = False
            txtYear5Total.Visible = False
        End If
        If malYears.Count > 5 Then
            lblYear6.Text = malYears(5)
        Else
            lblYear6.Visible = False
            txtYear6Total.Visible = False
        End If
    End Sub

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format

        If mgrGXPreferences.Settings.ShowPrintDateOnReports Then
            ' "d" gives the short date and "T" the long time, both in the current culture.
            Me.lblPrintDateTime.Text = Format(Now, "d") & " " & Format(Now(), "T")
        Else
            Me.lblPrintDateTime.Text = ""
        End If

    End Sub

    Private Sub AssetDepreciationReport_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart

        ' Binding runs at ReportStart, before any section formats, so every field is set before
        ' the first row prints.
        SetDataFields()

    End Sub

    Private Sub SetDataFields()

        utlReport.SetField(txtCCAClass, MELRARENConstants.ClassNumber, "")
        utlReport.SetField(txtDescription, MELRARENConstants.Description, "")
        utlReport.SetField(txtYear1, MELRARENConstants.Year1, "")
        utlReport.SetField(txtYear2, MELRARENConstants.Year2, "")
        utlReport.SetField(txtYear3, MELRARENConstants.Year3, "")
        utlReport.SetField(txtYear4, MELRARENConstants.Year4, "")
        utlReport.SetField(txtYear5, MELRARENConstants.Year5, "")
        utlReport.SetField(txtYear6, MELRARENConstants.Year6, "")

        'TOTALS
        utlReport.SetField(txtYear1Total, MELRARENConstants.Year1, "")
        ' The total textboxes bind the same year columns as the detail textboxes above.
        utlReport.SetField(txtYear2Total, MELRARENConstants.Year2, "")
        utlReport.SetField(txtYear3total, MELRARENConstants.Year3, "")
        utlReport.SetField(txtYear4Total, MELRARENConstants.Year4, "")
        utlReport.SetField(txtYear5Total, MELRARENConstants.Year5, "")
        utlReport.SetField(txtYear6Total, MELRARENConstants.Year6, "")

    End Sub

End Class

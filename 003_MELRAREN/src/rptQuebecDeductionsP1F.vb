' Fills one page of a Quebec deductions summary form, one detail row at a time. On ReportStart,
' summary labels are bound to columns. On FetchData, each box value becomes a per-digit number
' subreport, a spaced-character text subreport or a formatted label, and a fresh detail subreport
' is bound to SubReportData. On Detail Format, the number subreports registered during FetchData
' are narrowed to their content width and shifted so their right edges stay put. On BeforePrint,
' several boxes get drill-down hyperlinks built from Employees and Year, so both must be set
' before the report runs.
Imports System.Collections.Generic
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel
Imports AEConstants

Friend Class rptQuebecDeductionsP1F
    Inherits SectionReport

    Private srptSub As rptQuebecDeductionsSub = Nothing
    Private mobjSubReportData As DataTable
    ''' <summary>
    ''' Holds every subreport that has received a number report, so RightAlignNumberSubs touches
    ''' only those. Entries are never removed, so a later row with a zero value leaves a subreport
    ''' here whose Report is Nothing.
    ''' </summary>
    Private msetNumberSubs As New HashSet(Of SubReport)
    Private mintYear As Integer
    Private mlstEmployees As List(Of clsGXEmployees)

    'Property used to set the year 
    Public WriteOnly Property Year() As Integer
        Set(ByVal Value As Integer)
            mintYear = Value
        End Set
    End Property

    Public WriteOnly Property Employees() As List(Of clsGXEmployees)
        Set(ByVal Value As List(Of clsGXEmployees))
            mlstEmployees = Value
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Property SubReportData() As System.Data.DataTable
        Get
            Return mobjSubReportData
        End Get
        Set(ByVal Value As System.Data.DataTable)
            mobjSubReportData = Value
        End Set
    End Property

    Private Sub QuebecDeductionsReportP1_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        ' Field values are converted to Decimal here, so a zero or missing amount leaves the box
        ' blank instead of printing 0.
        LoadNumberSub(Fields("Box1").Value, srptBox1)
        LoadNumberSub(Fields("Box2").Value, srptBox2)
        LoadNumberSub(Fields("Box3").Value, srptBox3)
        LoadNumberSub(Fields("Box7").Value, srptBox7)
        LoadNumberSub(Fields("Box8").Value, srptBox8)
        LoadNumberSub(Fields("Box9").Value, srptBox9)
        LoadNumberSub(Fields("Box10").Value, srptBox10)
        LoadNumberSub(Fields("Box12").Value, srptBox12)
        LoadNumberSub(Fields("Box25").Value, srptBox25)
        LoadNumberSub(Fields("Box26").Value, srptBox26)
        LoadNumberSub(Fields("Box27").Value, srptBox27)
        LoadNumberSub(Fields("Box28").Value, srptBox28)
        LoadNumberText(Fields("Box29").Value, srptBox29)
        LoadNumberSub(Fields("Box30").Value, srptBox30)
        LoadNumberSub(Fields("Box34").Value, srptBox34)
        ' Box 36 uses a 0.15 digit width instead of the default 0.13.
        LoadNumberSub(Fields("Box36").Value, srptBox36, 0.15)
        LoadNumberSub(Fields("Box37").Value, srptBox37)
        LoadNumberSub(Fields("Box38").Value, srptBox38)
        LoadNumberSub(Fields("Box39").Value, srptBox39)
        LoadNumberSub(Fields("Box70").Value, srptBox70)
        LoadNumberSub(Fields("Box71").Value, srptBox71, 0.135) 'This is slightly larger than the others
        LoadNumberSub(Fields("Box72").Value, srptBox72, 0.135) 'This is slightly larger than the others

        ' The enterprise and account numbers are drawn character by character with a wider 0.152
        ' spacing.
        LoadNumberText(Fields("QuebecEnterpriseNumber").Value, srptQuebecEnterpriseNumber2, 0.152)
        LoadNumberText(Fields("AccountNumberFirst10").Value, srptAccountNumberFirst102, 0.152)
        LoadNumberText(Fields("AccountNumberLast4").Value, srptAccountNumberLast42, 0.152)

        FormatBox(Fields("Box90").Value, lblBox90)
        FormatBox(Fields("Box91").Value, lblBox91)
        FormatBox(Fields("Box92").Value, lblBox92)
        FormatBox(Fields("Box95").Value, lblBox95)


        ' A new subreport instance is created for each row but always bound to the same
        ' SubReportData table.
        srptSub = New rptQuebecDeductionsSub()
        srptSub.DataSource = mobjSubReportData
        rptSub.Report = srptSub
    End Sub

    Private Sub Detail_BeforePrint(sender As Object, e As EventArgs) Handles Detail1.BeforePrint
        Dim strEmployeeList As String = String.Empty

        ' With employee IDs 12 and 15 the loop builds "12,15,", and the next line drops the
        ' trailing comma to give "12,15". An empty list makes that Substring call throw, and a
        ' null list fails in the loop.
        For Each empEmployee In mlstEmployees
            strEmployeeList = strEmployeeList & empEmployee.EmployeeID & ","
        Next
        strEmployeeList = strEmployeeList.Substring(0, strEmployeeList.Length - 1)
        ' Each link is "drill-down kind;employee IDs;year;column". The column code comes from
        ' rptGSTHST128rev's enum and is not always the same number as the box, for example box 1
        ' uses Box13.
        txtBox1.HyperLink = CStr(rdlGXReportDrillDownDetail.menmEmployee) & ";" & strEmployeeList & ";" _
                            & CStr(mintYear) & ";" & CStr(rptGSTHST128rev.menmColsEmployees.Box13)
        txtBox2.HyperLink = CStr(rdlGXReportDrillDownDetail.menmEmployee) & ";" & strEmployeeList & ";" _
                            & CStr(mintYear) & ";" & CStr(rptGSTHST128rev.menmColsEmployees.Box15)
        txtBox7.HyperLink = CStr(rdlGXReportDrillDownDetail.menmEmployee) & ";" & strEmployeeList & ";" _
                            & CStr(mintYear) & ";" & CStr(rptGSTHST128rev.menmColsEmployees.Box7)
        txtBox8.HyperLink = CStr(rdlGXReportDrillDownDetail.menmEmployee) & ";" & strEmployeeList & ";" _
                            & CStr(mintYear) & ";" & CStr(rptGSTHST128rev.menmColsEmployees.Box8)
        txtBox10.HyperLink = CStr(rdlGXReportDrillDownDetail.menmEmployee) & ";" & strEmployeeList & ";" _
                            & CStr(mintYear) & ";" & CStr(rptGSTHST128rev.menmColsEmployees.Box18)
        txtBox28.HyperLink = CStr(rdlGXReportDrillDownDetail.menmEmployee) & ";" & strEmployeeList & ";" _
                            & CStr(mintYear) & ";" & CStr(rptGSTHST128rev.menmColsEmployees.Box4)
    End Sub

    Public Sub FormatBox(dVal As Decimal, ctl As Label)
        ' The amount is formatted with two decimals, then the app culture's decimal separator is
        ' replaced with three spaces so the cents sit in their own cell. With a period separator,
        ' 1234.5 gives "1,234.50" and then "1,234   50", and zero gives "   00".
        ctl.Text = Format(dVal, "##,###,###.00").Replace(glbCulture.AppCulture.NumberFormat.NumberDecimalSeparator, "   ")
    End Sub

    Private Sub LoadNumberSub(decValue As Decimal, rpt As SubReport, Optional sngDigitWidth As Single = 0.13)
        ' A zero value detaches any report so the box prints empty; a nonzero value is registered
        ' for right alignment during Format.
        If decValue <> 0 Then
            rpt.Report = New rptQuebecDeductionsSubNumber(decValue, sngDigitWidth, 0.2F)
            msetNumberSubs.Add(rpt)
        Else
            rpt.Report = Nothing
        End If
    End Sub

    Private Sub LoadNumberText(strValue As String, rpt As SubReport, Optional sngCharWidth As Single = 0.13)
        ' Blank or whitespace-only text clears the subreport instead of drawing empty character
        ' cells.
        If strValue.Trim <> String.Empty Then
            rpt.Report = New rptQuebecDeductionsSubText(strValue, sngCharWidth)
        Else
            rpt.Report = Nothing
        End If
    End Sub

    Private Sub rptQuebecDeductionsP1_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        SetDataFields()
    End Sub

    Private Sub SetDataFields()
        ' Summary labels are bound once at report start, not per row, so they show the same
        ' summary values on every page.
        utlReport.SetField(lblNumberSlips, mgrGXRL1.menmColsSummary.NumberRL1SlipsPaper, "")
        utlReport.SetField(lblPhoneNumber, mgrGXRL1.menmColsSummary.ContactAreaCode, "")
        utlReport.SetField(txtDate, mgrGXRL1.menmColsSummary.RL1Date, "")
        utlReport.SetField(Label1, mgrGXRL1.menmColsSummary.Authorization, "")
        utlReport.SetField(Label2, mgrGXRL1.menmColsSummary.NumberRL1SlipsOnLine, "")
        utlReport.SetField(Label4, mgrGXRL1.menmColsSummary.TransmitterNo, "")
        utlReport.SetField(Label5, mgrGXRL1.menmColsSummary.ContactTelephoneNumber, "")
        utlReport.SetField(Label6, mgrGXRL1.menmColsSummary.ContactExtensionNumber, "")
        utlReport.SetField(lblCompanyName1, mgrGXRL1.menmColsSummary.Name, "")
        utlReport.SetField(lblCompanyName2, mgrGXRL1.menmColsSummary.Name, "")
        utlReport.SetField(lblQuebecEnterpriseNumber1, mgrGXRL1.menmColsSummary.QuebecEnterpriseNumber, "")
        utlReport.SetField(lblAccountNumberFirst101, mgrGXRL1.menmColsSummary.AccountNumberFirst10, "")
        utlReport.SetField(lblAccountNumberLast41, mgrGXRL1.menmColsSummary.AccountNumberLast4, "")
        utlReport.SetField(lblAddress1, mgrGXRL1.menmColsSummary.Address, "")
        utlReport.SetField(lblAddress2_1, mgrGXRL1.menmColsSummary.Address1, "")
        utlReport.SetField(lblAddress2_2, mgrGXRL1.menmColsSummary.Address2, "")
        utlReport.SetField(lblAddress2_3, mgrGXRL1.menmColsSummary.Address3, "")
        utlReport.SetField(lblPostalCode, mgrGXRL1.menmColsSummary.PostalCode, "")
        utlReport.SetField(lblPostalCode, mgrGXRL1.menmColsSummary.PostalCode, "")
    End Sub

    Private Sub RightAlignNumberSubs(sender As Object, e As EventArgs) Handles Detail1.Format
        ' This runs on each detail Format, after FetchData has attached the row's reports.
        ' Example: Left 5.0 and Width 1.0 give a right edge of 6.0; if TotalWidth is 0.65, Width
        ' becomes 0.65 and Left becomes 5.35, so the digits stay flush right.
        For Each sr In msetNumberSubs
            If sr.Report IsNot Nothing Then
                Dim sngRightEdge = sr.Left + sr.Width
                ' The cast holds because only LoadNumberSub adds to the set, and it always assigns
                ' a rptQuebecDeductionsSubNumber.
                sr.Width = CType(sr.Report, rptQuebecDeductionsSubNumber).TotalWidth
                sr.Left = sngRightEdge - sr.Width
            End If
        Next
    End Sub

End Class

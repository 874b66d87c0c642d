' Fills a multi-page summary section report whose page backgrounds are images, binding header
' labels, money sub-reports and drill-down links. The constructor stores the statement-of-duties
' data and builds a semicolon-separated link base. ReportStart then gives both statement
' sub-reports that same data, binds the text fields and picks the page images by culture. For each
' fetched record, FetchData fills the box sub-reports; the detail section's Format handler then
' aligns them, and BeforePrint attaches drill-down links built from the stored base.
Option Strict Off
Option Explicit On

Imports System.Linq
Imports System.Collections.Generic
Imports GrapeCity.ActiveReports.Document.Section
Imports mgrGXRL1.modGXReadEnums
Imports mgrGXRL1.clsGXReadEnums
Imports MELRAREN.Reports.RL1.modRL1Extensions
Imports MELRAREN.Reports.modActiveReportsExtensions

Friend Class rptRL1Summary

    ''' <summary>
    ''' Held from the constructor until ReportStart, where both statement-of-duties sub-reports
    ''' receive this same sequence.
    ''' </summary>
    Private mobjStatementOfDutiesDataSource As IEnumerable(Of mgrGXRL1.clsGXStatementOfDuties)
    ''' <summary>
    ''' Shared prefix for every drill-down link set in Detail_BeforePrint; it is built once and
    ''' never changed afterwards.
    ''' </summary>
    Private mstrHyperLinkBase As String

    Public Sub New(objStatementOfDutiesDataSource As IEnumerable(Of mgrGXRL1.clsGXStatementOfDuties), intYear As Integer, lstEmployeeIDs As List(Of String))
        InitializeComponent()
        mobjStatementOfDutiesDataSource = objStatementOfDutiesDataSource
        ' Joins the literal 20, the comma-joined IDs and the year with semicolons, so IDs
        ' {"E1","E2"} and intYear 7 give "20;E1,E2;7". An empty list gives "20;;7", and a null
        ' list makes String.Join throw.
        mstrHyperLinkBase = CStr(20) & ";" & String.Join(",", lstEmployeeIDs) & ";" & CStr(intYear)
    End Sub

    ''' <summary>
    ''' Each box sub-report is bound to the field named after its suffix. Only Box81 gets a
    ''' transform, Math.Abs, so a stored -12.50 is shown as 12.50; the other boxes pass Nothing.
    ''' </summary>
    Private Sub QuebecDeductionsReportP1_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        SetSubMoney(Me, srptBox21, "Box21", Nothing)
        SetSubMoney(Me, srptBox22, "Box22", Nothing)
        SetSubMoney(Me, srptBox23, "Box23", Nothing)
        SetSubMoney(Me, srptBox24, "Box24", Nothing)
        SetSubMoney(Me, srptBox25, "Box25", Nothing)
        SetSubMoney(Me, srptBox28, "Box28", Nothing)
        SetSubMoney(Me, srptBox29, "Box29", Nothing)
        SetSubMoney(Me, srptBox30, "Box30", Nothing)
        SetSubMoney(Me, srptBox35, "Box35", Nothing)
        SetSubMoney(Me, srptBox37, "Box37", Nothing)
        SetSubMoney(Me, srptBox38, "Box38", Nothing)
        SetSubMoney(Me, srptBox44, "Box44", Nothing)
        SetSubMoney(Me, srptBox45, "Box45", Nothing)
        SetSubMoney(Me, srptBox46, "Box46", Nothing)
        SetSubMoney(Me, srptBox47, "Box47", Nothing)
        SetSubMoney(Me, srptBox48, "Box48", Nothing)
        SetSubMoney(Me, srptBox50_1, "Box50_1", Nothing)
        SetSubMoney(Me, srptBox51, "Box51", Nothing)
        SetSubMoney(Me, srptBox53, "Box53", Nothing)
        SetSubMoney(Me, srptBox55, "Box55", Nothing)
        SetSubMoney(Me, srptBox56, "Box56", Nothing)
        SetSubMoney(Me, srptBox57, "Box57", Nothing)
        SetSubMoney(Me, srptBox61, "Box61", Nothing)
        SetSubMoney(Me, srptBox63, "Box63", Nothing)
        SetSubMoney(Me, srptBox65, "Box65", Nothing)
        SetSubMoney(Me, srptBox80, "Box80", Nothing)
        SetSubMoney(Me, srptBox81, "Box81", New Func(Of Decimal, Decimal)(AddressOf Math.Abs))
        SetSubMoney(Me, srptBox82, "Box82", Nothing)
        ' Box95 is a plain label formatted as money, not a sub-report like the boxes above.
        SetMoneyFormatted(Me, lblBox95, "Box95")

        ' The two account-number parts go through SetSubText with different numeric arguments. The
        ' same fields are also bound to plain labels in ReportStart.
        SetSubText(Me, srptAccountNumberFirst102, "AccountNumberFirst10", 0.165F)
        SetSubText(Me, srptAccountNumberLast42, "AccountNumberLast4", 0.1F)
    End Sub

    Private Sub Detail_BeforePrint(sender As Object, e As EventArgs) Handles Detail1.BeforePrint
        ' Each link pairs the shared base with its own code. The codes do not follow box order
        ' (Box22 uses 15, Box23 uses 14), so check each pairing when adding a box. Only these
        ' eight boxes get links.
        txtBox21.SetDrillDown(mstrHyperLinkBase, 13)
        txtBox22.SetDrillDown(mstrHyperLinkBase, 15)
        txtBox23.SetDrillDown(mstrHyperLinkBase, 14)
        txtBox24.SetDrillDown(mstrHyperLinkBase, 16)
        txtBox28.SetDrillDown(mstrHyperLinkBase, 7)
        txtBox29.SetDrillDown(mstrHyperLinkBase, 8)
        txtBox35.SetDrillDown(mstrHyperLinkBase, 18)
        txtBox50_1.SetDrillDown(mstrHyperLinkBase, 4)
    End Sub

    Private Sub rptQuebecDeductionsP1_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' Both sub-reports read the same data source and differ only in the flag given to
        ' rptRL1Summary_StmtOfDuties: False for srptSub, True for srptSubTotal.
        srptSub.SetSubStatementOfDuties(mobjStatementOfDutiesDataSource, New rptRL1Summary_StmtOfDuties(False))
        srptSubTotal.SetSubStatementOfDuties(mobjStatementOfDutiesDataSource, New rptRL1Summary_StmtOfDuties(True))

        ' Fields are bound once here with an empty format, except Box54, which uses "#0.00" to
        ' show two decimals. Authorization, Name and PostalCode each feed two labels.
        lblTransmitterNo.SetField("TransmitterNo", "")
        lblNumberSlips.SetField("NumberRL1SlipsPaper", "")
        lblContactAreaCode.SetField("ContactAreaCode", "")
        txtDate.SetField("RL1Date", "")
        lblAuthorizationNo1.SetField("Authorization", "")
        lblAuthorizationNo2.SetField("Authorization", "")
        lblNumberRL1SlipsOnLine.SetField("NumberRL1SlipsOnLine", "")
        lblContactTelephoneNumber.SetField("ContactTelephoneNumber", "")
        lblContactExtensionNumber.SetField("ContactExtensionNumber", "")
        lblCompanyName1.SetField("Name", "")
        lblCompanyName2.SetField("Name", "")
        lblQuebecEnterpriseNumber1.SetField("QuebecEnterpriseNumber", "")
        lblAccountNumberFirst101.SetField("AccountNumberFirst10", "")
        lblAccountNumberLast41.SetField("AccountNumberLast4", "")
        lblAddress1.SetField("Address", "")
        lblAddress2_1.SetField("Address1", "")
        lblAddress2_2.SetField("Address2", "")
        lblAddress2_3.SetField("Address3", "")
        lblPostalCode1.SetField("PostalCode", "")
        lblPostalCode2.SetField("PostalCode", "")
        txtBox50_3.SetField("Box50_3", "")
        txtBox54.SetField("Box54", "#0.00")
        lblPaymentCode.SetField("PaymentCode", "")
        lblOCR.SetField("OCR", "")

        ' Culture decides which set of five page images is used; every non-English culture gets
        ' the second set.
        If glbCulture.IsEnglish Then
            pic1.Image = My.Resources.RL1Resources.RLZ_1_S_V_2025_10__Page_1
            pic2.Image = My.Resources.RL1Resources.RLZ_1_S_V_2025_10__Page_2
            pic3.Image = My.Resources.RL1Resources.RLZ_1_S_V_2025_10__Page_3
            pic4.Image = My.Resources.RL1Resources.RLZ_1_S_V_2025_10__Page_4
            pic5.Image = My.Resources.RL1Resources.RLZ_1_S_V_2025_10__Page_5
        Else
            pic1.Image = My.Resources.RL1Resources.RLZ_1_S_2025_10__Page_1
            pic2.Image = My.Resources.RL1Resources.RLZ_1_S_2025_10__Page_2
            pic3.Image = My.Resources.RL1Resources.RLZ_1_S_2025_10__Page_3
            pic4.Image = My.Resources.RL1Resources.RLZ_1_S_2025_10__Page_4
            pic5.Image = My.Resources.RL1Resources.RLZ_1_S_2025_10__Page_5
        End If
    End Sub

    ''' <summary>
    ''' Runs for each detail section before BeforePrint adds the links, aligning the money
    ''' sub-reports that FetchData filled.
    ''' </summary>
    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        Detail1.RightAlignSubMoney()
    End Sub

End Class

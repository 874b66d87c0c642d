' Builds a CSV of CCA test scenarios and writes it to CcaTest.csv on the desktop. Run stores the
' 2024 and 2025 fiscal year IDs in shared fields, writes a header, then calls GetRow for ten fixed
' scenarios under each of two class codes. GetRow turns each scenario's amounts into a
' clsLinqCCADepreciation, and GetCsvLine passes it to mgrGXCapitalAssets.GetDepreciationForClass
' and writes the computed columns next to the expected ending balance. Run sets the fiscal year
' fields before any row is built.
Imports System.IO
Imports System.Text

Friend Class mgrCcaTestReport

    ''' <summary>
    ''' Fiscal year IDs shared across calls; they stay empty until Run assigns them.
    ''' </summary>
    Private Shared _fiscalYearId2024 As String = ""
    Private Shared _fiscalYearId2025 As String = ""

    Public Shared Sub Run()
        ' Only the first fiscal year returned for each calendar-year date range is used.
        _fiscalYearId2024 = mgrGXFiscalYears.GetFiscalYearsByStartEndDates(#01/01/2024#, #12/31/2024#)(0).FiscalYearID
        _fiscalYearId2025 = mgrGXFiscalYears.GetFiscalYearsByStartEndDates(#01/01/2025#, #12/31/2025#)(0).FiscalYearID

        Dim sb As New StringBuilder

        ' Column order must match the append order in GetCsvLine; columns 9 and 12 have no field
        ' there, so they are left out here too.
        Dim header = """class"",""description"","" 2-beginUcc"",""3-purchases"",""4-purchasesDiep"",""5-dispositions"",""6-dispositionsDIEP"",""7-subtotal"",""8-UCCDIEP""," &
                """10-purchasesRemaineder"",""11-purchasesAiip"",""13-salesToReduceAiip"",""14-CostAIIPPurchases"",""15-adjustmentAiip"",""16-half year rule""," &
                """17-baseAmount"",""18-ccaRate"",""19-ccaClaim"",""20-endUcc"",""expected"""

        sb.AppendLine(header)

        Dim classCodes = New String() {"10", "10.1"}
        For Each classCode In classCodes
            ' Arguments after the description are begin balance, non-AIIP purchases, AIIP
            ' purchases, DIEP purchases, disposals, DIEP dispositions and expected ending balance.
            ' In Example 3a, 300 of non-AIIP purchases is expected to end at 255.
            sb.AppendLine(GetRow(classCode, "Example 3a", 0, 300, 0, 0, 0, 0, 255, _fiscalYearId2025))
            sb.AppendLine(GetRow(classCode, "Example 3b", 0, 0, 300, 0, 0, 0, 165, _fiscalYearId2025))
            sb.AppendLine(GetRow(classCode, "Example 4a", 0, 400, 0, 0, 0, 0, 340, _fiscalYearId2025))
            sb.AppendLine(GetRow(classCode, "Example 4b", 0, 100, 300, 0, 0, 0, 250, _fiscalYearId2025))
            sb.AppendLine(GetRow(classCode, "Example 6a", 0, 300, 0, 0, 0, 0, 255, _fiscalYearId2025))
            ' Only Example 6b is computed against the 2024 fiscal year; every other row uses 2025.
            sb.AppendLine(GetRow(classCode, "Example 6b", 0, 0, 300, 0, 0, 0, 210, _fiscalYearId2024))
            sb.AppendLine(GetRow(classCode, "DIEP 1", 0, 400, 0, 200, 0, 0, 220, _fiscalYearId2025))
            sb.AppendLine(GetRow(classCode, "DIEP 2", 0, 400, 0, 200, 150, 150, 205, _fiscalYearId2025))
            sb.AppendLine(GetRow(classCode, "DIEP 3", 0, 500, 0, 500, 0, 0, 200, _fiscalYearId2025))
            sb.AppendLine(GetRow(classCode, "DIEP 4", 0, 500, 0, 300, 400, 200, 85, _fiscalYearId2025))
        Next

        Dim filePath = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory), "CcaTest.csv")
        ' WriteAllText replaces any earlier CcaTest.csv.
        File.WriteAllText(filePath, sb.ToString())
    End Sub

    Public Shared Function GetRow(classCode As String, comment As String, beginBalance As Decimal, purchasesNonAiip As Decimal, purchasesAiip As Decimal, purchasesDIEP As Decimal,
                                  disposals As Decimal, dispositionsDIEP As Decimal, expectedEndUcc As Decimal, fiscalYearId As String) As String
        ' The maximum rate is looked up as of today's date, not the fiscal year passed in.
        Dim maximumRate = prxCRA.GetCCAScheduleRatesByClassNumber(classCode, DateTime.Now).MaximumRate
        Dim objCcaDep = New clsLinqCCADepreciation With {
        .AssetDescription = comment,
        .ClassNumber = classCode,
        .BeginningBalance = beginBalance,
        .Purchases = purchasesNonAiip + purchasesAiip,
        .PurchasesAIIP = purchasesAiip,
        .PurchasesDIEP = purchasesDIEP,
        .Disposals = disposals,
        .DispositionsDIEP = dispositionsDIEP,
        .MaximumCCADepreciationRate = maximumRate,
        .UserDepreciationRate = 0D
    }
        Return GetCsvLine(objCcaDep, expectedEndUcc, fiscalYearId)
    End Function

    Private Shared Function GetCsvLine(objCca As clsLinqCCADepreciation, expectedEndUcc As Decimal, fiscalYearId As String) As String
        ' The class and fiscal year are passed with the fixed code "M".
        Dim objDepr = mgrGXCapitalAssets.GetDepreciationForClass(objCca, fiscalYearId, "M")

        ' Values are written unquoted, and a comma follows every value, including the last.
        Dim row As String = ""
        row &= String.Format("{0},", objDepr.Col01_ClassNumber)
        row &= String.Format("{0},", objCca.AssetDescription)
        row &= String.Format("{0},", objDepr.Col02_BeginningBalance)
        row &= String.Format("{0},", objDepr.Col03_Purchases)
        row &= String.Format("{0},", objDepr.Col04_PurchasesDIEP)
        row &= String.Format("{0},", objDepr.Col05_Disposals)
        row &= String.Format("{0},", objDepr.Col06_DispositionsDIEP)
        row &= String.Format("{0},", objDepr.Col07_SubTotal)
        row &= String.Format("{0},", objDepr.Col08_UCCDIEP)
        row &= String.Format("{0},", objDepr.Col10_AdditionsOnRemainder)
        row &= String.Format("{0},", objDepr.Col11_PurchasesAIIP)
        row &= String.Format("{0},", objDepr.Col13_SalesToReduceAIIP)
        row &= String.Format("{0},", objDepr.Col14_CostAIIPPurchases)
        row &= String.Format("{0},", objDepr.Col15_AdjustmentAIIP)
        row &= String.Format("{0},", objDepr.Col16_HalfOff)
        row &= String.Format("{0},", objDepr.Col17_BaseAmount)
        row &= String.Format("{0},", objDepr.Col18_RateCCA)
        row &= String.Format("{0},", objDepr.Col19_ClaimCCA)
        row &= String.Format("{0},", objDepr.Col20_UCCEndOfYear)
        ' The expected ending balance comes last so it can be compared with the computed column
        ' 20.
        row &= String.Format("{0},", expectedEndUcc)

        Return row
    End Function


End Class

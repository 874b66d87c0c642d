Option Strict On
Option Explicit On

''' <summary>
''' Payroll rates and deductions over the CRA.xml tables that prxCRA reads: the yearly maximums,
''' rates, exemptions and indexing factors, the starter sales tax rates and the CCA rates (shared
''' members), and, for one pay cheque, CPP/QPP, CPP2/QPP2, EI, PPIP and income tax by the periodic
''' formulas of CRA T4127 and Revenu Québec TP-1015.F (instance members).
''' </summary>
''' <remarks>
''' Yearly figures are those of the last version in force on December 31 of the year. With no
''' table for a year, prxCRA hands back its latest version and records a warning; with no table at
''' all the figures read as zero.
''' </remarks>
Friend Class mgrCRA

#Region "private variables"

    Private Const mcstrFederal As String = "FD"
    Private Const mcstrQuebec As String = "QC"
    ''' <summary>
    ''' Federal tax abatement for Quebec employees (T4127, factor 0.165).
    ''' </summary>
    Private Const mcdecQuebecAbatement As Decimal = 0.165D
    ''' <summary>
    ''' prxCRA's warning that the tables do not cover the date asked (the latest version is used).
    ''' </summary>
    Private Const mcintNotCovered As Integer = -1012104016

    ''' <summary>
    ''' I: gross taxable remuneration of this cheque.
    ''' </summary>
    Private ReadOnly mdecTaxableAmount As Decimal
    Private ReadOnly mobjEmployee As clsGXEmployees
    ''' <summary>
    ''' P: pay periods a year, from the employee's pay cycle ("26" is bi-weekly).
    ''' </summary>
    Private ReadOnly mintPayPeriods As Integer
    Private ReadOnly mobjFederal As clsCRA
    ''' <summary>
    ''' Table of the employee's province of employment; it carries the CPP (QPP in Quebec), EI and
    ''' PPIP figures. Nothing when the tax table is unknown.
    ''' </summary>
    Private ReadOnly mobjProvince As clsCRA

#End Region

#Region "Constructor"

    Public Sub New(ByVal decTaxableAmount As Decimal,
                   ByVal objPayCheque As clsGXPayCheques,
                   ByVal objEmployee As clsGXEmployees)

        mdecTaxableAmount = decTaxableAmount
        mobjEmployee = objEmployee
        mintPayPeriods = Math.Max(1, CInt(Val(objEmployee.PayCycle)))

        mobjFederal = If(prxCRA.GetCRA(mcstrFederal, objPayCheque.ChequeDate), New clsCRA With {.Version = String.Empty})
        mobjProvince = prxCRA.GetCRA(objEmployee.TaxTable, objPayCheque.ChequeDate)

    End Sub

#End Region

#Region "Cheque deductions"

    ''' <summary>
    ''' Rates for CPP/QPP, EI and PPIP: the province's table, or the federal one for an unknown tax
    ''' table.
    ''' </summary>
    Private ReadOnly Property Rates() As clsCRA
        Get
            Return If(mobjProvince, mobjFederal)
        End Get
    End Property

    Private ReadOnly Property IsQuebec() As Boolean
        Get
            Return mobjEmployee.TaxTable = mcstrQuebec
        End Get
    End Property

    ''' <summary>
    ''' Annual maximum of a statutory deduction type: C (CPP and CPP2), D (QPP and QPP2), E (EI)
    ''' and G (PPIP). Other types have none (0).
    ''' </summary>
    Public Function GetDeductionMax(ByVal strDeductionType As String) As Decimal

        Select Case strDeductionType
            Case "C", "D"
                Return Rates.CPPCPP2MaxContribution
            Case "E"
                Return Rates.EIMaxT4Contribution
            Case "G"
                Return Rates.PPIPMaxT4Contribution
        End Select

        Return Decimal.Zero

    End Function

    ''' <summary>
    ''' Base CPP/QPP of this cheque: rate × (pay − basic exemption / P), up to what is left of the
    ''' year's maximum. A vacation cheque ("V") is paid on top of the period's regular pay, so it
    ''' takes no exemption.
    ''' </summary>
    ''' <param name="decYTDAmount">Contributions so far this year (the line holds CPP and CPP2).</param>
    ''' <returns>Item1: the year's maximum is reached; Item2: the contribution.</returns>
    Public Function CPPQPP(ByVal decYTDAmount As Decimal, ByVal strChequeType As String) As (Boolean, Decimal)

        Dim decMax As Decimal = Rates.CPPMaxContribution
        Dim decYTD As Decimal = Math.Min(decYTDAmount, decMax)
        Dim decExemption As Decimal = If(strChequeType = "V", Decimal.Zero, Rates.CPPBasicExemption / mintPayPeriods)

        Dim decContribution As Decimal = utlCmn.Round(Rates.CPPRate * (mdecTaxableAmount - decExemption))
        decContribution = Math.Max(Math.Min(decContribution, decMax - decYTD), Decimal.Zero)

        Return (decYTD + decContribution >= decMax AndAlso decMax > Decimal.Zero, decContribution)

    End Function

    ''' <summary>
    ''' CPP2/QPP2 of this cheque: the second rate on the pensionable earnings between the first
    ''' and second ceilings, up to what is left of the year's CPP2 maximum.
    ''' </summary>
    ''' <param name="decYTDAmount">Contributions so far this year plus this cheque's base part.</param>
    ''' <param name="decYTDPayAmount">Pensionable earnings so far this year, this cheque aside.</param>
    Public Function CPP2QPP2(ByVal decYTDAmount As Decimal,
                             ByVal decYTDPayAmount As Decimal,
                             ByVal strChequeType As String) As (Boolean, Decimal)

        Dim decMax As Decimal = Rates.CPP2MaxContribution
        If Rates.CPP2Rate = Decimal.Zero OrElse decMax = Decimal.Zero Then Return (False, Decimal.Zero)

        Dim decYTD As Decimal = Math.Min(Math.Max(decYTDAmount - Rates.CPPMaxContribution, Decimal.Zero), decMax)
        Dim decFrom As Decimal = Math.Max(decYTDPayAmount, Rates.CPPEarningsMax)
        Dim decTo As Decimal = Math.Min(decYTDPayAmount + mdecTaxableAmount, Rates.CPP2EarningsMax)
        Dim decEarnings As Decimal = Math.Max(decTo - decFrom, Decimal.Zero)

        Dim decContribution As Decimal = utlCmn.Round(Rates.CPP2Rate * decEarnings)
        decContribution = Math.Max(Math.Min(decContribution, decMax - decYTD), Decimal.Zero)

        Return (decYTD + decContribution >= decMax, decContribution)

    End Function

    ''' <summary>
    ''' EI premium of this cheque: rate × pay, up to what is left of the year's maximum.
    ''' </summary>
    ''' <returns>Item1: the year's maximum is reached; Item2: the premium.</returns>
    Public Function EI(ByVal decYTDAmount As Decimal) As (Boolean, Decimal)

        Dim decMax As Decimal = Rates.EIMaxT4Contribution
        Dim decYTD As Decimal = Math.Min(decYTDAmount, decMax)

        Dim decPremium As Decimal = utlCmn.Round(Rates.EIPremiumRate * mdecTaxableAmount)
        decPremium = Math.Max(Math.Min(decPremium, decMax - decYTD), Decimal.Zero)

        Return (decYTD + decPremium >= decMax AndAlso decMax > Decimal.Zero, decPremium)

    End Function

    ''' <summary>
    ''' PPIP (QPIP) premium of this cheque, Quebec only: rate × pay, up to what is left of the
    ''' year's maximum.
    ''' </summary>
    Public Function PPIP(ByVal decYTDAmount As Decimal) As Decimal

        Dim decMax As Decimal = Rates.PPIPMaxT4Contribution
        Dim decYTD As Decimal = Math.Min(decYTDAmount, decMax)

        Dim decPremium As Decimal = utlCmn.Round(Rates.PPIPPremiumRate * mdecTaxableAmount)
        Return Math.Max(Math.Min(decPremium, decMax - decYTD), Decimal.Zero)

    End Function

    ''' <summary>
    ''' Federal income tax of this cheque (T4127): T3 = R × A − K − K1 − K2 − K4 on the annual
    ''' income A, less the Quebec abatement for Quebec employees, divided by P.
    ''' </summary>
    ''' <param name="blnHasCPPExemption">The year's CPP/QPP maximum is reached: the credit takes the
    ''' annual maximum.</param>
    ''' <param name="blnHasEIExemption">The year's EI maximum is reached.</param>
    Public Function ITX(ByVal decCPP As Decimal,
                        ByVal decCPP2 As Decimal,
                        ByVal decEI As Decimal,
                        ByVal decPPIP As Decimal,
                        ByVal blnHasCPPExemption As Boolean,
                        ByVal blnHasEIExemption As Boolean) As Decimal

        Dim decA As Decimal = AnnualIncome(decCPP, decCPP2)
        Dim decLowest As Decimal = mobjFederal.Rate1

        Dim decK1 As Decimal = decLowest * mobjEmployee.TD1ClaimFederal
        Dim decK2 As Decimal = decLowest * ContributionCredits(decCPP, decEI, decPPIP, blnHasCPPExemption, blnHasEIExemption, IsQuebec)
        Dim decK4 As Decimal = mobjFederal.CECRate * Math.Min(decA, mobjFederal.CECMax)

        Dim decT3 As Decimal = Math.Max(BracketTax(mobjFederal, decA) - decK1 - decK2 - decK4, Decimal.Zero)

        If IsQuebec Then decT3 -= decT3 * mcdecQuebecAbatement

        Return decT3 / mintPayPeriods

    End Function

    ''' <summary>
    ''' Provincial income tax of this cheque. Outside Quebec (T4127): T4 = V × A − KP − K1P − K2P
    ''' − K4P, plus the surtax V1 and the health premium V2, less the tax reduction S. In Quebec
    ''' (TP-1015.F): T × Y − K − K1 on the income less the deduction for employment income.
    ''' </summary>
    Public Function ITXP(ByVal decCPP As Decimal,
                         ByVal decCPP2 As Decimal,
                         ByVal decEI As Decimal,
                         ByVal decPPIP As Decimal,
                         ByVal blnHasCPPExemption As Boolean,
                         ByVal blnHasEIExemption As Boolean) As Decimal

        If mobjProvince Is Nothing Then Return Decimal.Zero

        Dim decA As Decimal = AnnualIncome(decCPP, decCPP2)
        Dim decLowest As Decimal = mobjProvince.Rate1
        Dim decTax As Decimal

        If IsQuebec Then

            Dim decY As Decimal = Math.Max(decA - Math.Min(mobjProvince.CECRate * mdecTaxableAmount * mintPayPeriods, mobjProvince.CECMax), Decimal.Zero)
            decTax = Math.Max(BracketTax(mobjProvince, decY) - decLowest * mobjEmployee.TD1ClaimProvincial, Decimal.Zero)

        Else

            Dim decK1P As Decimal = decLowest * mobjEmployee.TD1ClaimProvincial
            Dim decK2P As Decimal = decLowest * ContributionCredits(decCPP, decEI, decPPIP, blnHasCPPExemption, blnHasEIExemption, False)
            ' Only Yukon has a provincial employment amount.
            Dim decK4P As Decimal = mobjProvince.CECRate * Math.Min(decA, mobjProvince.CECMax)

            Dim decT4 As Decimal = Math.Max(BracketTax(mobjProvince, decA) - decK1P - decK2P - decK4P, Decimal.Zero)
            Dim decV1 As Decimal = Surtax(decT4)
            Dim decV2 As Decimal = HealthPremium(decA)
            Dim decS As Decimal = TaxReduction(decT4 + decV1, decA)

            decTax = Math.Max(decT4 + decV1 - decS, Decimal.Zero) + decV2

        End If

        Return decTax / mintPayPeriods

    End Function

    ''' <summary>
    ''' A: annual taxable income, P × (I − F5), where F5 is the enhanced part of this cheque's
    ''' CPP/QPP and all of its CPP2/QPP2, which are deducted from income rather than credited.
    ''' </summary>
    Private Function AnnualIncome(ByVal decCPP As Decimal, ByVal decCPP2 As Decimal) As Decimal

        Dim decF5 As Decimal = decCPP2
        If Rates.CPPRate > Decimal.Zero Then
            decF5 += decCPP * (Rates.CPPRate - Rates.CPPBaseRate) / Rates.CPPRate
        End If

        Return Math.Max(mintPayPeriods * (mdecTaxableAmount - decF5), Decimal.Zero)

    End Function

    ''' <summary>
    ''' Amounts the CPP/QPP base, EI and (Quebec employees, federal only) PPIP credits are taken
    ''' on: P × this cheque's amount, at most the annual maximum; the annual maximum once it is
    ''' reached.
    ''' </summary>
    Private Function ContributionCredits(ByVal decCPP As Decimal,
                                         ByVal decEI As Decimal,
                                         ByVal decPPIP As Decimal,
                                         ByVal blnHasCPPExemption As Boolean,
                                         ByVal blnHasEIExemption As Boolean,
                                         ByVal blnWithPPIP As Boolean) As Decimal

        Dim decCPPBase As Decimal = decCPP
        If Rates.CPPRate > Decimal.Zero Then decCPPBase = decCPP * Rates.CPPBaseRate / Rates.CPPRate

        Dim decCPPCredit As Decimal = If(blnHasCPPExemption, Rates.CPPBaseMaxContribution,
                                         Math.Min(mintPayPeriods * decCPPBase, Rates.CPPBaseMaxContribution))
        Dim decEICredit As Decimal = If(blnHasEIExemption, Rates.EIMaxT4Contribution,
                                        Math.Min(mintPayPeriods * decEI, Rates.EIMaxT4Contribution))
        Dim decPPIPCredit As Decimal = Decimal.Zero
        If blnWithPPIP Then decPPIPCredit = Math.Min(mintPayPeriods * decPPIP, Rates.PPIPMaxT4Contribution)

        Return decCPPCredit + decEICredit + decPPIPCredit

    End Function

    ''' <summary>
    ''' R × A − K for the bracket A falls in. Bracket n starts at Overn; a bracket after the first
    ''' with no rate is unused.
    ''' </summary>
    Private Shared Function BracketTax(ByVal objCRA As clsCRA, ByVal decA As Decimal) As Decimal

        Dim decRate() As Decimal = {objCRA.Rate1, objCRA.Rate2, objCRA.Rate3, objCRA.Rate4, objCRA.Rate5, objCRA.Rate6, objCRA.Rate7, objCRA.Rate8}
        Dim decK() As Decimal = {objCRA.K1, objCRA.K2, objCRA.K3, objCRA.K4, objCRA.K5, objCRA.K6, objCRA.K7, objCRA.K8}
        Dim decOver() As Decimal = {objCRA.Over1, objCRA.Over2, objCRA.Over3, objCRA.Over4, objCRA.Over5, objCRA.Over6, objCRA.Over7, objCRA.Over8}

        Dim intBracket As Integer = 0
        For intIndex As Integer = 1 To decRate.Length - 1
            If decRate(intIndex) > Decimal.Zero AndAlso decA > decOver(intIndex) Then intBracket = intIndex
        Next

        Return decRate(intBracket) * decA - decK(intBracket)

    End Function

    ''' <summary>
    ''' V1: provincial surtax on the basic provincial tax. Each rate applies to the tax between its
    ''' threshold and the next one.
    ''' </summary>
    Private Function Surtax(ByVal decT4 As Decimal) As Decimal

        Dim decRate() As Decimal = {mobjProvince.SurtaxRate1, mobjProvince.SurtaxRate2, mobjProvince.SurtaxRate3}
        Dim decOver() As Decimal = {mobjProvince.SurtaxOver1, mobjProvince.SurtaxOver2, mobjProvince.SurtaxOver3}
        Dim decSurtax As Decimal = Decimal.Zero

        For intIndex As Integer = 0 To decRate.Length - 1
            If decRate(intIndex) = Decimal.Zero OrElse decT4 <= decOver(intIndex) Then Continue For
            Dim decUpTo As Decimal = decT4
            If intIndex < decRate.Length - 1 AndAlso decOver(intIndex + 1) > decOver(intIndex) Then
                decUpTo = Math.Min(decT4, decOver(intIndex + 1))
            End If
            decSurtax += decRate(intIndex) * (decUpTo - decOver(intIndex))
        Next

        Return decSurtax

    End Function

    ''' <summary>
    ''' V2: provincial health premium on the annual income: in the bracket A falls in, the lesser of
    ''' its maximum and its base plus its rate on the income over its threshold.
    ''' </summary>
    Private Function HealthPremium(ByVal decA As Decimal) As Decimal

        With mobjProvince
            Dim decBase() As Decimal = { .HealthBase1, .HealthBase2, .HealthBase3, .HealthBase4, .HealthBase5, .HealthBase6, .HealthBase7, .HealthBase8, .HealthBase9, .HealthBase10,
                                        .HealthBase11, .HealthBase12, .HealthBase13, .HealthBase14, .HealthBase15, .HealthBase16, .HealthBase17, .HealthBase18, .HealthBase19}
            Dim decRate() As Decimal = { .HealthRate1, .HealthRate2, .HealthRate3, .HealthRate4, .HealthRate5, .HealthRate6, .HealthRate7, .HealthRate8, .HealthRate9, .HealthRate10,
                                        .HealthRate11, .HealthRate12, .HealthRate13, .HealthRate14, .HealthRate15, .HealthRate16, .HealthRate17, .HealthRate18, .HealthRate19}
            Dim decOver() As Decimal = { .HealthOver1, .HealthOver2, .HealthOver3, .HealthOver4, .HealthOver5, .HealthOver6, .HealthOver7, .HealthOver8, .HealthOver9, .HealthOver10,
                                        .HealthOver11, .HealthOver12, .HealthOver13, .HealthOver14, .HealthOver15, .HealthOver16, .HealthOver17, .HealthOver18, .HealthOver19}
            Dim decMax() As Decimal = { .HealthMax1, .HealthMax2, .HealthMax3, .HealthMax4, .HealthMax5, .HealthMax6, .HealthMax7, .HealthMax8, .HealthMax9, .HealthMax10,
                                       .HealthMax11, .HealthMax12, .HealthMax13, .HealthMax14, .HealthMax15, .HealthMax16, .HealthMax17, .HealthMax18, .HealthMax19}

            Dim intBracket As Integer = -1
            For intIndex As Integer = 0 To decRate.Length - 1
                If (decRate(intIndex) > Decimal.Zero OrElse decBase(intIndex) > Decimal.Zero) AndAlso decA > decOver(intIndex) Then intBracket = intIndex
            Next

            If intBracket < 0 Then Return Decimal.Zero
            Return Math.Min(decMax(intBracket), decBase(intBracket) + decRate(intBracket) * (decA - decOver(intBracket)))
        End With

    End Function

    ''' <summary>
    ''' S: provincial tax reduction. Ontario: 2 × the basic amount less the tax, up to the tax.
    ''' British Columbia: the basic amount, less its rate on the income over the threshold, up to
    ''' the tax.
    ''' </summary>
    Private Function TaxReduction(ByVal decTax As Decimal, ByVal decA As Decimal) As Decimal

        Dim decS As Decimal
        Select Case mobjEmployee.TaxTable
            Case "ON"
                decS = 2 * mobjProvince.SFactor - decTax
            Case "BC"
                decS = mobjProvince.SFactor - Math.Max(decA - mobjProvince.SFactor2, Decimal.Zero) * mobjProvince.SFactor3
            Case Else
                Return Decimal.Zero
        End Select

        Return Math.Max(Math.Min(decS, decTax), Decimal.Zero)

    End Function

#End Region

#Region "Yearly figures"

    ''' <summary>
    ''' The table of a tax table (province code, or FD) for a date; Nothing without one.
    ''' </summary>
    Private Shared Function GetRates(ByVal strProvince As String, ByVal dteDate As Date) As clsCRA
        Return prxCRA.GetCRA(strProvince, dteDate)
    End Function

    ''' <summary>
    ''' One figure of a tax table for a year (the table in force on December 31); 0 without one.
    ''' </summary>
    Private Shared Function GetYearValue(ByVal strProvince As String,
                                         ByVal intYear As Integer,
                                         ByVal fnValue As Func(Of clsCRA, Decimal)) As Decimal

        Dim objCRA As clsCRA = GetRates(strProvince, New Date(intYear, 12, 31))
        If objCRA Is Nothing Then Return Decimal.Zero
        Return fnValue(objCRA)

    End Function

    Private Shared Function GetDateValue(ByVal strProvince As String,
                                         ByVal dteDate As Date,
                                         ByVal fnValue As Func(Of clsCRA, Decimal)) As Decimal

        Dim objCRA As clsCRA = GetRates(strProvince, dteDate)
        If objCRA Is Nothing Then Return Decimal.Zero
        Return fnValue(objCRA)

    End Function

    ''' <summary>
    ''' True when the tables cover the cheque date. False, with the error set, when the rate file
    ''' is missing or holds no table, or (prxCRA's warning) when the date lies outside the tables,
    ''' whose latest version would be used.
    ''' </summary>
    Public Shared Function CheckCRA(ByVal dteDate As Date) As Boolean

        Dim objCRA As clsCRA = GetRates(mcstrFederal, dteDate)

        If objCRA Is Nothing Then
            If glbError.HasError = False Then glbError.SetError(367394272, utlLocal.GetCommonSettingsPath("CRA.xml", True))
            Return False
        End If

        Return glbError.ErrorCode <> mcintNotCovered

    End Function

    ''' <summary>
    ''' Indexing factor of a province's (or FD, federal) TD1 claim amounts for a year.
    ''' </summary>
    Public Shared Function GetIndexFactor(ByVal strProvince As String, ByVal intYear As Integer) As Decimal
        Return GetYearValue(strProvince, intYear, Function(x) x.IndexFactor)
    End Function

    Public Shared Function GetIndexFactorFederal(ByVal intYear As Integer) As Decimal
        Return GetIndexFactor(mcstrFederal, intYear)
    End Function

    ''' <summary>
    ''' Maximum base CPP contribution of a year (CPP2 aside).
    ''' </summary>
    Public Shared Function GetCPPContribMax(ByVal intYear As Integer) As Decimal
        Return GetYearValue(mcstrFederal, intYear, Function(x) x.CPPMaxContribution)
    End Function

    ''' <summary>
    ''' Maximum base QPP contribution of a year (QPP2 aside).
    ''' </summary>
    Public Shared Function GetQPPContribMax(ByVal intYear As Integer) As Decimal
        Return GetYearValue(mcstrQuebec, intYear, Function(x) x.CPPMaxContribution)
    End Function

    ''' <summary>
    ''' Maximum CPP plus CPP2 contribution of the year of a cheque date.
    ''' </summary>
    Public Shared Function GetCPPCPP2ContribMax(ByVal dteDate As Date) As Decimal
        Return GetDateValue(mcstrFederal, dteDate, Function(x) x.CPPCPP2MaxContribution)
    End Function

    Public Shared Function GetQPPQPP2ContribMax(ByVal dteDate As Date) As Decimal
        Return GetDateValue(mcstrQuebec, dteDate, Function(x) x.CPPCPP2MaxContribution)
    End Function

    ''' <summary>
    ''' Maximum EI premium of the year of a cheque date, for a tax table (Quebec's rate is lower).
    ''' </summary>
    Public Shared Function GetEIContribMax(ByVal dteDate As Date, ByVal strTaxTable As String) As Decimal
        Return GetDateValue(strTaxTable, dteDate, Function(x) x.EIMaxT4Contribution)
    End Function

    ''' <summary>
    ''' Maximum pensionable earnings (YMPE) of a year.
    ''' </summary>
    Public Shared Function GetCPPEarningsMax(ByVal strProvince As String, ByVal intYear As Integer) As Decimal
        Return GetYearValue(strProvince, intYear, Function(x) x.CPPEarningsMax)
    End Function

    ''' <summary>
    ''' Additional maximum pensionable earnings (YAMPE, from 2024) of a year.
    ''' </summary>
    Public Shared Function GetCPP2EarningsMax(ByVal strProvince As String, ByVal intYear As Integer) As Decimal
        Return GetYearValue(strProvince, intYear, Function(x) x.CPP2EarningsMax)
    End Function

    ''' <summary>
    ''' Maximum insurable earnings of EI for a year.
    ''' </summary>
    Public Shared Function GetEIEarningsMax(ByVal strProvince As String, ByVal intYear As Integer) As Decimal
        Return GetYearValue(strProvince, intYear, Function(x) x.EIEarningsMax)
    End Function

    ''' <summary>
    ''' Maximum insurable earnings of PPIP for a year (Quebec; 0 elsewhere).
    ''' </summary>
    Public Shared Function GetPPIPEarningsMax(ByVal strProvince As String, ByVal intYear As Integer) As Decimal
        Return GetYearValue(strProvince, intYear, Function(x) x.PPIPEarningsMax)
    End Function

    ''' <summary>
    ''' Maximum assessable earnings of the province's workers' compensation board for a year.
    ''' </summary>
    Public Shared Function GetWCBMax(ByVal strProvince As String, ByVal intYear As Integer) As Decimal
        Return GetYearValue(strProvince, intYear, Function(x) x.WCBMax)
    End Function

    ''' <summary>
    ''' Lowest Quebec health services fund rate of a year (a fraction: 0.0125 is 1.25 %).
    ''' </summary>
    Public Shared Function GetHSFMinRate(ByVal intYear As Integer) As Decimal
        Return GetYearValue(mcstrQuebec, intYear, Function(x) x.HSFMinRate)
    End Function

    ''' <summary>
    ''' Quebec health services fund rate (a fraction) for a year's total payroll: the lowest rate up
    ''' to the lower payroll limit, the highest from the upper one, and between them the variable
    ''' base plus its multiplier per million dollars of payroll.
    ''' </summary>
    Public Shared Function GetHSFRate(ByVal decTotalPayroll As Decimal, ByVal intYear As Integer) As Decimal

        Dim objCRA As clsCRA = GetRates(mcstrQuebec, New Date(intYear, 12, 31))
        If objCRA Is Nothing Then Return Decimal.Zero

        With objCRA
            If decTotalPayroll <= .HSFUseMin Then Return .HSFMinRate
            If decTotalPayroll >= .HSFUseMax Then Return .HSFMaxRate
            Return Math.Round(.HSFVariableBase + .HSFVariableMultiplier * decTotalPayroll / 1000000D, 6)
        End With

    End Function

    Public Shared Function GetStarterTaxRatesByProvince(ByVal strProvince As String) As clsStarterTaxRates
        Return prxCRA.GetStarterTaxRatesByProvince(strProvince)
    End Function

    ''' <summary>
    ''' CCA rates of a class; a class with several dated rows gives its first row.
    ''' </summary>
    Public Shared Function GetCCAScheduleRatesByClassNumber(ByVal strClassNumber As String) As clsGXCCAScheduleRates
        Return prxCRA.GetCCAScheduleRatesByClassNumber(strClassNumber, Nothing)
    End Function

    ''' <summary>
    ''' CCA rates of a class in force on a purchase date (e.g. the class 10.1 cost limit).
    ''' </summary>
    Public Shared Function GetCCAScheduleRatesByClassNumberEffectiveDate(ByVal strClassNumber As String,
                                                                         ByVal dtmPurchaseDate As Date) As clsGXCCAScheduleRates
        Return prxCRA.GetCCAScheduleRatesByClassNumber(strClassNumber, dtmPurchaseDate)
    End Function

    Public Shared Function GetCCAAIIPFactorByClassNumber(ByVal strClassNumber As String) As Decimal
        Return prxCRA.GetCCAAIIPFactorByClassNumber(strClassNumber)
    End Function

    Public Shared Function GetCCAAIIPPhaseFactorByClassNumber(ByVal strClassNumber As String) As Decimal
        Return prxCRA.GetCCAAIIPPhaseFactorByClassNumber(strClassNumber)
    End Function

#End Region

End Class

Imports System.IO
Imports Newtonsoft.Json
Imports GARDENIA

Friend Class mgrCraExport

    ''' <summary>
    ''' Current rate table. The Create and Serialize methods reassign it many times, and the Add
    ''' helpers read it without taking a parameter, so the right table must be loaded before each
    ''' helper call.
    ''' </summary>
    Private Shared _cra As clsCRA = Nothing
    Private Shared _deductions As List(Of DeductionRate)
    Private Shared _hsfRates As List(Of HsfRate)
    Private Shared _wcbRates As List(Of WcbRate)

    ''' <summary>
    ''' Open-ended upper bound given to the top bracket of each tiered group and to fixed amounts,
    ''' so that the last entry covers any income above the earlier thresholds.
    ''' </summary>
    Private Shared ReadOnly _max As Decimal = 99999999999.99D

    ''' <summary>
    ''' Returns a freshly built list on every call, replacing the one any earlier caller received in
    ''' the shared field.
    ''' </summary>
    Public Shared Function GetDeductions() As List(Of DeductionRate)

        CreateDeductions()
        Return _deductions

    End Function

    Public Shared Function GetHsf() As List(Of HsfRate)

        CreateHsf()
        Return _hsfRates

    End Function

    Public Shared Function GetWcb() As List(Of WcbRate)

        CreateWcb()
        Return _wcbRates

    End Function

    ''' <summary>
    ''' Each list is built immediately before it is written, because every Serialize method writes
    ''' whatever the shared field holds at that moment.
    ''' </summary>
    Public Shared Sub ExportLatest()

        CreateDeductions()
        SerializeDeductionRatesToFile()

        CreateHsf()
        SerializeHsfRatesToFile()

        CreateWcb()
        SerializeWcbRatesToFile()

    End Sub

    ''' <summary>
    ''' Federal records are added first from the FD table, then the federal-only Quebec records from
    ''' the QC table, then each province's records from that province's own table. Finally every
    ''' record gets an id, dates and normalized amounts, and the list is sorted.
    ''' </summary>
    Public Shared Sub CreateDeductions()

        Dim provinces As List(Of AEListItemString) = mgrGXStatic.StSListValuesOnly(mgrGXStatic.genmSStatic.ProvinceCode, mgrGXStatic.genmDropDownOptions.NoOptions)
        _deductions = New List(Of DeductionRate)
        ' Date.MinValue is passed for every table load in this class, so each call gets the same
        ' table for a given code.
        _cra = prxCRA.GetCRA("FD", Date.MinValue)
        _deductions.Add(New DeductionRate(DeductionType.AdditionalTaxFederal, "", "Additional Fed. Tax"))

        'CPP
        AddCPPRate("")

        'Fed 01 - Canada Employment Amount (Fixed Value)
        _deductions.Add(New DeductionRate(DeductionType.FederalTax, "", "Canada Employment Amount") With {.Amount = _cra.CECMax, .Rate = _cra.CECRate, .Max = _max})

        'Fed 02
        AddTaxRates("")

        'Fed only deductions
        _cra = prxCRA.GetCRA("QC", Date.MinValue)

        'Fed 30 - Quebec Deduction for Employment Income
        _deductions.Add(New DeductionRate(DeductionType.FederalTax, "", "Quebec Deduction for Employment Income") With {.Amount = _cra.CECMax, .Rate = _cra.CECRate, .Max = _max})

        'Fed 31 - Quebec Reduction Tax abatement (Fixed Value)
        _deductions.Add(New DeductionRate(DeductionType.FederalTax, "", "Quebec Federal Abatement") With {.Rate = 0.165D, .Max = _max})

        ' Each province gets EI, its tax brackets and its V1 and V2 groups. Only YT, BC, ON and QC
        ' get the extra records below. QC therefore gets both EI and QPP/QPIP.
        For Each province As String In provinces.Select(Function(x) x.EnglishText)

            ' Reloading here points every Add helper in this iteration at this province's table.
            _cra = prxCRA.GetCRA(province, Date.MinValue)

            'EI
            AddEIRate(province)

            'Prov 02
            AddTaxRates(province)

            If province = "YT" Then _deductions.Add(New DeductionRate(DeductionType.ProvincialTax, province, "Provincial Employment Amount") With {.Amount = _cra.CECMax, .Rate = _cra.CECRate, .Max = _max})

            ' BC gets three S records that form bands. The first band caps at SFactor2. The second
            ' uses SFactor3 as a rate up to the point where it has used up SFactor. The third is
            ' open-ended.
            If province = "BC" Then
                _deductions.Add(New DeductionRate(DeductionType.ProvincialTax, province, "S") With {.Max = _cra.SFactor2, .Amount = _cra.SFactor})
                ' Division binds before addition, so with SFactor2=20000, SFactor=500 and
                ' SFactor3=0.05 the Max is 20000+10000=30000. Math.Round on a Decimal rounds half
                ' to even, to a whole number.
                _deductions.Add(New DeductionRate(DeductionType.ProvincialTax, province, "S") With {.Rate = _cra.SFactor3, .Max = Math.Round(_cra.SFactor2 + _cra.SFactor / _cra.SFactor3), .Amount = _cra.SFactor})
                _deductions.Add(New DeductionRate(DeductionType.ProvincialTax, province, "S") With {.Max = _max})
            End If

            If province = "ON" Then
                _deductions.Add(New DeductionRate(DeductionType.ProvincialTax, province, "S") With {.Max = _max, .Amount = _cra.SFactor})
            End If

            If province = "QC" Then
                AddCPPRate(province)
                'QPIP (PPIP)
                _deductions.Add(New DeductionRate(DeductionType.ProvincialParentalInsurancePlan, province, "QPIP") With {.Rate = _cra.PPIPPremiumRate, .Max = _cra.PPIPMaxT4Contribution, .MaxInsurableEarnings = _cra.PPIPEarningsMax})
            End If

            ' V1 - Surtax rates
            AddV1(DeductionType.ProvincialTax, province)

            ' V2 - Health tax rates
            AddV2(DeductionType.ProvincialTax, province)

        Next

        ' Every record in the list gets an id and dates in this pass, including the federal-only
        ' records built earlier.
        _cra = prxCRA.GetCRA("FD", Date.MinValue)
        For Each cc In _deductions
            cc.Id = Guid.NewGuid.ToString 'Unique Guid
            ' At this point _cra holds the federal table again, so every record's dates come from
            ' the federal Version.
            cc.EffectiveStartDate = CDate(_cra.Version).ToString("yyyy-MM-ddTHH:mm:ssZ") 'The earliest effective start date
            ' The end date is six months after Version, minus one second. A first-of-month Version
            ' ends at 23:59:59 on the last day of the sixth month.
            cc.EffectiveEndDate = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Month, 6, CDate(_cra.Version))).ToString("yyyy-MM-ddTHH:mm:ssZ") '6 months after the issue of the table
            ' Normalizing drops trailing zeros from the stored scale, so a 0.0500 rate is
            ' serialized as 0.05.
            cc.Rate = Normalize(cc.Rate)
            cc.Amount = Normalize(cc.Amount)
            cc.Constant = Normalize(cc.Constant)
            cc.Max = Normalize(cc.Max)
            cc.Exemption = Normalize(cc.Exemption)
            cc.SubscriptionId = Nothing 'Not using Subscription Ids right now
            cc.Deleted = False 'If True, record is to be removed
        Next

        ' The empty province code of federal records sorts before any province. Within a province
        ' the records group by the enum order of Type. Ascending Max then puts each group's
        ' brackets in threshold order, with the _max bracket last.
        _deductions = _deductions.OrderBy(Function(x) x.Province).ThenBy(Function(x) x.Type).ThenBy(Function(y) y.Max).ToList

    End Sub

    ''' <summary>
    ''' Null passes through unchanged, so optional fields stay absent rather than becoming zero.
    ''' </summary>
    Private Shared Function Normalize(value As Decimal?) As Decimal?

        If value.HasValue Then
            Return Normalize(value.Value)
        End If

        Return value

    End Function

    ''' <summary>
    ''' G29 writes the shortest exact form, and parsing that string back yields a Decimal with no
    ''' trailing-zero scale. Both steps use the current culture, so the value survives the round
    ''' trip.
    ''' </summary>
    Private Shared Function Normalize(value As Decimal) As Decimal
        Return Decimal.Parse(value.ToString("G29"))
    End Function

    ''' <summary>
    ''' Adds three records: the main plan with its earnings ceiling and basic exemption, the base
    ''' portion, and the second tier. It is called with "" while _cra holds the FD table, and with
    ''' "QC" while it holds the QC table, where the type and names switch to QPP.
    ''' </summary>
    Private Shared Sub AddCPPRate(province As String)

        Dim type As DeductionType = CType(IIf(province = "QC", DeductionType.Qpp, DeductionType.Cpp), DeductionType)
        Dim typeName As String = IIf(province = "QC", "Q.P.P.", "C.P.P.").ToString

        'Fed 45 - Canada Pension Plan
        _deductions.Add(New DeductionRate(type, province, typeName) With {.Rate = _cra.CPPRate, .Max = _cra.CPPMaxContribution, .MaxInsurableEarnings = _cra.CPPEarningsMax, .Exemption = _cra.CPPBasicExemption})

        'CPP base
        _deductions.Add(New DeductionRate(type, province, typeName & " Base") With {.Rate = _cra.CPPBaseRate, .Max = _cra.CPPBaseMaxContribution})

        'Fed 47 - Canadian Pension Plan additional contributions
        _deductions.Add(New DeductionRate(type, province, typeName & " 2") With {.Rate = _cra.CPP2Rate, .Max = _cra.CPP2MaxContribution, .MaxInsurableEarnings = _cra.CPP2EarningsMax})

    End Sub

    Private Shared Sub AddEIRate(province As String)
        _deductions.Add(New DeductionRate(DeductionType.Ei, province, "E.I.") With {.Rate = _cra.EIPremiumRate, .Max = _cra.EIMaxT4Contribution, .MaxInsurableEarnings = _cra.EIEarningsMax})
    End Sub

    ''' <summary>
    ''' The empty code marks federal brackets and QC gets its own type. Every other code is treated
    ''' as an ordinary provincial tax.
    ''' </summary>
    Private Shared Sub AddTaxRates(province As String)

        Dim type As DeductionType
        Dim typeName As String

        Select Case province
            Case ""
                type = DeductionType.FederalTax
                typeName = "Federal Tax"
            Case "QC"
                type = DeductionType.ProvincialTaxQuebec
                typeName = "Quebec Tax"
            Case Else
                type = DeductionType.ProvincialTax
                typeName = "Provincial Tax"
        End Select

        Dim _max As Decimal = 99999999999.99D
        Dim taxes As New List(Of DeductionRate)

        ' Each bracket pairs a rate with the next bracket's threshold and its K constant. The
        ' eighth bracket has no next threshold, so it passes 0.
        taxes.Add(New DeductionRate(type, province, typeName, _cra.Rate1, _cra.Over2, _cra.K1))
        taxes.Add(New DeductionRate(type, province, typeName, _cra.Rate2, _cra.Over3, _cra.K2))
        taxes.Add(New DeductionRate(type, province, typeName, _cra.Rate3, _cra.Over4, _cra.K3))
        taxes.Add(New DeductionRate(type, province, typeName, _cra.Rate4, _cra.Over5, _cra.K4))
        taxes.Add(New DeductionRate(type, province, typeName, _cra.Rate5, _cra.Over6, _cra.K5))
        taxes.Add(New DeductionRate(type, province, typeName, _cra.Rate6, _cra.Over7, _cra.K6))
        taxes.Add(New DeductionRate(type, province, typeName, _cra.Rate7, _cra.Over8, _cra.K7))
        taxes.Add(New DeductionRate(type, province, typeName, _cra.Rate8, 0, _cra.K8))

        ' Drops every bracket whose rate, max and constant are all zero, wherever it sits. With
        ' five brackets in use, entries six to eight vanish and the fifth becomes the last.
        taxes.RemoveAll(Function(x) x.Rate.GetValueOrDefault = 0 And x.Max = 0 And x.Constant = 0)
        If taxes.Count > 0 Then
            Dim last As DeductionRate = taxes.Last
            ' The surviving top bracket has no upper threshold in the table, so it is given the
            ' open-ended bound.
            last.Max = _max
            _deductions.AddRange(taxes)
        End If

    End Sub

    ''' <summary>
    ''' Builds up to three V1 surtax tiers from the current table, using the same trimming and
    ''' open-top rule as the tax brackets. Their constant is always 0, so a tier survives only with
    ''' a nonzero rate or threshold.
    ''' </summary>
    Private Shared Sub AddV1(type As DeductionType, province As String)

        Dim typeName As String = "V1"
        Dim _max As Decimal = 99999999999.99D
        Dim surtaxes As New List(Of DeductionRate)

        surtaxes.Add(New DeductionRate(type, province, typeName, _cra.SurtaxRate1, _cra.SurtaxOver2, 0))
        surtaxes.Add(New DeductionRate(type, province, typeName, _cra.SurtaxRate2, _cra.SurtaxOver3, 0))
        surtaxes.Add(New DeductionRate(type, province, typeName, _cra.SurtaxRate3, 0, 0))

        surtaxes.RemoveAll(Function(x) x.Rate.GetValueOrDefault = 0 And x.Max = 0 And x.Constant = 0)
        If surtaxes.Count > 0 Then
            Dim last As DeductionRate = surtaxes.Last
            last.Max = _max
            _deductions.AddRange(surtaxes)
        End If

    End Sub

    ''' <summary>
    ''' Builds up to nineteen V2 health tax tiers. Each tier's HealthMax value fills the slot that
    ''' AddTaxRates uses for K, and each Over value comes from the next tier.
    ''' </summary>
    Private Shared Sub AddV2(type As DeductionType, province As String)

        Dim typeName As String = "V2"
        Dim _max As Decimal = 99999999999.99D
        Dim healthtaxes As New List(Of DeductionRate)

        healthtaxes.Add(New DeductionRate(type, province, typeName, _cra.HealthRate1, _cra.HealthOver2, _cra.HealthMax1))
        healthtaxes.Add(New DeductionRate(type, province, typeName, _cra.HealthRate2, _cra.HealthOver3, _cra.HealthMax2))
        healthtaxes.Add(New DeductionRate(type, province, typeName, _cra.HealthRate3, _cra.HealthOver4, _cra.HealthMax3))
        healthtaxes.Add(New DeductionRate(type, province, typeName, _cra.HealthRate4, _cra.HealthOver5, _cra.HealthMax4))
        healthtaxes.Add(New DeductionRate(type, province, typeName, _cra.HealthRate5, _cra.HealthOver6, _cra.HealthMax5))
        healthtaxes.Add(New DeductionRate(type, province, typeName, _cra.HealthRate6, _cra.HealthOver7, _cra.HealthMax6))
        healthtaxes.Add(New DeductionRate(type, province, typeName, _cra.HealthRate7, _cra.HealthOver8, _cra.HealthMax7))
        healthtaxes.Add(New DeductionRate(type, province, typeName, _cra.HealthRate8, _cra.HealthOver9, _cra.HealthMax8))
        healthtaxes.Add(New DeductionRate(type, province, typeName, _cra.HealthRate9, _cra.HealthOver10, _cra.HealthMax9))
        healthtaxes.Add(New DeductionRate(type, province, typeName, _cra.HealthRate10, _cra.HealthOver11, _cra.HealthMax10))
        healthtaxes.Add(New DeductionRate(type, province, typeName, _cra.HealthRate11, _cra.HealthOver12, _cra.HealthMax11))
        healthtaxes.Add(New DeductionRate(type, province, typeName, _cra.HealthRate12, _cra.HealthOver13, _cra.HealthMax12))
        healthtaxes.Add(New DeductionRate(type, province, typeName, _cra.HealthRate13, _cra.HealthOver14, _cra.HealthMax13))
        healthtaxes.Add(New DeductionRate(type, province, typeName, _cra.HealthRate14, _cra.HealthOver15, _cra.HealthMax14))
        healthtaxes.Add(New DeductionRate(type, province, typeName, _cra.HealthRate15, _cra.HealthOver16, _cra.HealthMax15))
        healthtaxes.Add(New DeductionRate(type, province, typeName, _cra.HealthRate16, _cra.HealthOver17, _cra.HealthMax16))
        healthtaxes.Add(New DeductionRate(type, province, typeName, _cra.HealthRate17, _cra.HealthOver18, _cra.HealthMax17))
        healthtaxes.Add(New DeductionRate(type, province, typeName, _cra.HealthRate18, _cra.HealthOver19, _cra.HealthMax18))
        healthtaxes.Add(New DeductionRate(type, province, typeName, _cra.HealthRate19, 0, _cra.HealthMax19))

        ' Unused tiers are removed before the top survivor is opened up. A province with no health
        ' tax therefore adds nothing.
        healthtaxes.RemoveAll(Function(x) x.Rate.GetValueOrDefault = 0 And x.Max = 0 And x.Constant = 0)
        If healthtaxes.Count > 0 Then
            Dim last As DeductionRate = healthtaxes.Last
            last.Max = _max
            _deductions.AddRange(healthtaxes)
        End If

    End Sub

    ''' <summary>
    ''' With FileMode.Create, a run on the same Version overwrites the earlier file of that name.
    ''' </summary>
    Private Shared Sub SerializeDeductionRatesToFile()

        ' The file name takes the federal table's Version, as do the dates inside the records.
        _cra = prxCRA.GetCRA("FD", Date.MinValue)

        Using fs As FileStream = File.Open(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Desktop), $"DeductionRates{CDate(_cra.Version):yyyyMMdd}.json"), FileMode.Create)
            Using sw As New StreamWriter(fs)
                Using jw As New JsonTextWriter(sw)
                    Dim serializer As New JsonSerializer()
                    serializer.Formatting = Formatting.Indented
                    serializer.Serialize(jw, _deductions)
                End Using
            End Using
        End Using

    End Sub

    ''' <summary>
    ''' Produces a single HSF record from the QC table, dated by that table's Version rather than
    ''' the federal one.
    ''' </summary>
    Public Shared Sub CreateHsf()

        _cra = prxCRA.GetCRA("QC", Date.MinValue)
        _hsfRates = New List(Of HsfRate)

        _hsfRates.Add(New HsfRate() With {.Id = Guid.NewGuid.ToString,
                                           .EffectiveDate = CDate(_cra.Version).ToString("yyyy-MM-ddTHH:mm:ssZ"),
                                           .MinRate = Normalize(_cra.HSFMinRate),
                                           .MaxRate = Normalize(_cra.HSFMaxRate),
                                           .BaseRate = Normalize(_cra.HSFVariableBase),
                                           .VariableRate = Normalize(_cra.HSFVariableMultiplier),
                                           .PayrollTotalMin = Normalize(_cra.HSFUseMin),
                                           .PayrollTotalMax = Normalize(_cra.HSFUseMax),
                                           .Deleted = False})

    End Sub

    Private Shared Sub SerializeHsfRatesToFile()

        _cra = prxCRA.GetCRA("FD", Date.MinValue)

        Using fs As FileStream = File.Open(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Desktop), $"HsfRates{CDate(_cra.Version):yyyyMMdd}.json"), FileMode.Create)
            Using sw As New StreamWriter(fs)
                Using jw As New JsonTextWriter(sw)
                    Dim serializer As New JsonSerializer()
                    serializer.Formatting = Formatting.Indented
                    serializer.Serialize(jw, _hsfRates)
                End Using
            End Using
        End Using

    End Sub

    ''' <summary>
    ''' Produces one WCB record per province code, each dated by that province's own table Version.
    ''' </summary>
    Public Shared Sub CreateWcb()

        Dim provinces As List(Of AEListItemString) = mgrGXStatic.StSListValuesOnly(mgrGXStatic.genmSStatic.ProvinceCode, mgrGXStatic.genmDropDownOptions.NoOptions)
        Dim wcbProvinces As List(Of AEListItemString) = mgrGXStatic.StSList(mgrGXStatic.genmSStatic.WCBName)
        _wcbRates = New List(Of WcbRate)

        _cra = prxCRA.GetCRA("FD", Date.MinValue)

        ' The same province list that CreateDeductions uses drives this loop, so every code must
        ' also exist in the WCB name list.
        For Each province As String In provinces.Select(Function(x) x.EnglishText)

            _cra = prxCRA.GetCRA(province, Date.MinValue)

            ' Single throws when the WCB name list has no entry, or more than one entry, whose ID
            ' matches the province code.
            _wcbRates.Add(New WcbRate() With {.Id = Guid.NewGuid.ToString,
                                               .EffectiveDate = CDate(_cra.Version).ToString("yyyy-MM-ddTHH:mm:ssZ"),
                                               .Province = province,
                                               .Max = Normalize(_cra.WCBMax),
                                               .NameEnglish = wcbProvinces.Single(Function(x) x.ID = province).EnglishText,
                                               .NameFrench = wcbProvinces.Single(Function(x) x.ID = province).FrenchText,
                                               .Deleted = False})

        Next

    End Sub

    ''' <summary>
    ''' The file name is dated from the FD table even though each record inside carries its own
    ''' province's date.
    ''' </summary>
    Private Shared Sub SerializeWcbRatesToFile()

        _cra = prxCRA.GetCRA("FD", Date.MinValue)

        Using fs As FileStream = File.Open(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Desktop), $"WcbRates{CDate(_cra.Version):yyyyMMdd}.json"), FileMode.Create)
            Using sw As New StreamWriter(fs)
                Using jw As New JsonTextWriter(sw)
                    Dim serializer As New JsonSerializer()
                    serializer.Formatting = Formatting.Indented
                    serializer.Serialize(jw, _wcbRates)
                End Using
            End Using
        End Using

    End Sub

End Class
